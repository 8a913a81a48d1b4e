Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgMACRO As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
