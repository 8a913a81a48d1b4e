Partial Class BL_UTI2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgOUVR As System.Windows.Forms.PictureBox
    Public WithEvents imgEXEC As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
#End Region
End Class
