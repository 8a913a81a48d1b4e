Partial Class BL03
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txtTRUSQ As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents urtf_dim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
#End Region 
End Class
