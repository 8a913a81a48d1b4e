Partial Class PROP_TYJ
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txt_COTA_size = New System.Windows.Forms.TextBox
		Me.chg_COTA_size = New System.Windows.Forms.CheckBox
		Me.cmb_ModeDessin = New System.Windows.Forms.ComboBox
		Me.chg_AffAxe = New System.Windows.Forms.CheckBox
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.SSTab2 = New System.Windows.Forms.TabControl
		Me._SSTab2_TabPage0 = New System.Windows.Forms.TabPage
		Me.chg_Notas_LinesDist = New System.Windows.Forms.CheckBox
		Me.txt_Notas_Interligne = New System.Windows.Forms.TextBox
		Me.imgPENWLD = New System.Windows.Forms.PictureBox
		Me.imgFNTWLD = New System.Windows.Forms.PictureBox
		Me.imgPENCOT = New System.Windows.Forms.PictureBox
		Me.imgFNTCOT = New System.Windows.Forms.PictureBox
		Me.imgPENAXE = New System.Windows.Forms.PictureBox
		Me.imgFNTNOTA = New System.Windows.Forms.PictureBox
		Me.lbl_DrawTitle = New System.Windows.Forms.Label
		Me.cmb_DrawTitle = New System.Windows.Forms.ComboBox
		Me.txtNbErr = New System.Windows.Forms.NumericUpDown
		Me.chg_LngCotaCourt = New System.Windows.Forms.CheckBox
		Me.txt_LngCotaCourt = New System.Windows.Forms.TextBox
		Me.chg_ModeDessin = New System.Windows.Forms.CheckBox
		Me.chg_NbErr = New System.Windows.Forms.CheckBox
		Me.chg_AffCota = New System.Windows.Forms.CheckBox
		Me.chg_AffNota = New System.Windows.Forms.CheckBox
		Me.chg_AffSoud = New System.Windows.Forms.CheckBox
		Me._URTF_DIM_2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me._SSTab2_TabPage1 = New System.Windows.Forms.TabPage
		Me.lblPlatine = New System.Windows.Forms.Label
		Me.lblMARGES = New System.Windows.Forms.Label
		Me._URTF_DIM_0 = New System.Windows.Forms.Label
		Me._URTF_DIM_1 = New System.Windows.Forms.Label
		Me.lblAmorces = New System.Windows.Forms.Label
		Me.chg_PosPla = New System.Windows.Forms.CheckBox
		Me.cmbPosPla = New System.Windows.Forms.ComboBox
		Me.chg_MargeG = New System.Windows.Forms.CheckBox
		Me.txtMargeG = New System.Windows.Forms.TextBox
		Me.chg_MargeD = New System.Windows.Forms.CheckBox
		Me.txtMargeD = New System.Windows.Forms.TextBox
		Me.chg_MargeS = New System.Windows.Forms.CheckBox
		Me.chg_MargeI = New System.Windows.Forms.CheckBox
		Me.txtMargeS = New System.Windows.Forms.TextBox
		Me.txtMargeI = New System.Windows.Forms.TextBox
		Me.chg_DisPla = New System.Windows.Forms.CheckBox
		Me.txtDisPla = New System.Windows.Forms.TextBox
		Me.chg_BarP_amorce = New System.Windows.Forms.CheckBox
		Me.chg_BarS_amorce = New System.Windows.Forms.CheckBox
		Me.txt_BarP_amorce = New System.Windows.Forms.TextBox
		Me.txt_BarS_amorce = New System.Windows.Forms.TextBox
		Me._SSTab2_TabPage2 = New System.Windows.Forms.TabPage
		Me.lblELEV_BarP = New System.Windows.Forms.Label
		Me.lbl_ElevP_axe = New System.Windows.Forms.Label
		Me.lblElEV_barS = New System.Windows.Forms.Label
		Me.lblELEV_NomSec = New System.Windows.Forms.Label
		Me.lblELEV_Bar = New System.Windows.Forms.Label
		Me.lbl_ELEV_HidenLines = New System.Windows.Forms.Label
		Me.lblELEV_Barres = New System.Windows.Forms.Label
		Me.lbl_VueEclatée = New System.Windows.Forms.Label
		Me.lbl_VueEclatée_Dist = New System.Windows.Forms.Label
		Me._URTF_DIM_3 = New System.Windows.Forms.Label
		Me.chg_ElevP_axe = New System.Windows.Forms.CheckBox
		Me.cmbElevP_axe = New System.Windows.Forms.ComboBox
		Me.chg_ElevP_Lcach = New System.Windows.Forms.CheckBox
		Me.cmbElevP_Lcach = New System.Windows.Forms.ComboBox
		Me.chg_ElevP_NomSec = New System.Windows.Forms.CheckBox
		Me.cmbElevP_NomSec = New System.Windows.Forms.ComboBox
		Me.chg_ElevS_axe = New System.Windows.Forms.CheckBox
		Me.cmbElevS_axe = New System.Windows.Forms.ComboBox
		Me.chg_ElevS_NomSec = New System.Windows.Forms.CheckBox
		Me.cmbElevS_NomSec = New System.Windows.Forms.ComboBox
		Me.cmbElevP_Bar = New System.Windows.Forms.ComboBox
		Me.chg_ElevP_Bar = New System.Windows.Forms.CheckBox
		Me.cmbElevS_Bar = New System.Windows.Forms.ComboBox
		Me.chg_ElevS_Bar = New System.Windows.Forms.CheckBox
		Me.chg_ElevS_Lcach = New System.Windows.Forms.CheckBox
		Me.cmbElevS_Lcach = New System.Windows.Forms.ComboBox
		Me.chg_VueEclatée = New System.Windows.Forms.CheckBox
		Me.cmb_VueEclatée = New System.Windows.Forms.ComboBox
		Me.chg_VueEclatée_distP = New System.Windows.Forms.CheckBox
		Me.txt_VueEclatée_distP = New System.Windows.Forms.TextBox
		Me.chg_VueEclatée_distS = New System.Windows.Forms.CheckBox
		Me.txt_VueEclatée_distS = New System.Windows.Forms.TextBox
		Me._SSTab2_TabPage3 = New System.Windows.Forms.TabPage
		Me.cmbPers_RepereXYZ = New System.Windows.Forms.ComboBox
		Me.chg_Pers_RepereXYZ = New System.Windows.Forms.CheckBox
		Me.txt_Pers_Csize = New System.Windows.Forms.TextBox
		Me.chg_Pers_Csize = New System.Windows.Forms.CheckBox
		Me.cmbPers_PouAxe = New System.Windows.Forms.ComboBox
		Me.chg_Pers_PouAxe = New System.Windows.Forms.CheckBox
		Me.chg_PersRotV = New System.Windows.Forms.CheckBox
		Me.chg_PersRotH = New System.Windows.Forms.CheckBox
		Me.txtPersRotV = New System.Windows.Forms.TextBox
		Me.txtPersRotH = New System.Windows.Forms.TextBox
		Me.cmbTypePersp = New System.Windows.Forms.ComboBox
		Me.cmbPers_Lcach = New System.Windows.Forms.ComboBox
		Me.chg_Pers_Lcach = New System.Windows.Forms.CheckBox
		Me.lblPersRotV = New System.Windows.Forms.Label
		Me.lblPersRotH = New System.Windows.Forms.Label
		Me._SSTab2_TabPage4 = New System.Windows.Forms.TabPage
		Me.cmbVPLA_plaCOTh = New System.Windows.Forms.ComboBox
		Me.cmbVPLA_plaCOTv = New System.Windows.Forms.ComboBox
		Me.cmbVPLA_bouCOTh = New System.Windows.Forms.ComboBox
		Me.cmbVPLA_bouCOTv = New System.Windows.Forms.ComboBox
		Me.chg_VPLA_bouCotV = New System.Windows.Forms.CheckBox
		Me.chg_VPLA_bouCotH = New System.Windows.Forms.CheckBox
		Me.chg_VPLA_plaCotV = New System.Windows.Forms.CheckBox
		Me.chg_VPLA_plaCotH = New System.Windows.Forms.CheckBox
		Me.lblVPLA_cotV = New System.Windows.Forms.Label
		Me.lblVPLA_cotH = New System.Windows.Forms.Label
		Me.lblVPLA_CotPLA = New System.Windows.Forms.Label
		Me.lblVPLA_CotBOU = New System.Windows.Forms.Label
		Me.lblPlaCot = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.cmb_PRO_AutoVal = New System.Windows.Forms.ComboBox
		Me.cmb_AFF_AutoLoad = New System.Windows.Forms.ComboBox
		Me.cmb_AFF_AutoSave = New System.Windows.Forms.ComboBox
		Me.cmb_AFF_AutoVal = New System.Windows.Forms.ComboBox
		Me.chg_AFF_AutoLoad = New System.Windows.Forms.CheckBox
		Me.chg_AFF_AutoSave = New System.Windows.Forms.CheckBox
		Me.chg_PRO_AutoVal = New System.Windows.Forms.CheckBox
		Me.chg_AFF_AutoVal = New System.Windows.Forms.CheckBox
		Me.lbl_AFF = New System.Windows.Forms.Label
		Me.lblAutoValide = New System.Windows.Forms.Label
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me.lblExport_DXF = New System.Windows.Forms.Label
		Me.lbl_DXF_Scale = New System.Windows.Forms.Label
		Me.lblDXF_csize = New System.Windows.Forms.Label
		Me.chg_DXF_Scale = New System.Windows.Forms.CheckBox
		Me.txt_DXF_Scale = New System.Windows.Forms.TextBox
		Me.chg_DXF_Csize = New System.Windows.Forms.CheckBox
		Me.txt_DXF_Csize = New System.Windows.Forms.TextBox
		Me.imgRECADRE = New System.Windows.Forms.PictureBox
		Me.imgCOULEURS = New System.Windows.Forms.PictureBox
		Me.imgTPL = New System.Windows.Forms.PictureBox
		Me.imgOptAff2 = New System.Windows.Forms.PictureBox
		Me.lblLstTYJ_SELEC = New System.Windows.Forms.Label
		Me.lblLstTYJ = New System.Windows.Forms.Label
		Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
		Me.imgMAXI = New System.Windows.Forms.PictureBox
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.imgTABPEN = New System.Windows.Forms.PictureBox
		Me.imgTABFNT = New System.Windows.Forms.PictureBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.SSTab2.SuspendLayout()
		Me._SSTab2_TabPage0.SuspendLayout()
		CType(Me.imgPENWLD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgFNTWLD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgPENCOT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgFNTCOT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgPENAXE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgFNTNOTA, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNbErr, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab2_TabPage1.SuspendLayout()
		Me._SSTab2_TabPage2.SuspendLayout()
		Me._SSTab2_TabPage3.SuspendLayout()
		Me._SSTab2_TabPage4.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		CType(Me.imgRECADRE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgOptAff2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTABPEN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTABFNT, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'txt_COTA_size
		'
		Me.txt_COTA_size.AcceptsReturn = True
		Me.txt_COTA_size.BackColor = System.Drawing.SystemColors.Window
		Me.txt_COTA_size.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_COTA_size.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_COTA_size.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_COTA_size.Location = New System.Drawing.Point(171, 34)
		Me.txt_COTA_size.MaxLength = 0
		Me.txt_COTA_size.Name = "txt_COTA_size"
		Me.txt_COTA_size.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_COTA_size.Size = New System.Drawing.Size(41, 20)
		Me.txt_COTA_size.TabIndex = 85
		Me.txt_COTA_size.Text = "Text1"
		Me.ToolTip1.SetToolTip(Me.txt_COTA_size, "#-447#-#-900#''cotations tailles")
		'
		'chg_COTA_size
		'
		Me.chg_COTA_size.AutoSize = True
		Me.chg_COTA_size.BackColor = System.Drawing.Color.Transparent
		Me.chg_COTA_size.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_COTA_size.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_COTA_size.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_COTA_size.Location = New System.Drawing.Point(74, 35)
		Me.chg_COTA_size.Name = "chg_COTA_size"
		Me.chg_COTA_size.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_COTA_size.Size = New System.Drawing.Size(93, 18)
		Me.chg_COTA_size.TabIndex = 84
		Me.chg_COTA_size.Text = "#-900#''Tailles"
		Me.ToolTip1.SetToolTip(Me.chg_COTA_size, "#-447#''cotations")
		Me.chg_COTA_size.UseVisualStyleBackColor = False
		'
		'cmb_ModeDessin
		'
		Me.cmb_ModeDessin.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_ModeDessin.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_ModeDessin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_ModeDessin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_ModeDessin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_ModeDessin.Location = New System.Drawing.Point(290, 14)
		Me.cmb_ModeDessin.Name = "cmb_ModeDessin"
		Me.cmb_ModeDessin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_ModeDessin.Size = New System.Drawing.Size(137, 22)
		Me.cmb_ModeDessin.TabIndex = 14
		Me.cmb_ModeDessin.Tag = "Mode_Dessin"
		Me.ToolTip1.SetToolTip(Me.cmb_ModeDessin, "raccourci=CTRL+P")
		'
		'chg_AffAxe
		'
		Me.chg_AffAxe.AutoSize = True
		Me.chg_AffAxe.BackColor = System.Drawing.Color.Transparent
		Me.chg_AffAxe.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AffAxe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AffAxe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AffAxe.Location = New System.Drawing.Point(63, 75)
		Me.chg_AffAxe.Name = "chg_AffAxe"
		Me.chg_AffAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AffAxe.Size = New System.Drawing.Size(106, 18)
		Me.chg_AffAxe.TabIndex = 11
		Me.chg_AffAxe.Text = "#-125# [X]''Axes"
		Me.ToolTip1.SetToolTip(Me.chg_AffAxe, "raccourci=X")
		Me.chg_AffAxe.UseVisualStyleBackColor = False
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(-2, 55)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(448, 299)
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me.SSTab2)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(440, 273)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "#-501#''affichage"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		'
		'SSTab2
		'
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage1)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage2)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage3)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage4)
		Me.SSTab2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab2.Location = New System.Drawing.Point(0, 0)
		Me.SSTab2.Name = "SSTab2"
		Me.SSTab2.SelectedIndex = 2
		Me.SSTab2.Size = New System.Drawing.Size(448, 275)
		Me.SSTab2.TabIndex = 9
		'
		'_SSTab2_TabPage0
		'
		Me._SSTab2_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage0.Controls.Add(Me.Label2)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_Notas_LinesDist)
		Me._SSTab2_TabPage0.Controls.Add(Me.txt_Notas_Interligne)
		Me._SSTab2_TabPage0.Controls.Add(Me.imgPENWLD)
		Me._SSTab2_TabPage0.Controls.Add(Me.imgFNTWLD)
		Me._SSTab2_TabPage0.Controls.Add(Me.imgPENCOT)
		Me._SSTab2_TabPage0.Controls.Add(Me.imgFNTCOT)
		Me._SSTab2_TabPage0.Controls.Add(Me.imgPENAXE)
		Me._SSTab2_TabPage0.Controls.Add(Me.imgFNTNOTA)
		Me._SSTab2_TabPage0.Controls.Add(Me.lbl_DrawTitle)
		Me._SSTab2_TabPage0.Controls.Add(Me.cmb_DrawTitle)
		Me._SSTab2_TabPage0.Controls.Add(Me.txtNbErr)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_LngCotaCourt)
		Me._SSTab2_TabPage0.Controls.Add(Me.txt_LngCotaCourt)
		Me._SSTab2_TabPage0.Controls.Add(Me.txt_COTA_size)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_COTA_size)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_ModeDessin)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_NbErr)
		Me._SSTab2_TabPage0.Controls.Add(Me.cmb_ModeDessin)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_AffCota)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_AffNota)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_AffAxe)
		Me._SSTab2_TabPage0.Controls.Add(Me.chg_AffSoud)
		Me._SSTab2_TabPage0.Controls.Add(Me._URTF_DIM_2)
		Me._SSTab2_TabPage0.Controls.Add(Me.Label1)
		Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
		Me._SSTab2_TabPage0.Size = New System.Drawing.Size(440, 249)
		Me._SSTab2_TabPage0.TabIndex = 0
		Me._SSTab2_TabPage0.Text = "Général"
		Me._SSTab2_TabPage0.UseVisualStyleBackColor = True
		'
		'chg_Notas_LinesDist
		'
		Me.chg_Notas_LinesDist.AutoSize = True
		Me.chg_Notas_LinesDist.Location = New System.Drawing.Point(74, 120)
		Me.chg_Notas_LinesDist.Name = "chg_Notas_LinesDist"
		Me.chg_Notas_LinesDist.Size = New System.Drawing.Size(75, 18)
		Me.chg_Notas_LinesDist.TabIndex = 148
		Me.chg_Notas_LinesDist.Text = "Interlignes"
		Me.chg_Notas_LinesDist.UseVisualStyleBackColor = True
		'
		'txt_Notas_Interligne
		'
		Me.txt_Notas_Interligne.Location = New System.Drawing.Point(171, 118)
		Me.txt_Notas_Interligne.Name = "txt_Notas_Interligne"
		Me.txt_Notas_Interligne.Size = New System.Drawing.Size(41, 20)
		Me.txt_Notas_Interligne.TabIndex = 147
		'
		'imgPENWLD
		'
		Me.imgPENWLD.Location = New System.Drawing.Point(29, 146)
		Me.imgPENWLD.Name = "imgPENWLD"
		Me.imgPENWLD.Size = New System.Drawing.Size(15, 16)
		Me.imgPENWLD.TabIndex = 145
		Me.imgPENWLD.TabStop = False
		'
		'imgFNTWLD
		'
		Me.imgFNTWLD.Location = New System.Drawing.Point(6, 146)
		Me.imgFNTWLD.Name = "imgFNTWLD"
		Me.imgFNTWLD.Size = New System.Drawing.Size(17, 16)
		Me.imgFNTWLD.TabIndex = 144
		Me.imgFNTWLD.TabStop = False
		'
		'imgPENCOT
		'
		Me.imgPENCOT.Location = New System.Drawing.Point(29, 11)
		Me.imgPENCOT.Name = "imgPENCOT"
		Me.imgPENCOT.Size = New System.Drawing.Size(18, 18)
		Me.imgPENCOT.TabIndex = 143
		Me.imgPENCOT.TabStop = False
		'
		'imgFNTCOT
		'
		Me.imgFNTCOT.Location = New System.Drawing.Point(6, 11)
		Me.imgFNTCOT.Name = "imgFNTCOT"
		Me.imgFNTCOT.Size = New System.Drawing.Size(17, 18)
		Me.imgFNTCOT.TabIndex = 142
		Me.imgFNTCOT.TabStop = False
		'
		'imgPENAXE
		'
		Me.imgPENAXE.Location = New System.Drawing.Point(29, 71)
		Me.imgPENAXE.Name = "imgPENAXE"
		Me.imgPENAXE.Size = New System.Drawing.Size(16, 22)
		Me.imgPENAXE.TabIndex = 141
		Me.imgPENAXE.TabStop = False
		'
		'imgFNTNOTA
		'
		Me.imgFNTNOTA.Location = New System.Drawing.Point(6, 99)
		Me.imgFNTNOTA.Name = "imgFNTNOTA"
		Me.imgFNTNOTA.Size = New System.Drawing.Size(17, 20)
		Me.imgFNTNOTA.TabIndex = 140
		Me.imgFNTNOTA.TabStop = False
		'
		'lbl_DrawTitle
		'
		Me.lbl_DrawTitle.AutoSize = True
		Me.lbl_DrawTitle.BackColor = System.Drawing.Color.Transparent
		Me.lbl_DrawTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_DrawTitle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_DrawTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_DrawTitle.Location = New System.Drawing.Point(6, 203)
		Me.lbl_DrawTitle.Name = "lbl_DrawTitle"
		Me.lbl_DrawTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_DrawTitle.Size = New System.Drawing.Size(64, 14)
		Me.lbl_DrawTitle.TabIndex = 108
		Me.lbl_DrawTitle.Text = "Titre Dessin"
		'
		'cmb_DrawTitle
		'
		Me.cmb_DrawTitle.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_DrawTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_DrawTitle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_DrawTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_DrawTitle.Location = New System.Drawing.Point(9, 220)
		Me.cmb_DrawTitle.Name = "cmb_DrawTitle"
		Me.cmb_DrawTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_DrawTitle.Size = New System.Drawing.Size(401, 22)
		Me.cmb_DrawTitle.TabIndex = 107
		Me.cmb_DrawTitle.Text = "Combo1"
		'
		'txtNbErr
		'
		Me.txtNbErr.Location = New System.Drawing.Point(160, 170)
		Me.txtNbErr.Name = "txtNbErr"
		Me.txtNbErr.Size = New System.Drawing.Size(41, 20)
		Me.txtNbErr.TabIndex = 106
		'
		'chg_LngCotaCourt
		'
		Me.chg_LngCotaCourt.AutoSize = True
		Me.chg_LngCotaCourt.BackColor = System.Drawing.Color.Transparent
		Me.chg_LngCotaCourt.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_LngCotaCourt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_LngCotaCourt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_LngCotaCourt.Location = New System.Drawing.Point(74, 57)
		Me.chg_LngCotaCourt.Name = "chg_LngCotaCourt"
		Me.chg_LngCotaCourt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_LngCotaCourt.Size = New System.Drawing.Size(93, 18)
		Me.chg_LngCotaCourt.TabIndex = 105
		Me.chg_LngCotaCourt.Text = "Longueur mini"
		Me.chg_LngCotaCourt.UseVisualStyleBackColor = False
		'
		'txt_LngCotaCourt
		'
		Me.txt_LngCotaCourt.AcceptsReturn = True
		Me.txt_LngCotaCourt.BackColor = System.Drawing.SystemColors.Window
		Me.txt_LngCotaCourt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_LngCotaCourt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_LngCotaCourt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_LngCotaCourt.Location = New System.Drawing.Point(171, 56)
		Me.txt_LngCotaCourt.MaxLength = 0
		Me.txt_LngCotaCourt.Name = "txt_LngCotaCourt"
		Me.txt_LngCotaCourt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_LngCotaCourt.Size = New System.Drawing.Size(41, 20)
		Me.txt_LngCotaCourt.TabIndex = 103
		Me.txt_LngCotaCourt.Text = "Text1"
		'
		'chg_ModeDessin
		'
		Me.chg_ModeDessin.BackColor = System.Drawing.Color.Transparent
		Me.chg_ModeDessin.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ModeDessin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ModeDessin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ModeDessin.Location = New System.Drawing.Point(270, 15)
		Me.chg_ModeDessin.Name = "chg_ModeDessin"
		Me.chg_ModeDessin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ModeDessin.Size = New System.Drawing.Size(14, 21)
		Me.chg_ModeDessin.TabIndex = 83
		Me.chg_ModeDessin.UseVisualStyleBackColor = False
		'
		'chg_NbErr
		'
		Me.chg_NbErr.AutoSize = True
		Me.chg_NbErr.BackColor = System.Drawing.Color.Transparent
		Me.chg_NbErr.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_NbErr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_NbErr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_NbErr.Location = New System.Drawing.Point(63, 170)
		Me.chg_NbErr.Name = "chg_NbErr"
		Me.chg_NbErr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_NbErr.Size = New System.Drawing.Size(100, 18)
		Me.chg_NbErr.TabIndex = 38
		Me.chg_NbErr.Text = "#-536#''erreurs"
		Me.chg_NbErr.UseVisualStyleBackColor = False
		'
		'chg_AffCota
		'
		Me.chg_AffCota.AutoSize = True
		Me.chg_AffCota.BackColor = System.Drawing.Color.Transparent
		Me.chg_AffCota.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AffCota.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AffCota.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AffCota.Location = New System.Drawing.Point(63, 14)
		Me.chg_AffCota.Name = "chg_AffCota"
		Me.chg_AffCota.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AffCota.Size = New System.Drawing.Size(124, 18)
		Me.chg_AffCota.TabIndex = 13
		Me.chg_AffCota.Text = "#-447# [C]''cotations"
		Me.chg_AffCota.UseVisualStyleBackColor = False
		'
		'chg_AffNota
		'
		Me.chg_AffNota.AutoSize = True
		Me.chg_AffNota.BackColor = System.Drawing.Color.Transparent
		Me.chg_AffNota.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AffNota.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AffNota.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AffNota.Location = New System.Drawing.Point(63, 100)
		Me.chg_AffNota.Name = "chg_AffNota"
		Me.chg_AffNota.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AffNota.Size = New System.Drawing.Size(107, 18)
		Me.chg_AffNota.TabIndex = 12
		Me.chg_AffNota.Text = "#-854# [N]''notas"
		Me.chg_AffNota.UseVisualStyleBackColor = False
		'
		'chg_AffSoud
		'
		Me.chg_AffSoud.AutoSize = True
		Me.chg_AffSoud.BackColor = System.Drawing.Color.Transparent
		Me.chg_AffSoud.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AffSoud.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AffSoud.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AffSoud.Location = New System.Drawing.Point(63, 144)
		Me.chg_AffSoud.Name = "chg_AffSoud"
		Me.chg_AffSoud.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AffSoud.Size = New System.Drawing.Size(129, 18)
		Me.chg_AffSoud.TabIndex = 10
		Me.chg_AffSoud.Text = "#-757# [W]''soudures"
		Me.chg_AffSoud.UseVisualStyleBackColor = False
		'
		'_URTF_DIM_2
		'
		Me._URTF_DIM_2.AutoSize = True
		Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
		Me._URTF_DIM_2.Location = New System.Drawing.Point(218, 59)
		Me._URTF_DIM_2.Name = "_URTF_DIM_2"
		Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_2.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_2.TabIndex = 104
		Me._URTF_DIM_2.Text = "udim2"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(207, 172)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(73, 14)
		Me.Label1.TabIndex = 39
		Me.Label1.Text = "#-902#''lignes"
		'
		'_SSTab2_TabPage1
		'
		Me._SSTab2_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage1.Controls.Add(Me.lblPlatine)
		Me._SSTab2_TabPage1.Controls.Add(Me.lblMARGES)
		Me._SSTab2_TabPage1.Controls.Add(Me._URTF_DIM_0)
		Me._SSTab2_TabPage1.Controls.Add(Me._URTF_DIM_1)
		Me._SSTab2_TabPage1.Controls.Add(Me.lblAmorces)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_PosPla)
		Me._SSTab2_TabPage1.Controls.Add(Me.cmbPosPla)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_MargeG)
		Me._SSTab2_TabPage1.Controls.Add(Me.txtMargeG)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_MargeD)
		Me._SSTab2_TabPage1.Controls.Add(Me.txtMargeD)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_MargeS)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_MargeI)
		Me._SSTab2_TabPage1.Controls.Add(Me.txtMargeS)
		Me._SSTab2_TabPage1.Controls.Add(Me.txtMargeI)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_DisPla)
		Me._SSTab2_TabPage1.Controls.Add(Me.txtDisPla)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_BarP_amorce)
		Me._SSTab2_TabPage1.Controls.Add(Me.chg_BarS_amorce)
		Me._SSTab2_TabPage1.Controls.Add(Me.txt_BarP_amorce)
		Me._SSTab2_TabPage1.Controls.Add(Me.txt_BarS_amorce)
		Me._SSTab2_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage1.Name = "_SSTab2_TabPage1"
		Me._SSTab2_TabPage1.Size = New System.Drawing.Size(440, 249)
		Me._SSTab2_TabPage1.TabIndex = 1
		Me._SSTab2_TabPage1.Text = "Mise en page"
		Me._SSTab2_TabPage1.UseVisualStyleBackColor = True
		'
		'lblPlatine
		'
		Me.lblPlatine.AutoSize = True
		Me.lblPlatine.BackColor = System.Drawing.Color.Transparent
		Me.lblPlatine.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPlatine.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPlatine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPlatine.Location = New System.Drawing.Point(8, 11)
		Me.lblPlatine.Name = "lblPlatine"
		Me.lblPlatine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPlatine.Size = New System.Drawing.Size(84, 14)
		Me.lblPlatine.TabIndex = 16
		Me.lblPlatine.Text = "#-656#''Platine"
		'
		'lblMARGES
		'
		Me.lblMARGES.AutoSize = True
		Me.lblMARGES.BackColor = System.Drawing.Color.Transparent
		Me.lblMARGES.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMARGES.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMARGES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMARGES.Location = New System.Drawing.Point(249, 13)
		Me.lblMARGES.Name = "lblMARGES"
		Me.lblMARGES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMARGES.Size = New System.Drawing.Size(90, 14)
		Me.lblMARGES.TabIndex = 18
		Me.lblMARGES.Text = "#-752#''marges"
		'
		'_URTF_DIM_0
		'
		Me._URTF_DIM_0.AutoSize = True
		Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
		Me._URTF_DIM_0.Location = New System.Drawing.Point(184, 57)
		Me._URTF_DIM_0.Name = "_URTF_DIM_0"
		Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_0.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_0.TabIndex = 29
		Me._URTF_DIM_0.Text = "udim0"
		'
		'_URTF_DIM_1
		'
		Me._URTF_DIM_1.AutoSize = True
		Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
		Me._URTF_DIM_1.Location = New System.Drawing.Point(353, 13)
		Me._URTF_DIM_1.Name = "_URTF_DIM_1"
		Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_1.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_1.TabIndex = 30
		Me._URTF_DIM_1.Text = "udim1"
		'
		'lblAmorces
		'
		Me.lblAmorces.AutoSize = True
		Me.lblAmorces.BackColor = System.Drawing.Color.Transparent
		Me.lblAmorces.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAmorces.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAmorces.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAmorces.Location = New System.Drawing.Point(5, 86)
		Me.lblAmorces.Name = "lblAmorces"
		Me.lblAmorces.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAmorces.Size = New System.Drawing.Size(115, 14)
		Me.lblAmorces.TabIndex = 87
		Me.lblAmorces.Text = "Amorces de barres"
		'
		'chg_PosPla
		'
		Me.chg_PosPla.AutoSize = True
		Me.chg_PosPla.BackColor = System.Drawing.Color.Transparent
		Me.chg_PosPla.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_PosPla.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_PosPla.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_PosPla.Location = New System.Drawing.Point(8, 27)
		Me.chg_PosPla.Name = "chg_PosPla"
		Me.chg_PosPla.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_PosPla.Size = New System.Drawing.Size(85, 18)
		Me.chg_PosPla.TabIndex = 15
		Me.chg_PosPla.Text = "#-470#''pos."
		Me.chg_PosPla.UseVisualStyleBackColor = False
		'
		'cmbPosPla
		'
		Me.cmbPosPla.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPosPla.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPosPla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPosPla.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPosPla.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPosPla.Location = New System.Drawing.Point(130, 25)
		Me.cmbPosPla.Name = "cmbPosPla"
		Me.cmbPosPla.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPosPla.Size = New System.Drawing.Size(89, 22)
		Me.cmbPosPla.TabIndex = 17
		'
		'chg_MargeG
		'
		Me.chg_MargeG.AutoSize = True
		Me.chg_MargeG.BackColor = System.Drawing.Color.Transparent
		Me.chg_MargeG.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_MargeG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_MargeG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_MargeG.Location = New System.Drawing.Point(252, 36)
		Me.chg_MargeG.Name = "chg_MargeG"
		Me.chg_MargeG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_MargeG.Size = New System.Drawing.Size(100, 18)
		Me.chg_MargeG.TabIndex = 19
		Me.chg_MargeG.Text = "#-675#''gauche"
		Me.chg_MargeG.UseVisualStyleBackColor = False
		'
		'txtMargeG
		'
		Me.txtMargeG.AcceptsReturn = True
		Me.txtMargeG.BackColor = System.Drawing.SystemColors.Window
		Me.txtMargeG.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMargeG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMargeG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMargeG.Location = New System.Drawing.Point(356, 34)
		Me.txtMargeG.MaxLength = 0
		Me.txtMargeG.Name = "txtMargeG"
		Me.txtMargeG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMargeG.Size = New System.Drawing.Size(57, 20)
		Me.txtMargeG.TabIndex = 20
		'
		'chg_MargeD
		'
		Me.chg_MargeD.AutoSize = True
		Me.chg_MargeD.BackColor = System.Drawing.Color.Transparent
		Me.chg_MargeD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_MargeD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_MargeD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_MargeD.Location = New System.Drawing.Point(252, 61)
		Me.chg_MargeD.Name = "chg_MargeD"
		Me.chg_MargeD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_MargeD.Size = New System.Drawing.Size(91, 18)
		Me.chg_MargeD.TabIndex = 21
		Me.chg_MargeD.Text = "#-676#''droite"
		Me.chg_MargeD.UseVisualStyleBackColor = False
		'
		'txtMargeD
		'
		Me.txtMargeD.AcceptsReturn = True
		Me.txtMargeD.BackColor = System.Drawing.SystemColors.Window
		Me.txtMargeD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMargeD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMargeD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMargeD.Location = New System.Drawing.Point(356, 60)
		Me.txtMargeD.MaxLength = 0
		Me.txtMargeD.Name = "txtMargeD"
		Me.txtMargeD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMargeD.Size = New System.Drawing.Size(57, 20)
		Me.txtMargeD.TabIndex = 22
		'
		'chg_MargeS
		'
		Me.chg_MargeS.AutoSize = True
		Me.chg_MargeS.BackColor = System.Drawing.Color.Transparent
		Me.chg_MargeS.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_MargeS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_MargeS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_MargeS.Location = New System.Drawing.Point(252, 87)
		Me.chg_MargeS.Name = "chg_MargeS"
		Me.chg_MargeS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_MargeS.Size = New System.Drawing.Size(100, 18)
		Me.chg_MargeS.TabIndex = 23
		Me.chg_MargeS.Text = "#-663#''dessus"
		Me.chg_MargeS.UseVisualStyleBackColor = False
		'
		'chg_MargeI
		'
		Me.chg_MargeI.AutoSize = True
		Me.chg_MargeI.BackColor = System.Drawing.Color.Transparent
		Me.chg_MargeI.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_MargeI.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_MargeI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_MargeI.Location = New System.Drawing.Point(252, 114)
		Me.chg_MargeI.Name = "chg_MargeI"
		Me.chg_MargeI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_MargeI.Size = New System.Drawing.Size(106, 18)
		Me.chg_MargeI.TabIndex = 24
		Me.chg_MargeI.Text = "#-664#''dessous"
		Me.chg_MargeI.UseVisualStyleBackColor = False
		'
		'txtMargeS
		'
		Me.txtMargeS.AcceptsReturn = True
		Me.txtMargeS.BackColor = System.Drawing.SystemColors.Window
		Me.txtMargeS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMargeS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMargeS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMargeS.Location = New System.Drawing.Point(356, 86)
		Me.txtMargeS.MaxLength = 0
		Me.txtMargeS.Name = "txtMargeS"
		Me.txtMargeS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMargeS.Size = New System.Drawing.Size(57, 20)
		Me.txtMargeS.TabIndex = 25
		'
		'txtMargeI
		'
		Me.txtMargeI.AcceptsReturn = True
		Me.txtMargeI.BackColor = System.Drawing.SystemColors.Window
		Me.txtMargeI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMargeI.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMargeI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMargeI.Location = New System.Drawing.Point(356, 112)
		Me.txtMargeI.MaxLength = 0
		Me.txtMargeI.Name = "txtMargeI"
		Me.txtMargeI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMargeI.Size = New System.Drawing.Size(57, 20)
		Me.txtMargeI.TabIndex = 26
		'
		'chg_DisPla
		'
		Me.chg_DisPla.AutoSize = True
		Me.chg_DisPla.BackColor = System.Drawing.Color.Transparent
		Me.chg_DisPla.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_DisPla.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DisPla.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_DisPla.Location = New System.Drawing.Point(8, 55)
		Me.chg_DisPla.Name = "chg_DisPla"
		Me.chg_DisPla.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_DisPla.Size = New System.Drawing.Size(84, 18)
		Me.chg_DisPla.TabIndex = 27
		Me.chg_DisPla.Text = "#-740#''dist."
		Me.chg_DisPla.UseVisualStyleBackColor = False
		'
		'txtDisPla
		'
		Me.txtDisPla.AcceptsReturn = True
		Me.txtDisPla.BackColor = System.Drawing.SystemColors.Window
		Me.txtDisPla.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDisPla.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDisPla.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDisPla.Location = New System.Drawing.Point(130, 54)
		Me.txtDisPla.MaxLength = 0
		Me.txtDisPla.Name = "txtDisPla"
		Me.txtDisPla.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDisPla.Size = New System.Drawing.Size(49, 20)
		Me.txtDisPla.TabIndex = 28
		'
		'chg_BarP_amorce
		'
		Me.chg_BarP_amorce.AutoSize = True
		Me.chg_BarP_amorce.BackColor = System.Drawing.Color.Transparent
		Me.chg_BarP_amorce.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_BarP_amorce.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_BarP_amorce.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_BarP_amorce.Location = New System.Drawing.Point(9, 107)
		Me.chg_BarP_amorce.Name = "chg_BarP_amorce"
		Me.chg_BarP_amorce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_BarP_amorce.Size = New System.Drawing.Size(104, 18)
		Me.chg_BarP_amorce.TabIndex = 88
		Me.chg_BarP_amorce.Text = "#-780#''Principal"
		Me.chg_BarP_amorce.UseVisualStyleBackColor = False
		'
		'chg_BarS_amorce
		'
		Me.chg_BarS_amorce.AutoSize = True
		Me.chg_BarS_amorce.BackColor = System.Drawing.Color.Transparent
		Me.chg_BarS_amorce.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_BarS_amorce.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_BarS_amorce.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_BarS_amorce.Location = New System.Drawing.Point(9, 132)
		Me.chg_BarS_amorce.Name = "chg_BarS_amorce"
		Me.chg_BarS_amorce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_BarS_amorce.Size = New System.Drawing.Size(125, 18)
		Me.chg_BarS_amorce.TabIndex = 89
		Me.chg_BarS_amorce.Text = "#-779#''Secondaires"
		Me.chg_BarS_amorce.UseVisualStyleBackColor = False
		'
		'txt_BarP_amorce
		'
		Me.txt_BarP_amorce.AcceptsReturn = True
		Me.txt_BarP_amorce.BackColor = System.Drawing.SystemColors.Window
		Me.txt_BarP_amorce.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_BarP_amorce.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_BarP_amorce.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_BarP_amorce.Location = New System.Drawing.Point(130, 105)
		Me.txt_BarP_amorce.MaxLength = 0
		Me.txt_BarP_amorce.Name = "txt_BarP_amorce"
		Me.txt_BarP_amorce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_BarP_amorce.Size = New System.Drawing.Size(41, 20)
		Me.txt_BarP_amorce.TabIndex = 90
		Me.txt_BarP_amorce.Text = "Text1"
		'
		'txt_BarS_amorce
		'
		Me.txt_BarS_amorce.AcceptsReturn = True
		Me.txt_BarS_amorce.BackColor = System.Drawing.SystemColors.Window
		Me.txt_BarS_amorce.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_BarS_amorce.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_BarS_amorce.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_BarS_amorce.Location = New System.Drawing.Point(130, 131)
		Me.txt_BarS_amorce.MaxLength = 0
		Me.txt_BarS_amorce.Name = "txt_BarS_amorce"
		Me.txt_BarS_amorce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_BarS_amorce.Size = New System.Drawing.Size(41, 20)
		Me.txt_BarS_amorce.TabIndex = 91
		Me.txt_BarS_amorce.Text = "Text1"
		'
		'_SSTab2_TabPage2
		'
		Me._SSTab2_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage2.Controls.Add(Me.lblELEV_BarP)
		Me._SSTab2_TabPage2.Controls.Add(Me.lbl_ElevP_axe)
		Me._SSTab2_TabPage2.Controls.Add(Me.lblElEV_barS)
		Me._SSTab2_TabPage2.Controls.Add(Me.lblELEV_NomSec)
		Me._SSTab2_TabPage2.Controls.Add(Me.lblELEV_Bar)
		Me._SSTab2_TabPage2.Controls.Add(Me.lbl_ELEV_HidenLines)
		Me._SSTab2_TabPage2.Controls.Add(Me.lblELEV_Barres)
		Me._SSTab2_TabPage2.Controls.Add(Me.lbl_VueEclatée)
		Me._SSTab2_TabPage2.Controls.Add(Me.lbl_VueEclatée_Dist)
		Me._SSTab2_TabPage2.Controls.Add(Me._URTF_DIM_3)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevP_axe)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevP_axe)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevP_Lcach)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevP_Lcach)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevP_NomSec)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevP_NomSec)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevS_axe)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevS_axe)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevS_NomSec)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevS_NomSec)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevP_Bar)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevP_Bar)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevS_Bar)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevS_Bar)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_ElevS_Lcach)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmbElevS_Lcach)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_VueEclatée)
		Me._SSTab2_TabPage2.Controls.Add(Me.cmb_VueEclatée)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_VueEclatée_distP)
		Me._SSTab2_TabPage2.Controls.Add(Me.txt_VueEclatée_distP)
		Me._SSTab2_TabPage2.Controls.Add(Me.chg_VueEclatée_distS)
		Me._SSTab2_TabPage2.Controls.Add(Me.txt_VueEclatée_distS)
		Me._SSTab2_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage2.Name = "_SSTab2_TabPage2"
		Me._SSTab2_TabPage2.Size = New System.Drawing.Size(440, 249)
		Me._SSTab2_TabPage2.TabIndex = 2
		Me._SSTab2_TabPage2.Text = " élévation"
		Me._SSTab2_TabPage2.UseVisualStyleBackColor = True
		'
		'lblELEV_BarP
		'
		Me.lblELEV_BarP.AutoSize = True
		Me.lblELEV_BarP.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_BarP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_BarP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_BarP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_BarP.Location = New System.Drawing.Point(146, 21)
		Me.lblELEV_BarP.Name = "lblELEV_BarP"
		Me.lblELEV_BarP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_BarP.Size = New System.Drawing.Size(85, 14)
		Me.lblELEV_BarP.TabIndex = 31
		Me.lblELEV_BarP.Text = "#-780#''Principal"
		'
		'lbl_ElevP_axe
		'
		Me.lbl_ElevP_axe.AutoSize = True
		Me.lbl_ElevP_axe.BackColor = System.Drawing.Color.Transparent
		Me.lbl_ElevP_axe.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ElevP_axe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ElevP_axe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ElevP_axe.Location = New System.Drawing.Point(7, 41)
		Me.lbl_ElevP_axe.Name = "lbl_ElevP_axe"
		Me.lbl_ElevP_axe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ElevP_axe.Size = New System.Drawing.Size(69, 14)
		Me.lbl_ElevP_axe.TabIndex = 42
		Me.lbl_ElevP_axe.Text = "#-125#''axes"
		'
		'lblElEV_barS
		'
		Me.lblElEV_barS.AutoSize = True
		Me.lblElEV_barS.BackColor = System.Drawing.Color.Transparent
		Me.lblElEV_barS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElEV_barS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElEV_barS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElEV_barS.Location = New System.Drawing.Point(255, 21)
		Me.lblElEV_barS.Name = "lblElEV_barS"
		Me.lblElEV_barS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElEV_barS.Size = New System.Drawing.Size(106, 14)
		Me.lblElEV_barS.TabIndex = 43
		Me.lblElEV_barS.Text = "#-779#''Secondaires"
		'
		'lblELEV_NomSec
		'
		Me.lblELEV_NomSec.AutoSize = True
		Me.lblELEV_NomSec.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_NomSec.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_NomSec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_NomSec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_NomSec.Location = New System.Drawing.Point(7, 65)
		Me.lblELEV_NomSec.Name = "lblELEV_NomSec"
		Me.lblELEV_NomSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_NomSec.Size = New System.Drawing.Size(104, 14)
		Me.lblELEV_NomSec.TabIndex = 44
		Me.lblELEV_NomSec.Text = "#-123#''nom profilés"
		'
		'lblELEV_Bar
		'
		Me.lblELEV_Bar.AutoSize = True
		Me.lblELEV_Bar.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_Bar.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_Bar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_Bar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_Bar.Location = New System.Drawing.Point(7, 89)
		Me.lblELEV_Bar.Name = "lblELEV_Bar"
		Me.lblELEV_Bar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_Bar.Size = New System.Drawing.Size(78, 14)
		Me.lblELEV_Bar.TabIndex = 55
		Me.lblELEV_Bar.Text = "#-481#''Barres"
		'
		'lbl_ELEV_HidenLines
		'
		Me.lbl_ELEV_HidenLines.AutoSize = True
		Me.lbl_ELEV_HidenLines.BackColor = System.Drawing.Color.Transparent
		Me.lbl_ELEV_HidenLines.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ELEV_HidenLines.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ELEV_HidenLines.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ELEV_HidenLines.Location = New System.Drawing.Point(7, 113)
		Me.lbl_ELEV_HidenLines.Name = "lbl_ELEV_HidenLines"
		Me.lbl_ELEV_HidenLines.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ELEV_HidenLines.Size = New System.Drawing.Size(94, 14)
		Me.lbl_ELEV_HidenLines.TabIndex = 76
		Me.lbl_ELEV_HidenLines.Text = "#-751# [H]''L.cach"
		'
		'lblELEV_Barres
		'
		Me.lblELEV_Barres.AutoSize = True
		Me.lblELEV_Barres.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_Barres.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_Barres.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_Barres.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_Barres.Location = New System.Drawing.Point(151, 7)
		Me.lblELEV_Barres.Name = "lblELEV_Barres"
		Me.lblELEV_Barres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_Barres.Size = New System.Drawing.Size(40, 14)
		Me.lblELEV_Barres.TabIndex = 86
		Me.lblELEV_Barres.Text = "Barres"
		'
		'lbl_VueEclatée
		'
		Me.lbl_VueEclatée.AutoSize = True
		Me.lbl_VueEclatée.BackColor = System.Drawing.Color.Transparent
		Me.lbl_VueEclatée.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_VueEclatée.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_VueEclatée.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_VueEclatée.Location = New System.Drawing.Point(7, 137)
		Me.lbl_VueEclatée.Name = "lbl_VueEclatée"
		Me.lbl_VueEclatée.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_VueEclatée.Size = New System.Drawing.Size(80, 14)
		Me.lbl_VueEclatée.TabIndex = 108
		Me.lbl_VueEclatée.Text = "Vue éclatée [0]"
		'
		'lbl_VueEclatée_Dist
		'
		Me.lbl_VueEclatée_Dist.AutoSize = True
		Me.lbl_VueEclatée_Dist.BackColor = System.Drawing.Color.Transparent
		Me.lbl_VueEclatée_Dist.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_VueEclatée_Dist.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_VueEclatée_Dist.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_VueEclatée_Dist.Location = New System.Drawing.Point(7, 163)
		Me.lbl_VueEclatée_Dist.Name = "lbl_VueEclatée_Dist"
		Me.lbl_VueEclatée_Dist.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_VueEclatée_Dist.Size = New System.Drawing.Size(93, 14)
		Me.lbl_VueEclatée_Dist.TabIndex = 111
		Me.lbl_VueEclatée_Dist.Text = "#-741#''Distances"
		'
		'_URTF_DIM_3
		'
		Me._URTF_DIM_3.AutoSize = True
		Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
		Me._URTF_DIM_3.Location = New System.Drawing.Point(322, 164)
		Me._URTF_DIM_3.Name = "_URTF_DIM_3"
		Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_3.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_3.TabIndex = 116
		Me._URTF_DIM_3.Text = "udim2"
		'
		'chg_ElevP_axe
		'
		Me.chg_ElevP_axe.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevP_axe.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevP_axe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevP_axe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevP_axe.Location = New System.Drawing.Point(111, 43)
		Me.chg_ElevP_axe.Name = "chg_ElevP_axe"
		Me.chg_ElevP_axe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevP_axe.Size = New System.Drawing.Size(14, 13)
		Me.chg_ElevP_axe.TabIndex = 32
		Me.chg_ElevP_axe.UseVisualStyleBackColor = False
		'
		'cmbElevP_axe
		'
		Me.cmbElevP_axe.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevP_axe.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevP_axe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevP_axe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevP_axe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevP_axe.Location = New System.Drawing.Point(140, 38)
		Me.cmbElevP_axe.Name = "cmbElevP_axe"
		Me.cmbElevP_axe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevP_axe.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevP_axe.TabIndex = 33
		'
		'chg_ElevP_Lcach
		'
		Me.chg_ElevP_Lcach.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevP_Lcach.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevP_Lcach.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevP_Lcach.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevP_Lcach.Location = New System.Drawing.Point(111, 115)
		Me.chg_ElevP_Lcach.Name = "chg_ElevP_Lcach"
		Me.chg_ElevP_Lcach.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevP_Lcach.Size = New System.Drawing.Size(14, 13)
		Me.chg_ElevP_Lcach.TabIndex = 34
		Me.chg_ElevP_Lcach.UseVisualStyleBackColor = False
		'
		'cmbElevP_Lcach
		'
		Me.cmbElevP_Lcach.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevP_Lcach.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevP_Lcach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevP_Lcach.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevP_Lcach.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevP_Lcach.Location = New System.Drawing.Point(140, 110)
		Me.cmbElevP_Lcach.Name = "cmbElevP_Lcach"
		Me.cmbElevP_Lcach.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevP_Lcach.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevP_Lcach.TabIndex = 35
		'
		'chg_ElevP_NomSec
		'
		Me.chg_ElevP_NomSec.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevP_NomSec.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevP_NomSec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevP_NomSec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevP_NomSec.Location = New System.Drawing.Point(111, 67)
		Me.chg_ElevP_NomSec.Name = "chg_ElevP_NomSec"
		Me.chg_ElevP_NomSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevP_NomSec.Size = New System.Drawing.Size(13, 13)
		Me.chg_ElevP_NomSec.TabIndex = 40
		Me.chg_ElevP_NomSec.UseVisualStyleBackColor = False
		'
		'cmbElevP_NomSec
		'
		Me.cmbElevP_NomSec.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevP_NomSec.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevP_NomSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevP_NomSec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevP_NomSec.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevP_NomSec.Location = New System.Drawing.Point(140, 62)
		Me.cmbElevP_NomSec.Name = "cmbElevP_NomSec"
		Me.cmbElevP_NomSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevP_NomSec.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevP_NomSec.TabIndex = 41
		'
		'chg_ElevS_axe
		'
		Me.chg_ElevS_axe.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevS_axe.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevS_axe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevS_axe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevS_axe.Location = New System.Drawing.Point(225, 41)
		Me.chg_ElevS_axe.Name = "chg_ElevS_axe"
		Me.chg_ElevS_axe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevS_axe.Size = New System.Drawing.Size(14, 17)
		Me.chg_ElevS_axe.TabIndex = 45
		Me.chg_ElevS_axe.UseVisualStyleBackColor = False
		'
		'cmbElevS_axe
		'
		Me.cmbElevS_axe.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevS_axe.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevS_axe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevS_axe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevS_axe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevS_axe.Location = New System.Drawing.Point(259, 38)
		Me.cmbElevS_axe.Name = "cmbElevS_axe"
		Me.cmbElevS_axe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevS_axe.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevS_axe.TabIndex = 46
		'
		'chg_ElevS_NomSec
		'
		Me.chg_ElevS_NomSec.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevS_NomSec.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevS_NomSec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevS_NomSec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevS_NomSec.Location = New System.Drawing.Point(225, 67)
		Me.chg_ElevS_NomSec.Name = "chg_ElevS_NomSec"
		Me.chg_ElevS_NomSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevS_NomSec.Size = New System.Drawing.Size(14, 13)
		Me.chg_ElevS_NomSec.TabIndex = 47
		Me.chg_ElevS_NomSec.UseVisualStyleBackColor = False
		'
		'cmbElevS_NomSec
		'
		Me.cmbElevS_NomSec.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevS_NomSec.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevS_NomSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevS_NomSec.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevS_NomSec.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevS_NomSec.Location = New System.Drawing.Point(259, 62)
		Me.cmbElevS_NomSec.Name = "cmbElevS_NomSec"
		Me.cmbElevS_NomSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevS_NomSec.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevS_NomSec.TabIndex = 48
		'
		'cmbElevP_Bar
		'
		Me.cmbElevP_Bar.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevP_Bar.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevP_Bar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevP_Bar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevP_Bar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevP_Bar.Location = New System.Drawing.Point(140, 86)
		Me.cmbElevP_Bar.Name = "cmbElevP_Bar"
		Me.cmbElevP_Bar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevP_Bar.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevP_Bar.TabIndex = 51
		'
		'chg_ElevP_Bar
		'
		Me.chg_ElevP_Bar.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevP_Bar.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevP_Bar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevP_Bar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevP_Bar.Location = New System.Drawing.Point(111, 91)
		Me.chg_ElevP_Bar.Name = "chg_ElevP_Bar"
		Me.chg_ElevP_Bar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevP_Bar.Size = New System.Drawing.Size(14, 13)
		Me.chg_ElevP_Bar.TabIndex = 52
		Me.chg_ElevP_Bar.UseVisualStyleBackColor = False
		'
		'cmbElevS_Bar
		'
		Me.cmbElevS_Bar.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevS_Bar.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevS_Bar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevS_Bar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevS_Bar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevS_Bar.Location = New System.Drawing.Point(259, 86)
		Me.cmbElevS_Bar.Name = "cmbElevS_Bar"
		Me.cmbElevS_Bar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevS_Bar.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevS_Bar.TabIndex = 53
		'
		'chg_ElevS_Bar
		'
		Me.chg_ElevS_Bar.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevS_Bar.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevS_Bar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevS_Bar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevS_Bar.Location = New System.Drawing.Point(225, 89)
		Me.chg_ElevS_Bar.Name = "chg_ElevS_Bar"
		Me.chg_ElevS_Bar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevS_Bar.Size = New System.Drawing.Size(14, 17)
		Me.chg_ElevS_Bar.TabIndex = 54
		Me.chg_ElevS_Bar.UseVisualStyleBackColor = False
		'
		'chg_ElevS_Lcach
		'
		Me.chg_ElevS_Lcach.BackColor = System.Drawing.Color.Transparent
		Me.chg_ElevS_Lcach.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_ElevS_Lcach.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_ElevS_Lcach.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_ElevS_Lcach.Location = New System.Drawing.Point(225, 115)
		Me.chg_ElevS_Lcach.Name = "chg_ElevS_Lcach"
		Me.chg_ElevS_Lcach.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_ElevS_Lcach.Size = New System.Drawing.Size(14, 13)
		Me.chg_ElevS_Lcach.TabIndex = 77
		Me.chg_ElevS_Lcach.UseVisualStyleBackColor = False
		'
		'cmbElevS_Lcach
		'
		Me.cmbElevS_Lcach.BackColor = System.Drawing.SystemColors.Window
		Me.cmbElevS_Lcach.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbElevS_Lcach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbElevS_Lcach.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbElevS_Lcach.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbElevS_Lcach.Location = New System.Drawing.Point(259, 110)
		Me.cmbElevS_Lcach.Name = "cmbElevS_Lcach"
		Me.cmbElevS_Lcach.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbElevS_Lcach.Size = New System.Drawing.Size(57, 22)
		Me.cmbElevS_Lcach.TabIndex = 78
		'
		'chg_VueEclatée
		'
		Me.chg_VueEclatée.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueEclatée.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueEclatée.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueEclatée.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueEclatée.Location = New System.Drawing.Point(111, 139)
		Me.chg_VueEclatée.Name = "chg_VueEclatée"
		Me.chg_VueEclatée.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueEclatée.Size = New System.Drawing.Size(14, 13)
		Me.chg_VueEclatée.TabIndex = 109
		Me.chg_VueEclatée.UseVisualStyleBackColor = False
		'
		'cmb_VueEclatée
		'
		Me.cmb_VueEclatée.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_VueEclatée.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_VueEclatée.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_VueEclatée.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_VueEclatée.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_VueEclatée.Location = New System.Drawing.Point(140, 134)
		Me.cmb_VueEclatée.Name = "cmb_VueEclatée"
		Me.cmb_VueEclatée.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_VueEclatée.Size = New System.Drawing.Size(57, 22)
		Me.cmb_VueEclatée.TabIndex = 110
		'
		'chg_VueEclatée_distP
		'
		Me.chg_VueEclatée_distP.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueEclatée_distP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueEclatée_distP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueEclatée_distP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueEclatée_distP.Location = New System.Drawing.Point(111, 165)
		Me.chg_VueEclatée_distP.Name = "chg_VueEclatée_distP"
		Me.chg_VueEclatée_distP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueEclatée_distP.Size = New System.Drawing.Size(14, 13)
		Me.chg_VueEclatée_distP.TabIndex = 112
		Me.chg_VueEclatée_distP.UseVisualStyleBackColor = False
		'
		'txt_VueEclatée_distP
		'
		Me.txt_VueEclatée_distP.AcceptsReturn = True
		Me.txt_VueEclatée_distP.BackColor = System.Drawing.SystemColors.Window
		Me.txt_VueEclatée_distP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_VueEclatée_distP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_VueEclatée_distP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_VueEclatée_distP.Location = New System.Drawing.Point(140, 160)
		Me.txt_VueEclatée_distP.MaxLength = 0
		Me.txt_VueEclatée_distP.Name = "txt_VueEclatée_distP"
		Me.txt_VueEclatée_distP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_VueEclatée_distP.Size = New System.Drawing.Size(57, 20)
		Me.txt_VueEclatée_distP.TabIndex = 113
		Me.txt_VueEclatée_distP.Text = "Text1"
		'
		'chg_VueEclatée_distS
		'
		Me.chg_VueEclatée_distS.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueEclatée_distS.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueEclatée_distS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueEclatée_distS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueEclatée_distS.Location = New System.Drawing.Point(225, 166)
		Me.chg_VueEclatée_distS.Name = "chg_VueEclatée_distS"
		Me.chg_VueEclatée_distS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueEclatée_distS.Size = New System.Drawing.Size(14, 13)
		Me.chg_VueEclatée_distS.TabIndex = 114
		Me.chg_VueEclatée_distS.UseVisualStyleBackColor = False
		'
		'txt_VueEclatée_distS
		'
		Me.txt_VueEclatée_distS.AcceptsReturn = True
		Me.txt_VueEclatée_distS.BackColor = System.Drawing.SystemColors.Window
		Me.txt_VueEclatée_distS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_VueEclatée_distS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_VueEclatée_distS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_VueEclatée_distS.Location = New System.Drawing.Point(259, 160)
		Me.txt_VueEclatée_distS.MaxLength = 0
		Me.txt_VueEclatée_distS.Name = "txt_VueEclatée_distS"
		Me.txt_VueEclatée_distS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_VueEclatée_distS.Size = New System.Drawing.Size(57, 20)
		Me.txt_VueEclatée_distS.TabIndex = 115
		Me.txt_VueEclatée_distS.Text = "Text1"
		'
		'_SSTab2_TabPage3
		'
		Me._SSTab2_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage3.Controls.Add(Me.cmbPers_RepereXYZ)
		Me._SSTab2_TabPage3.Controls.Add(Me.chg_Pers_RepereXYZ)
		Me._SSTab2_TabPage3.Controls.Add(Me.txt_Pers_Csize)
		Me._SSTab2_TabPage3.Controls.Add(Me.chg_Pers_Csize)
		Me._SSTab2_TabPage3.Controls.Add(Me.cmbPers_PouAxe)
		Me._SSTab2_TabPage3.Controls.Add(Me.chg_Pers_PouAxe)
		Me._SSTab2_TabPage3.Controls.Add(Me.chg_PersRotV)
		Me._SSTab2_TabPage3.Controls.Add(Me.chg_PersRotH)
		Me._SSTab2_TabPage3.Controls.Add(Me.txtPersRotV)
		Me._SSTab2_TabPage3.Controls.Add(Me.txtPersRotH)
		Me._SSTab2_TabPage3.Controls.Add(Me.cmbTypePersp)
		Me._SSTab2_TabPage3.Controls.Add(Me.cmbPers_Lcach)
		Me._SSTab2_TabPage3.Controls.Add(Me.chg_Pers_Lcach)
		Me._SSTab2_TabPage3.Controls.Add(Me.lblPersRotV)
		Me._SSTab2_TabPage3.Controls.Add(Me.lblPersRotH)
		Me._SSTab2_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage3.Name = "_SSTab2_TabPage3"
		Me._SSTab2_TabPage3.Size = New System.Drawing.Size(440, 249)
		Me._SSTab2_TabPage3.TabIndex = 3
		Me._SSTab2_TabPage3.Text = "#-724#''pers"
		Me._SSTab2_TabPage3.UseVisualStyleBackColor = True
		'
		'cmbPers_RepereXYZ
		'
		Me.cmbPers_RepereXYZ.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPers_RepereXYZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPers_RepereXYZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPers_RepereXYZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPers_RepereXYZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPers_RepereXYZ.Location = New System.Drawing.Point(113, 160)
		Me.cmbPers_RepereXYZ.Name = "cmbPers_RepereXYZ"
		Me.cmbPers_RepereXYZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPers_RepereXYZ.Size = New System.Drawing.Size(57, 22)
		Me.cmbPers_RepereXYZ.TabIndex = 107
		'
		'chg_Pers_RepereXYZ
		'
		Me.chg_Pers_RepereXYZ.BackColor = System.Drawing.Color.Transparent
		Me.chg_Pers_RepereXYZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Pers_RepereXYZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Pers_RepereXYZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Pers_RepereXYZ.Location = New System.Drawing.Point(17, 160)
		Me.chg_Pers_RepereXYZ.Name = "chg_Pers_RepereXYZ"
		Me.chg_Pers_RepereXYZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Pers_RepereXYZ.Size = New System.Drawing.Size(97, 22)
		Me.chg_Pers_RepereXYZ.TabIndex = 106
		Me.chg_Pers_RepereXYZ.Text = "Repère"
		Me.chg_Pers_RepereXYZ.UseVisualStyleBackColor = False
		'
		'txt_Pers_Csize
		'
		Me.txt_Pers_Csize.AcceptsReturn = True
		Me.txt_Pers_Csize.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Pers_Csize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Pers_Csize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Pers_Csize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Pers_Csize.Location = New System.Drawing.Point(113, 133)
		Me.txt_Pers_Csize.MaxLength = 0
		Me.txt_Pers_Csize.Name = "txt_Pers_Csize"
		Me.txt_Pers_Csize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Pers_Csize.Size = New System.Drawing.Size(49, 20)
		Me.txt_Pers_Csize.TabIndex = 102
		Me.txt_Pers_Csize.Text = "Text1"
		'
		'chg_Pers_Csize
		'
		Me.chg_Pers_Csize.BackColor = System.Drawing.Color.Transparent
		Me.chg_Pers_Csize.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Pers_Csize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Pers_Csize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Pers_Csize.Location = New System.Drawing.Point(17, 134)
		Me.chg_Pers_Csize.Name = "chg_Pers_Csize"
		Me.chg_Pers_Csize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Pers_Csize.Size = New System.Drawing.Size(97, 20)
		Me.chg_Pers_Csize.TabIndex = 101
		Me.chg_Pers_Csize.Text = "textes - taille"
		Me.chg_Pers_Csize.UseVisualStyleBackColor = False
		'
		'cmbPers_PouAxe
		'
		Me.cmbPers_PouAxe.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPers_PouAxe.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPers_PouAxe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPers_PouAxe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPers_PouAxe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPers_PouAxe.Location = New System.Drawing.Point(113, 80)
		Me.cmbPers_PouAxe.Name = "cmbPers_PouAxe"
		Me.cmbPers_PouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPers_PouAxe.Size = New System.Drawing.Size(57, 22)
		Me.cmbPers_PouAxe.TabIndex = 100
		'
		'chg_Pers_PouAxe
		'
		Me.chg_Pers_PouAxe.BackColor = System.Drawing.Color.Transparent
		Me.chg_Pers_PouAxe.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Pers_PouAxe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Pers_PouAxe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Pers_PouAxe.Location = New System.Drawing.Point(17, 83)
		Me.chg_Pers_PouAxe.Name = "chg_Pers_PouAxe"
		Me.chg_Pers_PouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Pers_PouAxe.Size = New System.Drawing.Size(97, 17)
		Me.chg_Pers_PouAxe.TabIndex = 99
		Me.chg_Pers_PouAxe.Text = "Axes poutres"
		Me.chg_Pers_PouAxe.UseVisualStyleBackColor = False
		'
		'chg_PersRotV
		'
		Me.chg_PersRotV.BackColor = System.Drawing.Color.Transparent
		Me.chg_PersRotV.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_PersRotV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_PersRotV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_PersRotV.Location = New System.Drawing.Point(73, 16)
		Me.chg_PersRotV.Name = "chg_PersRotV"
		Me.chg_PersRotV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_PersRotV.Size = New System.Drawing.Size(14, 13)
		Me.chg_PersRotV.TabIndex = 62
		Me.chg_PersRotV.UseVisualStyleBackColor = False
		'
		'chg_PersRotH
		'
		Me.chg_PersRotH.BackColor = System.Drawing.Color.Transparent
		Me.chg_PersRotH.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_PersRotH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_PersRotH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_PersRotH.Location = New System.Drawing.Point(73, 41)
		Me.chg_PersRotH.Name = "chg_PersRotH"
		Me.chg_PersRotH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_PersRotH.Size = New System.Drawing.Size(14, 13)
		Me.chg_PersRotH.TabIndex = 61
		Me.chg_PersRotH.UseVisualStyleBackColor = False
		'
		'txtPersRotV
		'
		Me.txtPersRotV.AcceptsReturn = True
		Me.txtPersRotV.BackColor = System.Drawing.SystemColors.Window
		Me.txtPersRotV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPersRotV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPersRotV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPersRotV.Location = New System.Drawing.Point(113, 11)
		Me.txtPersRotV.MaxLength = 0
		Me.txtPersRotV.Name = "txtPersRotV"
		Me.txtPersRotV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPersRotV.Size = New System.Drawing.Size(49, 20)
		Me.txtPersRotV.TabIndex = 58
		'
		'txtPersRotH
		'
		Me.txtPersRotH.AcceptsReturn = True
		Me.txtPersRotH.BackColor = System.Drawing.SystemColors.Window
		Me.txtPersRotH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPersRotH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPersRotH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPersRotH.Location = New System.Drawing.Point(113, 36)
		Me.txtPersRotH.MaxLength = 0
		Me.txtPersRotH.Name = "txtPersRotH"
		Me.txtPersRotH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPersRotH.Size = New System.Drawing.Size(49, 20)
		Me.txtPersRotH.TabIndex = 57
		'
		'cmbTypePersp
		'
		Me.cmbTypePersp.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTypePersp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTypePersp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTypePersp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTypePersp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTypePersp.Location = New System.Drawing.Point(189, 11)
		Me.cmbTypePersp.Name = "cmbTypePersp"
		Me.cmbTypePersp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTypePersp.Size = New System.Drawing.Size(225, 22)
		Me.cmbTypePersp.TabIndex = 56
		'
		'cmbPers_Lcach
		'
		Me.cmbPers_Lcach.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPers_Lcach.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPers_Lcach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPers_Lcach.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPers_Lcach.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPers_Lcach.Location = New System.Drawing.Point(113, 106)
		Me.cmbPers_Lcach.Name = "cmbPers_Lcach"
		Me.cmbPers_Lcach.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPers_Lcach.Size = New System.Drawing.Size(57, 22)
		Me.cmbPers_Lcach.TabIndex = 50
		'
		'chg_Pers_Lcach
		'
		Me.chg_Pers_Lcach.BackColor = System.Drawing.Color.Transparent
		Me.chg_Pers_Lcach.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Pers_Lcach.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Pers_Lcach.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Pers_Lcach.Location = New System.Drawing.Point(17, 106)
		Me.chg_Pers_Lcach.Name = "chg_Pers_Lcach"
		Me.chg_Pers_Lcach.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Pers_Lcach.Size = New System.Drawing.Size(97, 22)
		Me.chg_Pers_Lcach.TabIndex = 49
		Me.chg_Pers_Lcach.Text = "#-751#''L.cach"
		Me.chg_Pers_Lcach.UseVisualStyleBackColor = False
		'
		'lblPersRotV
		'
		Me.lblPersRotV.AutoSize = True
		Me.lblPersRotV.BackColor = System.Drawing.Color.Transparent
		Me.lblPersRotV.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPersRotV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPersRotV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPersRotV.Location = New System.Drawing.Point(14, 14)
		Me.lblPersRotV.Name = "lblPersRotV"
		Me.lblPersRotV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPersRotV.Size = New System.Drawing.Size(47, 14)
		Me.lblPersRotV.TabIndex = 60
		Me.lblPersRotV.Text = "Angle /y"
		'
		'lblPersRotH
		'
		Me.lblPersRotH.AutoSize = True
		Me.lblPersRotH.BackColor = System.Drawing.Color.Transparent
		Me.lblPersRotH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPersRotH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPersRotH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPersRotH.Location = New System.Drawing.Point(14, 39)
		Me.lblPersRotH.Name = "lblPersRotH"
		Me.lblPersRotH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPersRotH.Size = New System.Drawing.Size(47, 14)
		Me.lblPersRotH.TabIndex = 59
		Me.lblPersRotH.Text = "Angle /x"
		'
		'_SSTab2_TabPage4
		'
		Me._SSTab2_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage4.Controls.Add(Me.cmbVPLA_plaCOTh)
		Me._SSTab2_TabPage4.Controls.Add(Me.cmbVPLA_plaCOTv)
		Me._SSTab2_TabPage4.Controls.Add(Me.cmbVPLA_bouCOTh)
		Me._SSTab2_TabPage4.Controls.Add(Me.cmbVPLA_bouCOTv)
		Me._SSTab2_TabPage4.Controls.Add(Me.chg_VPLA_bouCotV)
		Me._SSTab2_TabPage4.Controls.Add(Me.chg_VPLA_bouCotH)
		Me._SSTab2_TabPage4.Controls.Add(Me.chg_VPLA_plaCotV)
		Me._SSTab2_TabPage4.Controls.Add(Me.chg_VPLA_plaCotH)
		Me._SSTab2_TabPage4.Controls.Add(Me.lblVPLA_cotV)
		Me._SSTab2_TabPage4.Controls.Add(Me.lblVPLA_cotH)
		Me._SSTab2_TabPage4.Controls.Add(Me.lblVPLA_CotPLA)
		Me._SSTab2_TabPage4.Controls.Add(Me.lblVPLA_CotBOU)
		Me._SSTab2_TabPage4.Controls.Add(Me.lblPlaCot)
		Me._SSTab2_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage4.Name = "_SSTab2_TabPage4"
		Me._SSTab2_TabPage4.Size = New System.Drawing.Size(440, 249)
		Me._SSTab2_TabPage4.TabIndex = 4
		Me._SSTab2_TabPage4.Text = "#-656#''platine"
		Me._SSTab2_TabPage4.UseVisualStyleBackColor = True
		'
		'cmbVPLA_plaCOTh
		'
		Me.cmbVPLA_plaCOTh.BackColor = System.Drawing.SystemColors.Window
		Me.cmbVPLA_plaCOTh.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbVPLA_plaCOTh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbVPLA_plaCOTh.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbVPLA_plaCOTh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVPLA_plaCOTh.Location = New System.Drawing.Point(248, 55)
		Me.cmbVPLA_plaCOTh.Name = "cmbVPLA_plaCOTh"
		Me.cmbVPLA_plaCOTh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbVPLA_plaCOTh.Size = New System.Drawing.Size(57, 22)
		Me.cmbVPLA_plaCOTh.TabIndex = 73
		'
		'cmbVPLA_plaCOTv
		'
		Me.cmbVPLA_plaCOTv.BackColor = System.Drawing.SystemColors.Window
		Me.cmbVPLA_plaCOTv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbVPLA_plaCOTv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbVPLA_plaCOTv.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbVPLA_plaCOTv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVPLA_plaCOTv.Location = New System.Drawing.Point(133, 55)
		Me.cmbVPLA_plaCOTv.Name = "cmbVPLA_plaCOTv"
		Me.cmbVPLA_plaCOTv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbVPLA_plaCOTv.Size = New System.Drawing.Size(57, 22)
		Me.cmbVPLA_plaCOTv.TabIndex = 72
		'
		'cmbVPLA_bouCOTh
		'
		Me.cmbVPLA_bouCOTh.BackColor = System.Drawing.SystemColors.Window
		Me.cmbVPLA_bouCOTh.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbVPLA_bouCOTh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbVPLA_bouCOTh.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbVPLA_bouCOTh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVPLA_bouCOTh.Location = New System.Drawing.Point(248, 27)
		Me.cmbVPLA_bouCOTh.Name = "cmbVPLA_bouCOTh"
		Me.cmbVPLA_bouCOTh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbVPLA_bouCOTh.Size = New System.Drawing.Size(57, 22)
		Me.cmbVPLA_bouCOTh.TabIndex = 71
		'
		'cmbVPLA_bouCOTv
		'
		Me.cmbVPLA_bouCOTv.BackColor = System.Drawing.SystemColors.Window
		Me.cmbVPLA_bouCOTv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbVPLA_bouCOTv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbVPLA_bouCOTv.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbVPLA_bouCOTv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVPLA_bouCOTv.Location = New System.Drawing.Point(133, 27)
		Me.cmbVPLA_bouCOTv.Name = "cmbVPLA_bouCOTv"
		Me.cmbVPLA_bouCOTv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbVPLA_bouCOTv.Size = New System.Drawing.Size(57, 22)
		Me.cmbVPLA_bouCOTv.TabIndex = 70
		'
		'chg_VPLA_bouCotV
		'
		Me.chg_VPLA_bouCotV.BackColor = System.Drawing.Color.Transparent
		Me.chg_VPLA_bouCotV.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VPLA_bouCotV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VPLA_bouCotV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VPLA_bouCotV.Location = New System.Drawing.Point(104, 32)
		Me.chg_VPLA_bouCotV.Name = "chg_VPLA_bouCotV"
		Me.chg_VPLA_bouCotV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VPLA_bouCotV.Size = New System.Drawing.Size(14, 13)
		Me.chg_VPLA_bouCotV.TabIndex = 66
		Me.chg_VPLA_bouCotV.UseVisualStyleBackColor = False
		'
		'chg_VPLA_bouCotH
		'
		Me.chg_VPLA_bouCotH.BackColor = System.Drawing.Color.Transparent
		Me.chg_VPLA_bouCotH.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VPLA_bouCotH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VPLA_bouCotH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VPLA_bouCotH.Location = New System.Drawing.Point(212, 32)
		Me.chg_VPLA_bouCotH.Name = "chg_VPLA_bouCotH"
		Me.chg_VPLA_bouCotH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VPLA_bouCotH.Size = New System.Drawing.Size(14, 13)
		Me.chg_VPLA_bouCotH.TabIndex = 65
		Me.chg_VPLA_bouCotH.UseVisualStyleBackColor = False
		'
		'chg_VPLA_plaCotV
		'
		Me.chg_VPLA_plaCotV.BackColor = System.Drawing.Color.Transparent
		Me.chg_VPLA_plaCotV.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VPLA_plaCotV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VPLA_plaCotV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VPLA_plaCotV.Location = New System.Drawing.Point(104, 60)
		Me.chg_VPLA_plaCotV.Name = "chg_VPLA_plaCotV"
		Me.chg_VPLA_plaCotV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VPLA_plaCotV.Size = New System.Drawing.Size(14, 13)
		Me.chg_VPLA_plaCotV.TabIndex = 64
		Me.chg_VPLA_plaCotV.UseVisualStyleBackColor = False
		'
		'chg_VPLA_plaCotH
		'
		Me.chg_VPLA_plaCotH.BackColor = System.Drawing.Color.Transparent
		Me.chg_VPLA_plaCotH.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VPLA_plaCotH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VPLA_plaCotH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VPLA_plaCotH.Location = New System.Drawing.Point(212, 60)
		Me.chg_VPLA_plaCotH.Name = "chg_VPLA_plaCotH"
		Me.chg_VPLA_plaCotH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VPLA_plaCotH.Size = New System.Drawing.Size(14, 13)
		Me.chg_VPLA_plaCotH.TabIndex = 63
		Me.chg_VPLA_plaCotH.UseVisualStyleBackColor = False
		'
		'lblVPLA_cotV
		'
		Me.lblVPLA_cotV.AutoSize = True
		Me.lblVPLA_cotV.BackColor = System.Drawing.Color.Transparent
		Me.lblVPLA_cotV.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVPLA_cotV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVPLA_cotV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVPLA_cotV.Location = New System.Drawing.Point(136, 10)
		Me.lblVPLA_cotV.Name = "lblVPLA_cotV"
		Me.lblVPLA_cotV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVPLA_cotV.Size = New System.Drawing.Size(80, 14)
		Me.lblVPLA_cotV.TabIndex = 75
		Me.lblVPLA_cotV.Text = "#-430#''vertical"
		'
		'lblVPLA_cotH
		'
		Me.lblVPLA_cotH.AutoSize = True
		Me.lblVPLA_cotH.BackColor = System.Drawing.Color.Transparent
		Me.lblVPLA_cotH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVPLA_cotH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVPLA_cotH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVPLA_cotH.Location = New System.Drawing.Point(249, 10)
		Me.lblVPLA_cotH.Name = "lblVPLA_cotH"
		Me.lblVPLA_cotH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVPLA_cotH.Size = New System.Drawing.Size(92, 14)
		Me.lblVPLA_cotH.TabIndex = 74
		Me.lblVPLA_cotH.Text = "#-431#''horizontal"
		'
		'lblVPLA_CotPLA
		'
		Me.lblVPLA_CotPLA.AutoSize = True
		Me.lblVPLA_CotPLA.BackColor = System.Drawing.Color.Transparent
		Me.lblVPLA_CotPLA.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVPLA_CotPLA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVPLA_CotPLA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVPLA_CotPLA.Location = New System.Drawing.Point(8, 58)
		Me.lblVPLA_CotPLA.Name = "lblVPLA_CotPLA"
		Me.lblVPLA_CotPLA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVPLA_CotPLA.Size = New System.Drawing.Size(85, 14)
		Me.lblVPLA_CotPLA.TabIndex = 69
		Me.lblVPLA_CotPLA.Text = "#-657 #''platines"
		'
		'lblVPLA_CotBOU
		'
		Me.lblVPLA_CotBOU.AutoSize = True
		Me.lblVPLA_CotBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblVPLA_CotBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVPLA_CotBOU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVPLA_CotBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVPLA_CotBOU.Location = New System.Drawing.Point(8, 30)
		Me.lblVPLA_CotBOU.Name = "lblVPLA_CotBOU"
		Me.lblVPLA_CotBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVPLA_CotBOU.Size = New System.Drawing.Size(70, 14)
		Me.lblVPLA_CotBOU.TabIndex = 68
		Me.lblVPLA_CotBOU.Text = "#-736#''trous"
		'
		'lblPlaCot
		'
		Me.lblPlaCot.AutoSize = True
		Me.lblPlaCot.BackColor = System.Drawing.Color.Transparent
		Me.lblPlaCot.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPlaCot.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPlaCot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPlaCot.Location = New System.Drawing.Point(8, 10)
		Me.lblPlaCot.Name = "lblPlaCot"
		Me.lblPlaCot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPlaCot.Size = New System.Drawing.Size(98, 14)
		Me.lblPlaCot.TabIndex = 67
		Me.lblPlaCot.Text = "#-447#''cotations"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.cmb_PRO_AutoVal)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmb_AFF_AutoLoad)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmb_AFF_AutoSave)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmb_AFF_AutoVal)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_AFF_AutoLoad)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_AFF_AutoSave)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_PRO_AutoVal)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_AFF_AutoVal)
		Me._SSTab1_TabPage2.Controls.Add(Me.lbl_AFF)
		Me._SSTab1_TabPage2.Controls.Add(Me.lblAutoValide)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(440, 273)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Interface"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		'
		'cmb_PRO_AutoVal
		'
		Me.cmb_PRO_AutoVal.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_PRO_AutoVal.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_PRO_AutoVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_PRO_AutoVal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_PRO_AutoVal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_PRO_AutoVal.Location = New System.Drawing.Point(149, 29)
		Me.cmb_PRO_AutoVal.Name = "cmb_PRO_AutoVal"
		Me.cmb_PRO_AutoVal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_PRO_AutoVal.Size = New System.Drawing.Size(57, 22)
		Me.cmb_PRO_AutoVal.TabIndex = 82
		'
		'cmb_AFF_AutoLoad
		'
		Me.cmb_AFF_AutoLoad.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_AFF_AutoLoad.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_AFF_AutoLoad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_AFF_AutoLoad.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_AFF_AutoLoad.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_AFF_AutoLoad.Location = New System.Drawing.Point(149, 114)
		Me.cmb_AFF_AutoLoad.Name = "cmb_AFF_AutoLoad"
		Me.cmb_AFF_AutoLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_AFF_AutoLoad.Size = New System.Drawing.Size(57, 22)
		Me.cmb_AFF_AutoLoad.TabIndex = 81
		'
		'cmb_AFF_AutoSave
		'
		Me.cmb_AFF_AutoSave.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_AFF_AutoSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_AFF_AutoSave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_AFF_AutoSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_AFF_AutoSave.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_AFF_AutoSave.Location = New System.Drawing.Point(149, 91)
		Me.cmb_AFF_AutoSave.Name = "cmb_AFF_AutoSave"
		Me.cmb_AFF_AutoSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_AFF_AutoSave.Size = New System.Drawing.Size(57, 22)
		Me.cmb_AFF_AutoSave.TabIndex = 80
		'
		'cmb_AFF_AutoVal
		'
		Me.cmb_AFF_AutoVal.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_AFF_AutoVal.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_AFF_AutoVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_AFF_AutoVal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_AFF_AutoVal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_AFF_AutoVal.Location = New System.Drawing.Point(149, 68)
		Me.cmb_AFF_AutoVal.Name = "cmb_AFF_AutoVal"
		Me.cmb_AFF_AutoVal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_AFF_AutoVal.Size = New System.Drawing.Size(57, 22)
		Me.cmb_AFF_AutoVal.TabIndex = 79
		'
		'chg_AFF_AutoLoad
		'
		Me.chg_AFF_AutoLoad.BackColor = System.Drawing.Color.Transparent
		Me.chg_AFF_AutoLoad.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AFF_AutoLoad.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AFF_AutoLoad.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AFF_AutoLoad.Location = New System.Drawing.Point(14, 114)
		Me.chg_AFF_AutoLoad.Name = "chg_AFF_AutoLoad"
		Me.chg_AFF_AutoLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AFF_AutoLoad.Size = New System.Drawing.Size(129, 22)
		Me.chg_AFF_AutoLoad.TabIndex = 7
		Me.chg_AFF_AutoLoad.Text = "#-546# Auto''Charger"
		Me.chg_AFF_AutoLoad.UseVisualStyleBackColor = False
		'
		'chg_AFF_AutoSave
		'
		Me.chg_AFF_AutoSave.BackColor = System.Drawing.Color.Transparent
		Me.chg_AFF_AutoSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AFF_AutoSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AFF_AutoSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AFF_AutoSave.Location = New System.Drawing.Point(14, 93)
		Me.chg_AFF_AutoSave.Name = "chg_AFF_AutoSave"
		Me.chg_AFF_AutoSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AFF_AutoSave.Size = New System.Drawing.Size(129, 18)
		Me.chg_AFF_AutoSave.TabIndex = 5
		Me.chg_AFF_AutoSave.Text = "#-609# Auto''Sauver "
		Me.chg_AFF_AutoSave.UseVisualStyleBackColor = False
		'
		'chg_PRO_AutoVal
		'
		Me.chg_PRO_AutoVal.BackColor = System.Drawing.Color.Transparent
		Me.chg_PRO_AutoVal.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_PRO_AutoVal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_PRO_AutoVal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_PRO_AutoVal.Location = New System.Drawing.Point(14, 29)
		Me.chg_PRO_AutoVal.Name = "chg_PRO_AutoVal"
		Me.chg_PRO_AutoVal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_PRO_AutoVal.Size = New System.Drawing.Size(129, 22)
		Me.chg_PRO_AutoVal.TabIndex = 4
		Me.chg_PRO_AutoVal.Text = "#-449# Auto''Vérifier "
		Me.chg_PRO_AutoVal.UseVisualStyleBackColor = False
		'
		'chg_AFF_AutoVal
		'
		Me.chg_AFF_AutoVal.BackColor = System.Drawing.Color.Transparent
		Me.chg_AFF_AutoVal.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_AFF_AutoVal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_AFF_AutoVal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_AFF_AutoVal.Location = New System.Drawing.Point(14, 71)
		Me.chg_AFF_AutoVal.Name = "chg_AFF_AutoVal"
		Me.chg_AFF_AutoVal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_AFF_AutoVal.Size = New System.Drawing.Size(130, 16)
		Me.chg_AFF_AutoVal.TabIndex = 2
		Me.chg_AFF_AutoVal.Text = "#-856# Auto''Valider"
		Me.chg_AFF_AutoVal.UseVisualStyleBackColor = False
		'
		'lbl_AFF
		'
		Me.lbl_AFF.AutoSize = True
		Me.lbl_AFF.BackColor = System.Drawing.Color.Transparent
		Me.lbl_AFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_AFF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_AFF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_AFF.Location = New System.Drawing.Point(11, 54)
		Me.lbl_AFF.Name = "lbl_AFF"
		Me.lbl_AFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_AFF.Size = New System.Drawing.Size(99, 14)
		Me.lbl_AFF.TabIndex = 6
		Me.lbl_AFF.Text = "#-870#''Affichages"
		'
		'lblAutoValide
		'
		Me.lblAutoValide.AutoSize = True
		Me.lblAutoValide.BackColor = System.Drawing.Color.Transparent
		Me.lblAutoValide.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAutoValide.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAutoValide.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAutoValide.Location = New System.Drawing.Point(11, 12)
		Me.lblAutoValide.Name = "lblAutoValide"
		Me.lblAutoValide.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAutoValide.Size = New System.Drawing.Size(94, 14)
		Me.lblAutoValide.TabIndex = 3
		Me.lblAutoValide.Text = "#-461#''Propriétés"
		'
		'_SSTab1_TabPage3
		'
		Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(440, 273)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "#-553#''portiques"
		Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
		'
		'_SSTab1_TabPage4
		'
		Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage4.Controls.Add(Me.lblExport_DXF)
		Me._SSTab1_TabPage4.Controls.Add(Me.lbl_DXF_Scale)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblDXF_csize)
		Me._SSTab1_TabPage4.Controls.Add(Me.chg_DXF_Scale)
		Me._SSTab1_TabPage4.Controls.Add(Me.txt_DXF_Scale)
		Me._SSTab1_TabPage4.Controls.Add(Me.chg_DXF_Csize)
		Me._SSTab1_TabPage4.Controls.Add(Me.txt_DXF_Csize)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(440, 273)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "Exports"
		Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
		'
		'lblExport_DXF
		'
		Me.lblExport_DXF.AutoSize = True
		Me.lblExport_DXF.BackColor = System.Drawing.Color.Transparent
		Me.lblExport_DXF.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExport_DXF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExport_DXF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExport_DXF.Location = New System.Drawing.Point(8, 11)
		Me.lblExport_DXF.Name = "lblExport_DXF"
		Me.lblExport_DXF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExport_DXF.Size = New System.Drawing.Size(83, 14)
		Me.lblExport_DXF.TabIndex = 92
		Me.lblExport_DXF.Text = "AutoCAD (DXF)"
		'
		'lbl_DXF_Scale
		'
		Me.lbl_DXF_Scale.AutoSize = True
		Me.lbl_DXF_Scale.BackColor = System.Drawing.Color.Transparent
		Me.lbl_DXF_Scale.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_DXF_Scale.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_DXF_Scale.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_DXF_Scale.Location = New System.Drawing.Point(8, 35)
		Me.lbl_DXF_Scale.Name = "lbl_DXF_Scale"
		Me.lbl_DXF_Scale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_DXF_Scale.Size = New System.Drawing.Size(79, 14)
		Me.lbl_DXF_Scale.TabIndex = 93
		Me.lbl_DXF_Scale.Text = "#-930#''échelle"
		'
		'lblDXF_csize
		'
		Me.lblDXF_csize.AutoSize = True
		Me.lblDXF_csize.BackColor = System.Drawing.Color.Transparent
		Me.lblDXF_csize.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDXF_csize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDXF_csize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDXF_csize.Location = New System.Drawing.Point(8, 59)
		Me.lblDXF_csize.Name = "lblDXF_csize"
		Me.lblDXF_csize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDXF_csize.Size = New System.Drawing.Size(152, 14)
		Me.lblDXF_csize.TabIndex = 94
		Me.lblDXF_csize.Text = "#-471# - #-900#''textes''Tailles"
		'
		'chg_DXF_Scale
		'
		Me.chg_DXF_Scale.BackColor = System.Drawing.Color.Transparent
		Me.chg_DXF_Scale.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_DXF_Scale.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DXF_Scale.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_DXF_Scale.Location = New System.Drawing.Point(169, 37)
		Me.chg_DXF_Scale.Name = "chg_DXF_Scale"
		Me.chg_DXF_Scale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_DXF_Scale.Size = New System.Drawing.Size(14, 13)
		Me.chg_DXF_Scale.TabIndex = 95
		Me.chg_DXF_Scale.UseVisualStyleBackColor = False
		'
		'txt_DXF_Scale
		'
		Me.txt_DXF_Scale.AcceptsReturn = True
		Me.txt_DXF_Scale.BackColor = System.Drawing.SystemColors.Window
		Me.txt_DXF_Scale.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_DXF_Scale.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DXF_Scale.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_DXF_Scale.Location = New System.Drawing.Point(200, 32)
		Me.txt_DXF_Scale.MaxLength = 0
		Me.txt_DXF_Scale.Name = "txt_DXF_Scale"
		Me.txt_DXF_Scale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_DXF_Scale.Size = New System.Drawing.Size(49, 20)
		Me.txt_DXF_Scale.TabIndex = 96
		Me.txt_DXF_Scale.Text = "Text1"
		'
		'chg_DXF_Csize
		'
		Me.chg_DXF_Csize.BackColor = System.Drawing.Color.Transparent
		Me.chg_DXF_Csize.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_DXF_Csize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DXF_Csize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_DXF_Csize.Location = New System.Drawing.Point(169, 59)
		Me.chg_DXF_Csize.Name = "chg_DXF_Csize"
		Me.chg_DXF_Csize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_DXF_Csize.Size = New System.Drawing.Size(14, 13)
		Me.chg_DXF_Csize.TabIndex = 97
		Me.chg_DXF_Csize.UseVisualStyleBackColor = False
		'
		'txt_DXF_Csize
		'
		Me.txt_DXF_Csize.AcceptsReturn = True
		Me.txt_DXF_Csize.BackColor = System.Drawing.SystemColors.Window
		Me.txt_DXF_Csize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_DXF_Csize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_DXF_Csize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_DXF_Csize.Location = New System.Drawing.Point(200, 56)
		Me.txt_DXF_Csize.MaxLength = 0
		Me.txt_DXF_Csize.Name = "txt_DXF_Csize"
		Me.txt_DXF_Csize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_DXF_Csize.Size = New System.Drawing.Size(49, 20)
		Me.txt_DXF_Csize.TabIndex = 98
		Me.txt_DXF_Csize.Text = "Text1"
		'
		'imgRECADRE
		'
		Me.imgRECADRE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgRECADRE.Location = New System.Drawing.Point(310, 0)
		Me.imgRECADRE.Name = "imgRECADRE"
		Me.imgRECADRE.Size = New System.Drawing.Size(25, 25)
		Me.imgRECADRE.TabIndex = 1
		Me.imgRECADRE.TabStop = False
		'
		'imgCOULEURS
		'
		Me.imgCOULEURS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgCOULEURS.Location = New System.Drawing.Point(279, 0)
		Me.imgCOULEURS.Name = "imgCOULEURS"
		Me.imgCOULEURS.Size = New System.Drawing.Size(25, 25)
		Me.imgCOULEURS.TabIndex = 2
		Me.imgCOULEURS.TabStop = False
		'
		'imgTPL
		'
		Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTPL.Location = New System.Drawing.Point(0, 0)
		Me.imgTPL.Name = "imgTPL"
		Me.imgTPL.Size = New System.Drawing.Size(25, 25)
		Me.imgTPL.TabIndex = 3
		Me.imgTPL.TabStop = False
		'
		'imgOptAff2
		'
		Me.imgOptAff2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgOptAff2.Location = New System.Drawing.Point(248, 0)
		Me.imgOptAff2.Name = "imgOptAff2"
		Me.imgOptAff2.Size = New System.Drawing.Size(25, 25)
		Me.imgOptAff2.TabIndex = 4
		Me.imgOptAff2.TabStop = False
		'
		'lblLstTYJ_SELEC
		'
		Me.lblLstTYJ_SELEC.AutoSize = True
		Me.lblLstTYJ_SELEC.BackColor = System.Drawing.Color.Transparent
		Me.lblLstTYJ_SELEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLstTYJ_SELEC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLstTYJ_SELEC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLstTYJ_SELEC.Location = New System.Drawing.Point(56, 38)
		Me.lblLstTYJ_SELEC.Name = "lblLstTYJ_SELEC"
		Me.lblLstTYJ_SELEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLstTYJ_SELEC.Size = New System.Drawing.Size(118, 14)
		Me.lblLstTYJ_SELEC.TabIndex = 8
		Me.lblLstTYJ_SELEC.Text = "                                     "
		'
		'lblLstTYJ
		'
		Me.lblLstTYJ.AutoSize = True
		Me.lblLstTYJ.BackColor = System.Drawing.Color.Transparent
		Me.lblLstTYJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLstTYJ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLstTYJ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLstTYJ.Location = New System.Drawing.Point(6, 38)
		Me.lblLstTYJ.Name = "lblLstTYJ"
		Me.lblLstTYJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLstTYJ.Size = New System.Drawing.Size(44, 14)
		Me.lblLstTYJ.TabIndex = 1
		Me.lblLstTYJ.Text = "#-774#:"
		'
		'imgAUTOCALCUL_OFF
		'
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(384, 0)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 25)
		Me.imgAUTOCALCUL_OFF.TabIndex = 9
		Me.imgAUTOCALCUL_OFF.TabStop = False
		'
		'imgAUTOCALCUL_ON
		'
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(338, 0)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 25)
		Me.imgAUTOCALCUL_ON.TabIndex = 10
		Me.imgAUTOCALCUL_ON.TabStop = False
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(104, 0)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 11
		Me.imgMAXI.TabStop = False
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(136, 0)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 12
		Me.imgMINI.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(64, 0)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 13
		Me.imgAIDE.TabStop = False
		'
		'imgAPPLIQUER
		'
		Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPPLIQUER.Location = New System.Drawing.Point(32, 0)
		Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
		Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
		Me.imgAPPLIQUER.TabIndex = 14
		Me.imgAPPLIQUER.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(0, 0)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 15
		Me.imgVALIDER.TabStop = False
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(168, 0)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 16
		Me.imgQUITTER.TabStop = False
		'
		'imgTABPEN
		'
		Me.imgTABPEN.Location = New System.Drawing.Point(423, 0)
		Me.imgTABPEN.Name = "imgTABPEN"
		Me.imgTABPEN.Size = New System.Drawing.Size(18, 23)
		Me.imgTABPEN.TabIndex = 17
		Me.imgTABPEN.TabStop = False
		'
		'imgTABFNT
		'
		Me.imgTABFNT.Location = New System.Drawing.Point(414, 24)
		Me.imgTABFNT.Name = "imgTABFNT"
		Me.imgTABFNT.Size = New System.Drawing.Size(26, 26)
		Me.imgTABFNT.TabIndex = 18
		Me.imgTABFNT.TabStop = False
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(218, 121)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(151, 14)
		Me.Label2.TabIndex = 149
		Me.Label2.Text = "(att tube/gousset uniquement)"
		'
		'PROP_TYJ
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(445, 349)
		Me.ControlBox = False
		Me.Controls.Add(Me.imgTABFNT)
		Me.Controls.Add(Me.imgTABPEN)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.imgRECADRE)
		Me.Controls.Add(Me.imgCOULEURS)
		Me.Controls.Add(Me.imgTPL)
		Me.Controls.Add(Me.imgOptAff2)
		Me.Controls.Add(Me.lblLstTYJ_SELEC)
		Me.Controls.Add(Me.lblLstTYJ)
		Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
		Me.Controls.Add(Me.imgAUTOCALCUL_ON)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgAPPLIQUER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "PROP_TYJ"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "PROP_ATT"
		Me.Text = "MELODY #-389# - #-906#''options principales"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me.SSTab2.ResumeLayout(False)
		Me._SSTab2_TabPage0.ResumeLayout(False)
		Me._SSTab2_TabPage0.PerformLayout()
		CType(Me.imgPENWLD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgFNTWLD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgPENCOT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgFNTCOT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgPENAXE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgFNTNOTA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNbErr, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab2_TabPage1.ResumeLayout(False)
		Me._SSTab2_TabPage1.PerformLayout()
		Me._SSTab2_TabPage2.ResumeLayout(False)
		Me._SSTab2_TabPage2.PerformLayout()
		Me._SSTab2_TabPage3.ResumeLayout(False)
		Me._SSTab2_TabPage3.PerformLayout()
		Me._SSTab2_TabPage4.ResumeLayout(False)
		Me._SSTab2_TabPage4.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._SSTab1_TabPage2.PerformLayout()
		Me._SSTab1_TabPage4.ResumeLayout(False)
		Me._SSTab1_TabPage4.PerformLayout()
		CType(Me.imgRECADRE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgOptAff2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTABPEN, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTABFNT, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
