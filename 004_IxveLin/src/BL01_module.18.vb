Partial Module BL01_module

    ' Joint arrangement of the moment connection: beam to beam, beam to column, column on beam.
    Public Enum e_typ_enc1
        POUPOU = 0
        POUPOT = 1
        POTPOU = 2
    End Enum

    ' Column at the joint: capped (CON NON / 0), running through (CON POT / 1), stub (CON ACR / 2).
    Public Enum e_ColumnContinuity
        COIFFE = 0
        CONTINU = 1
        ACR = 2
    End Enum

    Public Structure TRen
    End Structure

    Public Structure Tpla
    End Structure

    Public Structure Traid
    End Structure

    Public Structure Trex
    End Structure

    Public Structure TBC
    End Structure

    Public Structure TSERIE
    End Structure

    Public Encas_CtrlA_Form As BL_CTRLA

End Module
