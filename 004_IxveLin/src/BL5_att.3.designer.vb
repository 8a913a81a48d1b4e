Partial Friend Class BL5_att
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.lblPlaEp = New System.Windows.Forms.Label
        Me.lblPLAT_MAT = New System.Windows.Forms.Label
        Me.lblPLA_DIAM = New System.Windows.Forms.Label
        Me.lblDEBORD_INF = New System.Windows.Forms.Label
        Me.lblPLA_H = New System.Windows.Forms.Label
        Me.lblDEBORD_SUP = New System.Windows.Forms.Label
        Me.cmbMAT = New System.Windows.Forms.ComboBox
        Me.txtPLA_B = New System.Windows.Forms.TextBox
        Me.txtDEBORD_INF = New System.Windows.Forms.TextBox
        Me.txtPLA_H = New System.Windows.Forms.TextBox
        Me.txtDEBORD_SUP = New System.Windows.Forms.TextBox
        Me.cmbEPL = New System.Windows.Forms.ComboBox
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.lblClasseBou = New System.Windows.Forms.Label
        Me.lblDiaBou = New System.Windows.Forms.Label
        Me.lblBRIDE_NBBOU = New System.Windows.Forms.Label
        Me.cmbClasseBou = New System.Windows.Forms.ComboBox
        Me.cmbDiaBou = New System.Windows.Forms.ComboBox
        Me.txtBRIDE_NBBOU = New System.Windows.Forms.TextBox
        Me.frmBou_PlatRect = New System.Windows.Forms.GroupBox
        Me.cmbNB_BOU_CEN = New System.Windows.Forms.ComboBox
        Me.txtBOUCEN_DX = New System.Windows.Forms.TextBox
        Me.cmbAligntBouV = New System.Windows.Forms.ComboBox
        Me.txtBOU_DIST = New System.Windows.Forms.TextBox
        Me.txtPINCE_INF = New System.Windows.Forms.TextBox
        Me.txtPINCE_SUP = New System.Windows.Forms.TextBox
        Me.txtBOU_DY = New System.Windows.Forms.TextBox
        Me.lblBOUCEN_DX = New System.Windows.Forms.Label
        Me.lblBOU_EXT = New System.Windows.Forms.Label
        Me.lblALIGNT_BOU_CEN = New System.Windows.Forms.Label
        Me.lblNB_BOU_CEN = New System.Windows.Forms.Label
        Me.lblBOU_DIST = New System.Windows.Forms.Label
        Me.lblBOU_CENTRE = New System.Windows.Forms.Label
        Me.lblPINCE_INF = New System.Windows.Forms.Label
        Me.lblPINCE_SUP = New System.Windows.Forms.Label
        Me.lblEcart_z = New System.Windows.Forms.Label
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.lblRAID_E = New System.Windows.Forms.Label
        Me.lblRAID_B = New System.Windows.Forms.Label
        Me.lblRAID_H = New System.Windows.Forms.Label
        Me.lblRAID_ASOUD = New System.Windows.Forms.Label
        Me.lblRaidPot = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblRaidPlaBouCentr = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblRaidPotBouCentr = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtRAID_B = New System.Windows.Forms.TextBox
        Me.txtRAID_H = New System.Windows.Forms.TextBox
        Me.txtRAID_ASOUD = New System.Windows.Forms.TextBox
        Me.txtRD_PL_INF_B = New System.Windows.Forms.TextBox
        Me.txtRD_PL_INF_H = New System.Windows.Forms.TextBox
        Me.txtRD_PL_SUP_B = New System.Windows.Forms.TextBox
        Me.txtRD_PL_SUP_H = New System.Windows.Forms.TextBox
        Me.txtRaidPlaBouCentr_B = New System.Windows.Forms.TextBox
        Me.txtRaidPlaBouCentr_H = New System.Windows.Forms.TextBox
        Me.txtRaidPotBouCentr_B = New System.Windows.Forms.TextBox
        Me.txtRaidPotBouCentr_H = New System.Windows.Forms.TextBox
        Me.cmbRaidPotSup = New System.Windows.Forms.ComboBox
        Me.cmbRaidPotInf = New System.Windows.Forms.ComboBox
        Me.cmbRaidPlaSup = New System.Windows.Forms.ComboBox
        Me.cmbRaidPlaInf = New System.Windows.Forms.ComboBox
        Me.txtRD_PL_SUP_Asoud = New System.Windows.Forms.TextBox
        Me.txtRD_PL_INF_Asoud = New System.Windows.Forms.TextBox
        Me.txtRaidPlaBouCentr_Asoud = New System.Windows.Forms.TextBox
        Me.txtRaidPotBouCentr_Asoud = New System.Windows.Forms.TextBox
        Me.cmbNraidPot = New System.Windows.Forms.ComboBox
        Me.cmbRD_PL_SUP_E = New System.Windows.Forms.ComboBox
        Me.cmbRD_PL_INF_E = New System.Windows.Forms.ComboBox
        Me.cmbRaidPlaBouCentr_E = New System.Windows.Forms.ComboBox
        Me.cmbRAID_E = New System.Windows.Forms.ComboBox
        Me.cmbRaidPotBouCentr_E = New System.Windows.Forms.ComboBox
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.lblGOUS_E = New System.Windows.Forms.Label
        Me.lblGOUS_B = New System.Windows.Forms.Label
        Me.lblGOUS_ASOUD = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGOUS_B = New System.Windows.Forms.TextBox
        Me.txtGOUS_ASOUD = New System.Windows.Forms.TextBox
        Me.txtG_COIN_SUP_X = New System.Windows.Forms.TextBox
        Me.txtG_COIN_SUP_Y = New System.Windows.Forms.TextBox
        Me.txtG_COIN_INF_X = New System.Windows.Forms.TextBox
        Me.txtG_COIN_INF_Y = New System.Windows.Forms.TextBox
        Me.cmbEG = New System.Windows.Forms.ComboBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgUTI = New System.Windows.Forms.PictureBox
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.imgoption_aff = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.frmBou_PlatRect.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgoption_aff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 35)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 2
        Me.SSTab1.Size = New System.Drawing.Size(373, 287)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "ATT_TUBE"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.lblPlaEp)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblPLAT_MAT)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblPLA_DIAM)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblDEBORD_INF)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblPLA_H)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblDEBORD_SUP)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbMAT)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtPLA_B)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtDEBORD_INF)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtPLA_H)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtDEBORD_SUP)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbEPL)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(365, 261)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-656#''platine"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'lblPlaEp
        '
        Me.lblPlaEp.AutoSize = True
        Me.lblPlaEp.BackColor = System.Drawing.Color.Transparent
        Me.lblPlaEp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPlaEp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlaEp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPlaEp.Location = New System.Drawing.Point(8, 10)
        Me.lblPlaEp.Name = "lblPlaEp"
        Me.lblPlaEp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlaEp.Size = New System.Drawing.Size(55, 14)
        Me.lblPlaEp.TabIndex = 6
        Me.lblPlaEp.Text = "Epaisseur"
        '
        'lblPLAT_MAT
        '
        Me.lblPLAT_MAT.AutoSize = True
        Me.lblPLAT_MAT.BackColor = System.Drawing.Color.Transparent
        Me.lblPLAT_MAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLAT_MAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLAT_MAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLAT_MAT.Location = New System.Drawing.Point(8, 38)
        Me.lblPLAT_MAT.Name = "lblPLAT_MAT"
        Me.lblPLAT_MAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLAT_MAT.Size = New System.Drawing.Size(62, 14)
        Me.lblPLAT_MAT.TabIndex = 14
        Me.lblPLAT_MAT.Text = "#-513#''mat"
        '
        'lblPLA_DIAM
        '
        Me.lblPLA_DIAM.AutoSize = True
        Me.lblPLA_DIAM.BackColor = System.Drawing.Color.Transparent
        Me.lblPLA_DIAM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLA_DIAM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLA_DIAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLA_DIAM.Location = New System.Drawing.Point(8, 66)
        Me.lblPLA_DIAM.Name = "lblPLA_DIAM"
        Me.lblPLA_DIAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLA_DIAM.Size = New System.Drawing.Size(45, 14)
        Me.lblPLA_DIAM.TabIndex = 16
        Me.lblPLA_DIAM.Text = "Largeur"
        '
        'lblDEBORD_INF
        '
        Me.lblDEBORD_INF.AutoSize = True
        Me.lblDEBORD_INF.BackColor = System.Drawing.Color.Transparent
        Me.lblDEBORD_INF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDEBORD_INF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEBORD_INF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDEBORD_INF.Location = New System.Drawing.Point(8, 144)
        Me.lblDEBORD_INF.Name = "lblDEBORD_INF"
        Me.lblDEBORD_INF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDEBORD_INF.Size = New System.Drawing.Size(85, 14)
        Me.lblDEBORD_INF.TabIndex = 20
        Me.lblDEBORD_INF.Text = "Débord inférieur"
        '
        'lblPLA_H
        '
        Me.lblPLA_H.AutoSize = True
        Me.lblPLA_H.BackColor = System.Drawing.Color.Transparent
        Me.lblPLA_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLA_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLA_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLA_H.Location = New System.Drawing.Point(8, 118)
        Me.lblPLA_H.Name = "lblPLA_H"
        Me.lblPLA_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLA_H.Size = New System.Drawing.Size(45, 14)
        Me.lblPLA_H.TabIndex = 21
        Me.lblPLA_H.Text = "Hauteur"
        '
        'lblDEBORD_SUP
        '
        Me.lblDEBORD_SUP.AutoSize = True
        Me.lblDEBORD_SUP.BackColor = System.Drawing.Color.Transparent
        Me.lblDEBORD_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDEBORD_SUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEBORD_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDEBORD_SUP.Location = New System.Drawing.Point(8, 92)
        Me.lblDEBORD_SUP.Name = "lblDEBORD_SUP"
        Me.lblDEBORD_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDEBORD_SUP.Size = New System.Drawing.Size(91, 14)
        Me.lblDEBORD_SUP.TabIndex = 22
        Me.lblDEBORD_SUP.Text = "Débord supérieur"
        '
        'cmbMAT
        '
        Me.cmbMAT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMAT.Location = New System.Drawing.Point(114, 35)
        Me.cmbMAT.Name = "cmbMAT"
        Me.cmbMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMAT.Size = New System.Drawing.Size(209, 22)
        Me.cmbMAT.TabIndex = 13
        '
        'txtPLA_B
        '
        Me.txtPLA_B.AcceptsReturn = True
        Me.txtPLA_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtPLA_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPLA_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLA_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLA_B.Location = New System.Drawing.Point(114, 63)
        Me.txtPLA_B.MaxLength = 0
        Me.txtPLA_B.Name = "txtPLA_B"
        Me.txtPLA_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPLA_B.Size = New System.Drawing.Size(49, 20)
        Me.txtPLA_B.TabIndex = 15
        Me.txtPLA_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDEBORD_INF
        '
        Me.txtDEBORD_INF.AcceptsReturn = True
        Me.txtDEBORD_INF.BackColor = System.Drawing.SystemColors.Window
        Me.txtDEBORD_INF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDEBORD_INF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDEBORD_INF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDEBORD_INF.Location = New System.Drawing.Point(114, 141)
        Me.txtDEBORD_INF.MaxLength = 0
        Me.txtDEBORD_INF.Name = "txtDEBORD_INF"
        Me.txtDEBORD_INF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDEBORD_INF.Size = New System.Drawing.Size(49, 20)
        Me.txtDEBORD_INF.TabIndex = 17
        Me.txtDEBORD_INF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPLA_H
        '
        Me.txtPLA_H.AcceptsReturn = True
        Me.txtPLA_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtPLA_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPLA_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLA_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLA_H.Location = New System.Drawing.Point(114, 115)
        Me.txtPLA_H.MaxLength = 0
        Me.txtPLA_H.Name = "txtPLA_H"
        Me.txtPLA_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPLA_H.Size = New System.Drawing.Size(49, 20)
        Me.txtPLA_H.TabIndex = 18
        Me.txtPLA_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDEBORD_SUP
        '
        Me.txtDEBORD_SUP.AcceptsReturn = True
        Me.txtDEBORD_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.txtDEBORD_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDEBORD_SUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDEBORD_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDEBORD_SUP.Location = New System.Drawing.Point(114, 89)
        Me.txtDEBORD_SUP.MaxLength = 0
        Me.txtDEBORD_SUP.Name = "txtDEBORD_SUP"
        Me.txtDEBORD_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDEBORD_SUP.Size = New System.Drawing.Size(49, 20)
        Me.txtDEBORD_SUP.TabIndex = 19
        Me.txtDEBORD_SUP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbEPL
        '
        Me.cmbEPL.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEPL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEPL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEPL.Location = New System.Drawing.Point(114, 7)
        Me.cmbEPL.Name = "cmbEPL"
        Me.cmbEPL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEPL.Size = New System.Drawing.Size(57, 22)
        Me.cmbEPL.TabIndex = 88
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.lblClasseBou)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblDiaBou)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblBRIDE_NBBOU)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbClasseBou)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbDiaBou)
        Me._SSTab1_TabPage1.Controls.Add(Me.txtBRIDE_NBBOU)
        Me._SSTab1_TabPage1.Controls.Add(Me.frmBou_PlatRect)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(365, 261)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "#-613#''boulons"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'lblClasseBou
        '
        Me.lblClasseBou.AutoSize = True
        Me.lblClasseBou.BackColor = System.Drawing.Color.Transparent
        Me.lblClasseBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClasseBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseBou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClasseBou.Location = New System.Drawing.Point(10, 21)
        Me.lblClasseBou.Name = "lblClasseBou"
        Me.lblClasseBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClasseBou.Size = New System.Drawing.Size(70, 14)
        Me.lblClasseBou.TabIndex = 4
        Me.lblClasseBou.Text = "#-615#''qualit"
        '
        'lblDiaBou
        '
        Me.lblDiaBou.AutoSize = True
        Me.lblDiaBou.BackColor = System.Drawing.Color.Transparent
        Me.lblDiaBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDiaBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaBou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaBou.Location = New System.Drawing.Point(177, 21)
        Me.lblDiaBou.Name = "lblDiaBou"
        Me.lblDiaBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDiaBou.Size = New System.Drawing.Size(86, 14)
        Me.lblDiaBou.TabIndex = 5
        Me.lblDiaBou.Text = "#-732#''diamètre"
        '
        'lblBRIDE_NBBOU
        '
        Me.lblBRIDE_NBBOU.AutoSize = True
        Me.lblBRIDE_NBBOU.BackColor = System.Drawing.Color.Transparent
        Me.lblBRIDE_NBBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBRIDE_NBBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBRIDE_NBBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBRIDE_NBBOU.Location = New System.Drawing.Point(10, 54)
        Me.lblBRIDE_NBBOU.Name = "lblBRIDE_NBBOU"
        Me.lblBRIDE_NBBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBRIDE_NBBOU.Size = New System.Drawing.Size(44, 14)
        Me.lblBRIDE_NBBOU.TabIndex = 24
        Me.lblBRIDE_NBBOU.Text = "Nombre"
        '
        'cmbClasseBou
        '
        Me.cmbClasseBou.BackColor = System.Drawing.SystemColors.Window
        Me.cmbClasseBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbClasseBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseBou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbClasseBou.Location = New System.Drawing.Point(86, 18)
        Me.cmbClasseBou.Name = "cmbClasseBou"
        Me.cmbClasseBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbClasseBou.Size = New System.Drawing.Size(57, 22)
        Me.cmbClasseBou.TabIndex = 2
        Me.cmbClasseBou.Tag = "ClasseBou"
        '
        'cmbDiaBou
        '
        Me.cmbDiaBou.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDiaBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiaBou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDiaBou.Location = New System.Drawing.Point(270, 18)
        Me.cmbDiaBou.Name = "cmbDiaBou"
        Me.cmbDiaBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDiaBou.Size = New System.Drawing.Size(57, 22)
        Me.cmbDiaBou.TabIndex = 3
        Me.cmbDiaBou.Tag = "DiaBou1"
        '
        'txtBRIDE_NBBOU
        '
        Me.txtBRIDE_NBBOU.AcceptsReturn = True
        Me.txtBRIDE_NBBOU.BackColor = System.Drawing.SystemColors.Window
        Me.txtBRIDE_NBBOU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBRIDE_NBBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBRIDE_NBBOU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBRIDE_NBBOU.Location = New System.Drawing.Point(270, 46)
        Me.txtBRIDE_NBBOU.MaxLength = 0
        Me.txtBRIDE_NBBOU.Name = "txtBRIDE_NBBOU"
        Me.txtBRIDE_NBBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBRIDE_NBBOU.Size = New System.Drawing.Size(49, 20)
        Me.txtBRIDE_NBBOU.TabIndex = 23
        Me.txtBRIDE_NBBOU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmBou_PlatRect
        '
        Me.frmBou_PlatRect.BackColor = System.Drawing.Color.Transparent
        Me.frmBou_PlatRect.Controls.Add(Me.cmbNB_BOU_CEN)
        Me.frmBou_PlatRect.Controls.Add(Me.txtBOUCEN_DX)
        Me.frmBou_PlatRect.Controls.Add(Me.cmbAligntBouV)
        Me.frmBou_PlatRect.Controls.Add(Me.txtBOU_DIST)
        Me.frmBou_PlatRect.Controls.Add(Me.txtPINCE_INF)
        Me.frmBou_PlatRect.Controls.Add(Me.txtPINCE_SUP)
        Me.frmBou_PlatRect.Controls.Add(Me.txtBOU_DY)
        Me.frmBou_PlatRect.Controls.Add(Me.lblBOUCEN_DX)
        Me.frmBou_PlatRect.Controls.Add(Me.lblBOU_EXT)
        Me.frmBou_PlatRect.Controls.Add(Me.lblALIGNT_BOU_CEN)
        Me.frmBou_PlatRect.Controls.Add(Me.lblNB_BOU_CEN)
        Me.frmBou_PlatRect.Controls.Add(Me.lblBOU_DIST)
        Me.frmBou_PlatRect.Controls.Add(Me.lblBOU_CENTRE)
        Me.frmBou_PlatRect.Controls.Add(Me.lblPINCE_INF)
        Me.frmBou_PlatRect.Controls.Add(Me.lblPINCE_SUP)
        Me.frmBou_PlatRect.Controls.Add(Me.lblEcart_z)
        Me.frmBou_PlatRect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBou_PlatRect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBou_PlatRect.Location = New System.Drawing.Point(7, 82)
        Me.frmBou_PlatRect.Name = "frmBou_PlatRect"
        Me.frmBou_PlatRect.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBou_PlatRect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBou_PlatRect.Size = New System.Drawing.Size(355, 173)
        Me.frmBou_PlatRect.TabIndex = 25
        Me.frmBou_PlatRect.TabStop = False
        '
        'cmbNB_BOU_CEN
        '
        Me.cmbNB_BOU_CEN.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNB_BOU_CEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNB_BOU_CEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNB_BOU_CEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNB_BOU_CEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNB_BOU_CEN.Location = New System.Drawing.Point(188, 63)
        Me.cmbNB_BOU_CEN.Name = "cmbNB_BOU_CEN"
        Me.cmbNB_BOU_CEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNB_BOU_CEN.Size = New System.Drawing.Size(73, 22)
        Me.cmbNB_BOU_CEN.TabIndex = 65
        '
        'txtBOUCEN_DX
        '
        Me.txtBOUCEN_DX.AcceptsReturn = True
        Me.txtBOUCEN_DX.BackColor = System.Drawing.SystemColors.Window
        Me.txtBOUCEN_DX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBOUCEN_DX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOUCEN_DX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOUCEN_DX.Location = New System.Drawing.Point(188, 145)
        Me.txtBOUCEN_DX.MaxLength = 0
        Me.txtBOUCEN_DX.Name = "txtBOUCEN_DX"
        Me.txtBOUCEN_DX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBOUCEN_DX.Size = New System.Drawing.Size(65, 20)
        Me.txtBOUCEN_DX.TabIndex = 31
        '
        'cmbAligntBouV
        '
        Me.cmbAligntBouV.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAligntBouV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAligntBouV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAligntBouV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAligntBouV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAligntBouV.Location = New System.Drawing.Point(188, 117)
        Me.cmbAligntBouV.Name = "cmbAligntBouV"
        Me.cmbAligntBouV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAligntBouV.Size = New System.Drawing.Size(73, 22)
        Me.cmbAligntBouV.TabIndex = 30
        '
        'txtBOU_DIST
        '
        Me.txtBOU_DIST.AcceptsReturn = True
        Me.txtBOU_DIST.BackColor = System.Drawing.SystemColors.Window
        Me.txtBOU_DIST.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBOU_DIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOU_DIST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_DIST.Location = New System.Drawing.Point(188, 91)
        Me.txtBOU_DIST.MaxLength = 0
        Me.txtBOU_DIST.Name = "txtBOU_DIST"
        Me.txtBOU_DIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBOU_DIST.Size = New System.Drawing.Size(121, 20)
        Me.txtBOU_DIST.TabIndex = 29
        '
        'txtPINCE_INF
        '
        Me.txtPINCE_INF.AcceptsReturn = True
        Me.txtPINCE_INF.BackColor = System.Drawing.SystemColors.Window
        Me.txtPINCE_INF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPINCE_INF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPINCE_INF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPINCE_INF.Location = New System.Drawing.Point(301, 37)
        Me.txtPINCE_INF.MaxLength = 0
        Me.txtPINCE_INF.Name = "txtPINCE_INF"
        Me.txtPINCE_INF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPINCE_INF.Size = New System.Drawing.Size(41, 20)
        Me.txtPINCE_INF.TabIndex = 28
        Me.txtPINCE_INF.Tag = "PINCE1"
        Me.txtPINCE_INF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPINCE_SUP
        '
        Me.txtPINCE_SUP.AcceptsReturn = True
        Me.txtPINCE_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.txtPINCE_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPINCE_SUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPINCE_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPINCE_SUP.Location = New System.Drawing.Point(188, 37)
        Me.txtPINCE_SUP.MaxLength = 0
        Me.txtPINCE_SUP.Name = "txtPINCE_SUP"
        Me.txtPINCE_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPINCE_SUP.Size = New System.Drawing.Size(41, 20)
        Me.txtPINCE_SUP.TabIndex = 27
        Me.txtPINCE_SUP.Tag = "PINCE1"
        Me.txtPINCE_SUP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBOU_DY
        '
        Me.txtBOU_DY.AcceptsReturn = True
        Me.txtBOU_DY.BackColor = System.Drawing.SystemColors.Window
        Me.txtBOU_DY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBOU_DY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOU_DY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_DY.Location = New System.Drawing.Point(110, 13)
        Me.txtBOU_DY.MaxLength = 0
        Me.txtBOU_DY.Name = "txtBOU_DY"
        Me.txtBOU_DY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBOU_DY.Size = New System.Drawing.Size(49, 20)
        Me.txtBOU_DY.TabIndex = 26
        Me.txtBOU_DY.Tag = "ECART_Z"
        Me.txtBOU_DY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBOUCEN_DX
        '
        Me.lblBOUCEN_DX.AutoSize = True
        Me.lblBOUCEN_DX.BackColor = System.Drawing.Color.Transparent
        Me.lblBOUCEN_DX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOUCEN_DX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOUCEN_DX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOUCEN_DX.Location = New System.Drawing.Point(107, 148)
        Me.lblBOUCEN_DX.Name = "lblBOUCEN_DX"
        Me.lblBOUCEN_DX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOUCEN_DX.Size = New System.Drawing.Size(75, 14)
        Me.lblBOUCEN_DX.TabIndex = 40
        Me.lblBOUCEN_DX.Text = "Décalage/Axe"
        '
        'lblBOU_EXT
        '
        Me.lblBOU_EXT.AutoSize = True
        Me.lblBOU_EXT.BackColor = System.Drawing.Color.Transparent
        Me.lblBOU_EXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_EXT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_EXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_EXT.Location = New System.Drawing.Point(3, 40)
        Me.lblBOU_EXT.Name = "lblBOU_EXT"
        Me.lblBOU_EXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_EXT.Size = New System.Drawing.Size(98, 14)
        Me.lblBOU_EXT.TabIndex = 39
        Me.lblBOU_EXT.Text = "Boulons extérieurs"
        '
        'lblALIGNT_BOU_CEN
        '
        Me.lblALIGNT_BOU_CEN.AutoSize = True
        Me.lblALIGNT_BOU_CEN.BackColor = System.Drawing.Color.Transparent
        Me.lblALIGNT_BOU_CEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblALIGNT_BOU_CEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALIGNT_BOU_CEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblALIGNT_BOU_CEN.Location = New System.Drawing.Point(107, 120)
        Me.lblALIGNT_BOU_CEN.Name = "lblALIGNT_BOU_CEN"
        Me.lblALIGNT_BOU_CEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblALIGNT_BOU_CEN.Size = New System.Drawing.Size(84, 14)
        Me.lblALIGNT_BOU_CEN.TabIndex = 38
        Me.lblALIGNT_BOU_CEN.Text = "Position / Platine"
        '
        'lblNB_BOU_CEN
        '
        Me.lblNB_BOU_CEN.AutoSize = True
        Me.lblNB_BOU_CEN.BackColor = System.Drawing.Color.Transparent
        Me.lblNB_BOU_CEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNB_BOU_CEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNB_BOU_CEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNB_BOU_CEN.Location = New System.Drawing.Point(107, 66)
        Me.lblNB_BOU_CEN.Name = "lblNB_BOU_CEN"
        Me.lblNB_BOU_CEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNB_BOU_CEN.Size = New System.Drawing.Size(82, 14)
        Me.lblNB_BOU_CEN.TabIndex = 37
        Me.lblNB_BOU_CEN.Text = "Nombre de files"
        '
        'lblBOU_DIST
        '
        Me.lblBOU_DIST.AutoSize = True
        Me.lblBOU_DIST.BackColor = System.Drawing.Color.Transparent
        Me.lblBOU_DIST.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_DIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_DIST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_DIST.Location = New System.Drawing.Point(107, 94)
        Me.lblBOU_DIST.Name = "lblBOU_DIST"
        Me.lblBOU_DIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_DIST.Size = New System.Drawing.Size(80, 14)
        Me.lblBOU_DIST.TabIndex = 36
        Me.lblBOU_DIST.Text = "Liste distances"
        '
        'lblBOU_CENTRE
        '
        Me.lblBOU_CENTRE.AutoSize = True
        Me.lblBOU_CENTRE.BackColor = System.Drawing.Color.Transparent
        Me.lblBOU_CENTRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_CENTRE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_CENTRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_CENTRE.Location = New System.Drawing.Point(3, 66)
        Me.lblBOU_CENTRE.Name = "lblBOU_CENTRE"
        Me.lblBOU_CENTRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_CENTRE.Size = New System.Drawing.Size(92, 14)
        Me.lblBOU_CENTRE.TabIndex = 35
        Me.lblBOU_CENTRE.Text = "Boulons centraux"
        '
        'lblPINCE_INF
        '
        Me.lblPINCE_INF.AutoSize = True
        Me.lblPINCE_INF.BackColor = System.Drawing.Color.Transparent
        Me.lblPINCE_INF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPINCE_INF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPINCE_INF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPINCE_INF.Location = New System.Drawing.Point(247, 40)
        Me.lblPINCE_INF.Name = "lblPINCE_INF"
        Me.lblPINCE_INF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPINCE_INF.Size = New System.Drawing.Size(48, 14)
        Me.lblPINCE_INF.TabIndex = 34
        Me.lblPINCE_INF.Text = "pince inf"
        '
        'lblPINCE_SUP
        '
        Me.lblPINCE_SUP.AutoSize = True
        Me.lblPINCE_SUP.BackColor = System.Drawing.Color.Transparent
        Me.lblPINCE_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPINCE_SUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPINCE_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPINCE_SUP.Location = New System.Drawing.Point(107, 40)
        Me.lblPINCE_SUP.Name = "lblPINCE_SUP"
        Me.lblPINCE_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPINCE_SUP.Size = New System.Drawing.Size(54, 14)
        Me.lblPINCE_SUP.TabIndex = 33
        Me.lblPINCE_SUP.Text = "pince sup"
        '
        'lblEcart_z
        '
        Me.lblEcart_z.AutoSize = True
        Me.lblEcart_z.BackColor = System.Drawing.Color.Transparent
        Me.lblEcart_z.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEcart_z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcart_z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEcart_z.Location = New System.Drawing.Point(3, 16)
        Me.lblEcart_z.Name = "lblEcart_z"
        Me.lblEcart_z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEcart_z.Size = New System.Drawing.Size(44, 14)
        Me.lblEcart_z.TabIndex = 32
        Me.lblEcart_z.Text = "Entraxe"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRAID_E)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRAID_B)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRAID_H)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRAID_ASOUD)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRaidPot)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label11)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRaidPlaBouCentr)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblRaidPotBouCentr)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label12)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label13)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label14)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label15)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label16)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label17)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRAID_B)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRAID_H)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRAID_ASOUD)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRD_PL_INF_B)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRD_PL_INF_H)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRD_PL_SUP_B)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRD_PL_SUP_H)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRaidPlaBouCentr_B)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRaidPlaBouCentr_H)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRaidPotBouCentr_B)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRaidPotBouCentr_H)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRaidPotSup)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRaidPotInf)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRaidPlaSup)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRaidPlaInf)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRD_PL_SUP_Asoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRD_PL_INF_Asoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRaidPlaBouCentr_Asoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtRaidPotBouCentr_Asoud)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbNraidPot)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRD_PL_SUP_E)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRD_PL_INF_E)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRaidPlaBouCentr_E)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRAID_E)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbRaidPotBouCentr_E)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(365, 261)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "#-800#''raidisseurs"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'lblRAID_E
        '
        Me.lblRAID_E.AutoSize = True
        Me.lblRAID_E.BackColor = System.Drawing.Color.Transparent
        Me.lblRAID_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRAID_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAID_E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRAID_E.Location = New System.Drawing.Point(138, 10)
        Me.lblRAID_E.Name = "lblRAID_E"
        Me.lblRAID_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRAID_E.Size = New System.Drawing.Size(55, 14)
        Me.lblRAID_E.TabIndex = 8
        Me.lblRAID_E.Text = "Epaisseur"
        '
        'lblRAID_B
        '
        Me.lblRAID_B.AutoSize = True
        Me.lblRAID_B.BackColor = System.Drawing.Color.Transparent
        Me.lblRAID_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRAID_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAID_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRAID_B.Location = New System.Drawing.Point(202, 10)
        Me.lblRAID_B.Name = "lblRAID_B"
        Me.lblRAID_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRAID_B.Size = New System.Drawing.Size(45, 14)
        Me.lblRAID_B.TabIndex = 9
        Me.lblRAID_B.Text = "Largeur"
        '
        'lblRAID_H
        '
        Me.lblRAID_H.AutoSize = True
        Me.lblRAID_H.BackColor = System.Drawing.Color.Transparent
        Me.lblRAID_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRAID_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAID_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRAID_H.Location = New System.Drawing.Point(253, 10)
        Me.lblRAID_H.Name = "lblRAID_H"
        Me.lblRAID_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRAID_H.Size = New System.Drawing.Size(45, 14)
        Me.lblRAID_H.TabIndex = 11
        Me.lblRAID_H.Text = "Hauteur"
        '
        'lblRAID_ASOUD
        '
        Me.lblRAID_ASOUD.AutoSize = True
        Me.lblRAID_ASOUD.BackColor = System.Drawing.Color.Transparent
        Me.lblRAID_ASOUD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRAID_ASOUD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAID_ASOUD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRAID_ASOUD.Location = New System.Drawing.Point(297, 10)
        Me.lblRAID_ASOUD.Name = "lblRAID_ASOUD"
        Me.lblRAID_ASOUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRAID_ASOUD.Size = New System.Drawing.Size(65, 14)
        Me.lblRAID_ASOUD.TabIndex = 56
        Me.lblRAID_ASOUD.Text = "Soudure (a)"
        '
        'lblRaidPot
        '
        Me.lblRaidPot.AutoSize = True
        Me.lblRaidPot.BackColor = System.Drawing.Color.Transparent
        Me.lblRaidPot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRaidPot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaidPot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRaidPot.Location = New System.Drawing.Point(4, 98)
        Me.lblRaidPot.Name = "lblRaidPot"
        Me.lblRaidPot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRaidPot.Size = New System.Drawing.Size(85, 14)
        Me.lblRaidPot.TabIndex = 57
        Me.lblRaidPot.Text = "de poteau          "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(4, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(107, 14)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "horiz de platine         "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(78, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(60, 14)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Supérieurs"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(78, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(53, 14)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Inférieurs"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRaidPlaBouCentr
        '
        Me.lblRaidPlaBouCentr.AutoSize = True
        Me.lblRaidPlaBouCentr.BackColor = System.Drawing.Color.Transparent
        Me.lblRaidPlaBouCentr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRaidPlaBouCentr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaidPlaBouCentr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRaidPlaBouCentr.Location = New System.Drawing.Point(78, 84)
        Me.lblRaidPlaBouCentr.Name = "lblRaidPlaBouCentr"
        Me.lblRaidPlaBouCentr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRaidPlaBouCentr.Size = New System.Drawing.Size(51, 14)
        Me.lblRaidPlaBouCentr.TabIndex = 66
        Me.lblRaidPlaBouCentr.Text = "Centraux"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(78, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(51, 14)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Sup && inf"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRaidPotBouCentr
        '
        Me.lblRaidPotBouCentr.AutoSize = True
        Me.lblRaidPotBouCentr.BackColor = System.Drawing.Color.Transparent
        Me.lblRaidPotBouCentr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRaidPotBouCentr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaidPotBouCentr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRaidPotBouCentr.Location = New System.Drawing.Point(78, 141)
        Me.lblRaidPotBouCentr.Name = "lblRaidPotBouCentr"
        Me.lblRaidPotBouCentr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRaidPotBouCentr.Size = New System.Drawing.Size(51, 14)
        Me.lblRaidPotBouCentr.TabIndex = 70
        Me.lblRaidPotBouCentr.Text = "Centraux"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 173)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(122, 14)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Position des raidisseurs"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(161, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(51, 14)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "/Bou Sup"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(284, 172)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(41, 14)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "/BouInf"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(78, 195)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(55, 14)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "de poteau"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(78, 219)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(53, 14)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "de platine"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(4, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(20, 14)
        Me.Label17.TabIndex = 87
        Me.Label17.Text = "N="
        '
        'txtRAID_B
        '
        Me.txtRAID_B.AcceptsReturn = True
        Me.txtRAID_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtRAID_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRAID_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAID_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRAID_B.Location = New System.Drawing.Point(199, 115)
        Me.txtRAID_B.MaxLength = 0
        Me.txtRAID_B.Name = "txtRAID_B"
        Me.txtRAID_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRAID_B.Size = New System.Drawing.Size(49, 20)
        Me.txtRAID_B.TabIndex = 10
        Me.txtRAID_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRAID_H
        '
        Me.txtRAID_H.AcceptsReturn = True
        Me.txtRAID_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtRAID_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRAID_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAID_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRAID_H.Location = New System.Drawing.Point(257, 115)
        Me.txtRAID_H.MaxLength = 0
        Me.txtRAID_H.Name = "txtRAID_H"
        Me.txtRAID_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRAID_H.Size = New System.Drawing.Size(49, 20)
        Me.txtRAID_H.TabIndex = 12
        Me.txtRAID_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRAID_ASOUD
        '
        Me.txtRAID_ASOUD.AcceptsReturn = True
        Me.txtRAID_ASOUD.BackColor = System.Drawing.SystemColors.Window
        Me.txtRAID_ASOUD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRAID_ASOUD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAID_ASOUD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRAID_ASOUD.Location = New System.Drawing.Point(312, 115)
        Me.txtRAID_ASOUD.MaxLength = 0
        Me.txtRAID_ASOUD.Name = "txtRAID_ASOUD"
        Me.txtRAID_ASOUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRAID_ASOUD.Size = New System.Drawing.Size(41, 20)
        Me.txtRAID_ASOUD.TabIndex = 55
        Me.txtRAID_ASOUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRD_PL_INF_B
        '
        Me.txtRD_PL_INF_B.AcceptsReturn = True
        Me.txtRD_PL_INF_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtRD_PL_INF_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRD_PL_INF_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD_PL_INF_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRD_PL_INF_B.Location = New System.Drawing.Point(199, 58)
        Me.txtRD_PL_INF_B.MaxLength = 0
        Me.txtRD_PL_INF_B.Name = "txtRD_PL_INF_B"
        Me.txtRD_PL_INF_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRD_PL_INF_B.Size = New System.Drawing.Size(49, 20)
        Me.txtRD_PL_INF_B.TabIndex = 61
        Me.txtRD_PL_INF_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRD_PL_INF_H
        '
        Me.txtRD_PL_INF_H.AcceptsReturn = True
        Me.txtRD_PL_INF_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtRD_PL_INF_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRD_PL_INF_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD_PL_INF_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRD_PL_INF_H.Location = New System.Drawing.Point(256, 58)
        Me.txtRD_PL_INF_H.MaxLength = 0
        Me.txtRD_PL_INF_H.Name = "txtRD_PL_INF_H"
        Me.txtRD_PL_INF_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRD_PL_INF_H.Size = New System.Drawing.Size(49, 20)
        Me.txtRD_PL_INF_H.TabIndex = 62
        Me.txtRD_PL_INF_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRD_PL_SUP_B
        '
        Me.txtRD_PL_SUP_B.AcceptsReturn = True
        Me.txtRD_PL_SUP_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtRD_PL_SUP_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRD_PL_SUP_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD_PL_SUP_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRD_PL_SUP_B.Location = New System.Drawing.Point(199, 36)
        Me.txtRD_PL_SUP_B.MaxLength = 0
        Me.txtRD_PL_SUP_B.Name = "txtRD_PL_SUP_B"
        Me.txtRD_PL_SUP_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRD_PL_SUP_B.Size = New System.Drawing.Size(49, 20)
        Me.txtRD_PL_SUP_B.TabIndex = 63
        Me.txtRD_PL_SUP_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRD_PL_SUP_H
        '
        Me.txtRD_PL_SUP_H.AcceptsReturn = True
        Me.txtRD_PL_SUP_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtRD_PL_SUP_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRD_PL_SUP_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD_PL_SUP_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRD_PL_SUP_H.Location = New System.Drawing.Point(256, 36)
        Me.txtRD_PL_SUP_H.MaxLength = 0
        Me.txtRD_PL_SUP_H.Name = "txtRD_PL_SUP_H"
        Me.txtRD_PL_SUP_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRD_PL_SUP_H.Size = New System.Drawing.Size(49, 20)
        Me.txtRD_PL_SUP_H.TabIndex = 64
        Me.txtRD_PL_SUP_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaidPlaBouCentr_B
        '
        Me.txtRaidPlaBouCentr_B.AcceptsReturn = True
        Me.txtRaidPlaBouCentr_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtRaidPlaBouCentr_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRaidPlaBouCentr_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaidPlaBouCentr_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRaidPlaBouCentr_B.Location = New System.Drawing.Point(199, 81)
        Me.txtRaidPlaBouCentr_B.MaxLength = 0
        Me.txtRaidPlaBouCentr_B.Name = "txtRaidPlaBouCentr_B"
        Me.txtRaidPlaBouCentr_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRaidPlaBouCentr_B.Size = New System.Drawing.Size(49, 20)
        Me.txtRaidPlaBouCentr_B.TabIndex = 67
        Me.txtRaidPlaBouCentr_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaidPlaBouCentr_H
        '
        Me.txtRaidPlaBouCentr_H.AcceptsReturn = True
        Me.txtRaidPlaBouCentr_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtRaidPlaBouCentr_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRaidPlaBouCentr_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaidPlaBouCentr_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRaidPlaBouCentr_H.Location = New System.Drawing.Point(256, 81)
        Me.txtRaidPlaBouCentr_H.MaxLength = 0
        Me.txtRaidPlaBouCentr_H.Name = "txtRaidPlaBouCentr_H"
        Me.txtRaidPlaBouCentr_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRaidPlaBouCentr_H.Size = New System.Drawing.Size(49, 20)
        Me.txtRaidPlaBouCentr_H.TabIndex = 68
        Me.txtRaidPlaBouCentr_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaidPotBouCentr_B
        '
        Me.txtRaidPotBouCentr_B.AcceptsReturn = True
        Me.txtRaidPotBouCentr_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtRaidPotBouCentr_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRaidPotBouCentr_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaidPotBouCentr_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRaidPotBouCentr_B.Location = New System.Drawing.Point(199, 138)
        Me.txtRaidPotBouCentr_B.MaxLength = 0
        Me.txtRaidPotBouCentr_B.Name = "txtRaidPotBouCentr_B"
        Me.txtRaidPotBouCentr_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRaidPotBouCentr_B.Size = New System.Drawing.Size(49, 20)
        Me.txtRaidPotBouCentr_B.TabIndex = 71
        Me.txtRaidPotBouCentr_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaidPotBouCentr_H
        '
        Me.txtRaidPotBouCentr_H.AcceptsReturn = True
        Me.txtRaidPotBouCentr_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtRaidPotBouCentr_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRaidPotBouCentr_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaidPotBouCentr_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRaidPotBouCentr_H.Location = New System.Drawing.Point(257, 138)
        Me.txtRaidPotBouCentr_H.MaxLength = 0
        Me.txtRaidPotBouCentr_H.Name = "txtRaidPotBouCentr_H"
        Me.txtRaidPotBouCentr_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRaidPotBouCentr_H.Size = New System.Drawing.Size(49, 20)
        Me.txtRaidPotBouCentr_H.TabIndex = 72
        Me.txtRaidPotBouCentr_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbRaidPotSup
        '
        Me.cmbRaidPotSup.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaidPotSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRaidPotSup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaidPotSup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaidPotSup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRaidPotSup.Location = New System.Drawing.Point(144, 192)
        Me.cmbRaidPotSup.Name = "cmbRaidPotSup"
        Me.cmbRaidPotSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRaidPotSup.Size = New System.Drawing.Size(97, 22)
        Me.cmbRaidPotSup.TabIndex = 78
        '
        'cmbRaidPotInf
        '
        Me.cmbRaidPotInf.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaidPotInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRaidPotInf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaidPotInf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaidPotInf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRaidPotInf.Location = New System.Drawing.Point(256, 192)
        Me.cmbRaidPotInf.Name = "cmbRaidPotInf"
        Me.cmbRaidPotInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRaidPotInf.Size = New System.Drawing.Size(97, 22)
        Me.cmbRaidPotInf.TabIndex = 79
        '
        'cmbRaidPlaSup
        '
        Me.cmbRaidPlaSup.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaidPlaSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRaidPlaSup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaidPlaSup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaidPlaSup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRaidPlaSup.Location = New System.Drawing.Point(144, 216)
        Me.cmbRaidPlaSup.Name = "cmbRaidPlaSup"
        Me.cmbRaidPlaSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRaidPlaSup.Size = New System.Drawing.Size(97, 22)
        Me.cmbRaidPlaSup.TabIndex = 80
        '
        'cmbRaidPlaInf
        '
        Me.cmbRaidPlaInf.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaidPlaInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRaidPlaInf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaidPlaInf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaidPlaInf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRaidPlaInf.Location = New System.Drawing.Point(256, 216)
        Me.cmbRaidPlaInf.Name = "cmbRaidPlaInf"
        Me.cmbRaidPlaInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRaidPlaInf.Size = New System.Drawing.Size(97, 22)
        Me.cmbRaidPlaInf.TabIndex = 81
        '
        'txtRD_PL_SUP_Asoud
        '
        Me.txtRD_PL_SUP_Asoud.AcceptsReturn = True
        Me.txtRD_PL_SUP_Asoud.BackColor = System.Drawing.SystemColors.Window
        Me.txtRD_PL_SUP_Asoud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRD_PL_SUP_Asoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD_PL_SUP_Asoud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRD_PL_SUP_Asoud.Location = New System.Drawing.Point(312, 36)
        Me.txtRD_PL_SUP_Asoud.MaxLength = 0
        Me.txtRD_PL_SUP_Asoud.Name = "txtRD_PL_SUP_Asoud"
        Me.txtRD_PL_SUP_Asoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRD_PL_SUP_Asoud.Size = New System.Drawing.Size(41, 20)
        Me.txtRD_PL_SUP_Asoud.TabIndex = 82
        Me.txtRD_PL_SUP_Asoud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRD_PL_INF_Asoud
        '
        Me.txtRD_PL_INF_Asoud.AcceptsReturn = True
        Me.txtRD_PL_INF_Asoud.BackColor = System.Drawing.SystemColors.Window
        Me.txtRD_PL_INF_Asoud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRD_PL_INF_Asoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD_PL_INF_Asoud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRD_PL_INF_Asoud.Location = New System.Drawing.Point(312, 58)
        Me.txtRD_PL_INF_Asoud.MaxLength = 0
        Me.txtRD_PL_INF_Asoud.Name = "txtRD_PL_INF_Asoud"
        Me.txtRD_PL_INF_Asoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRD_PL_INF_Asoud.Size = New System.Drawing.Size(41, 20)
        Me.txtRD_PL_INF_Asoud.TabIndex = 83
        Me.txtRD_PL_INF_Asoud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaidPlaBouCentr_Asoud
        '
        Me.txtRaidPlaBouCentr_Asoud.AcceptsReturn = True
        Me.txtRaidPlaBouCentr_Asoud.BackColor = System.Drawing.SystemColors.Window
        Me.txtRaidPlaBouCentr_Asoud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRaidPlaBouCentr_Asoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaidPlaBouCentr_Asoud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRaidPlaBouCentr_Asoud.Location = New System.Drawing.Point(312, 81)
        Me.txtRaidPlaBouCentr_Asoud.MaxLength = 0
        Me.txtRaidPlaBouCentr_Asoud.Name = "txtRaidPlaBouCentr_Asoud"
        Me.txtRaidPlaBouCentr_Asoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRaidPlaBouCentr_Asoud.Size = New System.Drawing.Size(41, 20)
        Me.txtRaidPlaBouCentr_Asoud.TabIndex = 84
        Me.txtRaidPlaBouCentr_Asoud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRaidPotBouCentr_Asoud
        '
        Me.txtRaidPotBouCentr_Asoud.AcceptsReturn = True
        Me.txtRaidPotBouCentr_Asoud.BackColor = System.Drawing.SystemColors.Window
        Me.txtRaidPotBouCentr_Asoud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRaidPotBouCentr_Asoud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaidPotBouCentr_Asoud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRaidPotBouCentr_Asoud.Location = New System.Drawing.Point(312, 138)
        Me.txtRaidPotBouCentr_Asoud.MaxLength = 0
        Me.txtRaidPotBouCentr_Asoud.Name = "txtRaidPotBouCentr_Asoud"
        Me.txtRaidPotBouCentr_Asoud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRaidPotBouCentr_Asoud.Size = New System.Drawing.Size(41, 20)
        Me.txtRaidPotBouCentr_Asoud.TabIndex = 85
        Me.txtRaidPotBouCentr_Asoud.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbNraidPot
        '
        Me.cmbNraidPot.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNraidPot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNraidPot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNraidPot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNraidPot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNraidPot.Location = New System.Drawing.Point(30, 123)
        Me.cmbNraidPot.Name = "cmbNraidPot"
        Me.cmbNraidPot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNraidPot.Size = New System.Drawing.Size(41, 22)
        Me.cmbNraidPot.TabIndex = 86
        '
        'cmbRD_PL_SUP_E
        '
        Me.cmbRD_PL_SUP_E.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRD_PL_SUP_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRD_PL_SUP_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRD_PL_SUP_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRD_PL_SUP_E.Location = New System.Drawing.Point(144, 34)
        Me.cmbRD_PL_SUP_E.Name = "cmbRD_PL_SUP_E"
        Me.cmbRD_PL_SUP_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRD_PL_SUP_E.Size = New System.Drawing.Size(49, 22)
        Me.cmbRD_PL_SUP_E.TabIndex = 90
        Me.cmbRD_PL_SUP_E.Text = "Combo1"
        '
        'cmbRD_PL_INF_E
        '
        Me.cmbRD_PL_INF_E.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRD_PL_INF_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRD_PL_INF_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRD_PL_INF_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRD_PL_INF_E.Location = New System.Drawing.Point(144, 56)
        Me.cmbRD_PL_INF_E.Name = "cmbRD_PL_INF_E"
        Me.cmbRD_PL_INF_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRD_PL_INF_E.Size = New System.Drawing.Size(49, 22)
        Me.cmbRD_PL_INF_E.TabIndex = 91
        Me.cmbRD_PL_INF_E.Text = "Combo1"
        '
        'cmbRaidPlaBouCentr_E
        '
        Me.cmbRaidPlaBouCentr_E.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaidPlaBouCentr_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRaidPlaBouCentr_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaidPlaBouCentr_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRaidPlaBouCentr_E.Location = New System.Drawing.Point(144, 79)
        Me.cmbRaidPlaBouCentr_E.Name = "cmbRaidPlaBouCentr_E"
        Me.cmbRaidPlaBouCentr_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRaidPlaBouCentr_E.Size = New System.Drawing.Size(49, 22)
        Me.cmbRaidPlaBouCentr_E.TabIndex = 92
        Me.cmbRaidPlaBouCentr_E.Text = "Combo1"
        '
        'cmbRAID_E
        '
        Me.cmbRAID_E.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRAID_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRAID_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRAID_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRAID_E.Location = New System.Drawing.Point(144, 115)
        Me.cmbRAID_E.Name = "cmbRAID_E"
        Me.cmbRAID_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRAID_E.Size = New System.Drawing.Size(49, 22)
        Me.cmbRAID_E.TabIndex = 93
        Me.cmbRAID_E.Text = "Combo1"
        '
        'cmbRaidPotBouCentr_E
        '
        Me.cmbRaidPotBouCentr_E.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaidPotBouCentr_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRaidPotBouCentr_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaidPotBouCentr_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRaidPotBouCentr_E.Location = New System.Drawing.Point(144, 138)
        Me.cmbRaidPotBouCentr_E.Name = "cmbRaidPotBouCentr_E"
        Me.cmbRaidPotBouCentr_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRaidPotBouCentr_E.Size = New System.Drawing.Size(49, 22)
        Me.cmbRaidPotBouCentr_E.TabIndex = 94
        Me.cmbRaidPotBouCentr_E.Text = "Combo1"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me.lblGOUS_E)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblGOUS_B)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblGOUS_ASOUD)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtGOUS_B)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtGOUS_ASOUD)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtG_COIN_SUP_X)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtG_COIN_SUP_Y)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtG_COIN_INF_X)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtG_COIN_INF_Y)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbEG)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(365, 261)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-762#''gousset"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'lblGOUS_E
        '
        Me.lblGOUS_E.AutoSize = True
        Me.lblGOUS_E.BackColor = System.Drawing.Color.Transparent
        Me.lblGOUS_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGOUS_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGOUS_E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGOUS_E.Location = New System.Drawing.Point(7, 11)
        Me.lblGOUS_E.Name = "lblGOUS_E"
        Me.lblGOUS_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGOUS_E.Size = New System.Drawing.Size(55, 14)
        Me.lblGOUS_E.TabIndex = 41
        Me.lblGOUS_E.Text = "Epaisseur"
        '
        'lblGOUS_B
        '
        Me.lblGOUS_B.AutoSize = True
        Me.lblGOUS_B.BackColor = System.Drawing.Color.Transparent
        Me.lblGOUS_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGOUS_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGOUS_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGOUS_B.Location = New System.Drawing.Point(7, 37)
        Me.lblGOUS_B.Name = "lblGOUS_B"
        Me.lblGOUS_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGOUS_B.Size = New System.Drawing.Size(45, 14)
        Me.lblGOUS_B.TabIndex = 42
        Me.lblGOUS_B.Text = "Largeur"
        '
        'lblGOUS_ASOUD
        '
        Me.lblGOUS_ASOUD.AutoSize = True
        Me.lblGOUS_ASOUD.BackColor = System.Drawing.Color.Transparent
        Me.lblGOUS_ASOUD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGOUS_ASOUD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGOUS_ASOUD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGOUS_ASOUD.Location = New System.Drawing.Point(7, 63)
        Me.lblGOUS_ASOUD.Name = "lblGOUS_ASOUD"
        Me.lblGOUS_ASOUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGOUS_ASOUD.Size = New System.Drawing.Size(99, 14)
        Me.lblGOUS_ASOUD.TabIndex = 44
        Me.lblGOUS_ASOUD.Text = "Epaisseur Soudure"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(98, 14)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "#-684#''Chanfreins"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(54, 14)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Supérieur"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(47, 14)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Inférieur"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(110, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(45, 14)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Largeur"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(175, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(45, 14)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Hauteur"
        '
        'txtGOUS_B
        '
        Me.txtGOUS_B.AcceptsReturn = True
        Me.txtGOUS_B.BackColor = System.Drawing.SystemColors.Window
        Me.txtGOUS_B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGOUS_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGOUS_B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGOUS_B.Location = New System.Drawing.Point(106, 37)
        Me.txtGOUS_B.MaxLength = 0
        Me.txtGOUS_B.Name = "txtGOUS_B"
        Me.txtGOUS_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGOUS_B.Size = New System.Drawing.Size(57, 20)
        Me.txtGOUS_B.TabIndex = 43
        Me.txtGOUS_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGOUS_ASOUD
        '
        Me.txtGOUS_ASOUD.AcceptsReturn = True
        Me.txtGOUS_ASOUD.BackColor = System.Drawing.SystemColors.Window
        Me.txtGOUS_ASOUD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGOUS_ASOUD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGOUS_ASOUD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGOUS_ASOUD.Location = New System.Drawing.Point(106, 60)
        Me.txtGOUS_ASOUD.MaxLength = 0
        Me.txtGOUS_ASOUD.Name = "txtGOUS_ASOUD"
        Me.txtGOUS_ASOUD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGOUS_ASOUD.Size = New System.Drawing.Size(57, 20)
        Me.txtGOUS_ASOUD.TabIndex = 45
        Me.txtGOUS_ASOUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG_COIN_SUP_X
        '
        Me.txtG_COIN_SUP_X.AcceptsReturn = True
        Me.txtG_COIN_SUP_X.BackColor = System.Drawing.SystemColors.Window
        Me.txtG_COIN_SUP_X.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtG_COIN_SUP_X.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG_COIN_SUP_X.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtG_COIN_SUP_X.Location = New System.Drawing.Point(106, 112)
        Me.txtG_COIN_SUP_X.MaxLength = 0
        Me.txtG_COIN_SUP_X.Name = "txtG_COIN_SUP_X"
        Me.txtG_COIN_SUP_X.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtG_COIN_SUP_X.Size = New System.Drawing.Size(49, 20)
        Me.txtG_COIN_SUP_X.TabIndex = 51
        Me.txtG_COIN_SUP_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG_COIN_SUP_Y
        '
        Me.txtG_COIN_SUP_Y.AcceptsReturn = True
        Me.txtG_COIN_SUP_Y.BackColor = System.Drawing.SystemColors.Window
        Me.txtG_COIN_SUP_Y.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtG_COIN_SUP_Y.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG_COIN_SUP_Y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtG_COIN_SUP_Y.Location = New System.Drawing.Point(171, 113)
        Me.txtG_COIN_SUP_Y.MaxLength = 0
        Me.txtG_COIN_SUP_Y.Name = "txtG_COIN_SUP_Y"
        Me.txtG_COIN_SUP_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtG_COIN_SUP_Y.Size = New System.Drawing.Size(49, 20)
        Me.txtG_COIN_SUP_Y.TabIndex = 52
        Me.txtG_COIN_SUP_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG_COIN_INF_X
        '
        Me.txtG_COIN_INF_X.AcceptsReturn = True
        Me.txtG_COIN_INF_X.BackColor = System.Drawing.SystemColors.Window
        Me.txtG_COIN_INF_X.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtG_COIN_INF_X.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG_COIN_INF_X.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtG_COIN_INF_X.Location = New System.Drawing.Point(106, 135)
        Me.txtG_COIN_INF_X.MaxLength = 0
        Me.txtG_COIN_INF_X.Name = "txtG_COIN_INF_X"
        Me.txtG_COIN_INF_X.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtG_COIN_INF_X.Size = New System.Drawing.Size(49, 20)
        Me.txtG_COIN_INF_X.TabIndex = 53
        Me.txtG_COIN_INF_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG_COIN_INF_Y
        '
        Me.txtG_COIN_INF_Y.AcceptsReturn = True
        Me.txtG_COIN_INF_Y.BackColor = System.Drawing.SystemColors.Window
        Me.txtG_COIN_INF_Y.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtG_COIN_INF_Y.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG_COIN_INF_Y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtG_COIN_INF_Y.Location = New System.Drawing.Point(171, 136)
        Me.txtG_COIN_INF_Y.MaxLength = 0
        Me.txtG_COIN_INF_Y.Name = "txtG_COIN_INF_Y"
        Me.txtG_COIN_INF_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtG_COIN_INF_Y.Size = New System.Drawing.Size(49, 20)
        Me.txtG_COIN_INF_Y.TabIndex = 54
        Me.txtG_COIN_INF_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbEG
        '
        Me.cmbEG.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEG.Location = New System.Drawing.Point(106, 11)
        Me.cmbEG.Name = "cmbEG"
        Me.cmbEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEG.Size = New System.Drawing.Size(57, 22)
        Me.cmbEG.TabIndex = 89
        Me.cmbEG.Text = "Combo1"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(-4984, 32)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(105, 17)
        Me._Label1_0.TabIndex = 1
        Me._Label1_0.Text = "Pièce de liaison:"
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(0, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 1
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(24, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 2
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgUTI
        '
        Me.imgUTI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUTI.Location = New System.Drawing.Point(280, 16)
        Me.imgUTI.Name = "imgUTI"
        Me.imgUTI.Size = New System.Drawing.Size(25, 17)
        Me.imgUTI.TabIndex = 3
        Me.imgUTI.TabStop = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(248, 0)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
        Me.imgTRACER.TabIndex = 4
        Me.imgTRACER.TabStop = False
        '
        'imgoption_aff
        '
        Me.imgoption_aff.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgoption_aff.Location = New System.Drawing.Point(240, 0)
        Me.imgoption_aff.Name = "imgoption_aff"
        Me.imgoption_aff.Size = New System.Drawing.Size(17, 25)
        Me.imgoption_aff.TabIndex = 5
        Me.imgoption_aff.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(288, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(52, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "unité: mm"
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(88, 0)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 8
        Me.imgNOTE.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(168, 0)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 17)
        Me.imgAPPLIQUER.TabIndex = 9
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(127, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 10
        Me.imgAIDE.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 11
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(216, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 12
        Me.imgQUITTER.TabStop = False
        '
        'BL5_att
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(374, 323)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgUTI)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgoption_aff)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL5_att"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "BL5_ATT"
        Me.Text = "Attache de tubes par platine"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me.frmBou_PlatRect.ResumeLayout(False)
        Me.frmBou_PlatRect.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgoption_aff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region
End Class
