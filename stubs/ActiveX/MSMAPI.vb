' Stand-in for the MAPI mail controls (MSMAPI.MAPISession, MSMAPI.MAPIMessages), which are not on
' Linux. Mail goes through the machine's mail system, and there is none here: this is a plain
' stand-in. The message is composed as the code sets it, and signing on fails, as it does on a
' machine without a mail system, so the program reports that the mail could not be sent.
Namespace MSMAPI

    Public Class MAPISession
        Public Property DownLoadMail() As Boolean
        Public Property NewSession() As Boolean
        Public Property SessionID() As Integer

        Public Sub SignOn()
            Throw New InvalidOperationException("No mail system (MAPI) is installed on this machine.")
        End Sub

        Public Sub SignOff()
            SessionID = 0
        End Sub
    End Class

    Public Class MAPIMessages
        Public Property SessionID() As Integer
        Public Property RecipAddress() As String = ""
        Public Property MsgSubject() As String = ""
        Public Property MsgNoteText() As String = ""
        Public Property AttachmentIndex() As Integer
        Public Property AttachmentPathName() As String = ""
        Public Property AttachmentPosition() As Integer

        ''' <summary>Starts a new message.</summary>
        Public Sub Compose()
            RecipAddress = ""
            MsgSubject = ""
            MsgNoteText = ""
        End Sub

        Public Sub ResolveName()
            If SessionID = 0 Then Throw New InvalidOperationException("No mail session is open.")
        End Sub

        Public Sub Send(Optional ByVal vDialog As Object = Nothing)
            If SessionID = 0 Then Throw New InvalidOperationException("No mail session is open.")
        End Sub
    End Class

End Namespace
