Imports VB = Microsoft.VisualBasic

Partial Module BL08_Module_EncPotPou
End Module
