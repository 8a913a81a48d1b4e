Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL16
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdVERIF_TIG = New System.Windows.Forms.Button
		Me.cmdVERIF_BOU = New System.Windows.Forms.Button
		Me._txt_Z_2 = New System.Windows.Forms.TextBox
		Me._txt_Z_3 = New System.Windows.Forms.TextBox
		Me._txt_Z_1 = New System.Windows.Forms.TextBox
		Me._txt_X_2 = New System.Windows.Forms.TextBox
		Me._txt_X_3 = New System.Windows.Forms.TextBox
		Me._txt_X_1 = New System.Windows.Forms.TextBox
		Me.cmbFicBLS = New System.Windows.Forms.ComboBox
		Me.chk_symZ = New System.Windows.Forms.CheckBox
		Me.chk_SymX = New System.Windows.Forms.CheckBox
		Me._txtEZ_2 = New System.Windows.Forms.TextBox
		Me._txtDZ_2 = New System.Windows.Forms.TextBox
		Me._txtEX_2 = New System.Windows.Forms.TextBox
		Me._txtNX_2 = New System.Windows.Forms.TextBox
		Me._txtDX_2 = New System.Windows.Forms.TextBox
		Me._cmbAlignZ_2 = New System.Windows.Forms.ComboBox
		Me._cmbAlignX_2 = New System.Windows.Forms.ComboBox
		Me._txtNZ_2 = New System.Windows.Forms.TextBox
		Me._txtEZ_3 = New System.Windows.Forms.TextBox
		Me._txtNZ_1 = New System.Windows.Forms.TextBox
		Me._txtDZ_3 = New System.Windows.Forms.TextBox
		Me._txtEX_3 = New System.Windows.Forms.TextBox
		Me._txtNX_3 = New System.Windows.Forms.TextBox
		Me._txtDX_3 = New System.Windows.Forms.TextBox
		Me._cmbAlignZ_3 = New System.Windows.Forms.ComboBox
		Me._cmbAlignX_3 = New System.Windows.Forms.ComboBox
		Me._txtEZ_1 = New System.Windows.Forms.TextBox
		Me._txtNZ_3 = New System.Windows.Forms.TextBox
		Me._txtDZ_1 = New System.Windows.Forms.TextBox
		Me._txtEX_1 = New System.Windows.Forms.TextBox
		Me._txtNX_1 = New System.Windows.Forms.TextBox
		Me._txtDX_1 = New System.Windows.Forms.TextBox
		Me._cmbAlignZ_1 = New System.Windows.Forms.ComboBox
		Me._cmbAlignX_1 = New System.Windows.Forms.ComboBox
		Me.cmbBOU_nbgrp = New System.Windows.Forms.ComboBox
		Me.txtEFF_My = New System.Windows.Forms.TextBox
		Me.txtEFF_Tz = New System.Windows.Forms.TextBox
		Me.txtEff_Tx = New System.Windows.Forms.TextBox
		Me.txtBOU_DIA = New System.Windows.Forms.TextBox
		Me._URTF_EFP_1 = New System.Windows.Forms.Label
		Me.imgLOAD = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
		Me.imgSAVE = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.imgVISION = New System.Windows.Forms.PictureBox
		Me.imgTRACER = New System.Windows.Forms.PictureBox
		Me.imgDISP = New System.Windows.Forms.PictureBox
		Me.imgNOTE = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgEFFORTS = New System.Windows.Forms.PictureBox
		Me._lblGrp_2 = New System.Windows.Forms.Label
		Me.lblGROUPES = New System.Windows.Forms.Label
		Me._lblGrp_3 = New System.Windows.Forms.Label
		Me.lblEZ = New System.Windows.Forms.Label
		Me.lblNZ = New System.Windows.Forms.Label
		Me.lblDZ = New System.Windows.Forms.Label
		Me.lblEX = New System.Windows.Forms.Label
		Me.lblNx = New System.Windows.Forms.Label
		Me.lblDX = New System.Windows.Forms.Label
		Me.lblAlignZ = New System.Windows.Forms.Label
		Me.lblAlignX = New System.Windows.Forms.Label
		Me.lbl_Z = New System.Windows.Forms.Label
		Me._lblGrp_1 = New System.Windows.Forms.Label
		Me.lbl_X = New System.Windows.Forms.Label
		Me._URTF_MOM_2 = New System.Windows.Forms.Label
		Me.lblEFF_My = New System.Windows.Forms.Label
		Me.lblEFF_Tz = New System.Windows.Forms.Label
		Me._URTF_EFP_0 = New System.Windows.Forms.Label
		Me.lblEff_Tx = New System.Windows.Forms.Label
		Me.lblEfforts = New System.Windows.Forms.Label
		Me.lblBOU_nbgrp = New System.Windows.Forms.Label
		Me._URTF_DIM_2 = New System.Windows.Forms.Label
		Me.lblBOU_Dia = New System.Windows.Forms.Label
		Me.lblBOU = New System.Windows.Forms.Label
		Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.URTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.URTF_MOM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.cmbAlignX = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmbAlignZ = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.lblGrp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.txtDX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtDZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtEX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtEZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtNX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtNZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txt_X = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txt_Z = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._upd_txtNZ_3 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNX_3 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNZ_2 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNX_2 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNZ_1 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNX_1 = New System.Windows.Forms.NumericUpDown
		CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.URTF_EFP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.URTF_MOM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbAlignX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbAlignZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGrp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_X, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_Z, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNZ_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNX_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNZ_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNX_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNZ_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNX_1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdVERIF_TIG
		'
		Me.cmdVERIF_TIG.BackColor = System.Drawing.Color.Transparent
		Me.cmdVERIF_TIG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVERIF_TIG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdVERIF_TIG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVERIF_TIG.Location = New System.Drawing.Point(283, 358)
		Me.cmdVERIF_TIG.Name = "cmdVERIF_TIG"
		Me.cmdVERIF_TIG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVERIF_TIG.Size = New System.Drawing.Size(169, 21)
		Me.cmdVERIF_TIG.TabIndex = 70
		Me.cmdVERIF_TIG.Text = "#-449# 1 #56#''vérifier 1 tige"
		Me.cmdVERIF_TIG.UseVisualStyleBackColor = False
		'
		'cmdVERIF_BOU
		'
		Me.cmdVERIF_BOU.BackColor = System.Drawing.Color.Transparent
		Me.cmdVERIF_BOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVERIF_BOU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdVERIF_BOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVERIF_BOU.Location = New System.Drawing.Point(263, 329)
		Me.cmdVERIF_BOU.Name = "cmdVERIF_BOU"
		Me.cmdVERIF_BOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVERIF_BOU.Size = New System.Drawing.Size(202, 23)
		Me.cmdVERIF_BOU.TabIndex = 69
		Me.cmdVERIF_BOU.Text = "#-449# 1 #-612#''vérifier 1 boulon"
		Me.cmdVERIF_BOU.UseVisualStyleBackColor = False
		'
		'_txt_Z_2
		'
		Me._txt_Z_2.AcceptsReturn = True
		Me._txt_Z_2.BackColor = System.Drawing.SystemColors.Window
		Me._txt_Z_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txt_Z_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txt_Z_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Z.SetIndex(Me._txt_Z_2, CType(2, Short))
		Me._txt_Z_2.Location = New System.Drawing.Point(128, 208)
		Me._txt_Z_2.MaxLength = 0
		Me._txt_Z_2.Name = "_txt_Z_2"
		Me._txt_Z_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txt_Z_2.Size = New System.Drawing.Size(49, 20)
		Me._txt_Z_2.TabIndex = 68
		'
		'_txt_Z_3
		'
		Me._txt_Z_3.AcceptsReturn = True
		Me._txt_Z_3.BackColor = System.Drawing.SystemColors.Window
		Me._txt_Z_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txt_Z_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txt_Z_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Z.SetIndex(Me._txt_Z_3, CType(3, Short))
		Me._txt_Z_3.Location = New System.Drawing.Point(184, 208)
		Me._txt_Z_3.MaxLength = 0
		Me._txt_Z_3.Name = "_txt_Z_3"
		Me._txt_Z_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txt_Z_3.Size = New System.Drawing.Size(49, 20)
		Me._txt_Z_3.TabIndex = 67
		'
		'_txt_Z_1
		'
		Me._txt_Z_1.AcceptsReturn = True
		Me._txt_Z_1.BackColor = System.Drawing.SystemColors.Window
		Me._txt_Z_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txt_Z_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txt_Z_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Z.SetIndex(Me._txt_Z_1, CType(1, Short))
		Me._txt_Z_1.Location = New System.Drawing.Point(72, 208)
		Me._txt_Z_1.MaxLength = 0
		Me._txt_Z_1.Name = "_txt_Z_1"
		Me._txt_Z_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txt_Z_1.Size = New System.Drawing.Size(49, 20)
		Me._txt_Z_1.TabIndex = 66
		'
		'_txt_X_2
		'
		Me._txt_X_2.AcceptsReturn = True
		Me._txt_X_2.BackColor = System.Drawing.SystemColors.Window
		Me._txt_X_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txt_X_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txt_X_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_X.SetIndex(Me._txt_X_2, CType(2, Short))
		Me._txt_X_2.Location = New System.Drawing.Point(128, 192)
		Me._txt_X_2.MaxLength = 0
		Me._txt_X_2.Name = "_txt_X_2"
		Me._txt_X_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txt_X_2.Size = New System.Drawing.Size(49, 20)
		Me._txt_X_2.TabIndex = 65
		'
		'_txt_X_3
		'
		Me._txt_X_3.AcceptsReturn = True
		Me._txt_X_3.BackColor = System.Drawing.SystemColors.Window
		Me._txt_X_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txt_X_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txt_X_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_X.SetIndex(Me._txt_X_3, CType(3, Short))
		Me._txt_X_3.Location = New System.Drawing.Point(184, 192)
		Me._txt_X_3.MaxLength = 0
		Me._txt_X_3.Name = "_txt_X_3"
		Me._txt_X_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txt_X_3.Size = New System.Drawing.Size(49, 20)
		Me._txt_X_3.TabIndex = 64
		'
		'_txt_X_1
		'
		Me._txt_X_1.AcceptsReturn = True
		Me._txt_X_1.BackColor = System.Drawing.SystemColors.Window
		Me._txt_X_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txt_X_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txt_X_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_X.SetIndex(Me._txt_X_1, CType(1, Short))
		Me._txt_X_1.Location = New System.Drawing.Point(72, 192)
		Me._txt_X_1.MaxLength = 0
		Me._txt_X_1.Name = "_txt_X_1"
		Me._txt_X_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txt_X_1.Size = New System.Drawing.Size(49, 20)
		Me._txt_X_1.TabIndex = 63
		'
		'cmbFicBLS
		'
		Me.cmbFicBLS.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFicBLS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFicBLS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFicBLS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFicBLS.Location = New System.Drawing.Point(320, 0)
		Me.cmbFicBLS.Name = "cmbFicBLS"
		Me.cmbFicBLS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFicBLS.Size = New System.Drawing.Size(145, 22)
		Me.cmbFicBLS.TabIndex = 61
		'
		'chk_symZ
		'
		Me.chk_symZ.BackColor = System.Drawing.Color.Transparent
		Me.chk_symZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_symZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_symZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_symZ.Location = New System.Drawing.Point(259, 141)
		Me.chk_symZ.Name = "chk_symZ"
		Me.chk_symZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_symZ.Size = New System.Drawing.Size(97, 16)
		Me.chk_symZ.TabIndex = 54
		Me.chk_symZ.Text = "symétrie Z"
		Me.chk_symZ.UseVisualStyleBackColor = False
		'
		'chk_SymX
		'
		Me.chk_SymX.BackColor = System.Drawing.Color.Transparent
		Me.chk_SymX.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_SymX.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_SymX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_SymX.Location = New System.Drawing.Point(259, 120)
		Me.chk_SymX.Name = "chk_SymX"
		Me.chk_SymX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_SymX.Size = New System.Drawing.Size(89, 24)
		Me.chk_SymX.TabIndex = 53
		Me.chk_SymX.Text = "symétrie X"
		Me.chk_SymX.UseVisualStyleBackColor = False
		'
		'_txtEZ_2
		'
		Me._txtEZ_2.AcceptsReturn = True
		Me._txtEZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtEZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEZ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEZ.SetIndex(Me._txtEZ_2, CType(2, Short))
		Me._txtEZ_2.Location = New System.Drawing.Point(128, 376)
		Me._txtEZ_2.MaxLength = 0
		Me._txtEZ_2.Name = "_txtEZ_2"
		Me._txtEZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEZ_2.Size = New System.Drawing.Size(49, 20)
		Me._txtEZ_2.TabIndex = 52
		'
		'_txtDZ_2
		'
		Me._txtDZ_2.AcceptsReturn = True
		Me._txtDZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDZ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.SetIndex(Me._txtDZ_2, CType(2, Short))
		Me._txtDZ_2.Location = New System.Drawing.Point(128, 338)
		Me._txtDZ_2.MaxLength = 0
		Me._txtDZ_2.Name = "_txtDZ_2"
		Me._txtDZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDZ_2.Size = New System.Drawing.Size(49, 20)
		Me._txtDZ_2.TabIndex = 51
		'
		'_txtEX_2
		'
		Me._txtEX_2.AcceptsReturn = True
		Me._txtEX_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtEX_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEX.SetIndex(Me._txtEX_2, CType(2, Short))
		Me._txtEX_2.Location = New System.Drawing.Point(128, 314)
		Me._txtEX_2.MaxLength = 0
		Me._txtEX_2.Name = "_txtEX_2"
		Me._txtEX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEX_2.Size = New System.Drawing.Size(49, 20)
		Me._txtEX_2.TabIndex = 50
		'
		'_txtNX_2
		'
		Me._txtNX_2.AcceptsReturn = True
		Me._txtNX_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtNX_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNX.SetIndex(Me._txtNX_2, CType(2, Short))
		Me._txtNX_2.Location = New System.Drawing.Point(128, 295)
		Me._txtNX_2.MaxLength = 0
		Me._txtNX_2.Name = "_txtNX_2"
		Me._txtNX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNX_2.Size = New System.Drawing.Size(32, 20)
		Me._txtNX_2.TabIndex = 49
		'
		'_txtDX_2
		'
		Me._txtDX_2.AcceptsReturn = True
		Me._txtDX_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDX_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.SetIndex(Me._txtDX_2, CType(2, Short))
		Me._txtDX_2.Location = New System.Drawing.Point(128, 276)
		Me._txtDX_2.MaxLength = 0
		Me._txtDX_2.Name = "_txtDX_2"
		Me._txtDX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDX_2.Size = New System.Drawing.Size(49, 20)
		Me._txtDX_2.TabIndex = 48
		'
		'_cmbAlignZ_2
		'
		Me._cmbAlignZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignZ_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignZ_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignZ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignZ.SetIndex(Me._cmbAlignZ_2, CType(2, Short))
		Me._cmbAlignZ_2.Location = New System.Drawing.Point(128, 252)
		Me._cmbAlignZ_2.Name = "_cmbAlignZ_2"
		Me._cmbAlignZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignZ_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignZ_2.TabIndex = 47
		'
		'_cmbAlignX_2
		'
		Me._cmbAlignX_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignX_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignX_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignX.SetIndex(Me._cmbAlignX_2, CType(2, Short))
		Me._cmbAlignX_2.Location = New System.Drawing.Point(128, 232)
		Me._cmbAlignX_2.Name = "_cmbAlignX_2"
		Me._cmbAlignX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignX_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignX_2.TabIndex = 46
		'
		'_txtNZ_2
		'
		Me._txtNZ_2.AcceptsReturn = True
		Me._txtNZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtNZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNZ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNZ.SetIndex(Me._txtNZ_2, CType(2, Short))
		Me._txtNZ_2.Location = New System.Drawing.Point(128, 357)
		Me._txtNZ_2.MaxLength = 0
		Me._txtNZ_2.Name = "_txtNZ_2"
		Me._txtNZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNZ_2.Size = New System.Drawing.Size(32, 20)
		Me._txtNZ_2.TabIndex = 44
		'
		'_txtEZ_3
		'
		Me._txtEZ_3.AcceptsReturn = True
		Me._txtEZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtEZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEZ_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEZ.SetIndex(Me._txtEZ_3, CType(3, Short))
		Me._txtEZ_3.Location = New System.Drawing.Point(184, 376)
		Me._txtEZ_3.MaxLength = 0
		Me._txtEZ_3.Name = "_txtEZ_3"
		Me._txtEZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEZ_3.Size = New System.Drawing.Size(49, 20)
		Me._txtEZ_3.TabIndex = 42
		'
		'_txtNZ_1
		'
		Me._txtNZ_1.AcceptsReturn = True
		Me._txtNZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtNZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNZ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNZ.SetIndex(Me._txtNZ_1, CType(1, Short))
		Me._txtNZ_1.Location = New System.Drawing.Point(72, 357)
		Me._txtNZ_1.MaxLength = 0
		Me._txtNZ_1.Name = "_txtNZ_1"
		Me._txtNZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNZ_1.Size = New System.Drawing.Size(32, 20)
		Me._txtNZ_1.TabIndex = 41
		'
		'_txtDZ_3
		'
		Me._txtDZ_3.AcceptsReturn = True
		Me._txtDZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtDZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDZ_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.SetIndex(Me._txtDZ_3, CType(3, Short))
		Me._txtDZ_3.Location = New System.Drawing.Point(184, 338)
		Me._txtDZ_3.MaxLength = 0
		Me._txtDZ_3.Name = "_txtDZ_3"
		Me._txtDZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDZ_3.Size = New System.Drawing.Size(49, 20)
		Me._txtDZ_3.TabIndex = 40
		'
		'_txtEX_3
		'
		Me._txtEX_3.AcceptsReturn = True
		Me._txtEX_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtEX_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEX_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEX.SetIndex(Me._txtEX_3, CType(3, Short))
		Me._txtEX_3.Location = New System.Drawing.Point(184, 314)
		Me._txtEX_3.MaxLength = 0
		Me._txtEX_3.Name = "_txtEX_3"
		Me._txtEX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEX_3.Size = New System.Drawing.Size(49, 20)
		Me._txtEX_3.TabIndex = 39
		'
		'_txtNX_3
		'
		Me._txtNX_3.AcceptsReturn = True
		Me._txtNX_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtNX_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNX_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNX.SetIndex(Me._txtNX_3, CType(3, Short))
		Me._txtNX_3.Location = New System.Drawing.Point(184, 295)
		Me._txtNX_3.MaxLength = 0
		Me._txtNX_3.Name = "_txtNX_3"
		Me._txtNX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNX_3.Size = New System.Drawing.Size(32, 20)
		Me._txtNX_3.TabIndex = 38
		'
		'_txtDX_3
		'
		Me._txtDX_3.AcceptsReturn = True
		Me._txtDX_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtDX_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDX_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.SetIndex(Me._txtDX_3, CType(3, Short))
		Me._txtDX_3.Location = New System.Drawing.Point(184, 276)
		Me._txtDX_3.MaxLength = 0
		Me._txtDX_3.Name = "_txtDX_3"
		Me._txtDX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDX_3.Size = New System.Drawing.Size(49, 20)
		Me._txtDX_3.TabIndex = 37
		'
		'_cmbAlignZ_3
		'
		Me._cmbAlignZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignZ_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignZ_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignZ_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignZ.SetIndex(Me._cmbAlignZ_3, CType(3, Short))
		Me._cmbAlignZ_3.Location = New System.Drawing.Point(184, 252)
		Me._cmbAlignZ_3.Name = "_cmbAlignZ_3"
		Me._cmbAlignZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignZ_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignZ_3.TabIndex = 36
		'
		'_cmbAlignX_3
		'
		Me._cmbAlignX_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignX_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignX_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignX_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignX.SetIndex(Me._cmbAlignX_3, CType(3, Short))
		Me._cmbAlignX_3.Location = New System.Drawing.Point(184, 232)
		Me._cmbAlignX_3.Name = "_cmbAlignX_3"
		Me._cmbAlignX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignX_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignX_3.TabIndex = 35
		'
		'_txtEZ_1
		'
		Me._txtEZ_1.AcceptsReturn = True
		Me._txtEZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtEZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEZ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEZ.SetIndex(Me._txtEZ_1, CType(1, Short))
		Me._txtEZ_1.Location = New System.Drawing.Point(72, 376)
		Me._txtEZ_1.MaxLength = 0
		Me._txtEZ_1.Name = "_txtEZ_1"
		Me._txtEZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEZ_1.Size = New System.Drawing.Size(49, 20)
		Me._txtEZ_1.TabIndex = 32
		'
		'_txtNZ_3
		'
		Me._txtNZ_3.AcceptsReturn = True
		Me._txtNZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtNZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNZ_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNZ.SetIndex(Me._txtNZ_3, CType(3, Short))
		Me._txtNZ_3.Location = New System.Drawing.Point(184, 357)
		Me._txtNZ_3.MaxLength = 0
		Me._txtNZ_3.Name = "_txtNZ_3"
		Me._txtNZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNZ_3.Size = New System.Drawing.Size(32, 20)
		Me._txtNZ_3.TabIndex = 30
		'
		'_txtDZ_1
		'
		Me._txtDZ_1.AcceptsReturn = True
		Me._txtDZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtDZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDZ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.SetIndex(Me._txtDZ_1, CType(1, Short))
		Me._txtDZ_1.Location = New System.Drawing.Point(72, 338)
		Me._txtDZ_1.MaxLength = 0
		Me._txtDZ_1.Name = "_txtDZ_1"
		Me._txtDZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDZ_1.Size = New System.Drawing.Size(49, 20)
		Me._txtDZ_1.TabIndex = 29
		'
		'_txtEX_1
		'
		Me._txtEX_1.AcceptsReturn = True
		Me._txtEX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtEX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEX.SetIndex(Me._txtEX_1, CType(1, Short))
		Me._txtEX_1.Location = New System.Drawing.Point(72, 314)
		Me._txtEX_1.MaxLength = 0
		Me._txtEX_1.Name = "_txtEX_1"
		Me._txtEX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEX_1.Size = New System.Drawing.Size(49, 20)
		Me._txtEX_1.TabIndex = 27
		'
		'_txtNX_1
		'
		Me._txtNX_1.AcceptsReturn = True
		Me._txtNX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtNX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNX.SetIndex(Me._txtNX_1, CType(1, Short))
		Me._txtNX_1.Location = New System.Drawing.Point(72, 295)
		Me._txtNX_1.MaxLength = 0
		Me._txtNX_1.Name = "_txtNX_1"
		Me._txtNX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNX_1.Size = New System.Drawing.Size(32, 20)
		Me._txtNX_1.TabIndex = 25
		'
		'_txtDX_1
		'
		Me._txtDX_1.AcceptsReturn = True
		Me._txtDX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtDX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.SetIndex(Me._txtDX_1, CType(1, Short))
		Me._txtDX_1.Location = New System.Drawing.Point(72, 276)
		Me._txtDX_1.MaxLength = 0
		Me._txtDX_1.Name = "_txtDX_1"
		Me._txtDX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDX_1.Size = New System.Drawing.Size(49, 20)
		Me._txtDX_1.TabIndex = 23
		'
		'_cmbAlignZ_1
		'
		Me._cmbAlignZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignZ_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignZ_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignZ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignZ.SetIndex(Me._cmbAlignZ_1, CType(1, Short))
		Me._cmbAlignZ_1.Location = New System.Drawing.Point(72, 252)
		Me._cmbAlignZ_1.Name = "_cmbAlignZ_1"
		Me._cmbAlignZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignZ_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignZ_1.TabIndex = 21
		'
		'_cmbAlignX_1
		'
		Me._cmbAlignX_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignX_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignX_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignX.SetIndex(Me._cmbAlignX_1, CType(1, Short))
		Me._cmbAlignX_1.Location = New System.Drawing.Point(72, 232)
		Me._cmbAlignX_1.Name = "_cmbAlignX_1"
		Me._cmbAlignX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignX_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignX_1.TabIndex = 20
		'
		'cmbBOU_nbgrp
		'
		Me.cmbBOU_nbgrp.BackColor = System.Drawing.SystemColors.Window
		Me.cmbBOU_nbgrp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbBOU_nbgrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbBOU_nbgrp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbBOU_nbgrp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBOU_nbgrp.Location = New System.Drawing.Point(96, 152)
		Me.cmbBOU_nbgrp.Name = "cmbBOU_nbgrp"
		Me.cmbBOU_nbgrp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbBOU_nbgrp.Size = New System.Drawing.Size(57, 22)
		Me.cmbBOU_nbgrp.TabIndex = 14
		'
		'txtEFF_My
		'
		Me.txtEFF_My.AcceptsReturn = True
		Me.txtEFF_My.BackColor = System.Drawing.SystemColors.Window
		Me.txtEFF_My.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEFF_My.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEFF_My.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEFF_My.Location = New System.Drawing.Point(320, 88)
		Me.txtEFF_My.MaxLength = 0
		Me.txtEFF_My.Name = "txtEFF_My"
		Me.txtEFF_My.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEFF_My.Size = New System.Drawing.Size(41, 20)
		Me.txtEFF_My.TabIndex = 12
		Me.txtEFF_My.Text = "Text1"
		Me.txtEFF_My.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtEFF_Tz
		'
		Me.txtEFF_Tz.AcceptsReturn = True
		Me.txtEFF_Tz.BackColor = System.Drawing.SystemColors.Window
		Me.txtEFF_Tz.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEFF_Tz.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEFF_Tz.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEFF_Tz.Location = New System.Drawing.Point(320, 72)
		Me.txtEFF_Tz.MaxLength = 0
		Me.txtEFF_Tz.Name = "txtEFF_Tz"
		Me.txtEFF_Tz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEFF_Tz.Size = New System.Drawing.Size(41, 20)
		Me.txtEFF_Tz.TabIndex = 10
		Me.txtEFF_Tz.Text = "Text1"
		Me.txtEFF_Tz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtEff_Tx
		'
		Me.txtEff_Tx.AcceptsReturn = True
		Me.txtEff_Tx.BackColor = System.Drawing.SystemColors.Window
		Me.txtEff_Tx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEff_Tx.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEff_Tx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEff_Tx.Location = New System.Drawing.Point(320, 56)
		Me.txtEff_Tx.MaxLength = 0
		Me.txtEff_Tx.Name = "txtEff_Tx"
		Me.txtEff_Tx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEff_Tx.Size = New System.Drawing.Size(41, 20)
		Me.txtEff_Tx.TabIndex = 7
		Me.txtEff_Tx.Text = "Text1"
		Me.txtEff_Tx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtBOU_DIA
		'
		Me.txtBOU_DIA.AcceptsReturn = True
		Me.txtBOU_DIA.BackColor = System.Drawing.SystemColors.Window
		Me.txtBOU_DIA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBOU_DIA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBOU_DIA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DIA.Location = New System.Drawing.Point(96, 112)
		Me.txtBOU_DIA.MaxLength = 0
		Me.txtBOU_DIA.Name = "txtBOU_DIA"
		Me.txtBOU_DIA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBOU_DIA.Size = New System.Drawing.Size(41, 20)
		Me.txtBOU_DIA.TabIndex = 2
		Me.txtBOU_DIA.Text = "Text1"
		Me.txtBOU_DIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_URTF_EFP_1
		'
		Me._URTF_EFP_1.AutoSize = True
		Me._URTF_EFP_1.BackColor = System.Drawing.Color.Transparent
		Me._URTF_EFP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_EFP_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_EFP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_EFP.SetIndex(Me._URTF_EFP_1, CType(1, Short))
		Me._URTF_EFP_1.Location = New System.Drawing.Point(368, 74)
		Me._URTF_EFP_1.Name = "_URTF_EFP_1"
		Me._URTF_EFP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_EFP_1.Size = New System.Drawing.Size(29, 14)
		Me._URTF_EFP_1.TabIndex = 62
		Me._URTF_EFP_1.Text = "uefp"
		'
		'imgLOAD
		'
		Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgLOAD.Location = New System.Drawing.Point(136, 16)
		Me.imgLOAD.Name = "imgLOAD"
		Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
		Me.imgLOAD.TabIndex = 71
		Me.imgLOAD.TabStop = False
		'
		'imgAUTOCALCUL_ON
		'
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(0, 0)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
		Me.imgAUTOCALCUL_ON.TabIndex = 72
		Me.imgAUTOCALCUL_ON.TabStop = False
		'
		'imgAUTOCALCUL_OFF
		'
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(24, 0)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
		Me.imgAUTOCALCUL_OFF.TabIndex = 73
		Me.imgAUTOCALCUL_OFF.TabStop = False
		'
		'imgSAVE
		'
		Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSAVE.Location = New System.Drawing.Point(168, 16)
		Me.imgSAVE.Name = "imgSAVE"
		Me.imgSAVE.Size = New System.Drawing.Size(17, 17)
		Me.imgSAVE.TabIndex = 74
		Me.imgSAVE.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(24, 0)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 75
		Me.imgQUIT.TabStop = False
		'
		'imgVISION
		'
		Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVISION.Location = New System.Drawing.Point(144, 0)
		Me.imgVISION.Name = "imgVISION"
		Me.imgVISION.Size = New System.Drawing.Size(25, 17)
		Me.imgVISION.TabIndex = 76
		Me.imgVISION.TabStop = False
		'
		'imgTRACER
		'
		Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTRACER.Location = New System.Drawing.Point(176, 0)
		Me.imgTRACER.Name = "imgTRACER"
		Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
		Me.imgTRACER.TabIndex = 77
		Me.imgTRACER.TabStop = False
		'
		'imgDISP
		'
		Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDISP.Location = New System.Drawing.Point(200, 14)
		Me.imgDISP.Name = "imgDISP"
		Me.imgDISP.Size = New System.Drawing.Size(25, 25)
		Me.imgDISP.TabIndex = 78
		Me.imgDISP.TabStop = False
		'
		'imgNOTE
		'
		Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgNOTE.Location = New System.Drawing.Point(248, 0)
		Me.imgNOTE.Name = "imgNOTE"
		Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
		Me.imgNOTE.TabIndex = 79
		Me.imgNOTE.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(224, 0)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 80
		Me.imgAIDE.TabStop = False
		'
		'imgAPPLIQUER
		'
		Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPPLIQUER.Location = New System.Drawing.Point(96, 0)
		Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
		Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
		Me.imgAPPLIQUER.TabIndex = 81
		Me.imgAPPLIQUER.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(56, 0)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 82
		Me.imgVALIDER.TabStop = False
		'
		'imgEFFORTS
		'
		Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEFFORTS.Location = New System.Drawing.Point(0, 0)
		Me.imgEFFORTS.Name = "imgEFFORTS"
		Me.imgEFFORTS.Size = New System.Drawing.Size(25, 25)
		Me.imgEFFORTS.TabIndex = 83
		Me.imgEFFORTS.TabStop = False
		'
		'_lblGrp_2
		'
		Me._lblGrp_2.AutoSize = True
		Me._lblGrp_2.BackColor = System.Drawing.Color.Transparent
		Me._lblGrp_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGrp_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGrp_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGrp.SetIndex(Me._lblGrp_2, CType(2, Short))
		Me._lblGrp_2.Location = New System.Drawing.Point(128, 176)
		Me._lblGrp_2.Name = "_lblGrp_2"
		Me._lblGrp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGrp_2.Size = New System.Drawing.Size(53, 14)
		Me._lblGrp_2.TabIndex = 45
		Me._lblGrp_2.Text = "groupe2"
		'
		'lblGROUPES
		'
		Me.lblGROUPES.AutoSize = True
		Me.lblGROUPES.BackColor = System.Drawing.Color.Transparent
		Me.lblGROUPES.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGROUPES.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGROUPES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGROUPES.Location = New System.Drawing.Point(8, 178)
		Me.lblGROUPES.Name = "lblGROUPES"
		Me.lblGROUPES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGROUPES.Size = New System.Drawing.Size(85, 14)
		Me.lblGROUPES.TabIndex = 43
		Me.lblGROUPES.Text = "#-441#''groupes"
		'
		'_lblGrp_3
		'
		Me._lblGrp_3.AutoSize = True
		Me._lblGrp_3.BackColor = System.Drawing.Color.Transparent
		Me._lblGrp_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGrp_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGrp_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGrp.SetIndex(Me._lblGrp_3, CType(3, Short))
		Me._lblGrp_3.Location = New System.Drawing.Point(184, 176)
		Me._lblGrp_3.Name = "_lblGrp_3"
		Me._lblGrp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGrp_3.Size = New System.Drawing.Size(53, 14)
		Me._lblGrp_3.TabIndex = 34
		Me._lblGrp_3.Text = "groupe3"
		'
		'lblEZ
		'
		Me.lblEZ.AutoSize = True
		Me.lblEZ.BackColor = System.Drawing.Color.Transparent
		Me.lblEZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEZ.Location = New System.Drawing.Point(8, 376)
		Me.lblEZ.Name = "lblEZ"
		Me.lblEZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEZ.Size = New System.Drawing.Size(42, 14)
		Me.lblEZ.TabIndex = 33
		Me.lblEZ.Text = "écart/Z"
		'
		'lblNZ
		'
		Me.lblNZ.AutoSize = True
		Me.lblNZ.BackColor = System.Drawing.Color.Transparent
		Me.lblNZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNZ.Location = New System.Drawing.Point(8, 357)
		Me.lblNZ.Name = "lblNZ"
		Me.lblNZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNZ.Size = New System.Drawing.Size(53, 14)
		Me.lblNZ.TabIndex = 31
		Me.lblNZ.Text = "nombre/Z"
		'
		'lblDZ
		'
		Me.lblDZ.AutoSize = True
		Me.lblDZ.BackColor = System.Drawing.Color.Transparent
		Me.lblDZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDZ.Location = New System.Drawing.Point(8, 338)
		Me.lblDZ.Name = "lblDZ"
		Me.lblDZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDZ.Size = New System.Drawing.Size(61, 14)
		Me.lblDZ.TabIndex = 28
		Me.lblDZ.Text = "décalage/Z"
		'
		'lblEX
		'
		Me.lblEX.AutoSize = True
		Me.lblEX.BackColor = System.Drawing.Color.Transparent
		Me.lblEX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEX.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEX.Location = New System.Drawing.Point(8, 314)
		Me.lblEX.Name = "lblEX"
		Me.lblEX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEX.Size = New System.Drawing.Size(42, 14)
		Me.lblEX.TabIndex = 26
		Me.lblEX.Text = "écart/X"
		'
		'lblNx
		'
		Me.lblNx.AutoSize = True
		Me.lblNx.BackColor = System.Drawing.Color.Transparent
		Me.lblNx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNx.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNx.Location = New System.Drawing.Point(8, 295)
		Me.lblNx.Name = "lblNx"
		Me.lblNx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNx.Size = New System.Drawing.Size(53, 14)
		Me.lblNx.TabIndex = 24
		Me.lblNx.Text = "nombre/X"
		'
		'lblDX
		'
		Me.lblDX.AutoSize = True
		Me.lblDX.BackColor = System.Drawing.Color.Transparent
		Me.lblDX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDX.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDX.Location = New System.Drawing.Point(8, 276)
		Me.lblDX.Name = "lblDX"
		Me.lblDX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDX.Size = New System.Drawing.Size(61, 14)
		Me.lblDX.TabIndex = 22
		Me.lblDX.Text = "décalage/X"
		'
		'lblAlignZ
		'
		Me.lblAlignZ.AutoSize = True
		Me.lblAlignZ.BackColor = System.Drawing.Color.Transparent
		Me.lblAlignZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAlignZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAlignZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAlignZ.Location = New System.Drawing.Point(8, 252)
		Me.lblAlignZ.Name = "lblAlignZ"
		Me.lblAlignZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAlignZ.Size = New System.Drawing.Size(41, 14)
		Me.lblAlignZ.TabIndex = 19
		Me.lblAlignZ.Text = "Align/Z"
		'
		'lblAlignX
		'
		Me.lblAlignX.AutoSize = True
		Me.lblAlignX.BackColor = System.Drawing.Color.Transparent
		Me.lblAlignX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAlignX.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAlignX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAlignX.Location = New System.Drawing.Point(8, 232)
		Me.lblAlignX.Name = "lblAlignX"
		Me.lblAlignX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAlignX.Size = New System.Drawing.Size(41, 14)
		Me.lblAlignX.TabIndex = 18
		Me.lblAlignX.Text = "Align/X"
		'
		'lbl_Z
		'
		Me.lbl_Z.AutoSize = True
		Me.lbl_Z.BackColor = System.Drawing.Color.Transparent
		Me.lbl_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Z.Location = New System.Drawing.Point(8, 208)
		Me.lbl_Z.Name = "lbl_Z"
		Me.lbl_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Z.Size = New System.Drawing.Size(14, 14)
		Me.lbl_Z.TabIndex = 17
		Me.lbl_Z.Text = "Z"
		'
		'_lblGrp_1
		'
		Me._lblGrp_1.AutoSize = True
		Me._lblGrp_1.BackColor = System.Drawing.Color.Transparent
		Me._lblGrp_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGrp_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGrp_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGrp.SetIndex(Me._lblGrp_1, CType(1, Short))
		Me._lblGrp_1.Location = New System.Drawing.Point(78, 178)
		Me._lblGrp_1.Name = "_lblGrp_1"
		Me._lblGrp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGrp_1.Size = New System.Drawing.Size(53, 14)
		Me._lblGrp_1.TabIndex = 16
		Me._lblGrp_1.Text = "groupe1"
		'
		'lbl_X
		'
		Me.lbl_X.AutoSize = True
		Me.lbl_X.BackColor = System.Drawing.Color.Transparent
		Me.lbl_X.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_X.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_X.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_X.Location = New System.Drawing.Point(8, 192)
		Me.lbl_X.Name = "lbl_X"
		Me.lbl_X.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_X.Size = New System.Drawing.Size(14, 14)
		Me.lbl_X.TabIndex = 15
		Me.lbl_X.Text = "X"
		'
		'_URTF_MOM_2
		'
		Me._URTF_MOM_2.AutoSize = True
		Me._URTF_MOM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_MOM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_MOM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_MOM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_MOM.SetIndex(Me._URTF_MOM_2, CType(2, Short))
		Me._URTF_MOM_2.Location = New System.Drawing.Point(368, 91)
		Me._URTF_MOM_2.Name = "_URTF_MOM_2"
		Me._URTF_MOM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_MOM_2.Size = New System.Drawing.Size(35, 14)
		Me._URTF_MOM_2.TabIndex = 13
		Me._URTF_MOM_2.Text = "umom"
		'
		'lblEFF_My
		'
		Me.lblEFF_My.AutoSize = True
		Me.lblEFF_My.BackColor = System.Drawing.Color.Transparent
		Me.lblEFF_My.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEFF_My.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEFF_My.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEFF_My.Location = New System.Drawing.Point(259, 91)
		Me.lblEFF_My.Name = "lblEFF_My"
		Me.lblEFF_My.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEFF_My.Size = New System.Drawing.Size(99, 14)
		Me.lblEFF_My.TabIndex = 11
		Me.lblEFF_My.Text = "#-820# My''moment"
		'
		'lblEFF_Tz
		'
		Me.lblEFF_Tz.AutoSize = True
		Me.lblEFF_Tz.BackColor = System.Drawing.Color.Transparent
		Me.lblEFF_Tz.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEFF_Tz.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEFF_Tz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEFF_Tz.Location = New System.Drawing.Point(259, 74)
		Me.lblEFF_Tz.Name = "lblEFF_Tz"
		Me.lblEFF_Tz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEFF_Tz.Size = New System.Drawing.Size(87, 14)
		Me.lblEFF_Tz.TabIndex = 9
		Me.lblEFF_Tz.Text = "#-881# Tz''effort"
		'
		'_URTF_EFP_0
		'
		Me._URTF_EFP_0.AutoSize = True
		Me._URTF_EFP_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_EFP_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_EFP_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_EFP_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_EFP.SetIndex(Me._URTF_EFP_0, CType(0, Short))
		Me._URTF_EFP_0.Location = New System.Drawing.Point(367, 56)
		Me._URTF_EFP_0.Name = "_URTF_EFP_0"
		Me._URTF_EFP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_EFP_0.Size = New System.Drawing.Size(29, 14)
		Me._URTF_EFP_0.TabIndex = 8
		Me._URTF_EFP_0.Text = "uefp"
		'
		'lblEff_Tx
		'
		Me.lblEff_Tx.AutoSize = True
		Me.lblEff_Tx.BackColor = System.Drawing.Color.Transparent
		Me.lblEff_Tx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEff_Tx.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEff_Tx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEff_Tx.Location = New System.Drawing.Point(259, 56)
		Me.lblEff_Tx.Name = "lblEff_Tx"
		Me.lblEff_Tx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEff_Tx.Size = New System.Drawing.Size(87, 14)
		Me.lblEff_Tx.TabIndex = 6
		Me.lblEff_Tx.Text = "#-881# Tx''effort"
		'
		'lblEfforts
		'
		Me.lblEfforts.AutoSize = True
		Me.lblEfforts.BackColor = System.Drawing.Color.Transparent
		Me.lblEfforts.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEfforts.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEfforts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEfforts.Location = New System.Drawing.Point(259, 40)
		Me.lblEfforts.Name = "lblEfforts"
		Me.lblEfforts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEfforts.Size = New System.Drawing.Size(85, 14)
		Me.lblEfforts.TabIndex = 5
		Me.lblEfforts.Text = "#-477#''efforts"
		'
		'lblBOU_nbgrp
		'
		Me.lblBOU_nbgrp.AutoSize = True
		Me.lblBOU_nbgrp.BackColor = System.Drawing.Color.Transparent
		Me.lblBOU_nbgrp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBOU_nbgrp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBOU_nbgrp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_nbgrp.Location = New System.Drawing.Point(8, 152)
		Me.lblBOU_nbgrp.Name = "lblBOU_nbgrp"
		Me.lblBOU_nbgrp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBOU_nbgrp.Size = New System.Drawing.Size(162, 14)
		Me.lblBOU_nbgrp.TabIndex = 4
		Me.lblBOU_nbgrp.Text = "#-473# #-441#''nombre''groupes"
		'
		'_URTF_DIM_2
		'
		Me._URTF_DIM_2.AutoSize = True
		Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
		Me._URTF_DIM_2.Location = New System.Drawing.Point(144, 112)
		Me._URTF_DIM_2.Name = "_URTF_DIM_2"
		Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_2.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_2.TabIndex = 3
		Me._URTF_DIM_2.Text = "udim2"
		'
		'lblBOU_Dia
		'
		Me.lblBOU_Dia.AutoSize = True
		Me.lblBOU_Dia.BackColor = System.Drawing.Color.Transparent
		Me.lblBOU_Dia.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBOU_Dia.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBOU_Dia.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_Dia.Location = New System.Drawing.Point(8, 112)
		Me.lblBOU_Dia.Name = "lblBOU_Dia"
		Me.lblBOU_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBOU_Dia.Size = New System.Drawing.Size(164, 14)
		Me.lblBOU_Dia.TabIndex = 1
		Me.lblBOU_Dia.Text = "#-732# #-613#''diamètre,boulons"
		'
		'lblBOU
		'
		Me.lblBOU.AutoSize = True
		Me.lblBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU.Location = New System.Drawing.Point(8, 96)
		Me.lblBOU.Name = "lblBOU"
		Me.lblBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBOU.Size = New System.Drawing.Size(92, 14)
		Me.lblBOU.TabIndex = 0
		Me.lblBOU.Text = "#-613#''boulons"
		'
		'_upd_txtNZ_3
		'
		Me._upd_txtNZ_3.Location = New System.Drawing.Point(216, 357)
		Me._upd_txtNZ_3.Name = "_upd_txtNZ_3"
		Me._upd_txtNZ_3.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNZ_3.TabIndex = 105
		'
		'_upd_txtNX_3
		'
		Me._upd_txtNX_3.Location = New System.Drawing.Point(216, 295)
		Me._upd_txtNX_3.Name = "_upd_txtNX_3"
		Me._upd_txtNX_3.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNX_3.TabIndex = 104
		'
		'_upd_txtNZ_2
		'
		Me._upd_txtNZ_2.Location = New System.Drawing.Point(160, 357)
		Me._upd_txtNZ_2.Name = "_upd_txtNZ_2"
		Me._upd_txtNZ_2.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNZ_2.TabIndex = 103
		'
		'_upd_txtNX_2
		'
		Me._upd_txtNX_2.Location = New System.Drawing.Point(160, 295)
		Me._upd_txtNX_2.Name = "_upd_txtNX_2"
		Me._upd_txtNX_2.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNX_2.TabIndex = 102
		'
		'_upd_txtNZ_1
		'
		Me._upd_txtNZ_1.Location = New System.Drawing.Point(104, 357)
		Me._upd_txtNZ_1.Name = "_upd_txtNZ_1"
		Me._upd_txtNZ_1.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNZ_1.TabIndex = 101
		'
		'_upd_txtNX_1
		'
		Me._upd_txtNX_1.Location = New System.Drawing.Point(104, 295)
		Me._upd_txtNX_1.Name = "_upd_txtNX_1"
		Me._upd_txtNX_1.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNX_1.TabIndex = 100
		'
		'BL16
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(476, 403)
		Me.ControlBox = False
		Me.Controls.Add(Me._upd_txtNZ_3)
		Me.Controls.Add(Me._upd_txtNX_3)
		Me.Controls.Add(Me._upd_txtNZ_2)
		Me.Controls.Add(Me._upd_txtNX_2)
		Me.Controls.Add(Me._upd_txtNZ_1)
		Me.Controls.Add(Me._upd_txtNX_1)
		Me.Controls.Add(Me.cmdVERIF_TIG)
		Me.Controls.Add(Me.cmdVERIF_BOU)
		Me.Controls.Add(Me._txt_Z_2)
		Me.Controls.Add(Me._txt_Z_3)
		Me.Controls.Add(Me._txt_Z_1)
		Me.Controls.Add(Me._txt_X_2)
		Me.Controls.Add(Me._txt_X_3)
		Me.Controls.Add(Me._txt_X_1)
		Me.Controls.Add(Me.cmbFicBLS)
		Me.Controls.Add(Me.chk_symZ)
		Me.Controls.Add(Me.chk_SymX)
		Me.Controls.Add(Me._txtEZ_2)
		Me.Controls.Add(Me._txtDZ_2)
		Me.Controls.Add(Me._txtEX_2)
		Me.Controls.Add(Me._txtNX_2)
		Me.Controls.Add(Me._txtDX_2)
		Me.Controls.Add(Me._cmbAlignZ_2)
		Me.Controls.Add(Me._cmbAlignX_2)
		Me.Controls.Add(Me._txtNZ_2)
		Me.Controls.Add(Me._txtEZ_3)
		Me.Controls.Add(Me._txtNZ_1)
		Me.Controls.Add(Me._txtDZ_3)
		Me.Controls.Add(Me._txtEX_3)
		Me.Controls.Add(Me._txtNX_3)
		Me.Controls.Add(Me._txtDX_3)
		Me.Controls.Add(Me._cmbAlignZ_3)
		Me.Controls.Add(Me._cmbAlignX_3)
		Me.Controls.Add(Me._txtEZ_1)
		Me.Controls.Add(Me._txtNZ_3)
		Me.Controls.Add(Me._txtDZ_1)
		Me.Controls.Add(Me._txtEX_1)
		Me.Controls.Add(Me._txtNX_1)
		Me.Controls.Add(Me._txtDX_1)
		Me.Controls.Add(Me._cmbAlignZ_1)
		Me.Controls.Add(Me._cmbAlignX_1)
		Me.Controls.Add(Me.cmbBOU_nbgrp)
		Me.Controls.Add(Me.txtEFF_My)
		Me.Controls.Add(Me.txtEFF_Tz)
		Me.Controls.Add(Me.txtEff_Tx)
		Me.Controls.Add(Me.txtBOU_DIA)
		Me.Controls.Add(Me._URTF_EFP_1)
		Me.Controls.Add(Me.imgLOAD)
		Me.Controls.Add(Me.imgAUTOCALCUL_ON)
		Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
		Me.Controls.Add(Me.imgSAVE)
		Me.Controls.Add(Me.imgQUIT)
		Me.Controls.Add(Me.imgVISION)
		Me.Controls.Add(Me.imgTRACER)
		Me.Controls.Add(Me.imgDISP)
		Me.Controls.Add(Me.imgNOTE)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgAPPLIQUER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgEFFORTS)
		Me.Controls.Add(Me._lblGrp_2)
		Me.Controls.Add(Me.lblGROUPES)
		Me.Controls.Add(Me._lblGrp_3)
		Me.Controls.Add(Me.lblEZ)
		Me.Controls.Add(Me.lblNZ)
		Me.Controls.Add(Me.lblDZ)
		Me.Controls.Add(Me.lblEX)
		Me.Controls.Add(Me.lblNx)
		Me.Controls.Add(Me.lblDX)
		Me.Controls.Add(Me.lblAlignZ)
		Me.Controls.Add(Me.lblAlignX)
		Me.Controls.Add(Me.lbl_Z)
		Me.Controls.Add(Me._lblGrp_1)
		Me.Controls.Add(Me.lbl_X)
		Me.Controls.Add(Me._URTF_MOM_2)
		Me.Controls.Add(Me.lblEFF_My)
		Me.Controls.Add(Me.lblEFF_Tz)
		Me.Controls.Add(Me._URTF_EFP_0)
		Me.Controls.Add(Me.lblEff_Tx)
		Me.Controls.Add(Me.lblEfforts)
		Me.Controls.Add(Me.lblBOU_nbgrp)
		Me.Controls.Add(Me._URTF_DIM_2)
		Me.Controls.Add(Me.lblBOU_Dia)
		Me.Controls.Add(Me.lblBOU)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL16"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "BL16"
		Me.Text = "#51#''Groupes de boulons cisaillés"
		CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.URTF_EFP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.URTF_MOM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbAlignX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbAlignZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblGrp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_X, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_Z, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNZ_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNX_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNZ_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNX_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNZ_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNX_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
