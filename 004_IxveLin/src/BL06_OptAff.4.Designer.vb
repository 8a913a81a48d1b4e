Friend Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form
#Region "Projet Windows Form : Code généré par le Concepteur"

    Public WithEvents cmbBL06_BouAIL_Tx As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbBL06_BouAME_Axe As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbBL06_BouAME_Tx As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents frmMSK As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents lblBL06_Coupe_BouTx As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblBL06_Dessus_BouAme As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblTitreDessin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
#End Region
End Class
