Partial Class BL5_att
    Inherits System.Windows.Forms.Form

    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtGOUS_B As System.Windows.Forms.TextBox
    Public WithEvents txtGOUS_ASOUD As System.Windows.Forms.TextBox
    Public WithEvents txtG_COIN_SUP_X As System.Windows.Forms.TextBox
    Public WithEvents txtG_COIN_SUP_Y As System.Windows.Forms.TextBox
    Public WithEvents txtG_COIN_INF_X As System.Windows.Forms.TextBox
    Public WithEvents txtG_COIN_INF_Y As System.Windows.Forms.TextBox
    Public WithEvents cmbEG As System.Windows.Forms.ComboBox
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgUTI As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents imgoption_aff As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
