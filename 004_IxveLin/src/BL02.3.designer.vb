Option Strict Off
Option Explicit On
Partial Friend Class BL02
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents lblBECHE_Mat As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents _txtLONMINI_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtLONMINI_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtLONMINI_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtLONMINI_1 As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtEpMaxPlaEncNoRaid As System.Windows.Forms.TextBox
    Public WithEvents lblEpMaxPlaEncNoRaid As System.Windows.Forms.Label
    Public WithEvents lblRaidPiedEncas As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgVISION As System.Windows.Forms.PictureBox
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACEUR As System.Windows.Forms.PictureBox
    Public WithEvents imgDISP As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgEFF As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVAL As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUE As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OptPOS As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents URTF_PRSBA As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents chKHRAID As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chkERAID As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents chkRAID As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents cmbERAID As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents txtHRAID As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtLONMINI As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region
End Class
