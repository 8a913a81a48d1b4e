Partial Module BL04_module_AttCORN_Gousset

    ' Index of this joint type in the print options (AttOptED) and display options.
    Public Enum e_typeAtt
        de04 = 4
    End Enum

    ' Section kinds the gusset checks single out (pro.typ).
    Public Enum e_profilé
        cornieres = METAL.e_SectionForm.L
    End Enum

    ' Paragraph break inside a text of the RTF note.
    Private Const RTF_par As String = "\par "

End Module
