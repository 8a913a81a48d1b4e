Partial Friend Class BL02
    ' The part of the designer that creates and places the controls the other pieces declare:
    ' each control in the frame or tab page it is declared with, one under the other.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgSEC_POTEAU = New System.Windows.Forms.PictureBox()
        Me.imgSEC_POTEAU_Moins = New System.Windows.Forms.PictureBox()
        Me.imgSEC_POTEAU_Plus = New System.Windows.Forms.PictureBox()
        Me.lblPOTEAU_mat = New System.Windows.Forms.Label()
        Me.cmbPOTEAU_mat = New System.Windows.Forms.ComboBox()
        Me.cmdTAB_ATT = New System.Windows.Forms.Button()
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox()
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox()
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox()
        Me.lblTitre_Attache = New System.Windows.Forms.Label()
        Me.lblTitre_Structure = New System.Windows.Forms.Label()
        Me.lblTitre_Etude = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lblAcierPlats = New System.Windows.Forms.Label()
        Me.txtPlatine_TrouModeVal = New System.Windows.Forms.TextBox()
        Me.cmbPlatine_TrouMode = New System.Windows.Forms.ComboBox()
        Me.cmb_EpCalage = New System.Windows.Forms.ComboBox()
        Me.cmbEPRE = New System.Windows.Forms.ComboBox()
        Me.cmbEPLA = New System.Windows.Forms.ComboBox()
        Me.txtHPLA = New System.Windows.Forms.TextBox()
        Me.txtLPLA = New System.Windows.Forms.TextBox()
        Me.chkHPLA = New System.Windows.Forms.CheckBox()
        Me.chkLPLA = New System.Windows.Forms.CheckBox()
        Me.chkEPLA = New System.Windows.Forms.CheckBox()
        Me._URTF_DIM_2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_EpCalage = New System.Windows.Forms.Label()
        Me.lblEPRE = New System.Windows.Forms.Label()
        Me._URTF_DIM_1 = New System.Windows.Forms.Label()
        Me.lblEpPRE = New System.Windows.Forms.Label()
        Me.frmPLATINE = New System.Windows.Forms.GroupBox()
        Me.cmbAcierPlats = New System.Windows.Forms.ComboBox()
        Me.chk_Verif_PLA_soudable = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblTIG_ModeFlexion = New System.Windows.Forms.Label()
        Me._URTF_DIM_3 = New System.Windows.Forms.Label()
        Me.lbl_Plaquettes = New System.Windows.Forms.Label()
        Me.cmb_SensCrosses = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_CLS = New System.Windows.Forms.ComboBox()
        Me.chkDIABOU = New System.Windows.Forms.CheckBox()
        Me.cmbTIG_DIA = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_ADHERENCE = New System.Windows.Forms.ComboBox()
        Me.cmbTIG_TYP = New System.Windows.Forms.ComboBox()
        Me.chkLTIG = New System.Windows.Forms.CheckBox()
        Me.txtLTIG = New System.Windows.Forms.TextBox()
        Me.lbl_SensCrosses = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblADHERENCE = New System.Windows.Forms.Label()
        Me.lblTYPE = New System.Windows.Forms.Label()
        Me.frmTIGE = New System.Windows.Forms.GroupBox()
        Me.txtCOTT0 = New System.Windows.Forms.TextBox()
        Me.chkCOTT0 = New System.Windows.Forms.CheckBox()
        Me.frmFILE_ART = New System.Windows.Forms.GroupBox()
        Me.cmbNBTIG = New System.Windows.Forms.ComboBox()
        Me._OptPOS_0 = New System.Windows.Forms.RadioButton()
        Me._OptPOS_1 = New System.Windows.Forms.RadioButton()
        Me.chkCOTL = New System.Windows.Forms.CheckBox()
        Me.txtCOTL = New System.Windows.Forms.TextBox()
        Me.chkCOTT = New System.Windows.Forms.CheckBox()
        Me.txtCOTT = New System.Windows.Forms.TextBox()
        Me.chkCOTM = New System.Windows.Forms.CheckBox()
        Me.txtCOTM = New System.Windows.Forms.TextBox()
        Me.chkNBTIG = New System.Windows.Forms.CheckBox()
        Me.frmFILE_ENC = New System.Windows.Forms.GroupBox()
        Me.chkToujoursTiges = New System.Windows.Forms.CheckBox()
        Me.cmbTIG_ModeFlexion = New System.Windows.Forms.ComboBox()
        Me.txtPLAQUETTE_DimModeVal = New System.Windows.Forms.TextBox()
        Me.cmbPLAQUETTE_DimMode = New System.Windows.Forms.ComboBox()
        Me.cmb_EpPlaquette = New System.Windows.Forms.ComboBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtPSI = New System.Windows.Forms.TextBox()
        Me.txtANGLE = New System.Windows.Forms.ComboBox()
        Me.cmbEpRaidHoriz = New System.Windows.Forms.ComboBox()
        Me.cmbEpRaidObliq = New System.Windows.Forms.ComboBox()
        Me.txtRaidARTHaut = New System.Windows.Forms.TextBox()
        Me.txtRaidArtLarg = New System.Windows.Forms.TextBox()
        Me.txtD_RAID = New System.Windows.Forms.TextBox()
        Me.lblRaidARTHaut = New System.Windows.Forms.Label()
        Me.lblRaidARTLarg = New System.Windows.Forms.Label()
        Me.lbl2Angle = New System.Windows.Forms.Label()
        Me.lblEpRaidHoriz = New System.Windows.Forms.Label()
        Me.lblEpRaidObliq = New System.Windows.Forms.Label()
        Me.lblD_RAID = New System.Windows.Forms.Label()
        Me.frmRAID_ART = New System.Windows.Forms.GroupBox()
        Me._cmbERAID_1 = New System.Windows.Forms.ComboBox()
        Me._cmbERAID_0 = New System.Windows.Forms.ComboBox()
        Me._chkRAID_0 = New System.Windows.Forms.CheckBox()
        Me._chKHRAID_0 = New System.Windows.Forms.CheckBox()
        Me._txtHRAID_0 = New System.Windows.Forms.TextBox()
        Me._chkERAID_0 = New System.Windows.Forms.CheckBox()
        Me._chkRAID_1 = New System.Windows.Forms.CheckBox()
        Me._chKHRAID_1 = New System.Windows.Forms.CheckBox()
        Me._txtHRAID_1 = New System.Windows.Forms.TextBox()
        Me._chkERAID_1 = New System.Windows.Forms.CheckBox()
        Me.frmRAID = New System.Windows.Forms.GroupBox()
        Me.lblCoefPlastiq = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtEbeton = New System.Windows.Forms.TextBox()
        Me.txtCON = New System.Windows.Forms.TextBox()
        Me._URTF_PRSBA_1 = New System.Windows.Forms.Label()
        Me._URTF_PRSBA_0 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtROTMAX = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.frmDIVERS = New System.Windows.Forms.GroupBox()
        Me.txtHMAS = New System.Windows.Forms.TextBox()
        Me.txtLMAS = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.frmMASSIF = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmbENC_beche_position = New System.Windows.Forms.ComboBox()
        Me.txtLBECHE = New System.Windows.Forms.TextBox()
        Me.chkLBECHE = New System.Windows.Forms.CheckBox()
        Me.chkHBECHE = New System.Windows.Forms.CheckBox()
        Me.chkToujoursBeche = New System.Windows.Forms.CheckBox()
        Me.chkNoEffHoriz = New System.Windows.Forms.CheckBox()
        Me.cmbBECHE_MAT = New System.Windows.Forms.ComboBox()
        Me.lblENC_beche_position_Nota = New System.Windows.Forms.Label()
        Me._URTF_DIM_0 = New System.Windows.Forms.Label()
        Me.cmdSECTION_BECHE = New System.Windows.Forms.Label()
        Me.imgSEC_BECHE_Moins = New System.Windows.Forms.PictureBox()
        Me.imgSEC_BECHE_PLUS = New System.Windows.Forms.PictureBox()
        Me.imgSEC_BECHE = New System.Windows.Forms.PictureBox()
        Me.lblBECHE_sec = New System.Windows.Forms.Label()
        Me.lblENC_beche_position = New System.Windows.Forms.Label()
        Me.lblBECHE_Mat = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me._txtLONMINI_4 = New System.Windows.Forms.TextBox()
        Me._txtLONMINI_3 = New System.Windows.Forms.TextBox()
        Me._txtLONMINI_2 = New System.Windows.Forms.TextBox()
        Me._txtLONMINI_1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtEpMaxPlaEncNoRaid = New System.Windows.Forms.TextBox()
        Me.lblEpMaxPlaEncNoRaid = New System.Windows.Forms.Label()
        Me.lblRaidPiedEncas = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.imgVISION = New System.Windows.Forms.PictureBox()
        Me.imgSAVE = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox()
        Me.imgTRACEUR = New System.Windows.Forms.PictureBox()
        Me.imgDISP = New System.Windows.Forms.PictureBox()
        Me.imgNOTE = New System.Windows.Forms.PictureBox()
        Me.imgEFF = New System.Windows.Forms.PictureBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgMAXI = New System.Windows.Forms.PictureBox()
        Me.imgMINI = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.imgVAL = New System.Windows.Forms.PictureBox()
        Me.imgAPPLIQUE = New System.Windows.Forms.PictureBox()
        Me.cmbFicBLS = New System.Windows.Forms.ComboBox()
        Me.lblPOTEAU_sec = New System.Windows.Forms.Label()
        Me.cmdSECTION_POTEAU = New System.Windows.Forms.Label()
        Me.lblTIG_PRE_NoShear = New System.Windows.Forms.Label()
        Me.chkTIG_PRE_NoShear = New System.Windows.Forms.CheckBox()
        Me.chk_BCH_NoVerif_DIM = New System.Windows.Forms.CheckBox()
        Me.URTF_ROT = New System.Windows.Forms.Label()
        Me.cmbRaidART_Position = New System.Windows.Forms.ComboBox()
        Me.lblRaidART_Position = New System.Windows.Forms.Label()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OptPOS = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.URTF_PRSBA = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.chKHRAID = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkERAID = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkRAID = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmbERAID = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.txtHRAID = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtLONMINI = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SuspendLayout()
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me.OptPOS.SetIndex(Me._OptPOS_0, CType(0, Short))
        Me.OptPOS.SetIndex(Me._OptPOS_1, CType(1, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me.URTF_PRSBA.SetIndex(Me._URTF_PRSBA_1, CType(1, Short))
        Me.URTF_PRSBA.SetIndex(Me._URTF_PRSBA_0, CType(0, Short))
        Me.chKHRAID.SetIndex(Me._chKHRAID_0, CType(0, Short))
        Me.chKHRAID.SetIndex(Me._chKHRAID_1, CType(1, Short))
        Me.chkERAID.SetIndex(Me._chkERAID_0, CType(0, Short))
        Me.chkERAID.SetIndex(Me._chkERAID_1, CType(1, Short))
        Me.chkRAID.SetIndex(Me._chkRAID_0, CType(0, Short))
        Me.chkRAID.SetIndex(Me._chkRAID_1, CType(1, Short))
        Me.cmbERAID.SetIndex(Me._cmbERAID_1, CType(1, Short))
        Me.cmbERAID.SetIndex(Me._cmbERAID_0, CType(0, Short))
        Me.txtHRAID.SetIndex(Me._txtHRAID_0, CType(0, Short))
        Me.txtHRAID.SetIndex(Me._txtHRAID_1, CType(1, Short))
        Me.txtLONMINI.SetIndex(Me._txtLONMINI_4, CType(4, Short))
        Me.txtLONMINI.SetIndex(Me._txtLONMINI_3, CType(3, Short))
        Me.txtLONMINI.SetIndex(Me._txtLONMINI_2, CType(2, Short))
        Me.txtLONMINI.SetIndex(Me._txtLONMINI_1, CType(1, Short))
        Me.imgSEC_POTEAU.Name = "imgSEC_POTEAU"
        Me.imgSEC_POTEAU.Location = New System.Drawing.Point(8, 18)
        Me.imgSEC_POTEAU.Size = New System.Drawing.Size(24, 24)
        Me.imgSEC_POTEAU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSEC_POTEAU_Moins.Name = "imgSEC_POTEAU_Moins"
        Me.imgSEC_POTEAU_Moins.Location = New System.Drawing.Point(8, 48)
        Me.imgSEC_POTEAU_Moins.Size = New System.Drawing.Size(24, 24)
        Me.imgSEC_POTEAU_Moins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSEC_POTEAU_Plus.Name = "imgSEC_POTEAU_Plus"
        Me.imgSEC_POTEAU_Plus.Location = New System.Drawing.Point(8, 78)
        Me.imgSEC_POTEAU_Plus.Size = New System.Drawing.Size(24, 24)
        Me.imgSEC_POTEAU_Plus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblPOTEAU_mat.Name = "lblPOTEAU_mat"
        Me.lblPOTEAU_mat.Text = "#-513#''matériau"
        Me.lblPOTEAU_mat.Location = New System.Drawing.Point(8, 108)
        Me.lblPOTEAU_mat.Size = New System.Drawing.Size(150, 17)
        Me.cmbPOTEAU_mat.Name = "cmbPOTEAU_mat"
        Me.cmbPOTEAU_mat.Location = New System.Drawing.Point(162, 108)
        Me.cmbPOTEAU_mat.Size = New System.Drawing.Size(110, 21)
        Me.cmbPOTEAU_mat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
        Me.cmdTAB_ATT.Text = "Table attaches"
        Me.cmdTAB_ATT.Location = New System.Drawing.Point(8, 135)
        Me.cmdTAB_ATT.Size = New System.Drawing.Size(100, 23)
        Me.txtTitre_Attache.Name = "txtTitre_Attache"
        Me.txtTitre_Attache.Location = New System.Drawing.Point(162, 164)
        Me.txtTitre_Attache.Size = New System.Drawing.Size(80, 20)
        Me.txtTitre_Structure.Name = "txtTitre_Structure"
        Me.txtTitre_Structure.Location = New System.Drawing.Point(162, 190)
        Me.txtTitre_Structure.Size = New System.Drawing.Size(80, 20)
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.Location = New System.Drawing.Point(162, 216)
        Me.txtTitre_Etude.Size = New System.Drawing.Size(80, 20)
        Me.lblTitre_Attache.Name = "lblTitre_Attache"
        Me.lblTitre_Attache.Text = "#-388#''Attache"
        Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 164)
        Me.lblTitre_Attache.Size = New System.Drawing.Size(150, 17)
        Me.lblTitre_Structure.Name = "lblTitre_Structure"
        Me.lblTitre_Structure.Text = "#-851#''structure"
        Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 190)
        Me.lblTitre_Structure.Size = New System.Drawing.Size(150, 17)
        Me.lblTitre_Etude.Name = "lblTitre_Etude"
        Me.lblTitre_Etude.Text = "#-850#''étude"
        Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 216)
        Me.lblTitre_Etude.Size = New System.Drawing.Size(150, 17)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Text = "#-645#''poteau"
        Me.Frame3.Location = New System.Drawing.Point(8, 8)
        Me.Frame3.Size = New System.Drawing.Size(280, 246)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Text = "#-853#''Gén"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(648, 387)
        Me.lblAcierPlats.Name = "lblAcierPlats"
        Me.lblAcierPlats.Text = "Acier des plats"
        Me.lblAcierPlats.Location = New System.Drawing.Point(8, 18)
        Me.lblAcierPlats.Size = New System.Drawing.Size(150, 17)
        Me.txtPlatine_TrouModeVal.Name = "txtPlatine_TrouModeVal"
        Me.txtPlatine_TrouModeVal.Location = New System.Drawing.Point(8, 41)
        Me.txtPlatine_TrouModeVal.Size = New System.Drawing.Size(80, 20)
        Me.cmbPlatine_TrouMode.Name = "cmbPlatine_TrouMode"
        Me.cmbPlatine_TrouMode.Location = New System.Drawing.Point(8, 67)
        Me.cmbPlatine_TrouMode.Size = New System.Drawing.Size(110, 21)
        Me.cmbPlatine_TrouMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_EpCalage.Name = "cmb_EpCalage"
        Me.cmb_EpCalage.Location = New System.Drawing.Point(162, 288)
        Me.cmb_EpCalage.Size = New System.Drawing.Size(110, 21)
        Me.cmb_EpCalage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEPRE.Name = "cmbEPRE"
        Me.cmbEPRE.Location = New System.Drawing.Point(162, 315)
        Me.cmbEPRE.Size = New System.Drawing.Size(110, 21)
        Me.cmbEPRE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEPLA.Name = "cmbEPLA"
        Me.cmbEPLA.Location = New System.Drawing.Point(8, 94)
        Me.cmbEPLA.Size = New System.Drawing.Size(110, 21)
        Me.cmbEPLA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtHPLA.Name = "txtHPLA"
        Me.txtHPLA.Location = New System.Drawing.Point(8, 121)
        Me.txtHPLA.Size = New System.Drawing.Size(80, 20)
        Me.txtLPLA.Name = "txtLPLA"
        Me.txtLPLA.Location = New System.Drawing.Point(8, 147)
        Me.txtLPLA.Size = New System.Drawing.Size(80, 20)
        Me.chkHPLA.Name = "chkHPLA"
        Me.chkHPLA.Text = "#-671#''hauteur"
        Me.chkHPLA.Location = New System.Drawing.Point(8, 173)
        Me.chkHPLA.Size = New System.Drawing.Size(160, 17)
        Me.chkLPLA.Name = "chkLPLA"
        Me.chkLPLA.Text = "#-715#''largeur"
        Me.chkLPLA.Location = New System.Drawing.Point(8, 196)
        Me.chkLPLA.Size = New System.Drawing.Size(160, 17)
        Me.chkEPLA.Name = "chkEPLA"
        Me.chkEPLA.Text = "#-669#''épaisseur"
        Me.chkEPLA.Location = New System.Drawing.Point(8, 219)
        Me.chkEPLA.Size = New System.Drawing.Size(160, 17)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.Text = "URTF DIM"
        Me._URTF_DIM_2.Location = New System.Drawing.Point(8, 242)
        Me._URTF_DIM_2.Size = New System.Drawing.Size(150, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Diamètre des trous"
        Me.Label10.Location = New System.Drawing.Point(8, 265)
        Me.Label10.Size = New System.Drawing.Size(150, 17)
        Me.lbl_EpCalage.Name = "lbl_EpCalage"
        Me.lbl_EpCalage.Text = "Epaisseur de calage"
        Me.lbl_EpCalage.Location = New System.Drawing.Point(8, 288)
        Me.lbl_EpCalage.Size = New System.Drawing.Size(150, 17)
        Me.lblEPRE.Name = "lblEPRE"
        Me.lblEPRE.Text = "Ep. plaque préscellée"
        Me.lblEPRE.Location = New System.Drawing.Point(8, 315)
        Me.lblEPRE.Size = New System.Drawing.Size(150, 17)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.Text = "URTF DIM"
        Me._URTF_DIM_1.Location = New System.Drawing.Point(8, 342)
        Me._URTF_DIM_1.Size = New System.Drawing.Size(150, 17)
        Me.lblEpPRE.Name = "lblEpPRE"
        Me.lblEpPRE.Text = "mm"
        Me.lblEpPRE.Location = New System.Drawing.Point(280, 18)
        Me.lblEpPRE.Size = New System.Drawing.Size(150, 17)
        Me.frmPLATINE.Name = "frmPLATINE"
        Me.frmPLATINE.Text = "#-656#''platine"
        Me.frmPLATINE.Location = New System.Drawing.Point(8, 8)
        Me.frmPLATINE.Size = New System.Drawing.Size(438, 369)
        Me.cmbAcierPlats.Name = "cmbAcierPlats"
        Me.cmbAcierPlats.Location = New System.Drawing.Point(454, 8)
        Me.cmbAcierPlats.Size = New System.Drawing.Size(110, 21)
        Me.cmbAcierPlats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk_Verif_PLA_soudable.Name = "chk_Verif_PLA_soudable"
        Me.chk_Verif_PLA_soudable.Text = "#-449# #116#''Vérifier soudabilité"
        Me.chk_Verif_PLA_soudable.Location = New System.Drawing.Point(454, 35)
        Me.chk_Verif_PLA_soudable.Size = New System.Drawing.Size(160, 17)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Text = "#-656#''platine"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(648, 387)
        Me.lblTIG_ModeFlexion.Name = "lblTIG_ModeFlexion"
        Me.lblTIG_ModeFlexion.Text = "#-923#''Flexion"
        Me.lblTIG_ModeFlexion.Location = New System.Drawing.Point(8, 18)
        Me.lblTIG_ModeFlexion.Size = New System.Drawing.Size(150, 17)
        Me._URTF_DIM_3.Name = "_URTF_DIM_3"
        Me._URTF_DIM_3.Text = "URTF DIM"
        Me._URTF_DIM_3.Location = New System.Drawing.Point(8, 41)
        Me._URTF_DIM_3.Size = New System.Drawing.Size(150, 17)
        Me.lbl_Plaquettes.Name = "lbl_Plaquettes"
        Me.lbl_Plaquettes.Text = "Plaquettes"
        Me.lbl_Plaquettes.Location = New System.Drawing.Point(8, 64)
        Me.lbl_Plaquettes.Size = New System.Drawing.Size(150, 17)
        Me.cmb_SensCrosses.Name = "cmb_SensCrosses"
        Me.cmb_SensCrosses.Location = New System.Drawing.Point(162, 267)
        Me.cmb_SensCrosses.Size = New System.Drawing.Size(110, 21)
        Me.cmb_SensCrosses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_CLS.Name = "cmbTIG_CLS"
        Me.cmbTIG_CLS.Location = New System.Drawing.Point(8, 87)
        Me.cmbTIG_CLS.Size = New System.Drawing.Size(110, 21)
        Me.cmbTIG_CLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chkDIABOU.Name = "chkDIABOU"
        Me.chkDIABOU.Text = "#-732#''diamètre"
        Me.chkDIABOU.Location = New System.Drawing.Point(8, 114)
        Me.chkDIABOU.Size = New System.Drawing.Size(160, 17)
        Me.cmbTIG_DIA.Name = "cmbTIG_DIA"
        Me.cmbTIG_DIA.Location = New System.Drawing.Point(8, 137)
        Me.cmbTIG_DIA.Size = New System.Drawing.Size(110, 21)
        Me.cmbTIG_DIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_ADHERENCE.Name = "cmbTIG_ADHERENCE"
        Me.cmbTIG_ADHERENCE.Location = New System.Drawing.Point(8, 164)
        Me.cmbTIG_ADHERENCE.Size = New System.Drawing.Size(110, 21)
        Me.cmbTIG_ADHERENCE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIG_TYP.Name = "cmbTIG_TYP"
        Me.cmbTIG_TYP.Location = New System.Drawing.Point(8, 191)
        Me.cmbTIG_TYP.Size = New System.Drawing.Size(110, 21)
        Me.cmbTIG_TYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chkLTIG.Name = "chkLTIG"
        Me.chkLTIG.Text = "Longueur d'ancrage"
        Me.chkLTIG.Location = New System.Drawing.Point(8, 218)
        Me.chkLTIG.Size = New System.Drawing.Size(160, 17)
        Me.txtLTIG.Name = "txtLTIG"
        Me.txtLTIG.Location = New System.Drawing.Point(8, 241)
        Me.txtLTIG.Size = New System.Drawing.Size(80, 20)
        Me.lbl_SensCrosses.Name = "lbl_SensCrosses"
        Me.lbl_SensCrosses.Text = "Sens des crosses"
        Me.lbl_SensCrosses.Location = New System.Drawing.Point(8, 267)
        Me.lbl_SensCrosses.Size = New System.Drawing.Size(150, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "#-745#''classe"
        Me.Label11.Location = New System.Drawing.Point(8, 294)
        Me.Label11.Size = New System.Drawing.Size(150, 17)
        Me.lblADHERENCE.Name = "lblADHERENCE"
        Me.lblADHERENCE.Text = "#-903#''Coef adhérence"
        Me.lblADHERENCE.Location = New System.Drawing.Point(8, 317)
        Me.lblADHERENCE.Size = New System.Drawing.Size(150, 17)
        Me.lblTYPE.Name = "lblTYPE"
        Me.lblTYPE.Text = "#-632#''type"
        Me.lblTYPE.Location = New System.Drawing.Point(8, 340)
        Me.lblTYPE.Size = New System.Drawing.Size(150, 17)
        Me.frmTIGE.Name = "frmTIGE"
        Me.frmTIGE.Text = "#-896#''tiges"
        Me.frmTIGE.Location = New System.Drawing.Point(8, 8)
        Me.frmTIGE.Size = New System.Drawing.Size(280, 367)
        Me.txtCOTT0.Name = "txtCOTT0"
        Me.txtCOTT0.Location = New System.Drawing.Point(8, 18)
        Me.txtCOTT0.Size = New System.Drawing.Size(80, 20)
        Me.chkCOTT0.Name = "chkCOTT0"
        Me.chkCOTT0.Text = "Pince transversale"
        Me.chkCOTT0.Location = New System.Drawing.Point(8, 44)
        Me.chkCOTT0.Size = New System.Drawing.Size(160, 17)
        Me.frmFILE_ART.Name = "frmFILE_ART"
        Me.frmFILE_ART.Text = "#-905#''implantation"
        Me.frmFILE_ART.Location = New System.Drawing.Point(296, 8)
        Me.frmFILE_ART.Size = New System.Drawing.Size(176, 71)
        Me.cmbNBTIG.Name = "cmbNBTIG"
        Me.cmbNBTIG.Location = New System.Drawing.Point(8, 18)
        Me.cmbNBTIG.Size = New System.Drawing.Size(110, 21)
        Me.cmbNBTIG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._OptPOS_0.Name = "_OptPOS_0"
        Me._OptPOS_0.Text = "Files extérieures"
        Me._OptPOS_0.Location = New System.Drawing.Point(8, 45)
        Me._OptPOS_0.Size = New System.Drawing.Size(120, 17)
        Me._OptPOS_1.Name = "_OptPOS_1"
        Me._OptPOS_1.Text = "Files intérieures"
        Me._OptPOS_1.Location = New System.Drawing.Point(8, 68)
        Me._OptPOS_1.Size = New System.Drawing.Size(120, 17)
        Me.chkCOTL.Name = "chkCOTL"
        Me.chkCOTL.Text = "Pince longitudinale"
        Me.chkCOTL.Location = New System.Drawing.Point(8, 91)
        Me.chkCOTL.Size = New System.Drawing.Size(160, 17)
        Me.txtCOTL.Name = "txtCOTL"
        Me.txtCOTL.Location = New System.Drawing.Point(8, 114)
        Me.txtCOTL.Size = New System.Drawing.Size(80, 20)
        Me.chkCOTT.Name = "chkCOTT"
        Me.chkCOTT.Text = "Pince transversale"
        Me.chkCOTT.Location = New System.Drawing.Point(8, 140)
        Me.chkCOTT.Size = New System.Drawing.Size(160, 17)
        Me.txtCOTT.Name = "txtCOTT"
        Me.txtCOTT.Location = New System.Drawing.Point(8, 163)
        Me.txtCOTT.Size = New System.Drawing.Size(80, 20)
        Me.chkCOTM.Name = "chkCOTM"
        Me.chkCOTM.Text = "Distance entre tiges"
        Me.chkCOTM.Location = New System.Drawing.Point(8, 189)
        Me.chkCOTM.Size = New System.Drawing.Size(160, 17)
        Me.txtCOTM.Name = "txtCOTM"
        Me.txtCOTM.Location = New System.Drawing.Point(8, 212)
        Me.txtCOTM.Size = New System.Drawing.Size(80, 20)
        Me.chkNBTIG.Name = "chkNBTIG"
        Me.chkNBTIG.Text = "Nombre de tiges"
        Me.chkNBTIG.Location = New System.Drawing.Point(8, 238)
        Me.chkNBTIG.Size = New System.Drawing.Size(160, 17)
        Me.frmFILE_ENC.Name = "frmFILE_ENC"
        Me.frmFILE_ENC.Text = "#-905#''implantation"
        Me.frmFILE_ENC.Location = New System.Drawing.Point(296, 85)
        Me.frmFILE_ENC.Size = New System.Drawing.Size(176, 265)
        Me.chkToujoursTiges.Name = "chkToujoursTiges"
        Me.chkToujoursTiges.Text = "Toujours des tiges"
        Me.chkToujoursTiges.Location = New System.Drawing.Point(480, 8)
        Me.chkToujoursTiges.Size = New System.Drawing.Size(160, 17)
        Me.cmbTIG_ModeFlexion.Name = "cmbTIG_ModeFlexion"
        Me.cmbTIG_ModeFlexion.Location = New System.Drawing.Point(480, 31)
        Me.cmbTIG_ModeFlexion.Size = New System.Drawing.Size(110, 21)
        Me.cmbTIG_ModeFlexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPLAQUETTE_DimModeVal.Name = "txtPLAQUETTE_DimModeVal"
        Me.txtPLAQUETTE_DimModeVal.Location = New System.Drawing.Point(480, 58)
        Me.txtPLAQUETTE_DimModeVal.Size = New System.Drawing.Size(80, 20)
        Me.cmbPLAQUETTE_DimMode.Name = "cmbPLAQUETTE_DimMode"
        Me.cmbPLAQUETTE_DimMode.Location = New System.Drawing.Point(480, 84)
        Me.cmbPLAQUETTE_DimMode.Size = New System.Drawing.Size(110, 21)
        Me.cmbPLAQUETTE_DimMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_EpPlaquette.Name = "cmb_EpPlaquette"
        Me.cmb_EpPlaquette.Location = New System.Drawing.Point(480, 111)
        Me.cmb_EpPlaquette.Size = New System.Drawing.Size(110, 21)
        Me.cmb_EpPlaquette.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Text = "#-896#''tiges"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(648, 387)
        Me.txtPSI.Name = "txtPSI"
        Me.txtPSI.Location = New System.Drawing.Point(8, 18)
        Me.txtPSI.Size = New System.Drawing.Size(80, 20)
        Me.txtANGLE.Name = "txtANGLE"
        Me.txtANGLE.Location = New System.Drawing.Point(8, 44)
        Me.txtANGLE.Size = New System.Drawing.Size(110, 21)
        Me.txtANGLE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEpRaidHoriz.Name = "cmbEpRaidHoriz"
        Me.cmbEpRaidHoriz.Location = New System.Drawing.Point(162, 146)
        Me.cmbEpRaidHoriz.Size = New System.Drawing.Size(110, 21)
        Me.cmbEpRaidHoriz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEpRaidObliq.Name = "cmbEpRaidObliq"
        Me.cmbEpRaidObliq.Location = New System.Drawing.Point(162, 173)
        Me.cmbEpRaidObliq.Size = New System.Drawing.Size(110, 21)
        Me.cmbEpRaidObliq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtRaidARTHaut.Name = "txtRaidARTHaut"
        Me.txtRaidARTHaut.Location = New System.Drawing.Point(162, 71)
        Me.txtRaidARTHaut.Size = New System.Drawing.Size(80, 20)
        Me.txtRaidArtLarg.Name = "txtRaidArtLarg"
        Me.txtRaidArtLarg.Location = New System.Drawing.Point(162, 97)
        Me.txtRaidArtLarg.Size = New System.Drawing.Size(80, 20)
        Me.txtD_RAID.Name = "txtD_RAID"
        Me.txtD_RAID.Location = New System.Drawing.Point(162, 200)
        Me.txtD_RAID.Size = New System.Drawing.Size(80, 20)
        Me.lblRaidARTHaut.Name = "lblRaidARTHaut"
        Me.lblRaidARTHaut.Text = "#-671#''hauteur"
        Me.lblRaidARTHaut.Location = New System.Drawing.Point(8, 71)
        Me.lblRaidARTHaut.Size = New System.Drawing.Size(150, 17)
        Me.lblRaidARTLarg.Name = "lblRaidARTLarg"
        Me.lblRaidARTLarg.Text = "#-715#''largeur"
        Me.lblRaidARTLarg.Location = New System.Drawing.Point(8, 97)
        Me.lblRaidARTLarg.Size = New System.Drawing.Size(150, 17)
        Me.lbl2Angle.Name = "lbl2Angle"
        Me.lbl2Angle.Text = "#-266#''angle"
        Me.lbl2Angle.Location = New System.Drawing.Point(8, 123)
        Me.lbl2Angle.Size = New System.Drawing.Size(150, 17)
        Me.lblEpRaidHoriz.Name = "lblEpRaidHoriz"
        Me.lblEpRaidHoriz.Text = "Ep. raidisseur horizontal"
        Me.lblEpRaidHoriz.Location = New System.Drawing.Point(8, 146)
        Me.lblEpRaidHoriz.Size = New System.Drawing.Size(150, 17)
        Me.lblEpRaidObliq.Name = "lblEpRaidObliq"
        Me.lblEpRaidObliq.Text = "Ep. raidisseur oblique"
        Me.lblEpRaidObliq.Location = New System.Drawing.Point(8, 173)
        Me.lblEpRaidObliq.Size = New System.Drawing.Size(150, 17)
        Me.lblD_RAID.Name = "lblD_RAID"
        Me.lblD_RAID.Text = "Distance ext. raidisseurs"
        Me.lblD_RAID.Location = New System.Drawing.Point(8, 200)
        Me.lblD_RAID.Size = New System.Drawing.Size(150, 17)
        Me.frmRAID_ART.Name = "frmRAID_ART"
        Me.frmRAID_ART.Text = "#-800#''raidisseurs"
        Me.frmRAID_ART.Location = New System.Drawing.Point(8, 8)
        Me.frmRAID_ART.Size = New System.Drawing.Size(280, 230)
        Me._cmbERAID_1.Name = "_cmbERAID_1"
        Me._cmbERAID_1.Location = New System.Drawing.Point(8, 18)
        Me._cmbERAID_1.Size = New System.Drawing.Size(110, 21)
        Me._cmbERAID_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbERAID_0.Name = "_cmbERAID_0"
        Me._cmbERAID_0.Location = New System.Drawing.Point(8, 45)
        Me._cmbERAID_0.Size = New System.Drawing.Size(110, 21)
        Me._cmbERAID_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._chkRAID_0.Name = "_chkRAID_0"
        Me._chkRAID_0.Text = "Longitudinaux"
        Me._chkRAID_0.Location = New System.Drawing.Point(8, 72)
        Me._chkRAID_0.Size = New System.Drawing.Size(160, 17)
        Me._chKHRAID_0.Name = "_chKHRAID_0"
        Me._chKHRAID_0.Text = "#-671#''hauteur"
        Me._chKHRAID_0.Location = New System.Drawing.Point(8, 95)
        Me._chKHRAID_0.Size = New System.Drawing.Size(160, 17)
        Me._txtHRAID_0.Name = "_txtHRAID_0"
        Me._txtHRAID_0.Location = New System.Drawing.Point(8, 118)
        Me._txtHRAID_0.Size = New System.Drawing.Size(80, 20)
        Me._chkERAID_0.Name = "_chkERAID_0"
        Me._chkERAID_0.Text = "#-669#''épaisseur"
        Me._chkERAID_0.Location = New System.Drawing.Point(8, 144)
        Me._chkERAID_0.Size = New System.Drawing.Size(160, 17)
        Me._chkRAID_1.Name = "_chkRAID_1"
        Me._chkRAID_1.Text = "Transversaux"
        Me._chkRAID_1.Location = New System.Drawing.Point(8, 167)
        Me._chkRAID_1.Size = New System.Drawing.Size(160, 17)
        Me._chKHRAID_1.Name = "_chKHRAID_1"
        Me._chKHRAID_1.Text = "#-671#''hauteur"
        Me._chKHRAID_1.Location = New System.Drawing.Point(8, 190)
        Me._chKHRAID_1.Size = New System.Drawing.Size(160, 17)
        Me._txtHRAID_1.Name = "_txtHRAID_1"
        Me._txtHRAID_1.Location = New System.Drawing.Point(8, 213)
        Me._txtHRAID_1.Size = New System.Drawing.Size(80, 20)
        Me._chkERAID_1.Name = "_chkERAID_1"
        Me._chkERAID_1.Text = "#-669#''épaisseur"
        Me._chkERAID_1.Location = New System.Drawing.Point(8, 239)
        Me._chkERAID_1.Size = New System.Drawing.Size(160, 17)
        Me.frmRAID.Name = "frmRAID"
        Me.frmRAID.Text = "#-800#''raidisseurs"
        Me.frmRAID.Location = New System.Drawing.Point(296, 8)
        Me.frmRAID.Size = New System.Drawing.Size(176, 266)
        Me.lblCoefPlastiq.Name = "lblCoefPlastiq"
        Me.lblCoefPlastiq.Text = "#68#''adaptation plastique"
        Me.lblCoefPlastiq.Location = New System.Drawing.Point(296, 280)
        Me.lblCoefPlastiq.Size = New System.Drawing.Size(150, 17)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Text = "#-800#''raidisseurs"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(648, 387)
        Me.txtEbeton.Name = "txtEbeton"
        Me.txtEbeton.Location = New System.Drawing.Point(8, 18)
        Me.txtEbeton.Size = New System.Drawing.Size(80, 20)
        Me.txtCON.Name = "txtCON"
        Me.txtCON.Location = New System.Drawing.Point(8, 44)
        Me.txtCON.Size = New System.Drawing.Size(80, 20)
        Me._URTF_PRSBA_1.Name = "_URTF_PRSBA_1"
        Me._URTF_PRSBA_1.Text = "URTF PRSBA"
        Me._URTF_PRSBA_1.Location = New System.Drawing.Point(8, 70)
        Me._URTF_PRSBA_1.Size = New System.Drawing.Size(150, 17)
        Me._URTF_PRSBA_0.Name = "_URTF_PRSBA_0"
        Me._URTF_PRSBA_0.Text = "URTF PRSBA"
        Me._URTF_PRSBA_0.Location = New System.Drawing.Point(8, 93)
        Me._URTF_PRSBA_0.Size = New System.Drawing.Size(150, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Module d'élasticité"
        Me.Label9.Location = New System.Drawing.Point(8, 116)
        Me.Label9.Size = New System.Drawing.Size(150, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Résistance fc28"
        Me.Label8.Location = New System.Drawing.Point(8, 139)
        Me.Label8.Size = New System.Drawing.Size(150, 17)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Text = "#-897#''béton"
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Size = New System.Drawing.Size(166, 166)
        Me.txtROTMAX.Name = "txtROTMAX"
        Me.txtROTMAX.Location = New System.Drawing.Point(8, 18)
        Me.txtROTMAX.Size = New System.Drawing.Size(80, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Rotation maximale"
        Me.Label7.Location = New System.Drawing.Point(8, 44)
        Me.Label7.Size = New System.Drawing.Size(150, 17)
        Me.frmDIVERS.Name = "frmDIVERS"
        Me.frmDIVERS.Text = "Divers"
        Me.frmDIVERS.Location = New System.Drawing.Point(8, 180)
        Me.frmDIVERS.Size = New System.Drawing.Size(166, 71)
        Me.txtHMAS.Name = "txtHMAS"
        Me.txtHMAS.Location = New System.Drawing.Point(8, 18)
        Me.txtHMAS.Size = New System.Drawing.Size(80, 20)
        Me.txtLMAS.Name = "txtLMAS"
        Me.txtLMAS.Location = New System.Drawing.Point(8, 44)
        Me.txtLMAS.Size = New System.Drawing.Size(80, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "#-671#''hauteur"
        Me.Label6.Location = New System.Drawing.Point(8, 70)
        Me.Label6.Size = New System.Drawing.Size(150, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "#-715#''largeur"
        Me.Label5.Location = New System.Drawing.Point(8, 93)
        Me.Label5.Size = New System.Drawing.Size(150, 17)
        Me.frmMASSIF.Name = "frmMASSIF"
        Me.frmMASSIF.Text = "Massif"
        Me.frmMASSIF.Location = New System.Drawing.Point(182, 8)
        Me.frmMASSIF.Size = New System.Drawing.Size(166, 120)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Text = "Massif"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(648, 387)
        Me.cmbENC_beche_position.Name = "cmbENC_beche_position"
        Me.cmbENC_beche_position.Location = New System.Drawing.Point(162, 308)
        Me.cmbENC_beche_position.Size = New System.Drawing.Size(110, 21)
        Me.cmbENC_beche_position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLBECHE.Name = "txtLBECHE"
        Me.txtLBECHE.Location = New System.Drawing.Point(8, 8)
        Me.txtLBECHE.Size = New System.Drawing.Size(80, 20)
        Me.chkLBECHE.Name = "chkLBECHE"
        Me.chkLBECHE.Text = "#-654#''longueur"
        Me.chkLBECHE.Location = New System.Drawing.Point(8, 34)
        Me.chkLBECHE.Size = New System.Drawing.Size(160, 17)
        Me.chkHBECHE.Name = "chkHBECHE"
        Me.chkHBECHE.Text = "Section imposée"
        Me.chkHBECHE.Location = New System.Drawing.Point(8, 57)
        Me.chkHBECHE.Size = New System.Drawing.Size(160, 17)
        Me.chkToujoursBeche.Name = "chkToujoursBeche"
        Me.chkToujoursBeche.Text = "Toujours une bêche"
        Me.chkToujoursBeche.Location = New System.Drawing.Point(8, 80)
        Me.chkToujoursBeche.Size = New System.Drawing.Size(160, 17)
        Me.chkNoEffHoriz.Name = "chkNoEffHoriz"
        Me.chkNoEffHoriz.Text = "Sans effort horizontal"
        Me.chkNoEffHoriz.Location = New System.Drawing.Point(8, 103)
        Me.chkNoEffHoriz.Size = New System.Drawing.Size(160, 17)
        Me.cmbBECHE_MAT.Name = "cmbBECHE_MAT"
        Me.cmbBECHE_MAT.Location = New System.Drawing.Point(162, 335)
        Me.cmbBECHE_MAT.Size = New System.Drawing.Size(110, 21)
        Me.cmbBECHE_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblENC_beche_position_Nota.Name = "lblENC_beche_position_Nota"
        Me.lblENC_beche_position_Nota.Text = "Milieu si nb tiges impair"
        Me.lblENC_beche_position_Nota.Location = New System.Drawing.Point(8, 126)
        Me.lblENC_beche_position_Nota.Size = New System.Drawing.Size(150, 17)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.Text = "URTF DIM"
        Me._URTF_DIM_0.Location = New System.Drawing.Point(8, 149)
        Me._URTF_DIM_0.Size = New System.Drawing.Size(150, 17)
        Me.cmdSECTION_BECHE.Name = "cmdSECTION_BECHE"
        Me.cmdSECTION_BECHE.Text = "SECTION BECHE"
        Me.cmdSECTION_BECHE.Location = New System.Drawing.Point(8, 172)
        Me.cmdSECTION_BECHE.Size = New System.Drawing.Size(150, 17)
        Me.imgSEC_BECHE_Moins.Name = "imgSEC_BECHE_Moins"
        Me.imgSEC_BECHE_Moins.Location = New System.Drawing.Point(8, 195)
        Me.imgSEC_BECHE_Moins.Size = New System.Drawing.Size(24, 24)
        Me.imgSEC_BECHE_Moins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSEC_BECHE_PLUS.Name = "imgSEC_BECHE_PLUS"
        Me.imgSEC_BECHE_PLUS.Location = New System.Drawing.Point(8, 225)
        Me.imgSEC_BECHE_PLUS.Size = New System.Drawing.Size(24, 24)
        Me.imgSEC_BECHE_PLUS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSEC_BECHE.Name = "imgSEC_BECHE"
        Me.imgSEC_BECHE.Location = New System.Drawing.Point(8, 255)
        Me.imgSEC_BECHE.Size = New System.Drawing.Size(24, 24)
        Me.imgSEC_BECHE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblBECHE_sec.Name = "lblBECHE_sec"
        Me.lblBECHE_sec.Text = "#-548#''section"
        Me.lblBECHE_sec.Location = New System.Drawing.Point(8, 285)
        Me.lblBECHE_sec.Size = New System.Drawing.Size(150, 17)
        Me.lblENC_beche_position.Name = "lblENC_beche_position"
        Me.lblENC_beche_position.Text = "Position de la bêche"
        Me.lblENC_beche_position.Location = New System.Drawing.Point(8, 308)
        Me.lblENC_beche_position.Size = New System.Drawing.Size(150, 17)
        Me.lblBECHE_Mat.Name = "lblBECHE_Mat"
        Me.lblBECHE_Mat.Text = "#-513#''matériau"
        Me.lblBECHE_Mat.Location = New System.Drawing.Point(8, 335)
        Me.lblBECHE_Mat.Size = New System.Drawing.Size(150, 17)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Text = "#111#''bêche"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(648, 387)
        Me._txtLONMINI_4.Name = "_txtLONMINI_4"
        Me._txtLONMINI_4.Location = New System.Drawing.Point(8, 18)
        Me._txtLONMINI_4.Size = New System.Drawing.Size(80, 20)
        Me._txtLONMINI_3.Name = "_txtLONMINI_3"
        Me._txtLONMINI_3.Location = New System.Drawing.Point(8, 44)
        Me._txtLONMINI_3.Size = New System.Drawing.Size(80, 20)
        Me._txtLONMINI_2.Name = "_txtLONMINI_2"
        Me._txtLONMINI_2.Location = New System.Drawing.Point(8, 70)
        Me._txtLONMINI_2.Size = New System.Drawing.Size(80, 20)
        Me._txtLONMINI_1.Name = "_txtLONMINI_1"
        Me._txtLONMINI_1.Location = New System.Drawing.Point(8, 96)
        Me._txtLONMINI_1.Size = New System.Drawing.Size(80, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Tige à plaque"
        Me.Label15.Location = New System.Drawing.Point(8, 122)
        Me.Label15.Size = New System.Drawing.Size(150, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Tige à crosse 3D"
        Me.Label14.Location = New System.Drawing.Point(8, 145)
        Me.Label14.Size = New System.Drawing.Size(150, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Tige à crosse"
        Me.Label13.Location = New System.Drawing.Point(8, 168)
        Me.Label13.Size = New System.Drawing.Size(150, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Tige droite"
        Me.Label12.Location = New System.Drawing.Point(8, 191)
        Me.Label12.Size = New System.Drawing.Size(150, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Selon le type de tige"
        Me.Label3.Location = New System.Drawing.Point(8, 214)
        Me.Label3.Size = New System.Drawing.Size(150, 17)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.Text = "Longueurs en mm"
        Me._Label1_1.Location = New System.Drawing.Point(8, 237)
        Me._Label1_1.Size = New System.Drawing.Size(150, 17)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Text = "Longueurs minimales"
        Me.Frame2.Location = New System.Drawing.Point(8, 8)
        Me.Frame2.Size = New System.Drawing.Size(166, 264)
        Me.txtEpMaxPlaEncNoRaid.Name = "txtEpMaxPlaEncNoRaid"
        Me.txtEpMaxPlaEncNoRaid.Location = New System.Drawing.Point(162, 278)
        Me.txtEpMaxPlaEncNoRaid.Size = New System.Drawing.Size(80, 20)
        Me.lblEpMaxPlaEncNoRaid.Name = "lblEpMaxPlaEncNoRaid"
        Me.lblEpMaxPlaEncNoRaid.Text = "Ep. maxi sans raidisseurs"
        Me.lblEpMaxPlaEncNoRaid.Location = New System.Drawing.Point(8, 278)
        Me.lblEpMaxPlaEncNoRaid.Size = New System.Drawing.Size(150, 17)
        Me.lblRaidPiedEncas.Name = "lblRaidPiedEncas"
        Me.lblRaidPiedEncas.Text = "Raidisseurs pied encastré"
        Me.lblRaidPiedEncas.Location = New System.Drawing.Point(8, 304)
        Me.lblRaidPiedEncas.Size = New System.Drawing.Size(150, 17)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Text = "#-517#''options"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(648, 387)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Location = New System.Drawing.Point(4, 34)
        Me.SSTab1.Size = New System.Drawing.Size(656, 413)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Location = New System.Drawing.Point(4, 4)
        Me.imgVISION.Size = New System.Drawing.Size(24, 24)
        Me.imgVISION.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Location = New System.Drawing.Point(32, 4)
        Me.imgSAVE.Size = New System.Drawing.Size(24, 24)
        Me.imgSAVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(60, 4)
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(88, 4)
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTRACEUR.Name = "imgTRACEUR"
        Me.imgTRACEUR.Location = New System.Drawing.Point(116, 4)
        Me.imgTRACEUR.Size = New System.Drawing.Size(24, 24)
        Me.imgTRACEUR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Location = New System.Drawing.Point(144, 4)
        Me.imgDISP.Size = New System.Drawing.Size(24, 24)
        Me.imgDISP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Location = New System.Drawing.Point(172, 4)
        Me.imgNOTE.Size = New System.Drawing.Size(24, 24)
        Me.imgNOTE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEFF.Name = "imgEFF"
        Me.imgEFF.Location = New System.Drawing.Point(200, 4)
        Me.imgEFF.Size = New System.Drawing.Size(24, 24)
        Me.imgEFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Location = New System.Drawing.Point(228, 4)
        Me.imgAIDE.Size = New System.Drawing.Size(24, 24)
        Me.imgAIDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Location = New System.Drawing.Point(256, 4)
        Me.imgMAXI.Size = New System.Drawing.Size(24, 24)
        Me.imgMAXI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Location = New System.Drawing.Point(284, 4)
        Me.imgMINI.Size = New System.Drawing.Size(24, 24)
        Me.imgMINI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Location = New System.Drawing.Point(312, 4)
        Me.imgQUIT.Size = New System.Drawing.Size(24, 24)
        Me.imgQUIT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVAL.Name = "imgVAL"
        Me.imgVAL.Location = New System.Drawing.Point(340, 4)
        Me.imgVAL.Size = New System.Drawing.Size(24, 24)
        Me.imgVAL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAPPLIQUE.Name = "imgAPPLIQUE"
        Me.imgAPPLIQUE.Location = New System.Drawing.Point(368, 4)
        Me.imgAPPLIQUE.Size = New System.Drawing.Size(24, 24)
        Me.imgAPPLIQUE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.cmbFicBLS.Name = "cmbFicBLS"
        Me.cmbFicBLS.Location = New System.Drawing.Point(4, 453)
        Me.cmbFicBLS.Size = New System.Drawing.Size(110, 21)
        Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblPOTEAU_sec.Name = "lblPOTEAU_sec"
        Me.lblPOTEAU_sec.Text = "Section du poteau"
        Me.lblPOTEAU_sec.Location = New System.Drawing.Point(172, 453)
        Me.lblPOTEAU_sec.Size = New System.Drawing.Size(150, 17)
        Me.cmdSECTION_POTEAU.Name = "cmdSECTION_POTEAU"
        Me.cmdSECTION_POTEAU.Text = "SECTION POTEAU"
        Me.cmdSECTION_POTEAU.Location = New System.Drawing.Point(340, 453)
        Me.cmdSECTION_POTEAU.Size = New System.Drawing.Size(150, 17)
        Me.lblTIG_PRE_NoShear.Name = "lblTIG_PRE_NoShear"
        Me.lblTIG_PRE_NoShear.Text = "#113#''prescellement"
        Me.lblTIG_PRE_NoShear.Location = New System.Drawing.Point(508, 453)
        Me.lblTIG_PRE_NoShear.Size = New System.Drawing.Size(150, 17)
        Me.chkTIG_PRE_NoShear.Name = "chkTIG_PRE_NoShear"
        Me.chkTIG_PRE_NoShear.Text = "Tiges non cisaillées"
        Me.chkTIG_PRE_NoShear.Location = New System.Drawing.Point(4, 480)
        Me.chkTIG_PRE_NoShear.Size = New System.Drawing.Size(160, 17)
        Me.chk_BCH_NoVerif_DIM.Name = "chk_BCH_NoVerif_DIM"
        Me.chk_BCH_NoVerif_DIM.Text = "Sans vérif. dim. bêche"
        Me.chk_BCH_NoVerif_DIM.Location = New System.Drawing.Point(172, 480)
        Me.chk_BCH_NoVerif_DIM.Size = New System.Drawing.Size(160, 17)
        Me.URTF_ROT.Name = "URTF_ROT"
        Me.URTF_ROT.Text = "URTF ROT"
        Me.URTF_ROT.Location = New System.Drawing.Point(340, 480)
        Me.URTF_ROT.Size = New System.Drawing.Size(150, 17)
        Me.cmbRaidART_Position.Name = "cmbRaidART_Position"
        Me.cmbRaidART_Position.Location = New System.Drawing.Point(508, 480)
        Me.cmbRaidART_Position.Size = New System.Drawing.Size(110, 21)
        Me.cmbRaidART_Position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblRaidART_Position.Name = "lblRaidART_Position"
        Me.lblRaidART_Position.Text = "Position des raidisseurs"
        Me.lblRaidART_Position.Location = New System.Drawing.Point(4, 507)
        Me.lblRaidART_Position.Size = New System.Drawing.Size(150, 17)
        Me.Frame3.Controls.Add(Me.imgSEC_POTEAU)
        Me.Frame3.Controls.Add(Me.imgSEC_POTEAU_Moins)
        Me.Frame3.Controls.Add(Me.imgSEC_POTEAU_Plus)
        Me.Frame3.Controls.Add(Me.lblPOTEAU_mat)
        Me.Frame3.Controls.Add(Me.cmbPOTEAU_mat)
        Me.Frame3.Controls.Add(Me.cmdTAB_ATT)
        Me.Frame3.Controls.Add(Me.txtTitre_Attache)
        Me.Frame3.Controls.Add(Me.txtTitre_Structure)
        Me.Frame3.Controls.Add(Me.txtTitre_Etude)
        Me.Frame3.Controls.Add(Me.lblTitre_Attache)
        Me.Frame3.Controls.Add(Me.lblTitre_Structure)
        Me.Frame3.Controls.Add(Me.lblTitre_Etude)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
        Me.frmPLATINE.Controls.Add(Me.lblAcierPlats)
        Me.frmPLATINE.Controls.Add(Me.txtPlatine_TrouModeVal)
        Me.frmPLATINE.Controls.Add(Me.cmbPlatine_TrouMode)
        Me.frmPLATINE.Controls.Add(Me.cmb_EpCalage)
        Me.frmPLATINE.Controls.Add(Me.cmbEPRE)
        Me.frmPLATINE.Controls.Add(Me.cmbEPLA)
        Me.frmPLATINE.Controls.Add(Me.txtHPLA)
        Me.frmPLATINE.Controls.Add(Me.txtLPLA)
        Me.frmPLATINE.Controls.Add(Me.chkHPLA)
        Me.frmPLATINE.Controls.Add(Me.chkLPLA)
        Me.frmPLATINE.Controls.Add(Me.chkEPLA)
        Me.frmPLATINE.Controls.Add(Me._URTF_DIM_2)
        Me.frmPLATINE.Controls.Add(Me.Label10)
        Me.frmPLATINE.Controls.Add(Me.lbl_EpCalage)
        Me.frmPLATINE.Controls.Add(Me.lblEPRE)
        Me.frmPLATINE.Controls.Add(Me._URTF_DIM_1)
        Me.frmPLATINE.Controls.Add(Me.lblEpPRE)
        Me._SSTab1_TabPage1.Controls.Add(Me.frmPLATINE)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbAcierPlats)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_Verif_PLA_soudable)
        Me.frmTIGE.Controls.Add(Me.lblTIG_ModeFlexion)
        Me.frmTIGE.Controls.Add(Me._URTF_DIM_3)
        Me.frmTIGE.Controls.Add(Me.lbl_Plaquettes)
        Me.frmTIGE.Controls.Add(Me.cmb_SensCrosses)
        Me.frmTIGE.Controls.Add(Me.cmbTIG_CLS)
        Me.frmTIGE.Controls.Add(Me.chkDIABOU)
        Me.frmTIGE.Controls.Add(Me.cmbTIG_DIA)
        Me.frmTIGE.Controls.Add(Me.cmbTIG_ADHERENCE)
        Me.frmTIGE.Controls.Add(Me.cmbTIG_TYP)
        Me.frmTIGE.Controls.Add(Me.chkLTIG)
        Me.frmTIGE.Controls.Add(Me.txtLTIG)
        Me.frmTIGE.Controls.Add(Me.lbl_SensCrosses)
        Me.frmTIGE.Controls.Add(Me.Label11)
        Me.frmTIGE.Controls.Add(Me.lblADHERENCE)
        Me.frmTIGE.Controls.Add(Me.lblTYPE)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmTIGE)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmFILE_ART)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmFILE_ENC)
        Me._SSTab1_TabPage2.Controls.Add(Me.chkToujoursTiges)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbTIG_ModeFlexion)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtPLAQUETTE_DimModeVal)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLAQUETTE_DimMode)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmb_EpPlaquette)
        Me.frmFILE_ART.Controls.Add(Me.txtCOTT0)
        Me.frmFILE_ART.Controls.Add(Me.chkCOTT0)
        Me.frmFILE_ENC.Controls.Add(Me.cmbNBTIG)
        Me.frmFILE_ENC.Controls.Add(Me._OptPOS_0)
        Me.frmFILE_ENC.Controls.Add(Me._OptPOS_1)
        Me.frmFILE_ENC.Controls.Add(Me.chkCOTL)
        Me.frmFILE_ENC.Controls.Add(Me.txtCOTL)
        Me.frmFILE_ENC.Controls.Add(Me.chkCOTT)
        Me.frmFILE_ENC.Controls.Add(Me.txtCOTT)
        Me.frmFILE_ENC.Controls.Add(Me.chkCOTM)
        Me.frmFILE_ENC.Controls.Add(Me.txtCOTM)
        Me.frmFILE_ENC.Controls.Add(Me.chkNBTIG)
        Me.frmRAID_ART.Controls.Add(Me.txtPSI)
        Me.frmRAID_ART.Controls.Add(Me.txtANGLE)
        Me.frmRAID_ART.Controls.Add(Me.cmbEpRaidHoriz)
        Me.frmRAID_ART.Controls.Add(Me.cmbEpRaidObliq)
        Me.frmRAID_ART.Controls.Add(Me.txtRaidARTHaut)
        Me.frmRAID_ART.Controls.Add(Me.txtRaidArtLarg)
        Me.frmRAID_ART.Controls.Add(Me.txtD_RAID)
        Me.frmRAID_ART.Controls.Add(Me.lblRaidARTHaut)
        Me.frmRAID_ART.Controls.Add(Me.lblRaidARTLarg)
        Me.frmRAID_ART.Controls.Add(Me.lbl2Angle)
        Me.frmRAID_ART.Controls.Add(Me.lblEpRaidHoriz)
        Me.frmRAID_ART.Controls.Add(Me.lblEpRaidObliq)
        Me.frmRAID_ART.Controls.Add(Me.lblD_RAID)
        Me._SSTab1_TabPage3.Controls.Add(Me.frmRAID_ART)
        Me._SSTab1_TabPage3.Controls.Add(Me.frmRAID)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblCoefPlastiq)
        Me.frmRAID.Controls.Add(Me._cmbERAID_1)
        Me.frmRAID.Controls.Add(Me._cmbERAID_0)
        Me.frmRAID.Controls.Add(Me._chkRAID_0)
        Me.frmRAID.Controls.Add(Me._chKHRAID_0)
        Me.frmRAID.Controls.Add(Me._txtHRAID_0)
        Me.frmRAID.Controls.Add(Me._chkERAID_0)
        Me.frmRAID.Controls.Add(Me._chkRAID_1)
        Me.frmRAID.Controls.Add(Me._chKHRAID_1)
        Me.frmRAID.Controls.Add(Me._txtHRAID_1)
        Me.frmRAID.Controls.Add(Me._chkERAID_1)
        Me.Frame1.Controls.Add(Me.txtEbeton)
        Me.Frame1.Controls.Add(Me.txtCON)
        Me.Frame1.Controls.Add(Me._URTF_PRSBA_1)
        Me.Frame1.Controls.Add(Me._URTF_PRSBA_0)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage4.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage4.Controls.Add(Me.frmDIVERS)
        Me._SSTab1_TabPage4.Controls.Add(Me.frmMASSIF)
        Me.frmDIVERS.Controls.Add(Me.txtROTMAX)
        Me.frmDIVERS.Controls.Add(Me.Label7)
        Me.frmMASSIF.Controls.Add(Me.txtHMAS)
        Me.frmMASSIF.Controls.Add(Me.txtLMAS)
        Me.frmMASSIF.Controls.Add(Me.Label6)
        Me.frmMASSIF.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage5.Controls.Add(Me.cmbENC_beche_position)
        Me._SSTab1_TabPage5.Controls.Add(Me.txtLBECHE)
        Me._SSTab1_TabPage5.Controls.Add(Me.chkLBECHE)
        Me._SSTab1_TabPage5.Controls.Add(Me.chkHBECHE)
        Me._SSTab1_TabPage5.Controls.Add(Me.chkToujoursBeche)
        Me._SSTab1_TabPage5.Controls.Add(Me.chkNoEffHoriz)
        Me._SSTab1_TabPage5.Controls.Add(Me.cmbBECHE_MAT)
        Me._SSTab1_TabPage5.Controls.Add(Me.lblENC_beche_position_Nota)
        Me._SSTab1_TabPage5.Controls.Add(Me._URTF_DIM_0)
        Me._SSTab1_TabPage5.Controls.Add(Me.cmdSECTION_BECHE)
        Me._SSTab1_TabPage5.Controls.Add(Me.imgSEC_BECHE_Moins)
        Me._SSTab1_TabPage5.Controls.Add(Me.imgSEC_BECHE_PLUS)
        Me._SSTab1_TabPage5.Controls.Add(Me.imgSEC_BECHE)
        Me._SSTab1_TabPage5.Controls.Add(Me.lblBECHE_sec)
        Me._SSTab1_TabPage5.Controls.Add(Me.lblENC_beche_position)
        Me._SSTab1_TabPage5.Controls.Add(Me.lblBECHE_Mat)
        Me.Frame2.Controls.Add(Me._txtLONMINI_4)
        Me.Frame2.Controls.Add(Me._txtLONMINI_3)
        Me.Frame2.Controls.Add(Me._txtLONMINI_2)
        Me.Frame2.Controls.Add(Me._txtLONMINI_1)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me._Label1_1)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame2)
        Me._SSTab1_TabPage6.Controls.Add(Me.txtEpMaxPlaEncNoRaid)
        Me._SSTab1_TabPage6.Controls.Add(Me.lblEpMaxPlaEncNoRaid)
        Me._SSTab1_TabPage6.Controls.Add(Me.lblRaidPiedEncas)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgVISION)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgTRACEUR)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgEFF)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgVAL)
        Me.Controls.Add(Me.imgAPPLIQUE)
        Me.Controls.Add(Me.cmbFicBLS)
        Me.Controls.Add(Me.lblPOTEAU_sec)
        Me.Controls.Add(Me.cmdSECTION_POTEAU)
        Me.Controls.Add(Me.lblTIG_PRE_NoShear)
        Me.Controls.Add(Me.chkTIG_PRE_NoShear)
        Me.Controls.Add(Me.chk_BCH_NoVerif_DIM)
        Me.Controls.Add(Me.URTF_ROT)
        Me.Controls.Add(Me.cmbRaidART_Position)
        Me.Controls.Add(Me.lblRaidART_Position)
        Me.ClientSize = New System.Drawing.Size(684, 534)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "BL02"
        Me.Text = "Pied de poteau"
        Me.ResumeLayout(False)
    End Sub
End Class
