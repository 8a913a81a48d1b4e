Partial Class BL13
    Inherits System.Windows.Forms.Form
#Region "Fenêtre Windows Form Designer "
    Public WithEvents imgVISION As System.Windows.Forms.PictureBox
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgEFFORTS As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgDISP As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSOUDURES As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSoud_Gou_Chp As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
