Partial Class BL10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' First part of the designer code: creates every control the form's fields declare, places
	''' the tab control and its pages, the general tab (titles, pagination) and the primary member's
	''' section tab, then runs the parts that set the other controls (InitializeComponentPart2 to 7).
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._Label3_2 = New System.Windows.Forms.Label()
		Me._lblGOU_NB_1 = New System.Windows.Forms.Label()
		Me._lblEpGoussetDiag_1 = New System.Windows.Forms.Label()
		Me._lblLNG_PEN_1 = New System.Windows.Forms.Label()
		Me.__SSDiag_1_TabPage1 = New System.Windows.Forms.TabPage()
		Me._txtCHP_E_1 = New System.Windows.Forms.TextBox()
		Me._txtJEU_CHP_1 = New System.Windows.Forms.TextBox()
		Me._txtSoud_Chp_Tub_1 = New System.Windows.Forms.TextBox()
		Me._txtSoud_Gou_Chp_1 = New System.Windows.Forms.TextBox()
		Me._txtCHP_B_1 = New System.Windows.Forms.TextBox()
		Me._txtCHP_H_1 = New System.Windows.Forms.TextBox()
		Me._URTF_DIM_9 = New System.Windows.Forms.Label()
		Me._URTF_DIM_5 = New System.Windows.Forms.Label()
		Me._lblDistances_1 = New System.Windows.Forms.Label()
		Me._lblChp_Tub_1 = New System.Windows.Forms.Label()
		Me._lblSoud_Gou_Chp_1 = New System.Windows.Forms.Label()
		Me._lblSOUDURES_1 = New System.Windows.Forms.Label()
		Me._Label3_3 = New System.Windows.Forms.Label()
		Me._Label1_3 = New System.Windows.Forms.Label()
		Me._lblEpGoussetDiag_3 = New System.Windows.Forms.Label()
		Me._lblChp_diag_1 = New System.Windows.Forms.Label()
		Me.__SSDiag_1_TabPage2 = New System.Windows.Forms.TabPage()
		Me._txtDIAG_ANGLE_1 = New System.Windows.Forms.TextBox()
		Me._cmbD_MAT_1 = New System.Windows.Forms.ComboBox()
		Me._chkD_TOURNE_1 = New System.Windows.Forms.CheckBox()
		Me._cmdD_SEC_1 = New System.Windows.Forms.Label()
		Me._lblDIAG_SECTION_1 = New System.Windows.Forms.Label()
		Me._lblDIAG_ANGLE_1 = New System.Windows.Forms.Label()
		Me._lblDiag_Mat_1 = New System.Windows.Forms.Label()
		Me._imgDSEC_Plus_1 = New System.Windows.Forms.PictureBox()
		Me._imgDSEC_Moins_1 = New System.Windows.Forms.PictureBox()
		Me._URTF_ROT_2 = New System.Windows.Forms.Label()
		Me.__SSDiag_1_TabPage3 = New System.Windows.Forms.TabPage()
		Me._lblPGOU_Débord_1 = New System.Windows.Forms.Label()
		Me._URTF_DIM_18 = New System.Windows.Forms.Label()
		Me._txtPGOU_Débord_1 = New System.Windows.Forms.TextBox()
		Me.__SSDiag_1_TabPage4 = New System.Windows.Forms.TabPage()
		Me._SSDiag_1 = New System.Windows.Forms.TabControl()
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
		Me._cmbDiaBou_2 = New System.Windows.Forms.ComboBox()
		Me._cmbBOU_NX_2 = New System.Windows.Forms.ComboBox()
		Me._txtBOU_DX_2 = New System.Windows.Forms.TextBox()
		Me._txtBOU_DY_2 = New System.Windows.Forms.TextBox()
		Me._cmbBOU_NY_2 = New System.Windows.Forms.ComboBox()
		Me._txtBOU_P1_2 = New System.Windows.Forms.TextBox()
		Me._txtBOU_P2_2 = New System.Windows.Forms.TextBox()
		Me._URTF_DIM_15 = New System.Windows.Forms.Label()
		Me._lblDia_bou_2 = New System.Windows.Forms.Label()
		Me._lblBOU_NB_2 = New System.Windows.Forms.Label()
		Me._lblBOU_DIST_2 = New System.Windows.Forms.Label()
		Me._lblBOU_SUIVANT_X_2 = New System.Windows.Forms.Label()
		Me._lblDispoBou_2 = New System.Windows.Forms.Label()
		Me._lblBOU_SUIVANT_Y_2 = New System.Windows.Forms.Label()
		Me._lblBOU_PINCE1_2 = New System.Windows.Forms.Label()
		Me._lblPINCE2_2 = New System.Windows.Forms.Label()
		Me.__SSDiag_2_TabPage0 = New System.Windows.Forms.TabPage()
		Me._txtJEU_POT_2 = New System.Windows.Forms.TextBox()
		Me._chkGOU_PEN_2 = New System.Windows.Forms.CheckBox()
		Me._LNG_PEN_2 = New System.Windows.Forms.TextBox()
		Me._txtGOU_B_2 = New System.Windows.Forms.TextBox()
		Me._txtGOU_H_2 = New System.Windows.Forms.TextBox()
		Me._cmbGOU_NB_2 = New System.Windows.Forms.ComboBox()
		Me._cmbGOU_POS_2 = New System.Windows.Forms.ComboBox()
		Me._txtGOU_COIN_2 = New System.Windows.Forms.TextBox()
		Me._cmbDGOU_MAT_2 = New System.Windows.Forms.ComboBox()
		Me._txtGOU_E_2 = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me._lblLNG_PEN_2 = New System.Windows.Forms.Label()
		Me._lblEpGoussetDiag_4 = New System.Windows.Forms.Label()
		Me._lblGOU_NB_2 = New System.Windows.Forms.Label()
		Me._Label3_4 = New System.Windows.Forms.Label()
		Me._lblGOU_COIN_2 = New System.Windows.Forms.Label()
		Me._lblDGOU_MAT_2 = New System.Windows.Forms.Label()
		Me._lblGOU_POS_2 = New System.Windows.Forms.Label()
		Me._Label1_7 = New System.Windows.Forms.Label()
		Me._URTF_DIM_13 = New System.Windows.Forms.Label()
		Me._URTF_DIM_12 = New System.Windows.Forms.Label()
		Me.__SSDiag_2_TabPage1 = New System.Windows.Forms.TabPage()
		Me._txtCHP_H_2 = New System.Windows.Forms.TextBox()
		Me._txtCHP_B_2 = New System.Windows.Forms.TextBox()
		Me._txtSoud_Gou_Chp_2 = New System.Windows.Forms.TextBox()
		Me._txtSoud_Chp_Tub_2 = New System.Windows.Forms.TextBox()
		Me._txtJEU_CHP_2 = New System.Windows.Forms.TextBox()
		Me._txtCHP_E_2 = New System.Windows.Forms.TextBox()
		Me._lblChp_diag_2 = New System.Windows.Forms.Label()
		Me._lblEpGoussetDiag_5 = New System.Windows.Forms.Label()
		Me._Label1_8 = New System.Windows.Forms.Label()
		Me._Label3_5 = New System.Windows.Forms.Label()
		Me._lblSOUDURES_2 = New System.Windows.Forms.Label()
		Me._lblSoud_Gou_Chp_2 = New System.Windows.Forms.Label()
		Me._lblChp_Tub_2 = New System.Windows.Forms.Label()
		Me._lblDistances_2 = New System.Windows.Forms.Label()
		Me._URTF_DIM_16 = New System.Windows.Forms.Label()
		Me._URTF_DIM_14 = New System.Windows.Forms.Label()
		Me.__SSDiag_2_TabPage2 = New System.Windows.Forms.TabPage()
		Me._chkD_TOURNE_2 = New System.Windows.Forms.CheckBox()
		Me.cmbFicBLS = New System.Windows.Forms.ComboBox()
		Me.cmdTAB_ATT = New System.Windows.Forms.Button()
		Me.txtRepChapitre = New System.Windows.Forms.TextBox()
		Me.txtRepChapitr2 = New System.Windows.Forms.TextBox()
		Me.lblOptEd = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.txtTitre_Attache = New System.Windows.Forms.TextBox()
		Me.txtTitre_Structure = New System.Windows.Forms.TextBox()
		Me.txtTitre_Etude = New System.Windows.Forms.TextBox()
		Me.lblTitre_Attache = New System.Windows.Forms.Label()
		Me.lblTitre_Structure = New System.Windows.Forms.Label()
		Me.lblTitre_Etude = New System.Windows.Forms.Label()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me._URTF_ROT_0 = New System.Windows.Forms.Label()
		Me.imgPSEC_PLUS = New System.Windows.Forms.PictureBox()
		Me.imgPSEC_Moins = New System.Windows.Forms.PictureBox()
		Me.lblP_Mat = New System.Windows.Forms.Label()
		Me.lblPrim_Angle = New System.Windows.Forms.Label()
		Me.cmdP_SEC = New System.Windows.Forms.Label()
		Me.lblPRIM_SECTION = New System.Windows.Forms.Label()
		Me.chkP_tourne = New System.Windows.Forms.CheckBox()
		Me.txtPRIM_ANGLE = New System.Windows.Forms.TextBox()
		Me._SSTabPRIM_TabPage0 = New System.Windows.Forms.TabPage()
		Me._URTF_DIM_0 = New System.Windows.Forms.Label()
		Me.lblGOU_POT_MAT = New System.Windows.Forms.Label()
		Me.lblGOU_POT_EP = New System.Windows.Forms.Label()
		Me._URTF_DIM_2 = New System.Windows.Forms.Label()
		Me._lbl_PWELD_a_1 = New System.Windows.Forms.Label()
		Me._Label1_0 = New System.Windows.Forms.Label()
		Me._lbl_PWELD_mat_0 = New System.Windows.Forms.Label()
		Me._URTF_DIM_21 = New System.Windows.Forms.Label()
		Me._URTF_DIM_20 = New System.Windows.Forms.Label()
		Me.lblPGOU_dx_arriere = New System.Windows.Forms.Label()
		Me.lblPGOU_dx_avant = New System.Windows.Forms.Label()
		Me.lblPGOU_Décalages = New System.Windows.Forms.Label()
		Me.lbl_PGOU_PostTrait = New System.Windows.Forms.Label()
		Me.txtGOU_POT_EP = New System.Windows.Forms.TextBox()
		Me.cmbMAT = New System.Windows.Forms.ComboBox()
		Me.txt_PWELD_a = New System.Windows.Forms.TextBox()
		Me.cmb_PWELD_mat = New System.Windows.Forms.ComboBox()
		Me.txtPGOU_dx_arriere = New System.Windows.Forms.TextBox()
		Me.txtPGOU_dx_avant = New System.Windows.Forms.TextBox()
		Me.cmb_PGOU_PostTrait = New System.Windows.Forms.ComboBox()
		Me.txt_PGOU_SupprBord_Lst = New System.Windows.Forms.TextBox()
		Me._SSTabPRIM_TabPage1 = New System.Windows.Forms.TabPage()
		Me.SSTabPRIM = New System.Windows.Forms.TabControl()
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me._chk_CopieDiag1_2 = New System.Windows.Forms.CheckBox()
		Me._chk_CopieDiag1_1 = New System.Windows.Forms.CheckBox()
		Me._cmdCopierToutDiag_2 = New System.Windows.Forms.Button()
		Me._cmdCopierToutDiag_1 = New System.Windows.Forms.Button()
		Me.cmbNbreDiag = New System.Windows.Forms.ComboBox()
		Me._Label1_2 = New System.Windows.Forms.Label()
		Me.cmbClasseBou = New System.Windows.Forms.ComboBox()
		Me._cmbBOU_NX_0 = New System.Windows.Forms.ComboBox()
		Me._txtBOU_DX_0 = New System.Windows.Forms.TextBox()
		Me._txtBOU_DY_0 = New System.Windows.Forms.TextBox()
		Me._cmbBOU_NY_0 = New System.Windows.Forms.ComboBox()
		Me._txtBOU_P1_0 = New System.Windows.Forms.TextBox()
		Me._txtBOU_P2_0 = New System.Windows.Forms.TextBox()
		Me._cmbDiaBou_0 = New System.Windows.Forms.ComboBox()
		Me._URTF_DIM_6 = New System.Windows.Forms.Label()
		Me._lblBOU_NB_0 = New System.Windows.Forms.Label()
		Me._lblBOU_DIST_0 = New System.Windows.Forms.Label()
		Me._lblBOU_SUIVANT_X_0 = New System.Windows.Forms.Label()
		Me._lblDispoBou_0 = New System.Windows.Forms.Label()
		Me._lblBOU_SUIVANT_Y_0 = New System.Windows.Forms.Label()
		Me._lblBOU_PINCE1_0 = New System.Windows.Forms.Label()
		Me._lblPINCE2_0 = New System.Windows.Forms.Label()
		Me.lblChp_Tub = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblChp_diag = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDGOU_MAT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDIAG_ANGLE = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDIAG_SECTION = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDia_bou = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDiag_Mat = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDispoBou = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblDistances = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblEpGoussetDiag = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblGOU_COIN = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblGOU_NB = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblGOU_POS = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblLNG_PEN = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblPGOU_Débord = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblPINCE2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblSOUDURES = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblSoud_Gou_Chp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lbl_PWELD_a = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lbl_PWELD_mat = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.txtBOU_DX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBOU_DY = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBOU_P1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBOU_P2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtCHP_B = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtCHP_E = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtCHP_H = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtDIAG_ANGLE = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtGOU_B = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtGOU_COIN = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtGOU_E = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtGOU_H = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtJEU_CHP = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtJEU_POT = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtPGOU_Débord = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtSoud_Chp_Tub = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtSoud_Gou_Chp = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.chk_PGOU_ini = New System.Windows.Forms.CheckBox()
		Me._lblDia_bou_0 = New System.Windows.Forms.Label()
		Me.__SSDiag_0_TabPage0 = New System.Windows.Forms.TabPage()
		Me._txtJEU_POT_0 = New System.Windows.Forms.TextBox()
		Me._txtGOU_E_0 = New System.Windows.Forms.TextBox()
		Me._chkGOU_PEN_0 = New System.Windows.Forms.CheckBox()
		Me._LNG_PEN_0 = New System.Windows.Forms.TextBox()
		Me._txtGOU_B_0 = New System.Windows.Forms.TextBox()
		Me._txtGOU_H_0 = New System.Windows.Forms.TextBox()
		Me._cmbGOU_NB_0 = New System.Windows.Forms.ComboBox()
		Me._cmbGOU_POS_0 = New System.Windows.Forms.ComboBox()
		Me._txtGOU_COIN_0 = New System.Windows.Forms.TextBox()
		Me._cmbDGOU_MAT_0 = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me._URTF_DIM_11 = New System.Windows.Forms.Label()
		Me._URTF_DIM_1 = New System.Windows.Forms.Label()
		Me._lblGOU_POS_0 = New System.Windows.Forms.Label()
		Me._Label1_5 = New System.Windows.Forms.Label()
		Me._lblLNG_PEN_0 = New System.Windows.Forms.Label()
		Me._lblEpGoussetDiag_0 = New System.Windows.Forms.Label()
		Me._lblGOU_NB_0 = New System.Windows.Forms.Label()
		Me._Label3_0 = New System.Windows.Forms.Label()
		Me._lblGOU_COIN_0 = New System.Windows.Forms.Label()
		Me._lblDGOU_MAT_0 = New System.Windows.Forms.Label()
		Me.__SSDiag_0_TabPage1 = New System.Windows.Forms.TabPage()
		Me.cmbQsoud = New System.Windows.Forms.ComboBox()
		Me._txtCHP_E_0 = New System.Windows.Forms.TextBox()
		Me._txtCHP_H_0 = New System.Windows.Forms.TextBox()
		Me._txtCHP_B_0 = New System.Windows.Forms.TextBox()
		Me._txtSoud_Gou_Chp_0 = New System.Windows.Forms.TextBox()
		Me._txtSoud_Chp_Tub_0 = New System.Windows.Forms.TextBox()
		Me._txtJEU_CHP_0 = New System.Windows.Forms.TextBox()
		Me.lbl_SWLD_mat = New System.Windows.Forms.Label()
		Me._URTF_DIM_7 = New System.Windows.Forms.Label()
		Me._URTF_DIM_4 = New System.Windows.Forms.Label()
		Me._lblChp_diag_0 = New System.Windows.Forms.Label()
		Me._lblEpGoussetDiag_2 = New System.Windows.Forms.Label()
		Me._Label1_1 = New System.Windows.Forms.Label()
		Me._Label3_1 = New System.Windows.Forms.Label()
		Me._lblSOUDURES_0 = New System.Windows.Forms.Label()
		Me._lblSoud_Gou_Chp_0 = New System.Windows.Forms.Label()
		Me._lblChp_Tub_0 = New System.Windows.Forms.Label()
		Me._lblDistances_0 = New System.Windows.Forms.Label()
		Me.__SSDiag_0_TabPage2 = New System.Windows.Forms.TabPage()
		Me._txtDIAG_ANGLE_0 = New System.Windows.Forms.TextBox()
		Me._cmbD_MAT_0 = New System.Windows.Forms.ComboBox()
		Me._chkD_TOURNE_0 = New System.Windows.Forms.CheckBox()
		Me._lblDIAG_ANGLE_0 = New System.Windows.Forms.Label()
		Me._lblDiag_Mat_0 = New System.Windows.Forms.Label()
		Me._URTF_ROT_1 = New System.Windows.Forms.Label()
		Me._imgDSEC_Plus_0 = New System.Windows.Forms.PictureBox()
		Me._imgDSEC_Moins_0 = New System.Windows.Forms.PictureBox()
		Me._cmdD_SEC_0 = New System.Windows.Forms.Label()
		Me._lblDIAG_SECTION_0 = New System.Windows.Forms.Label()
		Me.__SSDiag_0_TabPage3 = New System.Windows.Forms.TabPage()
		Me._lblPGOU_Débord_0 = New System.Windows.Forms.Label()
		Me._URTF_DIM_17 = New System.Windows.Forms.Label()
		Me._txtPGOU_Débord_0 = New System.Windows.Forms.TextBox()
		Me.__SSDiag_0_TabPage4 = New System.Windows.Forms.TabPage()
		Me._SSDiag_0 = New System.Windows.Forms.TabControl()
		Me.lblNbreDiag = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
		Me._Label1_4 = New System.Windows.Forms.Label()
		Me._txtBOU_DX_1 = New System.Windows.Forms.TextBox()
		Me._txtBOU_P2_1 = New System.Windows.Forms.TextBox()
		Me._txtBOU_P1_1 = New System.Windows.Forms.TextBox()
		Me._cmbBOU_NY_1 = New System.Windows.Forms.ComboBox()
		Me._txtBOU_DY_1 = New System.Windows.Forms.TextBox()
		Me._cmbBOU_NX_1 = New System.Windows.Forms.ComboBox()
		Me._cmbDiaBou_1 = New System.Windows.Forms.ComboBox()
		Me._URTF_DIM_8 = New System.Windows.Forms.Label()
		Me._lblPINCE2_1 = New System.Windows.Forms.Label()
		Me._lblBOU_PINCE1_1 = New System.Windows.Forms.Label()
		Me._lblBOU_SUIVANT_Y_1 = New System.Windows.Forms.Label()
		Me._lblDispoBou_1 = New System.Windows.Forms.Label()
		Me._lblBOU_SUIVANT_X_1 = New System.Windows.Forms.Label()
		Me._lblBOU_DIST_1 = New System.Windows.Forms.Label()
		Me._lblBOU_NB_1 = New System.Windows.Forms.Label()
		Me._lblDia_bou_1 = New System.Windows.Forms.Label()
		Me.__SSDiag_1_TabPage0 = New System.Windows.Forms.TabPage()
		Me._txtJEU_POT_1 = New System.Windows.Forms.TextBox()
		Me._txtGOU_E_1 = New System.Windows.Forms.TextBox()
		Me._cmbDGOU_MAT_1 = New System.Windows.Forms.ComboBox()
		Me._txtGOU_COIN_1 = New System.Windows.Forms.TextBox()
		Me._cmbGOU_POS_1 = New System.Windows.Forms.ComboBox()
		Me._cmbGOU_NB_1 = New System.Windows.Forms.ComboBox()
		Me._txtGOU_H_1 = New System.Windows.Forms.TextBox()
		Me._txtGOU_B_1 = New System.Windows.Forms.TextBox()
		Me._LNG_PEN_1 = New System.Windows.Forms.TextBox()
		Me._chkGOU_PEN_1 = New System.Windows.Forms.CheckBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me._URTF_DIM_10 = New System.Windows.Forms.Label()
		Me._URTF_DIM_3 = New System.Windows.Forms.Label()
		Me._Label1_6 = New System.Windows.Forms.Label()
		Me._lblGOU_POS_1 = New System.Windows.Forms.Label()
		Me._lblDGOU_MAT_1 = New System.Windows.Forms.Label()
		Me._lblGOU_COIN_1 = New System.Windows.Forms.Label()
		Me.cmbP_MAT = New System.Windows.Forms.ComboBox()
		Me._cmbD_MAT_2 = New System.Windows.Forms.ComboBox()
		Me._txtDIAG_ANGLE_2 = New System.Windows.Forms.TextBox()
		Me._URTF_ROT_3 = New System.Windows.Forms.Label()
		Me._imgDSEC_Moins_2 = New System.Windows.Forms.PictureBox()
		Me._imgDSEC_Plus_2 = New System.Windows.Forms.PictureBox()
		Me._lblDiag_Mat_2 = New System.Windows.Forms.Label()
		Me._lblDIAG_ANGLE_2 = New System.Windows.Forms.Label()
		Me._lblDIAG_SECTION_2 = New System.Windows.Forms.Label()
		Me._cmdD_SEC_2 = New System.Windows.Forms.Label()
		Me.__SSDiag_2_TabPage3 = New System.Windows.Forms.TabPage()
		Me._lblPGOU_Débord_2 = New System.Windows.Forms.Label()
		Me._URTF_DIM_19 = New System.Windows.Forms.Label()
		Me._txtPGOU_Débord_2 = New System.Windows.Forms.TextBox()
		Me.__SSDiag_2_TabPage4 = New System.Windows.Forms.TabPage()
		Me._SSDiag_2 = New System.Windows.Forms.TabControl()
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
		Me.chk_NoVerif_EpChp = New System.Windows.Forms.CheckBox()
		Me.chk_FiletageNoCis = New System.Windows.Forms.CheckBox()
		Me.chk_DeformationGenante = New System.Windows.Forms.CheckBox()
		Me.chk_PGOU_NoPince = New System.Windows.Forms.CheckBox()
		Me.chk_SBAR_NoVerif = New System.Windows.Forms.CheckBox()
		Me.lbl_NoVerif = New System.Windows.Forms.Label()
		Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
		Me.SSTab1 = New System.Windows.Forms.TabControl()
		Me.imgEFFORTS = New System.Windows.Forms.PictureBox()
		Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox()
		Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox()
		Me.imgTRACER = New System.Windows.Forms.PictureBox()
		Me.imgDISP = New System.Windows.Forms.PictureBox()
		Me.imgNOTE = New System.Windows.Forms.PictureBox()
		Me.imgAIDE = New System.Windows.Forms.PictureBox()
		Me.imgSAVE = New System.Windows.Forms.PictureBox()
		Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox()
		Me.imgVALIDER = New System.Windows.Forms.PictureBox()
		Me.imgQUIT = New System.Windows.Forms.PictureBox()
		Me.LNG_PEN = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.SSDiag = New Microsoft.VisualBasic.Compatibility.VB6.TabControlArray(Me.components)
		Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.URTF_ROT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.chkD_TOURNE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkGOU_PEN = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_CopieDiag1 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.cmbBOU_NX = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbBOU_NY = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbDGOU_MAT = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbD_MAT = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbDiaBou = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbGOU_NB = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbGOU_POS = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmdCopierToutDiag = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.cmdD_SEC = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.imgDSEC_Moins = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.imgDSEC_Plus = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.lblBOU_DIST = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblBOU_NB = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblBOU_PINCE1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblBOU_SUIVANT_X = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblBOU_SUIVANT_Y = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me.SSTabPRIM.SuspendLayout()
		Me._SSTabPRIM_TabPage0.SuspendLayout()
		Me._SSTabPRIM_TabPage1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._SSDiag_0.SuspendLayout()
		Me.__SSDiag_0_TabPage0.SuspendLayout()
		Me.__SSDiag_0_TabPage1.SuspendLayout()
		Me.__SSDiag_0_TabPage2.SuspendLayout()
		Me.__SSDiag_0_TabPage3.SuspendLayout()
		Me.__SSDiag_0_TabPage4.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me._SSDiag_1.SuspendLayout()
		Me.__SSDiag_1_TabPage0.SuspendLayout()
		Me.__SSDiag_1_TabPage1.SuspendLayout()
		Me.__SSDiag_1_TabPage2.SuspendLayout()
		Me.__SSDiag_1_TabPage3.SuspendLayout()
		Me.__SSDiag_1_TabPage4.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		Me._SSDiag_2.SuspendLayout()
		Me.__SSDiag_2_TabPage0.SuspendLayout()
		Me.__SSDiag_2_TabPage1.SuspendLayout()
		Me.__SSDiag_2_TabPage2.SuspendLayout()
		Me.__SSDiag_2_TabPage3.SuspendLayout()
		Me.__SSDiag_2_TabPage4.SuspendLayout()
		Me._SSTab1_TabPage5.SuspendLayout()
		CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgDSEC_Moins_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._imgDSEC_Plus_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LNG_PEN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SSDiag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.URTF_ROT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkD_TOURNE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkGOU_PEN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_CopieDiag1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbBOU_NX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbBOU_NY, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbDGOU_MAT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbDiaBou, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbGOU_NB, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbGOU_POS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdCopierToutDiag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBOU_DIST, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBOU_NB, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBOU_PINCE1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBOU_SUIVANT_X, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBOU_SUIVANT_Y, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblChp_Tub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblChp_diag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDGOU_MAT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDIAG_ANGLE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDIAG_SECTION, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDia_bou, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDiag_Mat, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDispoBou, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDistances, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEpGoussetDiag, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGOU_COIN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGOU_NB, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGOU_POS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLNG_PEN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPGOU_Débord, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPINCE2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSOUDURES, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSoud_Gou_Chp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl_PWELD_a, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl_PWELD_mat, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBOU_DX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBOU_DY, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBOU_P1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBOU_P2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCHP_B, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCHP_E, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCHP_H, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGOU_B, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGOU_COIN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGOU_E, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGOU_H, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtJEU_CHP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtJEU_POT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPGOU_Débord, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSoud_Chp_Tub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSoud_Gou_Chp, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(1, 38)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(480, 285)
		Me.SSTab1.TabIndex = 0
		'
		'general tab, titles and pagination (the layout of the other joint forms)
		'
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.cmbFicBLS.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFicBLS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFicBLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFicBLS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFicBLS.Location = New System.Drawing.Point(384, 8)
		Me.cmbFicBLS.Name = "cmbFicBLS"
		Me.cmbFicBLS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFicBLS.Size = New System.Drawing.Size(95, 22)
		Me.cmbFicBLS.TabIndex = 69
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage0.Controls.Add(Me.cmdTAB_ATT)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame4)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(472, 259)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "#-853#''Gén"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.txtTitre_Etude)
		Me.Frame1.Controls.Add(Me.txtTitre_Structure)
		Me.Frame1.Controls.Add(Me.txtTitre_Attache)
		Me.Frame1.Controls.Add(Me.lblTitre_Etude)
		Me.Frame1.Controls.Add(Me.lblTitre_Structure)
		Me.Frame1.Controls.Add(Me.lblTitre_Attache)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 13)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(425, 83)
		Me.Frame1.TabIndex = 14
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "#-849#''Titres"
		Me.txtTitre_Etude.AcceptsReturn = True
		Me.txtTitre_Etude.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitre_Etude.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTitre_Etude.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitre_Etude.Location = New System.Drawing.Point(64, 14)
		Me.txtTitre_Etude.MaxLength = 0
		Me.txtTitre_Etude.Name = "txtTitre_Etude"
		Me.txtTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitre_Etude.Size = New System.Drawing.Size(353, 20)
		Me.txtTitre_Etude.TabIndex = 17
		Me.txtTitre_Structure.AcceptsReturn = True
		Me.txtTitre_Structure.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitre_Structure.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTitre_Structure.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitre_Structure.Location = New System.Drawing.Point(64, 35)
		Me.txtTitre_Structure.MaxLength = 0
		Me.txtTitre_Structure.Name = "txtTitre_Structure"
		Me.txtTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitre_Structure.Size = New System.Drawing.Size(353, 20)
		Me.txtTitre_Structure.TabIndex = 16
		Me.txtTitre_Attache.AcceptsReturn = True
		Me.txtTitre_Attache.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitre_Attache.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTitre_Attache.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitre_Attache.Location = New System.Drawing.Point(64, 56)
		Me.txtTitre_Attache.MaxLength = 0
		Me.txtTitre_Attache.Name = "txtTitre_Attache"
		Me.txtTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitre_Attache.Size = New System.Drawing.Size(353, 20)
		Me.txtTitre_Attache.TabIndex = 15
		Me.lblTitre_Etude.AutoSize = True
		Me.lblTitre_Etude.BackColor = System.Drawing.Color.Transparent
		Me.lblTitre_Etude.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitre_Etude.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 17)
		Me.lblTitre_Etude.Name = "lblTitre_Etude"
		Me.lblTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitre_Etude.Size = New System.Drawing.Size(72, 14)
		Me.lblTitre_Etude.TabIndex = 20
		Me.lblTitre_Etude.Text = "#-850#''étude"
		Me.lblTitre_Structure.AutoSize = True
		Me.lblTitre_Structure.BackColor = System.Drawing.Color.Transparent
		Me.lblTitre_Structure.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitre_Structure.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 38)
		Me.lblTitre_Structure.Name = "lblTitre_Structure"
		Me.lblTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitre_Structure.Size = New System.Drawing.Size(89, 14)
		Me.lblTitre_Structure.TabIndex = 19
		Me.lblTitre_Structure.Text = "#-851#''structure"
		Me.lblTitre_Attache.AutoSize = True
		Me.lblTitre_Attache.BackColor = System.Drawing.Color.Transparent
		Me.lblTitre_Attache.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitre_Attache.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 59)
		Me.lblTitre_Attache.Name = "lblTitre_Attache"
		Me.lblTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitre_Attache.Size = New System.Drawing.Size(83, 14)
		Me.lblTitre_Attache.TabIndex = 18
		Me.lblTitre_Attache.Text = "#-388#''Attache"
		Me.cmdTAB_ATT.BackColor = System.Drawing.Color.Transparent
		Me.cmdTAB_ATT.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTAB_ATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTAB_ATT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTAB_ATT.Location = New System.Drawing.Point(8, 100)
		Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
		Me.cmdTAB_ATT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTAB_ATT.Size = New System.Drawing.Size(161, 33)
		Me.cmdTAB_ATT.TabIndex = 21
		Me.cmdTAB_ATT.Text = "table des attaches du groupe"
		Me.cmdTAB_ATT.UseVisualStyleBackColor = False
		Me.Frame4.BackColor = System.Drawing.Color.Transparent
		Me.Frame4.Controls.Add(Me.txtRepChapitre)
		Me.Frame4.Controls.Add(Me.txtRepChapitr2)
		Me.Frame4.Controls.Add(Me.lblOptEd)
		Me.Frame4.Controls.Add(Me.Label9)
		Me.Frame4.Controls.Add(Me.Label8)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 136)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(425, 46)
		Me.Frame4.TabIndex = 62
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Pagination"
		Me.txtRepChapitre.AcceptsReturn = True
		Me.txtRepChapitre.BackColor = System.Drawing.SystemColors.Window
		Me.txtRepChapitre.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRepChapitre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRepChapitre.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRepChapitre.Location = New System.Drawing.Point(56, 16)
		Me.txtRepChapitre.MaxLength = 0
		Me.txtRepChapitre.Name = "txtRepChapitre"
		Me.txtRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRepChapitre.Size = New System.Drawing.Size(41, 20)
		Me.txtRepChapitre.TabIndex = 64
		Me.txtRepChapitr2.AcceptsReturn = True
		Me.txtRepChapitr2.BackColor = System.Drawing.SystemColors.Window
		Me.txtRepChapitr2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRepChapitr2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRepChapitr2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRepChapitr2.Location = New System.Drawing.Point(168, 16)
		Me.txtRepChapitr2.MaxLength = 0
		Me.txtRepChapitr2.Name = "txtRepChapitr2"
		Me.txtRepChapitr2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRepChapitr2.Size = New System.Drawing.Size(57, 20)
		Me.txtRepChapitr2.TabIndex = 63
		Me.txtRepChapitr2.Text = "Text1"
		Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
		Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOptEd.Location = New System.Drawing.Point(319, 19)
		Me.lblOptEd.Name = "lblOptEd"
		Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOptEd.Size = New System.Drawing.Size(73, 17)
		Me.lblOptEd.TabIndex = 67
		Me.lblOptEd.Text = "Label1"
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(9, 19)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(41, 14)
		Me.Label9.TabIndex = 66
		Me.Label9.Text = "préfixe"
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(121, 19)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(41, 14)
		Me.Label8.TabIndex = 65
		Me.Label8.Text = "suffixe"
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		'
		'primary member tab: its section, material and angle; its gusset page is set in Part2
		'
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me.SSTabPRIM)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(472, 259)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Montant"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		Me.SSTabPRIM.Controls.Add(Me._SSTabPRIM_TabPage0)
		Me.SSTabPRIM.Controls.Add(Me._SSTabPRIM_TabPage1)
		Me.SSTabPRIM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTabPRIM.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTabPRIM.Location = New System.Drawing.Point(3, 20)
		Me.SSTabPRIM.Name = "SSTabPRIM"
		Me.SSTabPRIM.SelectedIndex = 0
		Me.SSTabPRIM.Size = New System.Drawing.Size(465, 232)
		Me.SSTabPRIM.TabIndex = 1
		Me._SSTabPRIM_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.lblPRIM_SECTION)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.cmdP_SEC)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.imgPSEC_Moins)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.imgPSEC_PLUS)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.chkP_tourne)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.lblPrim_Angle)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.txtPRIM_ANGLE)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me._URTF_ROT_0)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.lblP_Mat)
		Me._SSTabPRIM_TabPage0.Controls.Add(Me.cmbP_MAT)
		Me._SSTabPRIM_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTabPRIM_TabPage0.Name = "_SSTabPRIM_TabPage0"
		Me._SSTabPRIM_TabPage0.Size = New System.Drawing.Size(457, 206)
		Me._SSTabPRIM_TabPage0.TabIndex = 0
		Me._SSTabPRIM_TabPage0.Text = "#-548#''sec"
		Me._SSTabPRIM_TabPage0.UseVisualStyleBackColor = True
		Me.imgPSEC_Moins.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPSEC_Moins.Location = New System.Drawing.Point(264, 12)
		Me.imgPSEC_Moins.Name = "imgPSEC_Moins"
		Me.imgPSEC_Moins.Size = New System.Drawing.Size(17, 17)
		Me.imgPSEC_Moins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.imgPSEC_Moins.TabStop = False
		Me.imgPSEC_PLUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPSEC_PLUS.Location = New System.Drawing.Point(280, 12)
		Me.imgPSEC_PLUS.Name = "imgPSEC_PLUS"
		Me.imgPSEC_PLUS.Size = New System.Drawing.Size(17, 17)
		Me.imgPSEC_PLUS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.imgPSEC_PLUS.TabStop = False
		Me._URTF_ROT_0.AutoSize = True
		Me._URTF_ROT_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_ROT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.URTF_ROT.SetIndex(Me._URTF_ROT_0, CType(0, Short))
		Me._URTF_ROT_0.Location = New System.Drawing.Point(175, 55)
		Me._URTF_ROT_0.Name = "_URTF_ROT_0"
		Me._URTF_ROT_0.Size = New System.Drawing.Size(60, 14)
		Me._URTF_ROT_0.Text = "URTF_ROT"
		Me.lblP_Mat.AutoSize = True
		Me.lblP_Mat.BackColor = System.Drawing.Color.Transparent
		Me.lblP_Mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblP_Mat.Location = New System.Drawing.Point(8, 83)
		Me.lblP_Mat.Name = "lblP_Mat"
		Me.lblP_Mat.Size = New System.Drawing.Size(40, 14)
		Me.lblPGOU_Décalages.AutoSize = True
		Me.lblPGOU_Décalages.BackColor = System.Drawing.Color.Transparent
		Me.lblPGOU_Décalages.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPGOU_Décalages.Location = New System.Drawing.Point(260, 6)
		Me.lblPGOU_Décalages.Name = "lblPGOU_Décalages"
		Me.lblPGOU_Décalages.Size = New System.Drawing.Size(60, 14)
		Me.lblPGOU_Décalages.Text = "Décalages"
		Me.__SSDiag_0_TabPage1.Controls.Add(Me._Label1_2)
		Me.__SSDiag_1_TabPage1.Controls.Add(Me._Label1_4)
		'
		'the other tabs, the diagonals and the icon bar
		'
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
		InitializeComponentPart7()
	End Sub
#End Region
End Class
