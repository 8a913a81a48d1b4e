Partial Class BL07
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Public WithEvents cmbFicBLS As System.Windows.Forms.ComboBox
	Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
	Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
	Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
	Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
	Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
	Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
	Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmbPouG As System.Windows.Forms.ComboBox
	Public WithEvents _txtPouAng_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtPouLng_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtPouPente_0 As System.Windows.Forms.TextBox
	Public WithEvents _lblFinAng_0 As System.Windows.Forms.Label
	Public WithEvents _lblFinLng_0 As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_30 As System.Windows.Forms.Label
	Public WithEvents _lblUnitAng_0 As System.Windows.Forms.Label
	Public WithEvents _lblUnitPente_0 As System.Windows.Forms.Label
	Public WithEvents _frmFinMode0_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtFinDx_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtFinDy_0 As System.Windows.Forms.TextBox
	Public WithEvents _lblFinDx_0 As System.Windows.Forms.Label
	Public WithEvents _lblFinDy_0 As System.Windows.Forms.Label
	Public WithEvents _URTF_DIS_40 As System.Windows.Forms.Label
	Public WithEvents _frmFinMode1_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtFinX_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtFinY_0 As System.Windows.Forms.TextBox
	Public WithEvents _lblFinX_0 As System.Windows.Forms.Label
	Public WithEvents _lblFinY_0 As System.Windows.Forms.Label
	Public WithEvents _URTF_DIS_5 As System.Windows.Forms.Label
	Public WithEvents _frmFinMode2_0 As System.Windows.Forms.GroupBox
	Public WithEvents _cmbPOUmat_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPOUrev_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSecPos_0 As System.Windows.Forms.ComboBox
	Public WithEvents _txtSecDy_0 As System.Windows.Forms.TextBox
	Public WithEvents _cmbPouTyp_0 As System.Windows.Forms.ComboBox
	Public WithEvents _txtPOUVAR_HA_0 As System.Windows.Forms.TextBox
	Public WithEvents _lblPouD_Extrémité_3 As System.Windows.Forms.Label
	Public WithEvents _imgPouSec_PLUS_0 As System.Windows.Forms.PictureBox
	Public WithEvents _imgPouSec_Moins_0 As System.Windows.Forms.PictureBox
	Public WithEvents _cmdPOUsec_0 As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_0 As System.Windows.Forms.Label
	Public WithEvents _lblPOUVAR_HA_0 As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_22 As System.Windows.Forms.Label
	Public WithEvents _frmPOU_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtFinY_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtFinX_1 As System.Windows.Forms.TextBox
	Public WithEvents _URTF_DIS_60 As System.Windows.Forms.Label
	Public WithEvents _lblFinY_1 As System.Windows.Forms.Label
	Public WithEvents _lblFinX_1 As System.Windows.Forms.Label
	Public WithEvents _frmFinMode2_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtFinDy_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtFinDx_1 As System.Windows.Forms.TextBox
	Public WithEvents _urtf_dim_41 As System.Windows.Forms.Label
	Public WithEvents _lblFinDy_1 As System.Windows.Forms.Label
	Public WithEvents _lblFinDx_1 As System.Windows.Forms.Label
	Public WithEvents _frmFinMode1_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtPouLng_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtPouAng_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtPouPente_1 As System.Windows.Forms.TextBox
	Public WithEvents _urtf_dim_80 As System.Windows.Forms.Label
	Public WithEvents _lblFinLng_1 As System.Windows.Forms.Label
	Public WithEvents _lblFinAng_1 As System.Windows.Forms.Label
	Public WithEvents _lblUnitAng_1 As System.Windows.Forms.Label
	Public WithEvents _lblUnitPente_1 As System.Windows.Forms.Label
	Public WithEvents _frmFinMode0_1 As System.Windows.Forms.GroupBox
	Public WithEvents _cmbPOUrev_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbPOUmat_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbSecPos_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtSecDy_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbPouTyp_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtPOUVAR_HA_1 As System.Windows.Forms.TextBox
	Public WithEvents lblPouG_Extrémité As System.Windows.Forms.Label
	Public WithEvents _cmdPOUsec_1 As System.Windows.Forms.Label
	Public WithEvents _imgPouSec_Moins_1 As System.Windows.Forms.PictureBox
	Public WithEvents _imgPouSec_PLUS_1 As System.Windows.Forms.PictureBox
	Public WithEvents _urtf_dim_1 As System.Windows.Forms.Label
	Public WithEvents _lblPOUVAR_HA_1 As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_23 As System.Windows.Forms.Label
	Public WithEvents _frmPOU_1 As System.Windows.Forms.GroupBox
	Public WithEvents cmbFinMode As System.Windows.Forms.ComboBox
	Public WithEvents lblPOUSEC As System.Windows.Forms.Label
	Public WithEvents lblPOUMat As System.Windows.Forms.Label
	Public WithEvents lblPOUrev As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblPOUTYP As System.Windows.Forms.Label
	Public WithEvents frmPOU_lib As System.Windows.Forms.GroupBox
	Public WithEvents chk_VerifSecRDM As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lblDirPla As System.Windows.Forms.Label
End Class
