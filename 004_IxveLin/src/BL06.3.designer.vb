Partial Class BL06
    Inherits System.Windows.Forms.Form

    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgDISP As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents cmbBouAil_PosP0 As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbBouAme_PosP0 As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents lblBouAil_nuGrp As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblBouAme_nuGrp As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtBouAil_Dx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAil_Dy As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAil_ex As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAil_ey As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAme_Dx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAme_Dy As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAme_ex As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBouAme_ey As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
