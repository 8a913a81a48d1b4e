Partial Class BL09
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents txtBrdR_H As System.Windows.Forms.TextBox
    Public WithEvents lblBrdR_B As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_2 As System.Windows.Forms.Label
    Public WithEvents lblBrdR_H As System.Windows.Forms.Label
    Public WithEvents frmBrdR As System.Windows.Forms.GroupBox
    Public WithEvents cmbBrdMat As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblQsoud As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_4 As System.Windows.Forms.Label
    Public WithEvents lblAsoud As System.Windows.Forms.Label
    Public WithEvents lblPlaEp As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_1 As System.Windows.Forms.Label
    Public WithEvents lblAMEmat As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents lblBouFic As System.Windows.Forms.Label
    Public WithEvents lblBouCls As System.Windows.Forms.Label
    Public WithEvents lblBouDia As System.Windows.Forms.Label
    Public WithEvents lblBouTolérances As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_0 As System.Windows.Forms.Label
    Public WithEvents lblBRIDE_E1 As System.Windows.Forms.Label
    Public WithEvents cmbBouFic As System.Windows.Forms.ComboBox
    Public WithEvents cmbBouCls As System.Windows.Forms.ComboBox
    Public WithEvents cmbBouDia As System.Windows.Forms.ComboBox
    Public WithEvents txtBouJeu As System.Windows.Forms.TextBox
    Public WithEvents txtBRIDE_E1 As System.Windows.Forms.TextBox
    Public WithEvents txtBrdR_Bou_dist As System.Windows.Forms.TextBox
    Public WithEvents cmbBrdR_Bou_Pos As System.Windows.Forms.ComboBox
    Public WithEvents _URTF_DIM_5 As System.Windows.Forms.Label
    Public WithEvents lblBrdR_Bou_dist As System.Windows.Forms.Label
    Public WithEvents lblBrdR_NBBOU As System.Windows.Forms.Label
    Public WithEvents lblBrdR_Bou_Pos As System.Windows.Forms.Label
    Public WithEvents frmBOU_BrdR As System.Windows.Forms.GroupBox
    Public WithEvents chkBrdC_NBBOU_PAIR As System.Windows.Forms.CheckBox
    Public WithEvents lblBrdC_NBBOU As System.Windows.Forms.Label
    Public WithEvents frmBOU_BrdC As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents chkBrdR_EpLimites As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgVISION As System.Windows.Forms.PictureBox
    Public WithEvents imgEFFORTS As System.Windows.Forms.PictureBox
    Public WithEvents imgCOLORS As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgDISP As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
