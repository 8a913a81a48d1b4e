Partial Class BL04
    Inherits System.Windows.Forms.Form
    Public WithEvents cmdCopierToutDiag As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents cmdD_SEC As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents imgDSEC_Moins As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents imgDSEC_Plus As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents lblDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDIAG_JEU As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDIAG_SECTION As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDIA_BOU As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblEcart As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblG_Mat As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblNombre As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPGOU_Débord As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPince1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPince2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblQualité As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSnBOU_optim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtDIAG_JEU As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtECART As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtPGOU_Débord As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtPINCE1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtPINCE2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtTRUSQ As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
