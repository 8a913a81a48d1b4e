Partial Class BL06
#Region "Code généré par le Concepteur Windows Form "
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
    Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
	Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
	Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
	Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
	Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
	Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents txtJEU As System.Windows.Forms.TextBox
	Public WithEvents cmbPOUrev As System.Windows.Forms.ComboBox
	Public WithEvents cmbPOUmat As System.Windows.Forms.ComboBox
	Public WithEvents lblJeu As System.Windows.Forms.Label
	Public WithEvents _URTF_DIM_0 As System.Windows.Forms.Label
	Public WithEvents lblPOUrev As System.Windows.Forms.Label
	Public WithEvents lblPOUMat As System.Windows.Forms.Label
	Public WithEvents lblPOUSEC As System.Windows.Forms.Label
	Public WithEvents cmdPOUsec As System.Windows.Forms.Label
	Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
	Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lblAME As System.Windows.Forms.Label
	Public WithEvents lblAMEsec As System.Windows.Forms.Label
	Public WithEvents lblAMEmat As System.Windows.Forms.Label
	Public WithEvents imgPLAsec_Plus As System.Windows.Forms.PictureBox
	Public WithEvents imgPLAsec_Moins As System.Windows.Forms.PictureBox
	Public WithEvents cmdPLAsec As System.Windows.Forms.Label
	Public WithEvents cmdPLEsec As System.Windows.Forms.Label
	Public WithEvents imgPLEsec_Moins As System.Windows.Forms.PictureBox
	Public WithEvents imgPLEsec_Plus As System.Windows.Forms.PictureBox
	Public WithEvents cmdPLIsec As System.Windows.Forms.Label
	Public WithEvents imgPLIsec_Moins As System.Windows.Forms.PictureBox
	Public WithEvents imgPLIsec_Plus As System.Windows.Forms.PictureBox
	Public WithEvents lblATTlng As System.Windows.Forms.Label
	Public WithEvents _URTF_DIM_1 As System.Windows.Forms.Label
	Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblREV As System.Windows.Forms.Label
	Public WithEvents imgPLA_Optim_Sec As System.Windows.Forms.PictureBox
	Public WithEvents imgPLA_Optim_Lng As System.Windows.Forms.PictureBox
	Public WithEvents cmbPLAmat As System.Windows.Forms.ComboBox
	Public WithEvents chk_PLe As System.Windows.Forms.CheckBox
	Public WithEvents chk_PLi As System.Windows.Forms.CheckBox
	Public WithEvents cmbPLEmat As System.Windows.Forms.ComboBox
	Public WithEvents cmbPLImat As System.Windows.Forms.ComboBox
	Public WithEvents txtPLAlng As System.Windows.Forms.TextBox
	Public WithEvents txtPLElng As System.Windows.Forms.TextBox
	Public WithEvents txtPLIlng As System.Windows.Forms.TextBox
	Public WithEvents cmbPLA_pos As System.Windows.Forms.ComboBox
	Public WithEvents cmbPLArev As System.Windows.Forms.ComboBox
	Public WithEvents cmbPLErev As System.Windows.Forms.ComboBox
	Public WithEvents cmbPLIrev As System.Windows.Forms.ComboBox
    Public WithEvents cmdRAZ_lng As System.Windows.Forms.Button
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents chk_Filetage_NoCis As System.Windows.Forms.CheckBox
    Public WithEvents chk_DeformationGenante As System.Windows.Forms.CheckBox
    Public WithEvents cmbClasseAttHR As System.Windows.Forms.ComboBox

#End Region
End Class
