''' <summary>
''' Holds shared batch flags and a 101-slot message array with its count; BL_chgINT overwrites its
''' ByRef argument except when ModeBatch is on and BatchOptim is off.
''' </summary>
Module BL_Liaison_ADM

    Public MsgBatch(100) As String, NbMsgBatch As Short

    Public ModeBatch As Boolean, BatchOptim As Boolean, BatchVerif As Boolean

    Public Sub BL_chgINT(ByRef a As Short, ByVal ini As Short)

        If (ModeBatch And BatchOptim) Or Not ModeBatch Then a = ini

    End Sub
End Module
