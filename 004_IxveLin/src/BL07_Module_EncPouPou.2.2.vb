Imports VB = Microsoft.VisualBasic
Imports IxveLin.COMMUN
Imports DOM = IxveLin.w_DOM_BOLERO
Partial Module BL07_Module_EncPouPou

End Module
