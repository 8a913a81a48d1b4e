Partial Class Main_Renamed
	Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
	Public WithEvents imgOUVR As System.Windows.Forms.PictureBox
	Public WithEvents imgRECADRE As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgMACRO As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
#End Region
End Class
