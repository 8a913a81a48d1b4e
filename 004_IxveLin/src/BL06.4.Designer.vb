Partial Class BL06
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblPOUSEC = New System.Windows.Forms.Label
        Me.lblAME = New System.Windows.Forms.Label
        Me.lblAMEsec = New System.Windows.Forms.Label
        Me.lblAMEmat = New System.Windows.Forms.Label
        Me.cmdPLAsec = New System.Windows.Forms.Label
        Me.lblATTlng = New System.Windows.Forms.Label
        Me.lblREV = New System.Windows.Forms.Label
        Me.imgPLA_Optim_Sec = New System.Windows.Forms.PictureBox
        Me.imgPLA_Optim_Lng = New System.Windows.Forms.PictureBox
        Me.imgOptim_Dia_Aile = New System.Windows.Forms.PictureBox
        Me.imgOptim_Dia_Ame = New System.Windows.Forms.PictureBox
        Me.lblBouEx = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.cmbFicBLS = New System.Windows.Forms.ComboBox
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtRepChapitre = New System.Windows.Forms.TextBox
        Me.txtRepChapitr2 = New System.Windows.Forms.TextBox
        Me.lblOptEd = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdTAB_ATT = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox
        Me.lblTitre_Etude = New System.Windows.Forms.Label
        Me.lblTitre_Structure = New System.Windows.Forms.Label
        Me.lblTitre_Attache = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.txtJEU = New System.Windows.Forms.TextBox
        Me.cmbPOUrev = New System.Windows.Forms.ComboBox
        Me.cmbPOUmat = New System.Windows.Forms.ComboBox
        Me.lblJeu = New System.Windows.Forms.Label
        Me._URTF_DIM_0 = New System.Windows.Forms.Label
        Me.lblPOUrev = New System.Windows.Forms.Label
        Me.lblPOUMat = New System.Windows.Forms.Label
        Me.cmdPOUsec = New System.Windows.Forms.Label
        Me.imgPSEC_Moins = New System.Windows.Forms.PictureBox
        Me.imgPSEC_PLUS = New System.Windows.Forms.PictureBox
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.imgPLIsec_Moins = New System.Windows.Forms.PictureBox
        Me.imgPLEsec_Moins = New System.Windows.Forms.PictureBox
        Me.imgPLAsec_Plus = New System.Windows.Forms.PictureBox
        Me.imgPLAsec_Moins = New System.Windows.Forms.PictureBox
        Me.cmdPLEsec = New System.Windows.Forms.Label
        Me.imgPLEsec_Plus = New System.Windows.Forms.PictureBox
        Me.cmdPLIsec = New System.Windows.Forms.Label
        Me.imgPLIsec_Plus = New System.Windows.Forms.PictureBox
        Me._URTF_DIM_1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbPLAmat = New System.Windows.Forms.ComboBox
        Me.chk_PLe = New System.Windows.Forms.CheckBox
        Me.chk_PLi = New System.Windows.Forms.CheckBox
        Me.cmbPLEmat = New System.Windows.Forms.ComboBox
        Me.cmbPLImat = New System.Windows.Forms.ComboBox
        Me.txtPLAlng = New System.Windows.Forms.TextBox
        Me.txtPLElng = New System.Windows.Forms.TextBox
        Me.txtPLIlng = New System.Windows.Forms.TextBox
        Me.cmbPLA_pos = New System.Windows.Forms.ComboBox
        Me.cmbPLArev = New System.Windows.Forms.ComboBox
        Me.cmbPLErev = New System.Windows.Forms.ComboBox
        Me.cmbPLIrev = New System.Windows.Forms.ComboBox
        Me.cmdRAZ_lng = New System.Windows.Forms.Button
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me._TXTBouAil_ny_1 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAil_ny_0 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAme_ny_1 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAme_ny_0 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAil_nx_1 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAil_nx_0 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAme_nx_1 = New System.Windows.Forms.NumericUpDown
        Me._TXTBouAme_nx_0 = New System.Windows.Forms.NumericUpDown
        Me.chk_Filetage_NoCis = New System.Windows.Forms.CheckBox
        Me.chk_DeformationGenante = New System.Windows.Forms.CheckBox
        Me.cmbClasseAttHR = New System.Windows.Forms.ComboBox
        Me.chk_BouAIL_SymX = New System.Windows.Forms.CheckBox
        Me.chk_BouAME_SymX = New System.Windows.Forms.CheckBox
        Me._txtBouAil_Dy_1 = New System.Windows.Forms.TextBox
        Me._txtBouAil_Dy_0 = New System.Windows.Forms.TextBox
        Me._txtBouAil_ey_1 = New System.Windows.Forms.TextBox
        Me._txtBouAil_ey_0 = New System.Windows.Forms.TextBox
        Me._txtBouAil_ex_1 = New System.Windows.Forms.TextBox
        Me._txtBouAil_Dx_1 = New System.Windows.Forms.TextBox
        Me._cmbBouAil_PosP0_1 = New System.Windows.Forms.ComboBox
        Me._txtBouAil_ex_0 = New System.Windows.Forms.TextBox
        Me._txtBouAil_Dx_0 = New System.Windows.Forms.TextBox
        Me._cmbBouAil_PosP0_0 = New System.Windows.Forms.ComboBox
        Me._txtBouAme_ey_1 = New System.Windows.Forms.TextBox
        Me._txtBouAme_ey_0 = New System.Windows.Forms.TextBox
        Me._txtBouAme_ex_1 = New System.Windows.Forms.TextBox
        Me._txtBouAme_ex_0 = New System.Windows.Forms.TextBox
        Me._txtBouAme_Dy_1 = New System.Windows.Forms.TextBox
        Me._txtBouAme_Dy_0 = New System.Windows.Forms.TextBox
        Me._txtBouAme_Dx_1 = New System.Windows.Forms.TextBox
        Me._txtBouAme_Dx_0 = New System.Windows.Forms.TextBox
        Me._cmbBouAme_PosP0_0 = New System.Windows.Forms.ComboBox
        Me._cmbBouAme_PosP0_1 = New System.Windows.Forms.ComboBox
        Me.txtBouAil_jeu = New System.Windows.Forms.TextBox
        Me.txtBouAme_jeu = New System.Windows.Forms.TextBox
        Me.cmbBouAil_NbGrp = New System.Windows.Forms.ComboBox
        Me.cmbBouAme_NbGrp = New System.Windows.Forms.ComboBox
        Me.cmbBouAil_Dia = New System.Windows.Forms.ComboBox
        Me.cmbBouAme_Dia = New System.Windows.Forms.ComboBox
        Me.cmbBouCls = New System.Windows.Forms.ComboBox
        Me.cmbBouFic = New System.Windows.Forms.ComboBox
        Me.lblClasseAttHR = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me._lblBouAil_nuGrp_1 = New System.Windows.Forms.Label
        Me._lblBouAil_nuGrp_0 = New System.Windows.Forms.Label
        Me.lblBouNuGrp = New System.Windows.Forms.Label
        Me.lblBouEy = New System.Windows.Forms.Label
        Me.lblBouNy = New System.Windows.Forms.Label
        Me.lblBouNx = New System.Windows.Forms.Label
        Me._URTF_DIM_2 = New System.Windows.Forms.Label
        Me.lblBou_Dy = New System.Windows.Forms.Label
        Me.lblBou_Dx = New System.Windows.Forms.Label
        Me.lblBou_PosP0 = New System.Windows.Forms.Label
        Me._lblBouAme_nuGrp_0 = New System.Windows.Forms.Label
        Me._lblBouAme_nuGrp_1 = New System.Windows.Forms.Label
        Me.lblBouTolérances = New System.Windows.Forms.Label
        Me.lblBouNbGro = New System.Windows.Forms.Label
        Me.lblBouDiaAiles = New System.Windows.Forms.Label
        Me.lblBouDiaAme = New System.Windows.Forms.Label
        Me.lblBouDia = New System.Windows.Forms.Label
        Me.lblBouCls = New System.Windows.Forms.Label
        Me.lblBouFic = New System.Windows.Forms.Label
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.cmb_Verif_Dmax = New System.Windows.Forms.ComboBox
        Me.lbl_Verif_Dmax = New System.Windows.Forms.Label
        Me.chk_NoTest_MaxEdgeX = New System.Windows.Forms.CheckBox
        Me.txtFROT = New System.Windows.Forms.TextBox
        Me.txtBou_ProfilesCollisionTolerance = New System.Windows.Forms.TextBox
        Me.lblFROT = New System.Windows.Forms.Label
        Me._URTF_DIM_3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgVISION = New System.Windows.Forms.PictureBox
        Me.imgEFFORTS = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgDISP = New System.Windows.Forms.PictureBox
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmbBouAil_PosP0 = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbBouAme_PosP0 = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblBouAil_nuGrp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblBouAme_nuGrp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtBouAil_Dx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAil_Dy = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAil_ex = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAil_ey = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAme_Dx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAme_Dy = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAme_ex = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBouAme_ey = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.imgPLA_Optim_Sec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLA_Optim_Lng, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOptim_Dia_Aile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOptim_Dia_Ame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.imgPLIsec_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLEsec_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLAsec_Plus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLAsec_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLEsec_Plus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPLIsec_Plus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me._TXTBouAil_ny_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAil_ny_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAme_ny_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAme_ny_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAil_nx_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAil_nx_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAme_nx_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._TXTBouAme_nx_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage4.SuspendLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBouAil_PosP0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBouAme_PosP0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBouAil_nuGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBouAme_nuGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAil_Dx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAil_Dy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAil_ex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAil_ey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAme_Dx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAme_Dy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAme_ex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBouAme_ey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPOUSEC
        '
        Me.lblPOUSEC.AutoSize = True
        Me.lblPOUSEC.BackColor = System.Drawing.Color.Transparent
        Me.lblPOUSEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUSEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUSEC.Location = New System.Drawing.Point(8, 19)
        Me.lblPOUSEC.Name = "lblPOUSEC"
        Me.lblPOUSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUSEC.Size = New System.Drawing.Size(63, 14)
        Me.lblPOUSEC.TabIndex = 2
        Me.lblPOUSEC.Text = "#-548#''sec"
        Me.ToolTip1.SetToolTip(Me.lblPOUSEC, "section en I ou section plate")
        '
        'lblAME
        '
        Me.lblAME.AutoSize = True
        Me.lblAME.BackColor = System.Drawing.Color.Transparent
        Me.lblAME.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAME.Location = New System.Drawing.Point(5, 64)
        Me.lblAME.Name = "lblAME"
        Me.lblAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAME.Size = New System.Drawing.Size(29, 14)
        Me.lblAME.TabIndex = 5
        Me.lblAME.Text = "Ame"
        Me.ToolTip1.SetToolTip(Me.lblAME, "plat ou U")
        '
        'lblAMEsec
        '
        Me.lblAMEsec.AutoSize = True
        Me.lblAMEsec.BackColor = System.Drawing.Color.Transparent
        Me.lblAMEsec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAMEsec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMEsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAMEsec.Location = New System.Drawing.Point(80, 28)
        Me.lblAMEsec.Name = "lblAMEsec"
        Me.lblAMEsec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAMEsec.Size = New System.Drawing.Size(63, 14)
        Me.lblAMEsec.TabIndex = 6
        Me.lblAMEsec.Text = "#-548#''sec"
        Me.ToolTip1.SetToolTip(Me.lblAMEsec, "clic=Copier la 1iere ligne")
        '
        'lblAMEmat
        '
        Me.lblAMEmat.AutoSize = True
        Me.lblAMEmat.BackColor = System.Drawing.Color.Transparent
        Me.lblAMEmat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAMEmat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMEmat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAMEmat.Location = New System.Drawing.Point(208, 28)
        Me.lblAMEmat.Name = "lblAMEmat"
        Me.lblAMEmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAMEmat.Size = New System.Drawing.Size(62, 14)
        Me.lblAMEmat.TabIndex = 7
        Me.lblAMEmat.Text = "#-513#''mat"
        Me.ToolTip1.SetToolTip(Me.lblAMEmat, "clic=Copier la 1iere ligne")
        '
        'cmdPLAsec
        '
        Me.cmdPLAsec.BackColor = System.Drawing.Color.Transparent
        Me.cmdPLAsec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdPLAsec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPLAsec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLAsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLAsec.Location = New System.Drawing.Point(80, 61)
        Me.cmdPLAsec.Name = "cmdPLAsec"
        Me.cmdPLAsec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPLAsec.Size = New System.Drawing.Size(73, 20)
        Me.cmdPLAsec.TabIndex = 8
        Me.cmdPLAsec.Tag = "PRIM_SECTION"
        Me.ToolTip1.SetToolTip(Me.cmdPLAsec, "plat ou U")
        '
        'lblATTlng
        '
        Me.lblATTlng.AutoSize = True
        Me.lblATTlng.BackColor = System.Drawing.Color.Transparent
        Me.lblATTlng.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblATTlng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATTlng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblATTlng.Location = New System.Drawing.Point(271, 28)
        Me.lblATTlng.Name = "lblATTlng"
        Me.lblATTlng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblATTlng.Size = New System.Drawing.Size(97, 14)
        Me.lblATTlng.TabIndex = 16
        Me.lblATTlng.Text = "#-655#''Longueurs"
        Me.ToolTip1.SetToolTip(Me.lblATTlng, "clic=Copier la 1iere ligne")
        '
        'lblREV
        '
        Me.lblREV.AutoSize = True
        Me.lblREV.BackColor = System.Drawing.Color.Transparent
        Me.lblREV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblREV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblREV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblREV.Location = New System.Drawing.Point(360, 28)
        Me.lblREV.Name = "lblREV"
        Me.lblREV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblREV.Size = New System.Drawing.Size(108, 14)
        Me.lblREV.TabIndex = 83
        Me.lblREV.Text = "#-551#''Revêtements"
        Me.ToolTip1.SetToolTip(Me.lblREV, "clic=Copier la 1iere ligne")
        '
        'imgPLA_Optim_Sec
        '
        Me.imgPLA_Optim_Sec.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLA_Optim_Sec.Location = New System.Drawing.Point(184, 61)
        Me.imgPLA_Optim_Sec.Name = "imgPLA_Optim_Sec"
        Me.imgPLA_Optim_Sec.Size = New System.Drawing.Size(17, 17)
        Me.imgPLA_Optim_Sec.TabIndex = 84
        Me.imgPLA_Optim_Sec.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPLA_Optim_Sec, "#-450#''optimiser")
        '
        'imgPLA_Optim_Lng
        '
        Me.imgPLA_Optim_Lng.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLA_Optim_Lng.Location = New System.Drawing.Point(328, 61)
        Me.imgPLA_Optim_Lng.Name = "imgPLA_Optim_Lng"
        Me.imgPLA_Optim_Lng.Size = New System.Drawing.Size(17, 17)
        Me.imgPLA_Optim_Lng.TabIndex = 85
        Me.imgPLA_Optim_Lng.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPLA_Optim_Lng, "#-450#''optimiser")
        '
        'imgOptim_Dia_Aile
        '
        Me.imgOptim_Dia_Aile.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOptim_Dia_Aile.Location = New System.Drawing.Point(104, 80)
        Me.imgOptim_Dia_Aile.Name = "imgOptim_Dia_Aile"
        Me.imgOptim_Dia_Aile.Size = New System.Drawing.Size(17, 17)
        Me.imgOptim_Dia_Aile.TabIndex = 115
        Me.imgOptim_Dia_Aile.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgOptim_Dia_Aile, "#-450#''optimiser")
        '
        'imgOptim_Dia_Ame
        '
        Me.imgOptim_Dia_Ame.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOptim_Dia_Ame.Location = New System.Drawing.Point(104, 56)
        Me.imgOptim_Dia_Ame.Name = "imgOptim_Dia_Ame"
        Me.imgOptim_Dia_Ame.Size = New System.Drawing.Size(17, 17)
        Me.imgOptim_Dia_Ame.TabIndex = 116
        Me.imgOptim_Dia_Ame.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgOptim_Dia_Ame, "#-450#''optimiser")
        '
        'lblBouEx
        '
        Me.lblBouEx.AutoSize = True
        Me.lblBouEx.BackColor = System.Drawing.Color.Transparent
        Me.lblBouEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouEx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouEx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouEx.Location = New System.Drawing.Point(320, 104)
        Me.lblBouEx.Name = "lblBouEx"
        Me.lblBouEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouEx.Size = New System.Drawing.Size(19, 14)
        Me.lblBouEx.TabIndex = 52
        Me.lblBouEx.Text = "ex"
        Me.ToolTip1.SetToolTip(Me.lblBouEx, "distance x entre boulons")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(474, 287)
        Me.ShapeContainer1.TabIndex = 124
        Me.ShapeContainer1.TabStop = False
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 460
        Me.Line1.X2 = 8
        Me.Line1.Y1 = 42
        Me.Line1.Y2 = 42
        '
        'cmbFicBLS
        '
        Me.cmbFicBLS.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFicBLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFicBLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFicBLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFicBLS.Location = New System.Drawing.Point(334, 5)
        Me.cmbFicBLS.Name = "cmbFicBLS"
        Me.cmbFicBLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFicBLS.Size = New System.Drawing.Size(145, 22)
        Me.cmbFicBLS.TabIndex = 122
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(1, 33)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 2
        Me.SSTab1.Size = New System.Drawing.Size(482, 313)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdTAB_ATT)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(474, 287)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-853#''Gén"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me.txtRepChapitre)
        Me.Frame4.Controls.Add(Me.txtRepChapitr2)
        Me.Frame4.Controls.Add(Me.lblOptEd)
        Me.Frame4.Controls.Add(Me.Label9)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 150)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(460, 51)
        Me.Frame4.TabIndex = 116
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Pagination"
        '
        'txtRepChapitre
        '
        Me.txtRepChapitre.AcceptsReturn = True
        Me.txtRepChapitre.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitre.Location = New System.Drawing.Point(56, 18)
        Me.txtRepChapitre.MaxLength = 0
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitre.Size = New System.Drawing.Size(41, 20)
        Me.txtRepChapitre.TabIndex = 118
        '
        'txtRepChapitr2
        '
        Me.txtRepChapitr2.AcceptsReturn = True
        Me.txtRepChapitr2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitr2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitr2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitr2.Location = New System.Drawing.Point(204, 18)
        Me.txtRepChapitr2.MaxLength = 0
        Me.txtRepChapitr2.Name = "txtRepChapitr2"
        Me.txtRepChapitr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitr2.Size = New System.Drawing.Size(57, 20)
        Me.txtRepChapitr2.TabIndex = 117
        '
        'lblOptEd
        '
        Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
        Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptEd.Location = New System.Drawing.Point(327, 21)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptEd.Size = New System.Drawing.Size(73, 17)
        Me.lblOptEd.TabIndex = 121
        Me.lblOptEd.Text = "Label1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 14)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "préfixe"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(157, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(41, 14)
        Me.Label8.TabIndex = 119
        Me.Label8.Text = "suffixe"
        '
        'cmdTAB_ATT
        '
        Me.cmdTAB_ATT.BackColor = System.Drawing.Color.Transparent
        Me.cmdTAB_ATT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTAB_ATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTAB_ATT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTAB_ATT.Location = New System.Drawing.Point(8, 106)
        Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
        Me.cmdTAB_ATT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTAB_ATT.Size = New System.Drawing.Size(161, 33)
        Me.cmdTAB_ATT.TabIndex = 115
        Me.cmdTAB_ATT.Text = "table des attaches du groupe"
        Me.cmdTAB_ATT.UseVisualStyleBackColor = False
        '
        'Frame1
        '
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
        Me.Frame1.Size = New System.Drawing.Size(460, 85)
        Me.Frame1.TabIndex = 95
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "#-849#''Titres"
        '
        'txtTitre_Etude
        '
        Me.txtTitre_Etude.AcceptsReturn = True
        Me.txtTitre_Etude.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Etude.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Etude.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Etude.Location = New System.Drawing.Point(76, 13)
        Me.txtTitre_Etude.MaxLength = 0
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Etude.Size = New System.Drawing.Size(370, 20)
        Me.txtTitre_Etude.TabIndex = 98
        '
        'txtTitre_Structure
        '
        Me.txtTitre_Structure.AcceptsReturn = True
        Me.txtTitre_Structure.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Structure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Structure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Structure.Location = New System.Drawing.Point(76, 35)
        Me.txtTitre_Structure.MaxLength = 0
        Me.txtTitre_Structure.Name = "txtTitre_Structure"
        Me.txtTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Structure.Size = New System.Drawing.Size(370, 20)
        Me.txtTitre_Structure.TabIndex = 97
        '
        'txtTitre_Attache
        '
        Me.txtTitre_Attache.AcceptsReturn = True
        Me.txtTitre_Attache.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Attache.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Attache.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Attache.Location = New System.Drawing.Point(76, 56)
        Me.txtTitre_Attache.MaxLength = 0
        Me.txtTitre_Attache.Name = "txtTitre_Attache"
        Me.txtTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Attache.Size = New System.Drawing.Size(370, 20)
        Me.txtTitre_Attache.TabIndex = 96
        '
        'lblTitre_Etude
        '
        Me.lblTitre_Etude.AutoSize = True
        Me.lblTitre_Etude.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Etude.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Etude.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 18)
        Me.lblTitre_Etude.Name = "lblTitre_Etude"
        Me.lblTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Etude.Size = New System.Drawing.Size(72, 14)
        Me.lblTitre_Etude.TabIndex = 101
        Me.lblTitre_Etude.Text = "#-850#''étude"
        '
        'lblTitre_Structure
        '
        Me.lblTitre_Structure.AutoSize = True
        Me.lblTitre_Structure.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Structure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Structure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 35)
        Me.lblTitre_Structure.Name = "lblTitre_Structure"
        Me.lblTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Structure.Size = New System.Drawing.Size(89, 14)
        Me.lblTitre_Structure.TabIndex = 100
        Me.lblTitre_Structure.Text = "#-851#''structure"
        '
        'lblTitre_Attache
        '
        Me.lblTitre_Attache.AutoSize = True
        Me.lblTitre_Attache.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Attache.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Attache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 56)
        Me.lblTitre_Attache.Name = "lblTitre_Attache"
        Me.lblTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Attache.Size = New System.Drawing.Size(83, 14)
        Me.lblTitre_Attache.TabIndex = 99
        Me.lblTitre_Attache.Text = "#-388#''Attache"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.txtJEU)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbPOUrev)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbPOUmat)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblJeu)
        Me._SSTab1_TabPage1.Controls.Add(Me._URTF_DIM_0)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOUrev)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOUMat)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOUSEC)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdPOUsec)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_Moins)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_PLUS)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(474, 287)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Poutre"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'txtJEU
        '
        Me.txtJEU.AcceptsReturn = True
        Me.txtJEU.BackColor = System.Drawing.SystemColors.Window
        Me.txtJEU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJEU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJEU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJEU.Location = New System.Drawing.Point(80, 87)
        Me.txtJEU.MaxLength = 0
        Me.txtJEU.Name = "txtJEU"
        Me.txtJEU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJEU.Size = New System.Drawing.Size(57, 20)
        Me.txtJEU.TabIndex = 124
        Me.txtJEU.Text = "Text1"
        '
        'cmbPOUrev
        '
        Me.cmbPOUrev.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPOUrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPOUrev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPOUrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOUrev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPOUrev.Location = New System.Drawing.Point(80, 63)
        Me.cmbPOUrev.Name = "cmbPOUrev"
        Me.cmbPOUrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPOUrev.Size = New System.Drawing.Size(193, 22)
        Me.cmbPOUrev.TabIndex = 81
        '
        'cmbPOUmat
        '
        Me.cmbPOUmat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPOUmat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPOUmat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPOUmat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOUmat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPOUmat.Location = New System.Drawing.Point(80, 39)
        Me.cmbPOUmat.Name = "cmbPOUmat"
        Me.cmbPOUmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPOUmat.Size = New System.Drawing.Size(193, 22)
        Me.cmbPOUmat.TabIndex = 3
        '
        'lblJeu
        '
        Me.lblJeu.AutoSize = True
        Me.lblJeu.BackColor = System.Drawing.Color.Transparent
        Me.lblJeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJeu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJeu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJeu.Location = New System.Drawing.Point(8, 90)
        Me.lblJeu.Name = "lblJeu"
        Me.lblJeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJeu.Size = New System.Drawing.Size(62, 14)
        Me.lblJeu.TabIndex = 126
        Me.lblJeu.Text = "#-826#''Jeu"
        '
        '_URTF_DIM_0
        '
        Me._URTF_DIM_0.AutoSize = True
        Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me._URTF_DIM_0.Location = New System.Drawing.Point(143, 90)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_0.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_0.TabIndex = 125
        Me._URTF_DIM_0.Text = "urtf_dim"
        '
        'lblPOUrev
        '
        Me.lblPOUrev.AutoSize = True
        Me.lblPOUrev.BackColor = System.Drawing.Color.Transparent
        Me.lblPOUrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUrev.Location = New System.Drawing.Point(8, 66)
        Me.lblPOUrev.Name = "lblPOUrev"
        Me.lblPOUrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUrev.Size = New System.Drawing.Size(61, 14)
        Me.lblPOUrev.TabIndex = 80
        Me.lblPOUrev.Text = "#-550#''rev"
        '
        'lblPOUMat
        '
        Me.lblPOUMat.AutoSize = True
        Me.lblPOUMat.BackColor = System.Drawing.Color.Transparent
        Me.lblPOUMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUMat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUMat.Location = New System.Drawing.Point(8, 42)
        Me.lblPOUMat.Name = "lblPOUMat"
        Me.lblPOUMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUMat.Size = New System.Drawing.Size(62, 14)
        Me.lblPOUMat.TabIndex = 4
        Me.lblPOUMat.Text = "#-513#''mat"
        '
        'cmdPOUsec
        '
        Me.cmdPOUsec.BackColor = System.Drawing.Color.Transparent
        Me.cmdPOUsec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdPOUsec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPOUsec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPOUsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPOUsec.Location = New System.Drawing.Point(80, 17)
        Me.cmdPOUsec.Name = "cmdPOUsec"
        Me.cmdPOUsec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPOUsec.Size = New System.Drawing.Size(193, 19)
        Me.cmdPOUsec.TabIndex = 1
        Me.cmdPOUsec.Tag = "PRIM_SECTION"
        '
        'imgPSEC_Moins
        '
        Me.imgPSEC_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_Moins.Location = New System.Drawing.Point(273, 18)
        Me.imgPSEC_Moins.Name = "imgPSEC_Moins"
        Me.imgPSEC_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_Moins.TabIndex = 127
        Me.imgPSEC_Moins.TabStop = False
        '
        'imgPSEC_PLUS
        '
        Me.imgPSEC_PLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_PLUS.Location = New System.Drawing.Point(290, 18)
        Me.imgPSEC_PLUS.Name = "imgPSEC_PLUS"
        Me.imgPSEC_PLUS.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_PLUS.TabIndex = 128
        Me.imgPSEC_PLUS.TabStop = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLIsec_Moins)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLEsec_Moins)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblAME)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblAMEsec)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblAMEmat)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLAsec_Plus)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLAsec_Moins)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmdPLAsec)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmdPLEsec)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLEsec_Plus)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmdPLIsec)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLIsec_Plus)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblATTlng)
        Me._SSTab1_TabPage2.Controls.Add(Me._URTF_DIM_1)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblREV)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLA_Optim_Sec)
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPLA_Optim_Lng)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLAmat)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_PLe)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_PLi)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLEmat)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLImat)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtPLAlng)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtPLElng)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtPLIlng)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLA_pos)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLArev)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLErev)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLIrev)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmdRAZ_lng)
        Me._SSTab1_TabPage2.Controls.Add(Me.ShapeContainer1)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(474, 287)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "#-840#''Con"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'imgPLIsec_Moins
        '
        Me.imgPLIsec_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLIsec_Moins.Location = New System.Drawing.Point(152, 105)
        Me.imgPLIsec_Moins.Name = "imgPLIsec_Moins"
        Me.imgPLIsec_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPLIsec_Moins.TabIndex = 16
        Me.imgPLIsec_Moins.TabStop = False
        '
        'imgPLEsec_Moins
        '
        Me.imgPLEsec_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLEsec_Moins.Location = New System.Drawing.Point(152, 83)
        Me.imgPLEsec_Moins.Name = "imgPLEsec_Moins"
        Me.imgPLEsec_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPLEsec_Moins.TabIndex = 14
        Me.imgPLEsec_Moins.TabStop = False
        '
        'imgPLAsec_Plus
        '
        Me.imgPLAsec_Plus.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLAsec_Plus.Location = New System.Drawing.Point(168, 61)
        Me.imgPLAsec_Plus.Name = "imgPLAsec_Plus"
        Me.imgPLAsec_Plus.Size = New System.Drawing.Size(17, 17)
        Me.imgPLAsec_Plus.TabIndex = 8
        Me.imgPLAsec_Plus.TabStop = False
        '
        'imgPLAsec_Moins
        '
        Me.imgPLAsec_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLAsec_Moins.Location = New System.Drawing.Point(152, 61)
        Me.imgPLAsec_Moins.Name = "imgPLAsec_Moins"
        Me.imgPLAsec_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPLAsec_Moins.TabIndex = 9
        Me.imgPLAsec_Moins.TabStop = False
        '
        'cmdPLEsec
        '
        Me.cmdPLEsec.BackColor = System.Drawing.Color.Transparent
        Me.cmdPLEsec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdPLEsec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPLEsec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLEsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLEsec.Location = New System.Drawing.Point(80, 83)
        Me.cmdPLEsec.Name = "cmdPLEsec"
        Me.cmdPLEsec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPLEsec.Size = New System.Drawing.Size(73, 20)
        Me.cmdPLEsec.TabIndex = 13
        Me.cmdPLEsec.Tag = "PRIM_SECTION"
        '
        'imgPLEsec_Plus
        '
        Me.imgPLEsec_Plus.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLEsec_Plus.Location = New System.Drawing.Point(168, 83)
        Me.imgPLEsec_Plus.Name = "imgPLEsec_Plus"
        Me.imgPLEsec_Plus.Size = New System.Drawing.Size(17, 17)
        Me.imgPLEsec_Plus.TabIndex = 15
        Me.imgPLEsec_Plus.TabStop = False
        '
        'cmdPLIsec
        '
        Me.cmdPLIsec.BackColor = System.Drawing.Color.Transparent
        Me.cmdPLIsec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdPLIsec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPLIsec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLIsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLIsec.Location = New System.Drawing.Point(80, 105)
        Me.cmdPLIsec.Name = "cmdPLIsec"
        Me.cmdPLIsec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPLIsec.Size = New System.Drawing.Size(73, 20)
        Me.cmdPLIsec.TabIndex = 15
        Me.cmdPLIsec.Tag = "PRIM_SECTION"
        '
        'imgPLIsec_Plus
        '
        Me.imgPLIsec_Plus.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPLIsec_Plus.Location = New System.Drawing.Point(168, 105)
        Me.imgPLIsec_Plus.Name = "imgPLIsec_Plus"
        Me.imgPLIsec_Plus.Size = New System.Drawing.Size(17, 17)
        Me.imgPLIsec_Plus.TabIndex = 17
        Me.imgPLIsec_Plus.TabStop = False
        '
        '_URTF_DIM_1
        '
        Me._URTF_DIM_1.AutoSize = True
        Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me._URTF_DIM_1.Location = New System.Drawing.Point(287, 44)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_1.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_1.TabIndex = 20
        Me._URTF_DIM_1.Text = "urtf_dim"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(37, 14)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Types"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(139, 14)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "Position connecteurs d'ame"
        '
        'cmbPLAmat
        '
        Me.cmbPLAmat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLAmat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLAmat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLAmat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLAmat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLAmat.Location = New System.Drawing.Point(208, 60)
        Me.cmbPLAmat.Name = "cmbPLAmat"
        Me.cmbPLAmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLAmat.Size = New System.Drawing.Size(73, 22)
        Me.cmbPLAmat.TabIndex = 9
        '
        'chk_PLe
        '
        Me.chk_PLe.BackColor = System.Drawing.Color.Transparent
        Me.chk_PLe.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_PLe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PLe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PLe.Location = New System.Drawing.Point(8, 84)
        Me.chk_PLe.Name = "chk_PLe"
        Me.chk_PLe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_PLe.Size = New System.Drawing.Size(78, 18)
        Me.chk_PLe.TabIndex = 10
        Me.chk_PLe.Text = "Ext Ailes"
        Me.chk_PLe.UseVisualStyleBackColor = False
        '
        'chk_PLi
        '
        Me.chk_PLi.BackColor = System.Drawing.Color.Transparent
        Me.chk_PLi.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_PLi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_PLi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_PLi.Location = New System.Drawing.Point(8, 107)
        Me.chk_PLi.Name = "chk_PLi"
        Me.chk_PLi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_PLi.Size = New System.Drawing.Size(65, 15)
        Me.chk_PLi.TabIndex = 11
        Me.chk_PLi.Text = "Int Ailes"
        Me.chk_PLi.UseVisualStyleBackColor = False
        '
        'cmbPLEmat
        '
        Me.cmbPLEmat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLEmat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLEmat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLEmat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLEmat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLEmat.Location = New System.Drawing.Point(208, 82)
        Me.cmbPLEmat.Name = "cmbPLEmat"
        Me.cmbPLEmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLEmat.Size = New System.Drawing.Size(73, 22)
        Me.cmbPLEmat.TabIndex = 12
        '
        'cmbPLImat
        '
        Me.cmbPLImat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLImat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLImat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLImat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLImat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLImat.Location = New System.Drawing.Point(208, 104)
        Me.cmbPLImat.Name = "cmbPLImat"
        Me.cmbPLImat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLImat.Size = New System.Drawing.Size(73, 22)
        Me.cmbPLImat.TabIndex = 14
        '
        'txtPLAlng
        '
        Me.txtPLAlng.AcceptsReturn = True
        Me.txtPLAlng.BackColor = System.Drawing.SystemColors.Window
        Me.txtPLAlng.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPLAlng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLAlng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLAlng.Location = New System.Drawing.Point(288, 61)
        Me.txtPLAlng.MaxLength = 0
        Me.txtPLAlng.Name = "txtPLAlng"
        Me.txtPLAlng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPLAlng.Size = New System.Drawing.Size(41, 20)
        Me.txtPLAlng.TabIndex = 17
        Me.txtPLAlng.Text = "Text1"
        '
        'txtPLElng
        '
        Me.txtPLElng.AcceptsReturn = True
        Me.txtPLElng.BackColor = System.Drawing.SystemColors.Window
        Me.txtPLElng.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPLElng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLElng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLElng.Location = New System.Drawing.Point(288, 83)
        Me.txtPLElng.MaxLength = 0
        Me.txtPLElng.Name = "txtPLElng"
        Me.txtPLElng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPLElng.Size = New System.Drawing.Size(41, 20)
        Me.txtPLElng.TabIndex = 18
        Me.txtPLElng.Text = "Text1"
        '
        'txtPLIlng
        '
        Me.txtPLIlng.AcceptsReturn = True
        Me.txtPLIlng.BackColor = System.Drawing.SystemColors.Window
        Me.txtPLIlng.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPLIlng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLIlng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLIlng.Location = New System.Drawing.Point(288, 105)
        Me.txtPLIlng.MaxLength = 0
        Me.txtPLIlng.Name = "txtPLIlng"
        Me.txtPLIlng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPLIlng.Size = New System.Drawing.Size(41, 20)
        Me.txtPLIlng.TabIndex = 19
        Me.txtPLIlng.Text = "Text1"
        '
        'cmbPLA_pos
        '
        Me.cmbPLA_pos.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLA_pos.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLA_pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLA_pos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLA_pos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLA_pos.Location = New System.Drawing.Point(152, 155)
        Me.cmbPLA_pos.Name = "cmbPLA_pos"
        Me.cmbPLA_pos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLA_pos.Size = New System.Drawing.Size(81, 22)
        Me.cmbPLA_pos.TabIndex = 77
        '
        'cmbPLArev
        '
        Me.cmbPLArev.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLArev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLArev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLArev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLArev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLArev.Location = New System.Drawing.Point(362, 60)
        Me.cmbPLArev.Name = "cmbPLArev"
        Me.cmbPLArev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLArev.Size = New System.Drawing.Size(81, 22)
        Me.cmbPLArev.TabIndex = 84
        '
        'cmbPLErev
        '
        Me.cmbPLErev.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLErev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLErev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLErev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLErev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLErev.Location = New System.Drawing.Point(362, 82)
        Me.cmbPLErev.Name = "cmbPLErev"
        Me.cmbPLErev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLErev.Size = New System.Drawing.Size(81, 22)
        Me.cmbPLErev.TabIndex = 85
        '
        'cmbPLIrev
        '
        Me.cmbPLIrev.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPLIrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPLIrev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPLIrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPLIrev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLIrev.Location = New System.Drawing.Point(362, 104)
        Me.cmbPLIrev.Name = "cmbPLIrev"
        Me.cmbPLIrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPLIrev.Size = New System.Drawing.Size(81, 22)
        Me.cmbPLIrev.TabIndex = 86
        '
        'cmdRAZ_lng
        '
        Me.cmdRAZ_lng.BackColor = System.Drawing.Color.Transparent
        Me.cmdRAZ_lng.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRAZ_lng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRAZ_lng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRAZ_lng.Location = New System.Drawing.Point(288, 128)
        Me.cmdRAZ_lng.Name = "cmdRAZ_lng"
        Me.cmdRAZ_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRAZ_lng.Size = New System.Drawing.Size(41, 24)
        Me.cmdRAZ_lng.TabIndex = 123
        Me.cmdRAZ_lng.Text = "--> 0"
        Me.cmdRAZ_lng.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAil_ny_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAil_ny_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAme_ny_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAme_ny_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAil_nx_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAil_nx_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAme_nx_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._TXTBouAme_nx_0)
        Me._SSTab1_TabPage3.Controls.Add(Me.chk_Filetage_NoCis)
        Me._SSTab1_TabPage3.Controls.Add(Me.chk_DeformationGenante)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbClasseAttHR)
        Me._SSTab1_TabPage3.Controls.Add(Me.chk_BouAIL_SymX)
        Me._SSTab1_TabPage3.Controls.Add(Me.chk_BouAME_SymX)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_Dy_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_Dy_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_ey_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_ey_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_ex_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_Dx_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbBouAil_PosP0_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_ex_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAil_Dx_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbBouAil_PosP0_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_ey_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_ey_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_ex_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_ex_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_Dy_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_Dy_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_Dx_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtBouAme_Dx_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbBouAme_PosP0_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbBouAme_PosP0_1)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBouAil_jeu)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBouAme_jeu)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouAil_NbGrp)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouAme_NbGrp)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouAil_Dia)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouAme_Dia)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouCls)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouFic)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgOptim_Dia_Aile)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgOptim_Dia_Ame)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblClasseAttHR)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblBouAil_nuGrp_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblBouAil_nuGrp_0)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouNuGrp)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouEy)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouNy)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouEx)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouNx)
        Me._SSTab1_TabPage3.Controls.Add(Me._URTF_DIM_2)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBou_Dy)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBou_Dx)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBou_PosP0)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblBouAme_nuGrp_0)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblBouAme_nuGrp_1)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouTolérances)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouNbGro)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouDiaAiles)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouDiaAme)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouDia)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouCls)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouFic)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(474, 287)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-613#''bouS"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        '_TXTBouAil_ny_1
        '
        Me._TXTBouAil_ny_1.Location = New System.Drawing.Point(351, 188)
        Me._TXTBouAil_ny_1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAil_ny_1.Name = "_TXTBouAil_ny_1"
        Me._TXTBouAil_ny_1.Size = New System.Drawing.Size(43, 20)
        Me._TXTBouAil_ny_1.TabIndex = 124
        '
        '_TXTBouAil_ny_0
        '
        Me._TXTBouAil_ny_0.Location = New System.Drawing.Point(351, 166)
        Me._TXTBouAil_ny_0.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAil_ny_0.Name = "_TXTBouAil_ny_0"
        Me._TXTBouAil_ny_0.Size = New System.Drawing.Size(42, 20)
        Me._TXTBouAil_ny_0.TabIndex = 123
        '
        '_TXTBouAme_ny_1
        '
        Me._TXTBouAme_ny_1.Location = New System.Drawing.Point(351, 138)
        Me._TXTBouAme_ny_1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAme_ny_1.Name = "_TXTBouAme_ny_1"
        Me._TXTBouAme_ny_1.Size = New System.Drawing.Size(42, 20)
        Me._TXTBouAme_ny_1.TabIndex = 122
        '
        '_TXTBouAme_ny_0
        '
        Me._TXTBouAme_ny_0.Location = New System.Drawing.Point(351, 117)
        Me._TXTBouAme_ny_0.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAme_ny_0.Name = "_TXTBouAme_ny_0"
        Me._TXTBouAme_ny_0.Size = New System.Drawing.Size(42, 20)
        Me._TXTBouAme_ny_0.TabIndex = 121
        '
        '_TXTBouAil_nx_1
        '
        Me._TXTBouAil_nx_1.Location = New System.Drawing.Point(262, 187)
        Me._TXTBouAil_nx_1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAil_nx_1.Name = "_TXTBouAil_nx_1"
        Me._TXTBouAil_nx_1.Size = New System.Drawing.Size(44, 20)
        Me._TXTBouAil_nx_1.TabIndex = 120
        '
        '_TXTBouAil_nx_0
        '
        Me._TXTBouAil_nx_0.Location = New System.Drawing.Point(262, 166)
        Me._TXTBouAil_nx_0.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAil_nx_0.Name = "_TXTBouAil_nx_0"
        Me._TXTBouAil_nx_0.Size = New System.Drawing.Size(44, 20)
        Me._TXTBouAil_nx_0.TabIndex = 119
        '
        '_TXTBouAme_nx_1
        '
        Me._TXTBouAme_nx_1.Location = New System.Drawing.Point(262, 138)
        Me._TXTBouAme_nx_1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAme_nx_1.Name = "_TXTBouAme_nx_1"
        Me._TXTBouAme_nx_1.Size = New System.Drawing.Size(44, 20)
        Me._TXTBouAme_nx_1.TabIndex = 118
        '
        '_TXTBouAme_nx_0
        '
        Me._TXTBouAme_nx_0.Location = New System.Drawing.Point(262, 117)
        Me._TXTBouAme_nx_0.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._TXTBouAme_nx_0.Name = "_TXTBouAme_nx_0"
        Me._TXTBouAme_nx_0.Size = New System.Drawing.Size(44, 20)
        Me._TXTBouAme_nx_0.TabIndex = 117
        '
        'chk_Filetage_NoCis
        '
        Me.chk_Filetage_NoCis.BackColor = System.Drawing.Color.Transparent
        Me.chk_Filetage_NoCis.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Filetage_NoCis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Filetage_NoCis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Filetage_NoCis.Location = New System.Drawing.Point(11, 233)
        Me.chk_Filetage_NoCis.Name = "chk_Filetage_NoCis"
        Me.chk_Filetage_NoCis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Filetage_NoCis.Size = New System.Drawing.Size(137, 18)
        Me.chk_Filetage_NoCis.TabIndex = 105
        Me.chk_Filetage_NoCis.Text = "Filetages non cisaillés"
        Me.chk_Filetage_NoCis.UseVisualStyleBackColor = False
        '
        'chk_DeformationGenante
        '
        Me.chk_DeformationGenante.BackColor = System.Drawing.Color.Transparent
        Me.chk_DeformationGenante.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_DeformationGenante.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DeformationGenante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_DeformationGenante.Location = New System.Drawing.Point(11, 215)
        Me.chk_DeformationGenante.Name = "chk_DeformationGenante"
        Me.chk_DeformationGenante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_DeformationGenante.Size = New System.Drawing.Size(169, 23)
        Me.chk_DeformationGenante.TabIndex = 104
        Me.chk_DeformationGenante.Text = "#-767#''Déformation gênante"
        Me.chk_DeformationGenante.UseVisualStyleBackColor = False
        '
        'cmbClasseAttHR
        '
        Me.cmbClasseAttHR.BackColor = System.Drawing.SystemColors.Window
        Me.cmbClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbClasseAttHR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseAttHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseAttHR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbClasseAttHR.Location = New System.Drawing.Point(312, 226)
        Me.cmbClasseAttHR.Name = "cmbClasseAttHR"
        Me.cmbClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbClasseAttHR.Size = New System.Drawing.Size(105, 22)
        Me.cmbClasseAttHR.TabIndex = 103
        '
        'chk_BouAIL_SymX
        '
        Me.chk_BouAIL_SymX.BackColor = System.Drawing.Color.Transparent
        Me.chk_BouAIL_SymX.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_BouAIL_SymX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_BouAIL_SymX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_BouAIL_SymX.Location = New System.Drawing.Point(287, 82)
        Me.chk_BouAIL_SymX.Name = "chk_BouAIL_SymX"
        Me.chk_BouAIL_SymX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_BouAIL_SymX.Size = New System.Drawing.Size(25, 13)
        Me.chk_BouAIL_SymX.TabIndex = 92
        Me.chk_BouAIL_SymX.UseVisualStyleBackColor = False
        '
        'chk_BouAME_SymX
        '
        Me.chk_BouAME_SymX.BackColor = System.Drawing.Color.Transparent
        Me.chk_BouAME_SymX.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_BouAME_SymX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_BouAME_SymX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_BouAME_SymX.Location = New System.Drawing.Point(287, 60)
        Me.chk_BouAME_SymX.Name = "chk_BouAME_SymX"
        Me.chk_BouAME_SymX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_BouAME_SymX.Size = New System.Drawing.Size(17, 13)
        Me.chk_BouAME_SymX.TabIndex = 91
        Me.chk_BouAME_SymX.UseVisualStyleBackColor = False
        '
        '_txtBouAil_Dy_1
        '
        Me._txtBouAil_Dy_1.AcceptsReturn = True
        Me._txtBouAil_Dy_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_Dy_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_Dy_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_Dy_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_Dy.SetIndex(Me._txtBouAil_Dy_1, CType(1, Short))
        Me._txtBouAil_Dy_1.Location = New System.Drawing.Point(216, 187)
        Me._txtBouAil_Dy_1.MaxLength = 0
        Me._txtBouAil_Dy_1.Name = "_txtBouAil_Dy_1"
        Me._txtBouAil_Dy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_Dy_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_Dy_1.TabIndex = 79
        '
        '_txtBouAil_Dy_0
        '
        Me._txtBouAil_Dy_0.AcceptsReturn = True
        Me._txtBouAil_Dy_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_Dy_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_Dy_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_Dy_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_Dy.SetIndex(Me._txtBouAil_Dy_0, CType(0, Short))
        Me._txtBouAil_Dy_0.Location = New System.Drawing.Point(216, 166)
        Me._txtBouAil_Dy_0.MaxLength = 0
        Me._txtBouAil_Dy_0.Name = "_txtBouAil_Dy_0"
        Me._txtBouAil_Dy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_Dy_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_Dy_0.TabIndex = 78
        '
        '_txtBouAil_ey_1
        '
        Me._txtBouAil_ey_1.AcceptsReturn = True
        Me._txtBouAil_ey_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_ey_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_ey_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_ey_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_ey.SetIndex(Me._txtBouAil_ey_1, CType(1, Short))
        Me._txtBouAil_ey_1.Location = New System.Drawing.Point(400, 187)
        Me._txtBouAil_ey_1.MaxLength = 0
        Me._txtBouAil_ey_1.Name = "_txtBouAil_ey_1"
        Me._txtBouAil_ey_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_ey_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_ey_1.TabIndex = 75
        '
        '_txtBouAil_ey_0
        '
        Me._txtBouAil_ey_0.AcceptsReturn = True
        Me._txtBouAil_ey_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_ey_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_ey_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_ey_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_ey.SetIndex(Me._txtBouAil_ey_0, CType(0, Short))
        Me._txtBouAil_ey_0.Location = New System.Drawing.Point(400, 166)
        Me._txtBouAil_ey_0.MaxLength = 0
        Me._txtBouAil_ey_0.Name = "_txtBouAil_ey_0"
        Me._txtBouAil_ey_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_ey_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_ey_0.TabIndex = 73
        '
        '_txtBouAil_ex_1
        '
        Me._txtBouAil_ex_1.AcceptsReturn = True
        Me._txtBouAil_ex_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_ex_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_ex_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_ex_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_ex.SetIndex(Me._txtBouAil_ex_1, CType(1, Short))
        Me._txtBouAil_ex_1.Location = New System.Drawing.Point(312, 187)
        Me._txtBouAil_ex_1.MaxLength = 0
        Me._txtBouAil_ex_1.Name = "_txtBouAil_ex_1"
        Me._txtBouAil_ex_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_ex_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_ex_1.TabIndex = 71
        '
        '_txtBouAil_Dx_1
        '
        Me._txtBouAil_Dx_1.AcceptsReturn = True
        Me._txtBouAil_Dx_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_Dx_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_Dx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_Dx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_Dx.SetIndex(Me._txtBouAil_Dx_1, CType(1, Short))
        Me._txtBouAil_Dx_1.Location = New System.Drawing.Point(184, 187)
        Me._txtBouAil_Dx_1.MaxLength = 0
        Me._txtBouAil_Dx_1.Name = "_txtBouAil_Dx_1"
        Me._txtBouAil_Dx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_Dx_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_Dx_1.TabIndex = 69
        '
        '_cmbBouAil_PosP0_1
        '
        Me._cmbBouAil_PosP0_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBouAil_PosP0_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBouAil_PosP0_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBouAil_PosP0_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBouAil_PosP0_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAil_PosP0.SetIndex(Me._cmbBouAil_PosP0_1, CType(1, Short))
        Me._cmbBouAil_PosP0_1.Location = New System.Drawing.Point(56, 187)
        Me._cmbBouAil_PosP0_1.Name = "_cmbBouAil_PosP0_1"
        Me._cmbBouAil_PosP0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBouAil_PosP0_1.Size = New System.Drawing.Size(121, 22)
        Me._cmbBouAil_PosP0_1.TabIndex = 68
        '
        '_txtBouAil_ex_0
        '
        Me._txtBouAil_ex_0.AcceptsReturn = True
        Me._txtBouAil_ex_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_ex_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_ex_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_ex_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_ex.SetIndex(Me._txtBouAil_ex_0, CType(0, Short))
        Me._txtBouAil_ex_0.Location = New System.Drawing.Point(312, 166)
        Me._txtBouAil_ex_0.MaxLength = 0
        Me._txtBouAil_ex_0.Name = "_txtBouAil_ex_0"
        Me._txtBouAil_ex_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_ex_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_ex_0.TabIndex = 66
        '
        '_txtBouAil_Dx_0
        '
        Me._txtBouAil_Dx_0.AcceptsReturn = True
        Me._txtBouAil_Dx_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAil_Dx_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAil_Dx_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAil_Dx_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_Dx.SetIndex(Me._txtBouAil_Dx_0, CType(0, Short))
        Me._txtBouAil_Dx_0.Location = New System.Drawing.Point(184, 166)
        Me._txtBouAil_Dx_0.MaxLength = 0
        Me._txtBouAil_Dx_0.Name = "_txtBouAil_Dx_0"
        Me._txtBouAil_Dx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAil_Dx_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAil_Dx_0.TabIndex = 64
        '
        '_cmbBouAil_PosP0_0
        '
        Me._cmbBouAil_PosP0_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBouAil_PosP0_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBouAil_PosP0_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBouAil_PosP0_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBouAil_PosP0_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAil_PosP0.SetIndex(Me._cmbBouAil_PosP0_0, CType(0, Short))
        Me._cmbBouAil_PosP0_0.Location = New System.Drawing.Point(56, 166)
        Me._cmbBouAil_PosP0_0.Name = "_cmbBouAil_PosP0_0"
        Me._cmbBouAil_PosP0_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBouAil_PosP0_0.Size = New System.Drawing.Size(121, 22)
        Me._cmbBouAil_PosP0_0.TabIndex = 63
        '
        '_txtBouAme_ey_1
        '
        Me._txtBouAme_ey_1.AcceptsReturn = True
        Me._txtBouAme_ey_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_ey_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_ey_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_ey_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_ey.SetIndex(Me._txtBouAme_ey_1, CType(1, Short))
        Me._txtBouAme_ey_1.Location = New System.Drawing.Point(400, 138)
        Me._txtBouAme_ey_1.MaxLength = 0
        Me._txtBouAme_ey_1.Name = "_txtBouAme_ey_1"
        Me._txtBouAme_ey_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_ey_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_ey_1.TabIndex = 60
        '
        '_txtBouAme_ey_0
        '
        Me._txtBouAme_ey_0.AcceptsReturn = True
        Me._txtBouAme_ey_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_ey_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_ey_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_ey_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_ey.SetIndex(Me._txtBouAme_ey_0, CType(0, Short))
        Me._txtBouAme_ey_0.Location = New System.Drawing.Point(400, 117)
        Me._txtBouAme_ey_0.MaxLength = 0
        Me._txtBouAme_ey_0.Name = "_txtBouAme_ey_0"
        Me._txtBouAme_ey_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_ey_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_ey_0.TabIndex = 58
        '
        '_txtBouAme_ex_1
        '
        Me._txtBouAme_ex_1.AcceptsReturn = True
        Me._txtBouAme_ex_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_ex_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_ex_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_ex_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_ex.SetIndex(Me._txtBouAme_ex_1, CType(1, Short))
        Me._txtBouAme_ex_1.Location = New System.Drawing.Point(312, 138)
        Me._txtBouAme_ex_1.MaxLength = 0
        Me._txtBouAme_ex_1.Name = "_txtBouAme_ex_1"
        Me._txtBouAme_ex_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_ex_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_ex_1.TabIndex = 53
        '
        '_txtBouAme_ex_0
        '
        Me._txtBouAme_ex_0.AcceptsReturn = True
        Me._txtBouAme_ex_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_ex_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_ex_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_ex_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_ex.SetIndex(Me._txtBouAme_ex_0, CType(0, Short))
        Me._txtBouAme_ex_0.Location = New System.Drawing.Point(312, 117)
        Me._txtBouAme_ex_0.MaxLength = 0
        Me._txtBouAme_ex_0.Name = "_txtBouAme_ex_0"
        Me._txtBouAme_ex_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_ex_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_ex_0.TabIndex = 51
        '
        '_txtBouAme_Dy_1
        '
        Me._txtBouAme_Dy_1.AcceptsReturn = True
        Me._txtBouAme_Dy_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_Dy_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_Dy_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_Dy_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_Dy.SetIndex(Me._txtBouAme_Dy_1, CType(1, Short))
        Me._txtBouAme_Dy_1.Location = New System.Drawing.Point(216, 138)
        Me._txtBouAme_Dy_1.MaxLength = 0
        Me._txtBouAme_Dy_1.Name = "_txtBouAme_Dy_1"
        Me._txtBouAme_Dy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_Dy_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_Dy_1.TabIndex = 46
        '
        '_txtBouAme_Dy_0
        '
        Me._txtBouAme_Dy_0.AcceptsReturn = True
        Me._txtBouAme_Dy_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_Dy_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_Dy_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_Dy_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_Dy.SetIndex(Me._txtBouAme_Dy_0, CType(0, Short))
        Me._txtBouAme_Dy_0.Location = New System.Drawing.Point(216, 117)
        Me._txtBouAme_Dy_0.MaxLength = 0
        Me._txtBouAme_Dy_0.Name = "_txtBouAme_Dy_0"
        Me._txtBouAme_Dy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_Dy_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_Dy_0.TabIndex = 45
        '
        '_txtBouAme_Dx_1
        '
        Me._txtBouAme_Dx_1.AcceptsReturn = True
        Me._txtBouAme_Dx_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_Dx_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_Dx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_Dx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_Dx.SetIndex(Me._txtBouAme_Dx_1, CType(1, Short))
        Me._txtBouAme_Dx_1.Location = New System.Drawing.Point(184, 138)
        Me._txtBouAme_Dx_1.MaxLength = 0
        Me._txtBouAme_Dx_1.Name = "_txtBouAme_Dx_1"
        Me._txtBouAme_Dx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_Dx_1.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_Dx_1.TabIndex = 44
        '
        '_txtBouAme_Dx_0
        '
        Me._txtBouAme_Dx_0.AcceptsReturn = True
        Me._txtBouAme_Dx_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBouAme_Dx_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBouAme_Dx_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBouAme_Dx_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_Dx.SetIndex(Me._txtBouAme_Dx_0, CType(0, Short))
        Me._txtBouAme_Dx_0.Location = New System.Drawing.Point(184, 117)
        Me._txtBouAme_Dx_0.MaxLength = 0
        Me._txtBouAme_Dx_0.Name = "_txtBouAme_Dx_0"
        Me._txtBouAme_Dx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBouAme_Dx_0.Size = New System.Drawing.Size(33, 20)
        Me._txtBouAme_Dx_0.TabIndex = 43
        '
        '_cmbBouAme_PosP0_0
        '
        Me._cmbBouAme_PosP0_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBouAme_PosP0_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBouAme_PosP0_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBouAme_PosP0_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBouAme_PosP0_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAme_PosP0.SetIndex(Me._cmbBouAme_PosP0_0, CType(0, Short))
        Me._cmbBouAme_PosP0_0.Location = New System.Drawing.Point(56, 117)
        Me._cmbBouAme_PosP0_0.Name = "_cmbBouAme_PosP0_0"
        Me._cmbBouAme_PosP0_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBouAme_PosP0_0.Size = New System.Drawing.Size(121, 22)
        Me._cmbBouAme_PosP0_0.TabIndex = 38
        '
        '_cmbBouAme_PosP0_1
        '
        Me._cmbBouAme_PosP0_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBouAme_PosP0_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBouAme_PosP0_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBouAme_PosP0_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBouAme_PosP0_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAme_PosP0.SetIndex(Me._cmbBouAme_PosP0_1, CType(1, Short))
        Me._cmbBouAme_PosP0_1.Location = New System.Drawing.Point(56, 138)
        Me._cmbBouAme_PosP0_1.Name = "_cmbBouAme_PosP0_1"
        Me._cmbBouAme_PosP0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBouAme_PosP0_1.Size = New System.Drawing.Size(121, 22)
        Me._cmbBouAme_PosP0_1.TabIndex = 37
        '
        'txtBouAil_jeu
        '
        Me.txtBouAil_jeu.AcceptsReturn = True
        Me.txtBouAil_jeu.BackColor = System.Drawing.SystemColors.Window
        Me.txtBouAil_jeu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBouAil_jeu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBouAil_jeu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAil_jeu.Location = New System.Drawing.Point(204, 80)
        Me.txtBouAil_jeu.MaxLength = 0
        Me.txtBouAil_jeu.Name = "txtBouAil_jeu"
        Me.txtBouAil_jeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBouAil_jeu.Size = New System.Drawing.Size(41, 20)
        Me.txtBouAil_jeu.TabIndex = 36
        Me.txtBouAil_jeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBouAme_jeu
        '
        Me.txtBouAme_jeu.AcceptsReturn = True
        Me.txtBouAme_jeu.BackColor = System.Drawing.SystemColors.Window
        Me.txtBouAme_jeu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBouAme_jeu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBouAme_jeu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouAme_jeu.Location = New System.Drawing.Point(204, 58)
        Me.txtBouAme_jeu.MaxLength = 0
        Me.txtBouAme_jeu.Name = "txtBouAme_jeu"
        Me.txtBouAme_jeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBouAme_jeu.Size = New System.Drawing.Size(41, 20)
        Me.txtBouAme_jeu.TabIndex = 35
        Me.txtBouAme_jeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbBouAil_NbGrp
        '
        Me.cmbBouAil_NbGrp.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouAil_NbGrp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouAil_NbGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouAil_NbGrp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouAil_NbGrp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAil_NbGrp.Location = New System.Drawing.Point(136, 80)
        Me.cmbBouAil_NbGrp.Name = "cmbBouAil_NbGrp"
        Me.cmbBouAil_NbGrp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouAil_NbGrp.Size = New System.Drawing.Size(57, 22)
        Me.cmbBouAil_NbGrp.TabIndex = 33
        '
        'cmbBouAme_NbGrp
        '
        Me.cmbBouAme_NbGrp.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouAme_NbGrp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouAme_NbGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouAme_NbGrp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouAme_NbGrp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAme_NbGrp.Location = New System.Drawing.Point(136, 56)
        Me.cmbBouAme_NbGrp.Name = "cmbBouAme_NbGrp"
        Me.cmbBouAme_NbGrp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouAme_NbGrp.Size = New System.Drawing.Size(57, 22)
        Me.cmbBouAme_NbGrp.TabIndex = 32
        '
        'cmbBouAil_Dia
        '
        Me.cmbBouAil_Dia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouAil_Dia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouAil_Dia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouAil_Dia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouAil_Dia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAil_Dia.Location = New System.Drawing.Point(56, 80)
        Me.cmbBouAil_Dia.Name = "cmbBouAil_Dia"
        Me.cmbBouAil_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouAil_Dia.Size = New System.Drawing.Size(49, 22)
        Me.cmbBouAil_Dia.TabIndex = 30
        '
        'cmbBouAme_Dia
        '
        Me.cmbBouAme_Dia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouAme_Dia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouAme_Dia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouAme_Dia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouAme_Dia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAme_Dia.Location = New System.Drawing.Point(56, 56)
        Me.cmbBouAme_Dia.Name = "cmbBouAme_Dia"
        Me.cmbBouAme_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouAme_Dia.Size = New System.Drawing.Size(49, 22)
        Me.cmbBouAme_Dia.TabIndex = 27
        '
        'cmbBouCls
        '
        Me.cmbBouCls.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouCls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouCls.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouCls.Location = New System.Drawing.Point(224, 12)
        Me.cmbBouCls.Name = "cmbBouCls"
        Me.cmbBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouCls.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouCls.TabIndex = 25
        '
        'cmbBouFic
        '
        Me.cmbBouFic.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouFic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouFic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouFic.Location = New System.Drawing.Point(56, 12)
        Me.cmbBouFic.Name = "cmbBouFic"
        Me.cmbBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouFic.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouFic.TabIndex = 23
        '
        'lblClasseAttHR
        '
        Me.lblClasseAttHR.BackColor = System.Drawing.Color.Transparent
        Me.lblClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClasseAttHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseAttHR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClasseAttHR.Location = New System.Drawing.Point(181, 222)
        Me.lblClasseAttHR.Name = "lblClasseAttHR"
        Me.lblClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClasseAttHR.Size = New System.Drawing.Size(116, 29)
        Me.lblClasseAttHR.TabIndex = 102
        Me.lblClasseAttHR.Text = "Qualité d'attache pour boulons précontraints"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(259, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(69, 14)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Symétriser/X"
        '
        '_lblBouAil_nuGrp_1
        '
        Me._lblBouAil_nuGrp_1.AutoSize = True
        Me._lblBouAil_nuGrp_1.BackColor = System.Drawing.Color.Transparent
        Me._lblBouAil_nuGrp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBouAil_nuGrp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBouAil_nuGrp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouAil_nuGrp.SetIndex(Me._lblBouAil_nuGrp_1, CType(1, Short))
        Me._lblBouAil_nuGrp_1.Location = New System.Drawing.Point(8, 187)
        Me._lblBouAil_nuGrp_1.Name = "_lblBouAil_nuGrp_1"
        Me._lblBouAil_nuGrp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBouAil_nuGrp_1.Size = New System.Drawing.Size(40, 14)
        Me._lblBouAil_nuGrp_1.TabIndex = 67
        Me._lblBouAil_nuGrp_1.Text = "Ailes 2"
        '
        '_lblBouAil_nuGrp_0
        '
        Me._lblBouAil_nuGrp_0.AutoSize = True
        Me._lblBouAil_nuGrp_0.BackColor = System.Drawing.Color.Transparent
        Me._lblBouAil_nuGrp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBouAil_nuGrp_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBouAil_nuGrp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouAil_nuGrp.SetIndex(Me._lblBouAil_nuGrp_0, CType(0, Short))
        Me._lblBouAil_nuGrp_0.Location = New System.Drawing.Point(8, 166)
        Me._lblBouAil_nuGrp_0.Name = "_lblBouAil_nuGrp_0"
        Me._lblBouAil_nuGrp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBouAil_nuGrp_0.Size = New System.Drawing.Size(40, 14)
        Me._lblBouAil_nuGrp_0.TabIndex = 62
        Me._lblBouAil_nuGrp_0.Text = "Ailes 1"
        '
        'lblBouNuGrp
        '
        Me.lblBouNuGrp.AutoSize = True
        Me.lblBouNuGrp.BackColor = System.Drawing.Color.Transparent
        Me.lblBouNuGrp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouNuGrp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouNuGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouNuGrp.Location = New System.Drawing.Point(8, 103)
        Me.lblBouNuGrp.Name = "lblBouNuGrp"
        Me.lblBouNuGrp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouNuGrp.Size = New System.Drawing.Size(47, 14)
        Me.lblBouNuGrp.TabIndex = 61
        Me.lblBouNuGrp.Text = "groupes"
        '
        'lblBouEy
        '
        Me.lblBouEy.AutoSize = True
        Me.lblBouEy.BackColor = System.Drawing.Color.Transparent
        Me.lblBouEy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouEy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouEy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouEy.Location = New System.Drawing.Point(416, 103)
        Me.lblBouEy.Name = "lblBouEy"
        Me.lblBouEy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouEy.Size = New System.Drawing.Size(19, 14)
        Me.lblBouEy.TabIndex = 56
        Me.lblBouEy.Text = "ey"
        '
        'lblBouNy
        '
        Me.lblBouNy.AutoSize = True
        Me.lblBouNy.BackColor = System.Drawing.Color.Transparent
        Me.lblBouNy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouNy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouNy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouNy.Location = New System.Drawing.Point(360, 104)
        Me.lblBouNy.Name = "lblBouNy"
        Me.lblBouNy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouNy.Size = New System.Drawing.Size(19, 14)
        Me.lblBouNy.TabIndex = 55
        Me.lblBouNy.Text = "ny"
        '
        'lblBouNx
        '
        Me.lblBouNx.AutoSize = True
        Me.lblBouNx.BackColor = System.Drawing.Color.Transparent
        Me.lblBouNx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouNx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouNx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouNx.Location = New System.Drawing.Point(264, 103)
        Me.lblBouNx.Name = "lblBouNx"
        Me.lblBouNx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouNx.Size = New System.Drawing.Size(19, 14)
        Me.lblBouNx.TabIndex = 49
        Me.lblBouNx.Text = "nx"
        '
        '_URTF_DIM_2
        '
        Me._URTF_DIM_2.AutoSize = True
        Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me._URTF_DIM_2.Location = New System.Drawing.Point(195, 103)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_2.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_2.TabIndex = 48
        Me._URTF_DIM_2.Text = "urtf_dim"
        Me._URTF_DIM_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBou_Dy
        '
        Me.lblBou_Dy.AutoSize = True
        Me.lblBou_Dy.BackColor = System.Drawing.Color.Transparent
        Me.lblBou_Dy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBou_Dy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBou_Dy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBou_Dy.Location = New System.Drawing.Point(240, 103)
        Me.lblBou_Dy.Name = "lblBou_Dy"
        Me.lblBou_Dy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBou_Dy.Size = New System.Drawing.Size(19, 14)
        Me.lblBou_Dy.TabIndex = 47
        Me.lblBou_Dy.Text = "dy"
        Me.lblBou_Dy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBou_Dx
        '
        Me.lblBou_Dx.AutoSize = True
        Me.lblBou_Dx.BackColor = System.Drawing.Color.Transparent
        Me.lblBou_Dx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBou_Dx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBou_Dx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBou_Dx.Location = New System.Drawing.Point(179, 103)
        Me.lblBou_Dx.Name = "lblBou_Dx"
        Me.lblBou_Dx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBou_Dx.Size = New System.Drawing.Size(19, 14)
        Me.lblBou_Dx.TabIndex = 42
        Me.lblBou_Dx.Text = "dx"
        '
        'lblBou_PosP0
        '
        Me.lblBou_PosP0.AutoSize = True
        Me.lblBou_PosP0.BackColor = System.Drawing.Color.Transparent
        Me.lblBou_PosP0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBou_PosP0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBou_PosP0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBou_PosP0.Location = New System.Drawing.Point(56, 103)
        Me.lblBou_PosP0.Name = "lblBou_PosP0"
        Me.lblBou_PosP0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBou_PosP0.Size = New System.Drawing.Size(88, 14)
        Me.lblBou_PosP0.TabIndex = 41
        Me.lblBou_PosP0.Text = "Points d'insertion"
        '
        '_lblBouAme_nuGrp_0
        '
        Me._lblBouAme_nuGrp_0.AutoSize = True
        Me._lblBouAme_nuGrp_0.BackColor = System.Drawing.Color.Transparent
        Me._lblBouAme_nuGrp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBouAme_nuGrp_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBouAme_nuGrp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouAme_nuGrp.SetIndex(Me._lblBouAme_nuGrp_0, CType(0, Short))
        Me._lblBouAme_nuGrp_0.Location = New System.Drawing.Point(8, 124)
        Me._lblBouAme_nuGrp_0.Name = "_lblBouAme_nuGrp_0"
        Me._lblBouAme_nuGrp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBouAme_nuGrp_0.Size = New System.Drawing.Size(38, 14)
        Me._lblBouAme_nuGrp_0.TabIndex = 40
        Me._lblBouAme_nuGrp_0.Text = "Ame 1"
        '
        '_lblBouAme_nuGrp_1
        '
        Me._lblBouAme_nuGrp_1.AutoSize = True
        Me._lblBouAme_nuGrp_1.BackColor = System.Drawing.Color.Transparent
        Me._lblBouAme_nuGrp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBouAme_nuGrp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBouAme_nuGrp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouAme_nuGrp.SetIndex(Me._lblBouAme_nuGrp_1, CType(1, Short))
        Me._lblBouAme_nuGrp_1.Location = New System.Drawing.Point(8, 145)
        Me._lblBouAme_nuGrp_1.Name = "_lblBouAme_nuGrp_1"
        Me._lblBouAme_nuGrp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBouAme_nuGrp_1.Size = New System.Drawing.Size(38, 14)
        Me._lblBouAme_nuGrp_1.TabIndex = 39
        Me._lblBouAme_nuGrp_1.Text = "Ame 2"
        '
        'lblBouTolérances
        '
        Me.lblBouTolérances.AutoSize = True
        Me.lblBouTolérances.BackColor = System.Drawing.Color.Transparent
        Me.lblBouTolérances.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouTolérances.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouTolérances.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouTolérances.Location = New System.Drawing.Point(199, 40)
        Me.lblBouTolérances.Name = "lblBouTolérances"
        Me.lblBouTolérances.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouTolérances.Size = New System.Drawing.Size(59, 14)
        Me.lblBouTolérances.TabIndex = 34
        Me.lblBouTolérances.Text = "#-826#''jeu"
        '
        'lblBouNbGro
        '
        Me.lblBouNbGro.AutoSize = True
        Me.lblBouNbGro.BackColor = System.Drawing.Color.Transparent
        Me.lblBouNbGro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouNbGro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouNbGro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouNbGro.Location = New System.Drawing.Point(136, 40)
        Me.lblBouNbGro.Name = "lblBouNbGro"
        Me.lblBouNbGro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouNbGro.Size = New System.Drawing.Size(62, 14)
        Me.lblBouNbGro.TabIndex = 31
        Me.lblBouNbGro.Text = "NbGroupes"
        '
        'lblBouDiaAiles
        '
        Me.lblBouDiaAiles.AutoSize = True
        Me.lblBouDiaAiles.BackColor = System.Drawing.Color.Transparent
        Me.lblBouDiaAiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouDiaAiles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouDiaAiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouDiaAiles.Location = New System.Drawing.Point(8, 80)
        Me.lblBouDiaAiles.Name = "lblBouDiaAiles"
        Me.lblBouDiaAiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouDiaAiles.Size = New System.Drawing.Size(31, 14)
        Me.lblBouDiaAiles.TabIndex = 29
        Me.lblBouDiaAiles.Text = "Ailes"
        '
        'lblBouDiaAme
        '
        Me.lblBouDiaAme.AutoSize = True
        Me.lblBouDiaAme.BackColor = System.Drawing.Color.Transparent
        Me.lblBouDiaAme.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouDiaAme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouDiaAme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouDiaAme.Location = New System.Drawing.Point(8, 56)
        Me.lblBouDiaAme.Name = "lblBouDiaAme"
        Me.lblBouDiaAme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouDiaAme.Size = New System.Drawing.Size(27, 14)
        Me.lblBouDiaAme.TabIndex = 28
        Me.lblBouDiaAme.Text = "âme"
        '
        'lblBouDia
        '
        Me.lblBouDia.AutoSize = True
        Me.lblBouDia.BackColor = System.Drawing.Color.Transparent
        Me.lblBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouDia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouDia.Location = New System.Drawing.Point(41, 40)
        Me.lblBouDia.Name = "lblBouDia"
        Me.lblBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouDia.Size = New System.Drawing.Size(93, 14)
        Me.lblBouDia.TabIndex = 26
        Me.lblBouDia.Text = "#-733#''Diamètres"
        '
        'lblBouCls
        '
        Me.lblBouCls.AutoSize = True
        Me.lblBouCls.BackColor = System.Drawing.Color.Transparent
        Me.lblBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouCls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouCls.Location = New System.Drawing.Point(175, 15)
        Me.lblBouCls.Name = "lblBouCls"
        Me.lblBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouCls.Size = New System.Drawing.Size(70, 14)
        Me.lblBouCls.TabIndex = 24
        Me.lblBouCls.Text = "#-615#''qualit"
        '
        'lblBouFic
        '
        Me.lblBouFic.AutoSize = True
        Me.lblBouFic.BackColor = System.Drawing.Color.Transparent
        Me.lblBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouFic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouFic.Location = New System.Drawing.Point(8, 15)
        Me.lblBouFic.Name = "lblBouFic"
        Me.lblBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouFic.Size = New System.Drawing.Size(39, 14)
        Me.lblBouFic.TabIndex = 22
        Me.lblBouFic.Text = "Fichier"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(Me.cmb_Verif_Dmax)
        Me._SSTab1_TabPage4.Controls.Add(Me.lbl_Verif_Dmax)
        Me._SSTab1_TabPage4.Controls.Add(Me.chk_NoTest_MaxEdgeX)
        Me._SSTab1_TabPage4.Controls.Add(Me.txtFROT)
        Me._SSTab1_TabPage4.Controls.Add(Me.txtBou_ProfilesCollisionTolerance)
        Me._SSTab1_TabPage4.Controls.Add(Me.lblFROT)
        Me._SSTab1_TabPage4.Controls.Add(Me._URTF_DIM_3)
        Me._SSTab1_TabPage4.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(474, 287)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Calcul"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        'cmb_Verif_Dmax
        '
        Me.cmb_Verif_Dmax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Verif_Dmax.FormattingEnabled = True
        Me.cmb_Verif_Dmax.Location = New System.Drawing.Point(238, 9)
        Me.cmb_Verif_Dmax.Name = "cmb_Verif_Dmax"
        Me.cmb_Verif_Dmax.Size = New System.Drawing.Size(201, 22)
        Me.cmb_Verif_Dmax.TabIndex = 108
        Me.cmb_Verif_Dmax.Tag = "Verif_Dmax"
        '
        'lbl_Verif_Dmax
        '
        Me.lbl_Verif_Dmax.AutoSize = True
        Me.lbl_Verif_Dmax.Location = New System.Drawing.Point(7, 12)
        Me.lbl_Verif_Dmax.Name = "lbl_Verif_Dmax"
        Me.lbl_Verif_Dmax.Size = New System.Drawing.Size(225, 14)
        Me.lbl_Verif_Dmax.TabIndex = 107
        Me.lbl_Verif_Dmax.Text = "Vérification des distances max entre boulons"
        '
        'chk_NoTest_MaxEdgeX
        '
        Me.chk_NoTest_MaxEdgeX.BackColor = System.Drawing.Color.Transparent
        Me.chk_NoTest_MaxEdgeX.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NoTest_MaxEdgeX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NoTest_MaxEdgeX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NoTest_MaxEdgeX.Location = New System.Drawing.Point(8, 62)
        Me.chk_NoTest_MaxEdgeX.Name = "chk_NoTest_MaxEdgeX"
        Me.chk_NoTest_MaxEdgeX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NoTest_MaxEdgeX.Size = New System.Drawing.Size(237, 26)
        Me.chk_NoTest_MaxEdgeX.TabIndex = 106
        Me.chk_NoTest_MaxEdgeX.Text = "Autoriser des pinces X > Pinces adm"
        Me.chk_NoTest_MaxEdgeX.UseVisualStyleBackColor = False
        '
        'txtFROT
        '
        Me.txtFROT.AcceptsReturn = True
        Me.txtFROT.BackColor = System.Drawing.SystemColors.Window
        Me.txtFROT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFROT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFROT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFROT.Location = New System.Drawing.Point(208, 111)
        Me.txtFROT.MaxLength = 0
        Me.txtFROT.Name = "txtFROT"
        Me.txtFROT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFROT.Size = New System.Drawing.Size(49, 20)
        Me.txtFROT.TabIndex = 94
        '
        'txtBou_ProfilesCollisionTolerance
        '
        Me.txtBou_ProfilesCollisionTolerance.AcceptsReturn = True
        Me.txtBou_ProfilesCollisionTolerance.BackColor = System.Drawing.SystemColors.Window
        Me.txtBou_ProfilesCollisionTolerance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBou_ProfilesCollisionTolerance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBou_ProfilesCollisionTolerance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBou_ProfilesCollisionTolerance.Location = New System.Drawing.Point(208, 88)
        Me.txtBou_ProfilesCollisionTolerance.MaxLength = 0
        Me.txtBou_ProfilesCollisionTolerance.Name = "txtBou_ProfilesCollisionTolerance"
        Me.txtBou_ProfilesCollisionTolerance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBou_ProfilesCollisionTolerance.Size = New System.Drawing.Size(49, 20)
        Me.txtBou_ProfilesCollisionTolerance.TabIndex = 88
        '
        'lblFROT
        '
        Me.lblFROT.AutoSize = True
        Me.lblFROT.BackColor = System.Drawing.Color.Transparent
        Me.lblFROT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFROT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFROT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFROT.Location = New System.Drawing.Point(7, 114)
        Me.lblFROT.Name = "lblFROT"
        Me.lblFROT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFROT.Size = New System.Drawing.Size(157, 14)
        Me.lblFROT.TabIndex = 93
        Me.lblFROT.Text = "#-882# (boulons précontraints)"
        '
        '_URTF_DIM_3
        '
        Me._URTF_DIM_3.AutoSize = True
        Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
        Me._URTF_DIM_3.Location = New System.Drawing.Point(263, 91)
        Me._URTF_DIM_3.Name = "_URTF_DIM_3"
        Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_3.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_3.TabIndex = 89
        Me._URTF_DIM_3.Text = "urtf_dim"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(7, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(184, 14)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Recouvrement maximum des congés"
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(416, 0)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(17, 22)
        Me.imgSAVE.TabIndex = 123
        Me.imgSAVE.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(320, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 124
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(296, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 125
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgVISION
        '
        Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVISION.Location = New System.Drawing.Point(144, 0)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Size = New System.Drawing.Size(25, 17)
        Me.imgVISION.TabIndex = 126
        Me.imgVISION.TabStop = False
        '
        'imgEFFORTS
        '
        Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS.Location = New System.Drawing.Point(0, 0)
        Me.imgEFFORTS.Name = "imgEFFORTS"
        Me.imgEFFORTS.Size = New System.Drawing.Size(25, 25)
        Me.imgEFFORTS.TabIndex = 127
        Me.imgEFFORTS.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(0, 0)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 128
        Me.imgQUIT.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(48, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 129
        Me.imgVALIDER.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(96, 0)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 130
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(224, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 131
        Me.imgAIDE.TabStop = False
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(248, 0)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 132
        Me.imgNOTE.TabStop = False
        '
        'imgDISP
        '
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDISP.Location = New System.Drawing.Point(200, 14)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Size = New System.Drawing.Size(25, 25)
        Me.imgDISP.TabIndex = 133
        Me.imgDISP.TabStop = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(176, 0)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
        Me.imgTRACER.TabIndex = 134
        Me.imgTRACER.TabStop = False
        '
        'BL06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(484, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbFicBLS)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgVISION)
        Me.Controls.Add(Me.imgEFFORTS)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgTRACER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL06"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "PROP"
        Me.Text = "MELODY #-389# - #-520#"
        CType(Me.imgPLA_Optim_Sec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLA_Optim_Lng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOptim_Dia_Aile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOptim_Dia_Ame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        CType(Me.imgPLIsec_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLEsec_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLAsec_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLAsec_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLEsec_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPLIsec_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me._TXTBouAil_ny_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAil_ny_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAme_ny_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAme_ny_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAil_nx_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAil_nx_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAme_nx_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._TXTBouAme_nx_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSTab1_TabPage4.PerformLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBouAil_PosP0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBouAme_PosP0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBouAil_nuGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBouAme_nuGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAil_Dx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAil_Dy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAil_ex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAil_ey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAme_Dx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAme_Dy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAme_ex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBouAme_ey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
