Partial Friend Class BL04_OptAff
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents lblTitreDessin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
