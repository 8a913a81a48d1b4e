Partial Friend Class BL09
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPOUSEC = New System.Windows.Forms.Label()
        Me.lblAMEmat = New System.Windows.Forms.Label()
        Me.txtBrdR_Bou_dist = New System.Windows.Forms.TextBox()
        Me.lblBrdR_Bou_dist = New System.Windows.Forms.Label()
        Me.cmbFicBLS = New System.Windows.Forms.ComboBox()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox()
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox()
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox()
        Me.lblTitre_Etude = New System.Windows.Forms.Label()
        Me.lblTitre_Structure = New System.Windows.Forms.Label()
        Me.lblTitre_Attache = New System.Windows.Forms.Label()
        Me.cmdTAB_ATT = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtRepChapitre = New System.Windows.Forms.TextBox()
        Me.txtRepChapitr2 = New System.Windows.Forms.TextBox()
        Me.lblOptEd = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.imgPSEC_PLUS = New System.Windows.Forms.PictureBox()
        Me.imgPSEC_Moins = New System.Windows.Forms.PictureBox()
        Me.cmdPOUsec = New System.Windows.Forms.Label()
        Me.lblPOUMat = New System.Windows.Forms.Label()
        Me.lblPOUrev = New System.Windows.Forms.Label()
        Me.cmbPOUmat = New System.Windows.Forms.ComboBox()
        Me.cmbPOUrev = New System.Windows.Forms.ComboBox()
        Me.chk_tourne = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmbQsoud = New System.Windows.Forms.ComboBox()
        Me.txtAsoud = New System.Windows.Forms.TextBox()
        Me.txtEPL = New System.Windows.Forms.TextBox()
        Me.frmBrdC = New System.Windows.Forms.GroupBox()
        Me.txtBrdC_DIA = New System.Windows.Forms.TextBox()
        Me._URTF_DIM_3 = New System.Windows.Forms.Label()
        Me.lblBrdC_DIAM = New System.Windows.Forms.Label()
        Me.frmBrdR = New System.Windows.Forms.GroupBox()
        Me.txtBrdR_B = New System.Windows.Forms.TextBox()
        Me.txtBrdR_H = New System.Windows.Forms.TextBox()
        Me.lblBrdR_B = New System.Windows.Forms.Label()
        Me._URTF_DIM_2 = New System.Windows.Forms.Label()
        Me.lblBrdR_H = New System.Windows.Forms.Label()
        Me.cmbBrdMat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblQsoud = New System.Windows.Forms.Label()
        Me._URTF_DIM_4 = New System.Windows.Forms.Label()
        Me.lblAsoud = New System.Windows.Forms.Label()
        Me.lblPlaEp = New System.Windows.Forms.Label()
        Me._URTF_DIM_1 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblBouFic = New System.Windows.Forms.Label()
        Me.lblBouCls = New System.Windows.Forms.Label()
        Me.lblBouDia = New System.Windows.Forms.Label()
        Me.lblBouTolérances = New System.Windows.Forms.Label()
        Me._URTF_DIM_0 = New System.Windows.Forms.Label()
        Me.lblBRIDE_E1 = New System.Windows.Forms.Label()
        Me.cmbBouFic = New System.Windows.Forms.ComboBox()
        Me.cmbBouCls = New System.Windows.Forms.ComboBox()
        Me.cmbBouDia = New System.Windows.Forms.ComboBox()
        Me.txtBouJeu = New System.Windows.Forms.TextBox()
        Me.txtBRIDE_E1 = New System.Windows.Forms.TextBox()
        Me.frmBOU_BrdR = New System.Windows.Forms.GroupBox()
        Me.txtBrdR_NBBOU = New System.Windows.Forms.NumericUpDown()
        Me.cmbBrdR_Bou_Pos = New System.Windows.Forms.ComboBox()
        Me._URTF_DIM_5 = New System.Windows.Forms.Label()
        Me.lblBrdR_NBBOU = New System.Windows.Forms.Label()
        Me.lblBrdR_Bou_Pos = New System.Windows.Forms.Label()
        Me.frmBOU_BrdC = New System.Windows.Forms.GroupBox()
        Me.txtBrdC_NBBOU = New System.Windows.Forms.NumericUpDown()
        Me.chkBrdC_NBBOU_PAIR = New System.Windows.Forms.CheckBox()
        Me.lblBrdC_NBBOU = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkBrdR_EpLimites = New System.Windows.Forms.CheckBox()
        Me.imgSAVE = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox()
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox()
        Me.imgVISION = New System.Windows.Forms.PictureBox()
        Me.imgEFFORTS = New System.Windows.Forms.PictureBox()
        Me.imgCOLORS = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.imgVALIDER = New System.Windows.Forms.PictureBox()
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgNOTE = New System.Windows.Forms.PictureBox()
        Me.imgDISP = New System.Windows.Forms.PictureBox()
        Me.imgTRACER = New System.Windows.Forms.PictureBox()
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.frmBrdC.SuspendLayout()
        Me.frmBrdR.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.frmBOU_BrdR.SuspendLayout()
        CType(Me.txtBrdR_NBBOU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmBOU_BrdC.SuspendLayout()
        CType(Me.txtBrdC_NBBOU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage4.SuspendLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCOLORS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPOUSEC
        '
        Me.lblPOUSEC.AutoSize = True
        Me.lblPOUSEC.BackColor = System.Drawing.Color.Transparent
        Me.lblPOUSEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUSEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUSEC.Location = New System.Drawing.Point(8, 15)
        Me.lblPOUSEC.Name = "lblPOUSEC"
        Me.lblPOUSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUSEC.Size = New System.Drawing.Size(63, 14)
        Me.lblPOUSEC.TabIndex = 2
        Me.lblPOUSEC.Text = "#-548#''sec"
        Me.ToolTip1.SetToolTip(Me.lblPOUSEC, "section en I ou section plate")
        '
        'lblAMEmat
        '
        Me.lblAMEmat.AutoSize = True
        Me.lblAMEmat.BackColor = System.Drawing.Color.Transparent
        Me.lblAMEmat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAMEmat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMEmat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAMEmat.Location = New System.Drawing.Point(16, 42)
        Me.lblAMEmat.Name = "lblAMEmat"
        Me.lblAMEmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAMEmat.Size = New System.Drawing.Size(62, 14)
        Me.lblAMEmat.TabIndex = 5
        Me.lblAMEmat.Text = "#-513#''mat"
        Me.ToolTip1.SetToolTip(Me.lblAMEmat, "clic=Copier la 1iere ligne")
        '
        'txtBrdR_Bou_dist
        '
        Me.txtBrdR_Bou_dist.AcceptsReturn = True
        Me.txtBrdR_Bou_dist.BackColor = System.Drawing.SystemColors.Window
        Me.txtBrdR_Bou_dist.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBrdR_Bou_dist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrdR_Bou_dist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBrdR_Bou_dist.Location = New System.Drawing.Point(96, 64)
        Me.txtBrdR_Bou_dist.MaxLength = 0
        Me.txtBrdR_Bou_dist.Name = "txtBrdR_Bou_dist"
        Me.txtBrdR_Bou_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBrdR_Bou_dist.Size = New System.Drawing.Size(49, 20)
        Me.txtBrdR_Bou_dist.TabIndex = 55
        Me.txtBrdR_Bou_dist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBrdR_Bou_dist, "pinces latérales =nb*dtr <0")
        '
        'lblBrdR_Bou_dist
        '
        Me.lblBrdR_Bou_dist.AutoSize = True
        Me.lblBrdR_Bou_dist.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdR_Bou_dist.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdR_Bou_dist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdR_Bou_dist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdR_Bou_dist.Location = New System.Drawing.Point(13, 67)
        Me.lblBrdR_Bou_dist.Name = "lblBrdR_Bou_dist"
        Me.lblBrdR_Bou_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdR_Bou_dist.Size = New System.Drawing.Size(61, 14)
        Me.lblBrdR_Bou_dist.TabIndex = 54
        Me.lblBrdR_Bou_dist.Text = "Ecartement"
        Me.ToolTip1.SetToolTip(Me.lblBrdR_Bou_dist, "pinces latérales =nb*dtr <0")
        '
        'cmbFicBLS
        '
        Me.cmbFicBLS.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFicBLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFicBLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFicBLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFicBLS.Location = New System.Drawing.Point(334, 4)
        Me.cmbFicBLS.Name = "cmbFicBLS"
        Me.cmbFicBLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFicBLS.Size = New System.Drawing.Size(113, 22)
        Me.cmbFicBLS.TabIndex = 69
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
        Me.SSTab1.Location = New System.Drawing.Point(0, 32)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 3
        Me.SSTab1.Size = New System.Drawing.Size(460, 306)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdTAB_ATT)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(452, 280)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-853#''Gén"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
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
        Me.Frame1.Size = New System.Drawing.Size(425, 83)
        Me.Frame1.TabIndex = 14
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
        Me.txtTitre_Etude.Location = New System.Drawing.Point(64, 14)
        Me.txtTitre_Etude.MaxLength = 0
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Etude.Size = New System.Drawing.Size(353, 20)
        Me.txtTitre_Etude.TabIndex = 17
        '
        'txtTitre_Structure
        '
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
        '
        'txtTitre_Attache
        '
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
        '
        'lblTitre_Etude
        '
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
        '
        'lblTitre_Structure
        '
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
        '
        'lblTitre_Attache
        '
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
        '
        'cmdTAB_ATT
        '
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
        Me.Frame4.Location = New System.Drawing.Point(8, 136)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(425, 46)
        Me.Frame4.TabIndex = 62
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
        Me.txtRepChapitre.Location = New System.Drawing.Point(56, 16)
        Me.txtRepChapitre.MaxLength = 0
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitre.Size = New System.Drawing.Size(41, 20)
        Me.txtRepChapitre.TabIndex = 64
        '
        'txtRepChapitr2
        '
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
        '
        'lblOptEd
        '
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
        '
        'Label9
        '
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
        '
        'Label8
        '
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
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_PLUS)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_Moins)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdPOUsec)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOUSEC)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOUMat)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOUrev)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbPOUmat)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbPOUrev)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_tourne)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(452, 280)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Tube"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'imgPSEC_PLUS
        '
        Me.imgPSEC_PLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_PLUS.Location = New System.Drawing.Point(290, 14)
        Me.imgPSEC_PLUS.Name = "imgPSEC_PLUS"
        Me.imgPSEC_PLUS.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_PLUS.TabIndex = 0
        Me.imgPSEC_PLUS.TabStop = False
        '
        'imgPSEC_Moins
        '
        Me.imgPSEC_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_Moins.Location = New System.Drawing.Point(273, 14)
        Me.imgPSEC_Moins.Name = "imgPSEC_Moins"
        Me.imgPSEC_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_Moins.TabIndex = 1
        Me.imgPSEC_Moins.TabStop = False
        '
        'cmdPOUsec
        '
        Me.cmdPOUsec.BackColor = System.Drawing.Color.Transparent
        Me.cmdPOUsec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdPOUsec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPOUsec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPOUsec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPOUsec.Location = New System.Drawing.Point(80, 14)
        Me.cmdPOUsec.Name = "cmdPOUsec"
        Me.cmdPOUsec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPOUsec.Size = New System.Drawing.Size(193, 17)
        Me.cmdPOUsec.TabIndex = 1
        Me.cmdPOUsec.Tag = "PRIM_SECTION"
        '
        'lblPOUMat
        '
        Me.lblPOUMat.AutoSize = True
        Me.lblPOUMat.BackColor = System.Drawing.Color.Transparent
        Me.lblPOUMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUMat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUMat.Location = New System.Drawing.Point(8, 61)
        Me.lblPOUMat.Name = "lblPOUMat"
        Me.lblPOUMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUMat.Size = New System.Drawing.Size(62, 14)
        Me.lblPOUMat.TabIndex = 4
        Me.lblPOUMat.Text = "#-513#''mat"
        '
        'lblPOUrev
        '
        Me.lblPOUrev.AutoSize = True
        Me.lblPOUrev.BackColor = System.Drawing.Color.Transparent
        Me.lblPOUrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUrev.Location = New System.Drawing.Point(8, 87)
        Me.lblPOUrev.Name = "lblPOUrev"
        Me.lblPOUrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUrev.Size = New System.Drawing.Size(61, 14)
        Me.lblPOUrev.TabIndex = 12
        Me.lblPOUrev.Text = "#-550#''rev"
        '
        'cmbPOUmat
        '
        Me.cmbPOUmat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPOUmat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPOUmat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPOUmat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOUmat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPOUmat.Location = New System.Drawing.Point(80, 58)
        Me.cmbPOUmat.Name = "cmbPOUmat"
        Me.cmbPOUmat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPOUmat.Size = New System.Drawing.Size(193, 22)
        Me.cmbPOUmat.TabIndex = 3
        '
        'cmbPOUrev
        '
        Me.cmbPOUrev.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPOUrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPOUrev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPOUrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPOUrev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPOUrev.Location = New System.Drawing.Point(80, 84)
        Me.cmbPOUrev.Name = "cmbPOUrev"
        Me.cmbPOUrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPOUrev.Size = New System.Drawing.Size(193, 22)
        Me.cmbPOUrev.TabIndex = 13
        '
        'chk_tourne
        '
        Me.chk_tourne.BackColor = System.Drawing.Color.Transparent
        Me.chk_tourne.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_tourne.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_tourne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_tourne.Location = New System.Drawing.Point(80, 34)
        Me.chk_tourne.Name = "chk_tourne"
        Me.chk_tourne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_tourne.Size = New System.Drawing.Size(156, 18)
        Me.chk_tourne.TabIndex = 41
        Me.chk_tourne.Tag = "P_TOURNE"
        Me.chk_tourne.Text = "tourner"
        Me.chk_tourne.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbQsoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtAsoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtEPL)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmBrdC)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmBrdR)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbBrdMat)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblQsoud)
        Me._SSTab1_TabPage2.Controls.Add(Me._URTF_DIM_4)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblAsoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblPlaEp)
        Me._SSTab1_TabPage2.Controls.Add(Me._URTF_DIM_1)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblAMEmat)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(452, 280)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Brides"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'cmbQsoud
        '
        Me.cmbQsoud.BackColor = System.Drawing.SystemColors.Window
        Me.cmbQsoud.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbQsoud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQsoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQsoud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbQsoud.Location = New System.Drawing.Point(96, 157)
        Me.cmbQsoud.Name = "cmbQsoud"
        Me.cmbQsoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbQsoud.Size = New System.Drawing.Size(97, 22)
        Me.cmbQsoud.TabIndex = 59
        '
        'txtAsoud
        '
        Me.txtAsoud.AcceptsReturn = True
        Me.txtAsoud.BackColor = System.Drawing.SystemColors.Window
        Me.txtAsoud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAsoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsoud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAsoud.Location = New System.Drawing.Point(96, 181)
        Me.txtAsoud.MaxLength = 0
        Me.txtAsoud.Name = "txtAsoud"
        Me.txtAsoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAsoud.Size = New System.Drawing.Size(49, 20)
        Me.txtAsoud.TabIndex = 51
        '
        'txtEPL
        '
        Me.txtEPL.AcceptsReturn = True
        Me.txtEPL.BackColor = System.Drawing.SystemColors.Window
        Me.txtEPL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEPL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEPL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEPL.Location = New System.Drawing.Point(96, 15)
        Me.txtEPL.MaxLength = 0
        Me.txtEPL.Name = "txtEPL"
        Me.txtEPL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEPL.Size = New System.Drawing.Size(49, 20)
        Me.txtEPL.TabIndex = 49
        Me.txtEPL.Text = "Text1"
        '
        'frmBrdC
        '
        Me.frmBrdC.BackColor = System.Drawing.Color.Transparent
        Me.frmBrdC.Controls.Add(Me.txtBrdC_DIA)
        Me.frmBrdC.Controls.Add(Me._URTF_DIM_3)
        Me.frmBrdC.Controls.Add(Me.lblBrdC_DIAM)
        Me.frmBrdC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBrdC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBrdC.Location = New System.Drawing.Point(208, 63)
        Me.frmBrdC.Name = "frmBrdC"
        Me.frmBrdC.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBrdC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBrdC.Size = New System.Drawing.Size(221, 65)
        Me.frmBrdC.TabIndex = 36
        Me.frmBrdC.TabStop = False
        Me.frmBrdC.Text = "brd_C"
        '
        'txtBrdC_DIA
        '
        Me.txtBrdC_DIA.AcceptsReturn = True
        Me.txtBrdC_DIA.BackColor = System.Drawing.SystemColors.Window
        Me.txtBrdC_DIA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBrdC_DIA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrdC_DIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBrdC_DIA.Location = New System.Drawing.Point(102, 25)
        Me.txtBrdC_DIA.MaxLength = 0
        Me.txtBrdC_DIA.Name = "txtBrdC_DIA"
        Me.txtBrdC_DIA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBrdC_DIA.Size = New System.Drawing.Size(49, 20)
        Me.txtBrdC_DIA.TabIndex = 46
        Me.txtBrdC_DIA.Text = "Text1"
        '
        '_URTF_DIM_3
        '
        Me._URTF_DIM_3.AutoSize = True
        Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
        Me._URTF_DIM_3.Location = New System.Drawing.Point(157, 28)
        Me._URTF_DIM_3.Name = "_URTF_DIM_3"
        Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_3.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_3.TabIndex = 52
        Me._URTF_DIM_3.Text = "urtf_dim"
        '
        'lblBrdC_DIAM
        '
        Me.lblBrdC_DIAM.AutoSize = True
        Me.lblBrdC_DIAM.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdC_DIAM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdC_DIAM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdC_DIAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdC_DIAM.Location = New System.Drawing.Point(9, 28)
        Me.lblBrdC_DIAM.Name = "lblBrdC_DIAM"
        Me.lblBrdC_DIAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdC_DIAM.Size = New System.Drawing.Size(87, 14)
        Me.lblBrdC_DIAM.TabIndex = 45
        Me.lblBrdC_DIAM.Text = "#-732#''Diamètre"
        '
        'frmBrdR
        '
        Me.frmBrdR.BackColor = System.Drawing.Color.Transparent
        Me.frmBrdR.Controls.Add(Me.txtBrdR_B)
        Me.frmBrdR.Controls.Add(Me.txtBrdR_H)
        Me.frmBrdR.Controls.Add(Me.lblBrdR_B)
        Me.frmBrdR.Controls.Add(Me._URTF_DIM_2)
        Me.frmBrdR.Controls.Add(Me.lblBrdR_H)
        Me.frmBrdR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBrdR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBrdR.Location = New System.Drawing.Point(8, 63)
        Me.frmBrdR.Name = "frmBrdR"
        Me.frmBrdR.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBrdR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBrdR.Size = New System.Drawing.Size(193, 65)
        Me.frmBrdR.TabIndex = 35
        Me.frmBrdR.TabStop = False
        Me.frmBrdR.Text = "brd_R"
        '
        'txtBrdR_B
        '
        Me.txtBrdR_B.AcceptsReturn = True
        Me.txtBrdR_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtBrdR_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBrdR_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrdR_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBrdR_B.Location = New System.Drawing.Point(88, 40)
        Me.txtBrdR_B.MaxLength = 0
        Me.txtBrdR_B.Name = "txtBrdR_B"
        Me.txtBrdR_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBrdR_B.Size = New System.Drawing.Size(49, 20)
        Me.txtBrdR_B.TabIndex = 48
        Me.txtBrdR_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBrdR_H
        '
        Me.txtBrdR_H.AcceptsReturn = True
        Me.txtBrdR_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtBrdR_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBrdR_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrdR_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBrdR_H.Location = New System.Drawing.Point(88, 16)
        Me.txtBrdR_H.MaxLength = 0
        Me.txtBrdR_H.Name = "txtBrdR_H"
        Me.txtBrdR_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBrdR_H.Size = New System.Drawing.Size(49, 20)
        Me.txtBrdR_H.TabIndex = 42
        Me.txtBrdR_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBrdR_B
        '
        Me.lblBrdR_B.AutoSize = True
        Me.lblBrdR_B.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdR_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdR_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdR_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdR_B.Location = New System.Drawing.Point(8, 43)
        Me.lblBrdR_B.Name = "lblBrdR_B"
        Me.lblBrdR_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdR_B.Size = New System.Drawing.Size(83, 14)
        Me.lblBrdR_B.TabIndex = 47
        Me.lblBrdR_B.Text = "#-715#''Largeur"
        '
        '_URTF_DIM_2
        '
        Me._URTF_DIM_2.AutoSize = True
        Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me._URTF_DIM_2.Location = New System.Drawing.Point(143, 19)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_2.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_2.TabIndex = 44
        Me._URTF_DIM_2.Text = "urtf_dim"
        '
        'lblBrdR_H
        '
        Me.lblBrdR_H.AutoSize = True
        Me.lblBrdR_H.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdR_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdR_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdR_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdR_H.Location = New System.Drawing.Point(8, 19)
        Me.lblBrdR_H.Name = "lblBrdR_H"
        Me.lblBrdR_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdR_H.Size = New System.Drawing.Size(83, 14)
        Me.lblBrdR_H.TabIndex = 43
        Me.lblBrdR_H.Text = "#-671#''Hauteur"
        '
        'cmbBrdMat
        '
        Me.cmbBrdMat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBrdMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBrdMat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBrdMat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBrdMat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBrdMat.Location = New System.Drawing.Point(96, 39)
        Me.cmbBrdMat.Name = "cmbBrdMat"
        Me.cmbBrdMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBrdMat.Size = New System.Drawing.Size(89, 22)
        Me.cmbBrdMat.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(94, 14)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "#-756#''Soudure"
        '
        'lblQsoud
        '
        Me.lblQsoud.AutoSize = True
        Me.lblQsoud.BackColor = System.Drawing.Color.Transparent
        Me.lblQsoud.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQsoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQsoud.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQsoud.Location = New System.Drawing.Point(15, 160)
        Me.lblQsoud.Name = "lblQsoud"
        Me.lblQsoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQsoud.Size = New System.Drawing.Size(78, 14)
        Me.lblQsoud.TabIndex = 60
        Me.lblQsoud.Text = "#-615#''Qualité"
        '
        '_URTF_DIM_4
        '
        Me._URTF_DIM_4.AutoSize = True
        Me._URTF_DIM_4.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_4, CType(4, Short))
        Me._URTF_DIM_4.Location = New System.Drawing.Point(151, 18)
        Me._URTF_DIM_4.Name = "_URTF_DIM_4"
        Me._URTF_DIM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_4.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_4.TabIndex = 53
        Me._URTF_DIM_4.Text = "urtf_dim"
        '
        'lblAsoud
        '
        Me.lblAsoud.AutoSize = True
        Me.lblAsoud.BackColor = System.Drawing.Color.Transparent
        Me.lblAsoud.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAsoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAsoud.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAsoud.Location = New System.Drawing.Point(15, 184)
        Me.lblAsoud.Name = "lblAsoud"
        Me.lblAsoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAsoud.Size = New System.Drawing.Size(113, 14)
        Me.lblAsoud.TabIndex = 50
        Me.lblAsoud.Text = "#-669# (a) ''épaisseur"
        '
        'lblPlaEp
        '
        Me.lblPlaEp.AutoSize = True
        Me.lblPlaEp.BackColor = System.Drawing.Color.Transparent
        Me.lblPlaEp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPlaEp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaEp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlaEp.Location = New System.Drawing.Point(15, 18)
        Me.lblPlaEp.Name = "lblPlaEp"
        Me.lblPlaEp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlaEp.Size = New System.Drawing.Size(93, 14)
        Me.lblPlaEp.TabIndex = 29
        Me.lblPlaEp.Text = "#-669#''Epaisseur"
        '
        '_URTF_DIM_1
        '
        Me._URTF_DIM_1.AutoSize = True
        Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me._URTF_DIM_1.Location = New System.Drawing.Point(151, 184)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_1.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_1.TabIndex = 7
        Me._URTF_DIM_1.Text = "urtf_dim"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouFic)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouCls)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouDia)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouTolérances)
        Me._SSTab1_TabPage3.Controls.Add(Me._URTF_DIM_0)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBRIDE_E1)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouFic)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouCls)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouDia)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBouJeu)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBRIDE_E1)
        Me._SSTab1_TabPage3.Controls.Add(Me.frmBOU_BrdR)
        Me._SSTab1_TabPage3.Controls.Add(Me.frmBOU_BrdC)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(452, 280)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-613#''bouS"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'lblBouFic
        '
        Me.lblBouFic.AutoSize = True
        Me.lblBouFic.BackColor = System.Drawing.Color.Transparent
        Me.lblBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouFic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouFic.Location = New System.Drawing.Point(8, 6)
        Me.lblBouFic.Name = "lblBouFic"
        Me.lblBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouFic.Size = New System.Drawing.Size(39, 14)
        Me.lblBouFic.TabIndex = 8
        Me.lblBouFic.Text = "Fichier"
        '
        'lblBouCls
        '
        Me.lblBouCls.AutoSize = True
        Me.lblBouCls.BackColor = System.Drawing.Color.Transparent
        Me.lblBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouCls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouCls.Location = New System.Drawing.Point(184, 9)
        Me.lblBouCls.Name = "lblBouCls"
        Me.lblBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouCls.Size = New System.Drawing.Size(70, 14)
        Me.lblBouCls.TabIndex = 10
        Me.lblBouCls.Text = "#-615#''qualit"
        '
        'lblBouDia
        '
        Me.lblBouDia.AutoSize = True
        Me.lblBouDia.BackColor = System.Drawing.Color.Transparent
        Me.lblBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouDia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouDia.Location = New System.Drawing.Point(8, 37)
        Me.lblBouDia.Name = "lblBouDia"
        Me.lblBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouDia.Size = New System.Drawing.Size(87, 14)
        Me.lblBouDia.TabIndex = 23
        Me.lblBouDia.Text = "#-732#''Diamètre"
        '
        'lblBouTolérances
        '
        Me.lblBouTolérances.AutoSize = True
        Me.lblBouTolérances.BackColor = System.Drawing.Color.Transparent
        Me.lblBouTolérances.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouTolérances.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouTolérances.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouTolérances.Location = New System.Drawing.Point(8, 65)
        Me.lblBouTolérances.Name = "lblBouTolérances"
        Me.lblBouTolérances.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouTolérances.Size = New System.Drawing.Size(59, 14)
        Me.lblBouTolérances.TabIndex = 25
        Me.lblBouTolérances.Text = "#-826#''jeu"
        '
        '_URTF_DIM_0
        '
        Me._URTF_DIM_0.AutoSize = True
        Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me._URTF_DIM_0.Location = New System.Drawing.Point(116, 65)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_0.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_0.TabIndex = 26
        Me._URTF_DIM_0.Text = "urtf_dim"
        '
        'lblBRIDE_E1
        '
        Me.lblBRIDE_E1.BackColor = System.Drawing.Color.Transparent
        Me.lblBRIDE_E1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBRIDE_E1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBRIDE_E1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBRIDE_E1.Location = New System.Drawing.Point(184, 29)
        Me.lblBRIDE_E1.Name = "lblBRIDE_E1"
        Me.lblBRIDE_E1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBRIDE_E1.Size = New System.Drawing.Size(89, 27)
        Me.lblBRIDE_E1.TabIndex = 28
        Me.lblBRIDE_E1.Text = "Distance axes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " boulons - tube"
        '
        'cmbBouFic
        '
        Me.cmbBouFic.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouFic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouFic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouFic.Location = New System.Drawing.Point(69, 6)
        Me.cmbBouFic.Name = "cmbBouFic"
        Me.cmbBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouFic.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouFic.TabIndex = 9
        '
        'cmbBouCls
        '
        Me.cmbBouCls.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouCls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouCls.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouCls.Location = New System.Drawing.Point(276, 6)
        Me.cmbBouCls.Name = "cmbBouCls"
        Me.cmbBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouCls.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouCls.TabIndex = 11
        '
        'cmbBouDia
        '
        Me.cmbBouDia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouDia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouDia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouDia.Location = New System.Drawing.Point(69, 34)
        Me.cmbBouDia.Name = "cmbBouDia"
        Me.cmbBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouDia.Size = New System.Drawing.Size(57, 22)
        Me.cmbBouDia.TabIndex = 22
        '
        'txtBouJeu
        '
        Me.txtBouJeu.AcceptsReturn = True
        Me.txtBouJeu.BackColor = System.Drawing.SystemColors.Window
        Me.txtBouJeu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBouJeu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBouJeu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouJeu.Location = New System.Drawing.Point(69, 62)
        Me.txtBouJeu.MaxLength = 0
        Me.txtBouJeu.Name = "txtBouJeu"
        Me.txtBouJeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBouJeu.Size = New System.Drawing.Size(41, 20)
        Me.txtBouJeu.TabIndex = 24
        Me.txtBouJeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBRIDE_E1
        '
        Me.txtBRIDE_E1.AcceptsReturn = True
        Me.txtBRIDE_E1.BackColor = System.Drawing.SystemColors.Window
        Me.txtBRIDE_E1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBRIDE_E1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBRIDE_E1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBRIDE_E1.Location = New System.Drawing.Point(276, 34)
        Me.txtBRIDE_E1.MaxLength = 0
        Me.txtBRIDE_E1.Name = "txtBRIDE_E1"
        Me.txtBRIDE_E1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBRIDE_E1.Size = New System.Drawing.Size(49, 20)
        Me.txtBRIDE_E1.TabIndex = 27
        Me.txtBRIDE_E1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmBOU_BrdR
        '
        Me.frmBOU_BrdR.BackColor = System.Drawing.Color.Transparent
        Me.frmBOU_BrdR.Controls.Add(Me.txtBrdR_NBBOU)
        Me.frmBOU_BrdR.Controls.Add(Me.txtBrdR_Bou_dist)
        Me.frmBOU_BrdR.Controls.Add(Me.cmbBrdR_Bou_Pos)
        Me.frmBOU_BrdR.Controls.Add(Me._URTF_DIM_5)
        Me.frmBOU_BrdR.Controls.Add(Me.lblBrdR_Bou_dist)
        Me.frmBOU_BrdR.Controls.Add(Me.lblBrdR_NBBOU)
        Me.frmBOU_BrdR.Controls.Add(Me.lblBrdR_Bou_Pos)
        Me.frmBOU_BrdR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBOU_BrdR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBOU_BrdR.Location = New System.Drawing.Point(180, 68)
        Me.frmBOU_BrdR.Name = "frmBOU_BrdR"
        Me.frmBOU_BrdR.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBOU_BrdR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBOU_BrdR.Size = New System.Drawing.Size(249, 89)
        Me.frmBOU_BrdR.TabIndex = 30
        Me.frmBOU_BrdR.TabStop = False
        Me.frmBOU_BrdR.Text = "brd_R"
        '
        'txtBrdR_NBBOU
        '
        Me.txtBrdR_NBBOU.Location = New System.Drawing.Point(96, 41)
        Me.txtBrdR_NBBOU.Name = "txtBrdR_NBBOU"
        Me.txtBrdR_NBBOU.Size = New System.Drawing.Size(49, 20)
        Me.txtBrdR_NBBOU.TabIndex = 58
        '
        'cmbBrdR_Bou_Pos
        '
        Me.cmbBrdR_Bou_Pos.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBrdR_Bou_Pos.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBrdR_Bou_Pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBrdR_Bou_Pos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBrdR_Bou_Pos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBrdR_Bou_Pos.Location = New System.Drawing.Point(96, 16)
        Me.cmbBrdR_Bou_Pos.Name = "cmbBrdR_Bou_Pos"
        Me.cmbBrdR_Bou_Pos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBrdR_Bou_Pos.Size = New System.Drawing.Size(145, 22)
        Me.cmbBrdR_Bou_Pos.TabIndex = 31
        '
        '_URTF_DIM_5
        '
        Me._URTF_DIM_5.AutoSize = True
        Me._URTF_DIM_5.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_5, CType(5, Short))
        Me._URTF_DIM_5.Location = New System.Drawing.Point(151, 67)
        Me._URTF_DIM_5.Name = "_URTF_DIM_5"
        Me._URTF_DIM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_5.Size = New System.Drawing.Size(46, 14)
        Me._URTF_DIM_5.TabIndex = 56
        Me._URTF_DIM_5.Text = "urtf_dim"
        '
        'lblBrdR_NBBOU
        '
        Me.lblBrdR_NBBOU.AutoSize = True
        Me.lblBrdR_NBBOU.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdR_NBBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdR_NBBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdR_NBBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdR_NBBOU.Location = New System.Drawing.Point(13, 43)
        Me.lblBrdR_NBBOU.Name = "lblBrdR_NBBOU"
        Me.lblBrdR_NBBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdR_NBBOU.Size = New System.Drawing.Size(61, 14)
        Me.lblBrdR_NBBOU.TabIndex = 38
        Me.lblBrdR_NBBOU.Text = "Nombre/file"
        '
        'lblBrdR_Bou_Pos
        '
        Me.lblBrdR_Bou_Pos.AutoSize = True
        Me.lblBrdR_Bou_Pos.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdR_Bou_Pos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdR_Bou_Pos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdR_Bou_Pos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdR_Bou_Pos.Location = New System.Drawing.Point(13, 19)
        Me.lblBrdR_Bou_Pos.Name = "lblBrdR_Bou_Pos"
        Me.lblBrdR_Bou_Pos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdR_Bou_Pos.Size = New System.Drawing.Size(44, 14)
        Me.lblBrdR_Bou_Pos.TabIndex = 32
        Me.lblBrdR_Bou_Pos.Text = "Position"
        '
        'frmBOU_BrdC
        '
        Me.frmBOU_BrdC.BackColor = System.Drawing.Color.Transparent
        Me.frmBOU_BrdC.Controls.Add(Me.txtBrdC_NBBOU)
        Me.frmBOU_BrdC.Controls.Add(Me.chkBrdC_NBBOU_PAIR)
        Me.frmBOU_BrdC.Controls.Add(Me.lblBrdC_NBBOU)
        Me.frmBOU_BrdC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBOU_BrdC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBOU_BrdC.Location = New System.Drawing.Point(180, 173)
        Me.frmBOU_BrdC.Name = "frmBOU_BrdC"
        Me.frmBOU_BrdC.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBOU_BrdC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBOU_BrdC.Size = New System.Drawing.Size(249, 73)
        Me.frmBOU_BrdC.TabIndex = 33
        Me.frmBOU_BrdC.TabStop = False
        Me.frmBOU_BrdC.Text = "brd_C"
        '
        'txtBrdC_NBBOU
        '
        Me.txtBrdC_NBBOU.Location = New System.Drawing.Point(96, 16)
        Me.txtBrdC_NBBOU.Name = "txtBrdC_NBBOU"
        Me.txtBrdC_NBBOU.Size = New System.Drawing.Size(49, 20)
        Me.txtBrdC_NBBOU.TabIndex = 59
        '
        'chkBrdC_NBBOU_PAIR
        '
        Me.chkBrdC_NBBOU_PAIR.BackColor = System.Drawing.Color.Transparent
        Me.chkBrdC_NBBOU_PAIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBrdC_NBBOU_PAIR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBrdC_NBBOU_PAIR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBrdC_NBBOU_PAIR.Location = New System.Drawing.Point(96, 42)
        Me.chkBrdC_NBBOU_PAIR.Name = "chkBrdC_NBBOU_PAIR"
        Me.chkBrdC_NBBOU_PAIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBrdC_NBBOU_PAIR.Size = New System.Drawing.Size(145, 18)
        Me.chkBrdC_NBBOU_PAIR.TabIndex = 34
        Me.chkBrdC_NBBOU_PAIR.Text = "Nombre pair de boulons"
        Me.chkBrdC_NBBOU_PAIR.UseVisualStyleBackColor = False
        '
        'lblBrdC_NBBOU
        '
        Me.lblBrdC_NBBOU.AutoSize = True
        Me.lblBrdC_NBBOU.BackColor = System.Drawing.Color.Transparent
        Me.lblBrdC_NBBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrdC_NBBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrdC_NBBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBrdC_NBBOU.Location = New System.Drawing.Point(13, 18)
        Me.lblBrdC_NBBOU.Name = "lblBrdC_NBBOU"
        Me.lblBrdC_NBBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrdC_NBBOU.Size = New System.Drawing.Size(44, 14)
        Me.lblBrdC_NBBOU.TabIndex = 39
        Me.lblBrdC_NBBOU.Text = "Nombre"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(Me.chkBrdR_EpLimites)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(452, 280)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Calcul"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        'chkBrdR_EpLimites
        '
        Me.chkBrdR_EpLimites.BackColor = System.Drawing.Color.Transparent
        Me.chkBrdR_EpLimites.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBrdR_EpLimites.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBrdR_EpLimites.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBrdR_EpLimites.Location = New System.Drawing.Point(8, 18)
        Me.chkBrdR_EpLimites.Name = "chkBrdR_EpLimites"
        Me.chkBrdR_EpLimites.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBrdR_EpLimites.Size = New System.Drawing.Size(313, 33)
        Me.chkBrdR_EpLimites.TabIndex = 68
        Me.chkBrdR_EpLimites.Text = "Les épaisseurs de brides rectangulaires doivent être compris entre 12 et 26mm" & _
            " (guide du CIDECT)"
        Me.chkBrdR_EpLimites.UseVisualStyleBackColor = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(416, 0)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(17, 22)
        Me.imgSAVE.TabIndex = 70
        Me.imgSAVE.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(320, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 71
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(296, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 72
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgVISION
        '
        Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVISION.Location = New System.Drawing.Point(144, 0)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Size = New System.Drawing.Size(25, 17)
        Me.imgVISION.TabIndex = 73
        Me.imgVISION.TabStop = False
        '
        'imgEFFORTS
        '
        Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS.Location = New System.Drawing.Point(0, 0)
        Me.imgEFFORTS.Name = "imgEFFORTS"
        Me.imgEFFORTS.Size = New System.Drawing.Size(25, 25)
        Me.imgEFFORTS.TabIndex = 74
        Me.imgEFFORTS.TabStop = False
        '
        'imgCOLORS
        '
        Me.imgCOLORS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCOLORS.Location = New System.Drawing.Point(376, 7)
        Me.imgCOLORS.Name = "imgCOLORS"
        Me.imgCOLORS.Size = New System.Drawing.Size(17, 15)
        Me.imgCOLORS.TabIndex = 75
        Me.imgCOLORS.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(0, 0)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 76
        Me.imgQUIT.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(48, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 77
        Me.imgVALIDER.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(96, 0)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 78
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(224, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 79
        Me.imgAIDE.TabStop = False
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(248, 0)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 80
        Me.imgNOTE.TabStop = False
        '
        'imgDISP
        '
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDISP.Location = New System.Drawing.Point(200, 14)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Size = New System.Drawing.Size(25, 25)
        Me.imgDISP.TabIndex = 81
        Me.imgDISP.TabStop = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(176, 0)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
        Me.imgTRACER.TabIndex = 82
        Me.imgTRACER.TabStop = False
        '
        'BL09
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(462, 339)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbFicBLS)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgVISION)
        Me.Controls.Add(Me.imgEFFORTS)
        Me.Controls.Add(Me.imgCOLORS)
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
        Me.ShowInTaskbar = False
        Me.Name = "BL09"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "PROP"
        Me.Text = "MELODY #-389# - #-527#"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me.frmBrdC.ResumeLayout(False)
        Me.frmBrdC.PerformLayout()
        Me.frmBrdR.ResumeLayout(False)
        Me.frmBrdR.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        Me.frmBOU_BrdR.ResumeLayout(False)
        Me.frmBOU_BrdR.PerformLayout()
        CType(Me.txtBrdR_NBBOU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmBOU_BrdC.ResumeLayout(False)
        Me.frmBOU_BrdC.PerformLayout()
        CType(Me.txtBrdC_NBBOU, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCOLORS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
