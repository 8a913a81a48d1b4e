Partial Friend Class BL15
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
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
		Me._cmbPointZ_2 = New System.Windows.Forms.ComboBox
		Me._cmbPointX_2 = New System.Windows.Forms.ComboBox
		Me._txtNZ_2 = New System.Windows.Forms.TextBox
		Me._txtEZ_3 = New System.Windows.Forms.TextBox
		Me._txtNZ_1 = New System.Windows.Forms.TextBox
		Me._txtDZ_3 = New System.Windows.Forms.TextBox
		Me._txtEX_3 = New System.Windows.Forms.TextBox
		Me._txtNX_3 = New System.Windows.Forms.TextBox
		Me._txtDX_3 = New System.Windows.Forms.TextBox
		Me._cmbAlignZ_3 = New System.Windows.Forms.ComboBox
		Me._cmbAlignX_3 = New System.Windows.Forms.ComboBox
		Me._cmbPointZ_3 = New System.Windows.Forms.ComboBox
		Me._cmbPointX_3 = New System.Windows.Forms.ComboBox
		Me._txtEZ_1 = New System.Windows.Forms.TextBox
		Me._txtNZ_3 = New System.Windows.Forms.TextBox
		Me._txtDZ_1 = New System.Windows.Forms.TextBox
		Me._txtEX_1 = New System.Windows.Forms.TextBox
		Me._txtNX_1 = New System.Windows.Forms.TextBox
		Me._txtDX_1 = New System.Windows.Forms.TextBox
		Me._cmbAlignZ_1 = New System.Windows.Forms.ComboBox
		Me._cmbAlignX_1 = New System.Windows.Forms.ComboBox
		Me._cmbPointZ_1 = New System.Windows.Forms.ComboBox
		Me._cmbPointX_1 = New System.Windows.Forms.ComboBox
		Me.cmbModeCalcul = New System.Windows.Forms.ComboBox
		Me.cmbBOU_nbgrp = New System.Windows.Forms.ComboBox
		Me.txtEFF_Mx = New System.Windows.Forms.TextBox
		Me.txtEFF_Mz = New System.Windows.Forms.TextBox
		Me.txtEff_Ny = New System.Windows.Forms.TextBox
		Me.txtBOU_DTR = New System.Windows.Forms.TextBox
		Me.txtBOU_DIA = New System.Windows.Forms.TextBox
		Me.txtLZ = New System.Windows.Forms.TextBox
		Me.txtLX = New System.Windows.Forms.TextBox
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
		Me.lblPointsZ = New System.Windows.Forms.Label
		Me._lblGrp_1 = New System.Windows.Forms.Label
		Me.lblPointsX = New System.Windows.Forms.Label
		Me.lblModeCalcul = New System.Windows.Forms.Label
		Me._URTF_MOM_2 = New System.Windows.Forms.Label
		Me.lblEFF_Mx = New System.Windows.Forms.Label
		Me._URTF_MOM_0 = New System.Windows.Forms.Label
		Me.lblEFF_Mz = New System.Windows.Forms.Label
		Me._URTF_EFP_0 = New System.Windows.Forms.Label
		Me.lblEff_Ny = New System.Windows.Forms.Label
		Me.lblEfforts = New System.Windows.Forms.Label
		Me.lblBOU_nbgrp = New System.Windows.Forms.Label
		Me._URTF_DIM_3 = New System.Windows.Forms.Label
		Me._URTF_DIM_2 = New System.Windows.Forms.Label
		Me.lblBou_Dtr = New System.Windows.Forms.Label
		Me.lblBOU_Dia = New System.Windows.Forms.Label
		Me.lblBOU = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me._URTF_DIM_1 = New System.Windows.Forms.Label
		Me._URTF_DIM_0 = New System.Windows.Forms.Label
		Me.lblLZ = New System.Windows.Forms.Label
		Me.lblLX = New System.Windows.Forms.Label
		Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.URTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.URTF_MOM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.cmbAlignX = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmbAlignZ = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmbPointX = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmbPointZ = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.lblGrp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.txtDX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtDZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtEX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtEZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtNX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.txtNZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._upd_txtNX_1 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNZ_1 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNX_2 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNZ_2 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNZ_3 = New System.Windows.Forms.NumericUpDown
		Me._upd_txtNX_3 = New System.Windows.Forms.NumericUpDown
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
		CType(Me.cmbPointX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPointZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGrp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNZ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNX_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNZ_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNX_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNZ_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNZ_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me._upd_txtNX_3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmbFicBLS.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFicBLS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFicBLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFicBLS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFicBLS.Location = New System.Drawing.Point(296, 0)
		Me.cmbFicBLS.Name = "cmbFicBLS"
		Me.cmbFicBLS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFicBLS.Size = New System.Drawing.Size(145, 22)
		Me.cmbFicBLS.TabIndex = 80
		Me.chk_symZ.BackColor = System.Drawing.Color.Transparent
		Me.chk_symZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_symZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_symZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_symZ.Location = New System.Drawing.Point(266, 141)
		Me.chk_symZ.Name = "chk_symZ"
		Me.chk_symZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_symZ.Size = New System.Drawing.Size(97, 22)
		Me.chk_symZ.TabIndex = 73
		Me.chk_symZ.Text = "symétrie Z"
		Me.chk_symZ.UseVisualStyleBackColor = False
		Me.chk_SymX.BackColor = System.Drawing.Color.Transparent
		Me.chk_SymX.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_SymX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_SymX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_SymX.Location = New System.Drawing.Point(266, 120)
		Me.chk_SymX.Name = "chk_SymX"
		Me.chk_SymX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_SymX.Size = New System.Drawing.Size(89, 27)
		Me.chk_SymX.TabIndex = 72
		Me.chk_SymX.Text = "symétrie X"
		Me.chk_SymX.UseVisualStyleBackColor = False
		Me._txtEZ_2.AcceptsReturn = True
		Me._txtEZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtEZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEZ_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEZ.SetIndex(Me._txtEZ_2, CType(2, Short))
		Me._txtEZ_2.Location = New System.Drawing.Point(128, 372)
		Me._txtEZ_2.MaxLength = 0
		Me._txtEZ_2.Name = "_txtEZ_2"
		Me._txtEZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEZ_2.Size = New System.Drawing.Size(49, 20)
		Me._txtEZ_2.TabIndex = 71
		Me._txtDZ_2.AcceptsReturn = True
		Me._txtDZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDZ_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.SetIndex(Me._txtDZ_2, CType(2, Short))
		Me._txtDZ_2.Location = New System.Drawing.Point(128, 334)
		Me._txtDZ_2.MaxLength = 0
		Me._txtDZ_2.Name = "_txtDZ_2"
		Me._txtDZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDZ_2.Size = New System.Drawing.Size(49, 20)
		Me._txtDZ_2.TabIndex = 70
		Me._txtEX_2.AcceptsReturn = True
		Me._txtEX_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtEX_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEX_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEX.SetIndex(Me._txtEX_2, CType(2, Short))
		Me._txtEX_2.Location = New System.Drawing.Point(128, 310)
		Me._txtEX_2.MaxLength = 0
		Me._txtEX_2.Name = "_txtEX_2"
		Me._txtEX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEX_2.Size = New System.Drawing.Size(49, 20)
		Me._txtEX_2.TabIndex = 69
		Me._txtNX_2.AcceptsReturn = True
		Me._txtNX_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtNX_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNX_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNX.SetIndex(Me._txtNX_2, CType(2, Short))
		Me._txtNX_2.Location = New System.Drawing.Point(128, 291)
		Me._txtNX_2.MaxLength = 0
		Me._txtNX_2.Name = "_txtNX_2"
		Me._txtNX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNX_2.Size = New System.Drawing.Size(32, 20)
		Me._txtNX_2.TabIndex = 68
		Me._txtDX_2.AcceptsReturn = True
		Me._txtDX_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDX_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDX_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.SetIndex(Me._txtDX_2, CType(2, Short))
		Me._txtDX_2.Location = New System.Drawing.Point(128, 272)
		Me._txtDX_2.MaxLength = 0
		Me._txtDX_2.Name = "_txtDX_2"
		Me._txtDX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDX_2.Size = New System.Drawing.Size(49, 20)
		Me._txtDX_2.TabIndex = 67
		Me._cmbAlignZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignZ_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignZ_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignZ_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignZ.SetIndex(Me._cmbAlignZ_2, CType(2, Short))
		Me._cmbAlignZ_2.Location = New System.Drawing.Point(128, 248)
		Me._cmbAlignZ_2.Name = "_cmbAlignZ_2"
		Me._cmbAlignZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignZ_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignZ_2.TabIndex = 66
		Me._cmbAlignX_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignX_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignX_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignX_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignX.SetIndex(Me._cmbAlignX_2, CType(2, Short))
		Me._cmbAlignX_2.Location = New System.Drawing.Point(128, 232)
		Me._cmbAlignX_2.Name = "_cmbAlignX_2"
		Me._cmbAlignX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignX_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignX_2.TabIndex = 65
		Me._cmbPointZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPointZ_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPointZ_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPointZ_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPointZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPointZ.SetIndex(Me._cmbPointZ_2, CType(2, Short))
		Me._cmbPointZ_2.Location = New System.Drawing.Point(128, 208)
		Me._cmbPointZ_2.Name = "_cmbPointZ_2"
		Me._cmbPointZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPointZ_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbPointZ_2.TabIndex = 64
		Me._cmbPointX_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPointX_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPointX_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPointX_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPointX_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPointX.SetIndex(Me._cmbPointX_2, CType(2, Short))
		Me._cmbPointX_2.Location = New System.Drawing.Point(128, 192)
		Me._cmbPointX_2.Name = "_cmbPointX_2"
		Me._cmbPointX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPointX_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbPointX_2.TabIndex = 62
		Me._txtNZ_2.AcceptsReturn = True
		Me._txtNZ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtNZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNZ_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNZ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNZ.SetIndex(Me._txtNZ_2, CType(2, Short))
		Me._txtNZ_2.Location = New System.Drawing.Point(128, 353)
		Me._txtNZ_2.MaxLength = 0
		Me._txtNZ_2.Name = "_txtNZ_2"
		Me._txtNZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNZ_2.Size = New System.Drawing.Size(32, 20)
		Me._txtNZ_2.TabIndex = 61
		Me._txtEZ_3.AcceptsReturn = True
		Me._txtEZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtEZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEZ_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEZ.SetIndex(Me._txtEZ_3, CType(3, Short))
		Me._txtEZ_3.Location = New System.Drawing.Point(184, 372)
		Me._txtEZ_3.MaxLength = 0
		Me._txtEZ_3.Name = "_txtEZ_3"
		Me._txtEZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEZ_3.Size = New System.Drawing.Size(49, 20)
		Me._txtEZ_3.TabIndex = 59
		Me._txtNZ_1.AcceptsReturn = True
		Me._txtNZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtNZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNZ.SetIndex(Me._txtNZ_1, CType(1, Short))
		Me._txtNZ_1.Location = New System.Drawing.Point(72, 353)
		Me._txtNZ_1.MaxLength = 0
		Me._txtNZ_1.Name = "_txtNZ_1"
		Me._txtNZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNZ_1.Size = New System.Drawing.Size(32, 20)
		Me._txtNZ_1.TabIndex = 58
		Me._txtDZ_3.AcceptsReturn = True
		Me._txtDZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtDZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDZ_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.SetIndex(Me._txtDZ_3, CType(3, Short))
		Me._txtDZ_3.Location = New System.Drawing.Point(184, 334)
		Me._txtDZ_3.MaxLength = 0
		Me._txtDZ_3.Name = "_txtDZ_3"
		Me._txtDZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDZ_3.Size = New System.Drawing.Size(49, 20)
		Me._txtDZ_3.TabIndex = 57
		Me._txtEX_3.AcceptsReturn = True
		Me._txtEX_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtEX_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEX_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEX.SetIndex(Me._txtEX_3, CType(3, Short))
		Me._txtEX_3.Location = New System.Drawing.Point(184, 310)
		Me._txtEX_3.MaxLength = 0
		Me._txtEX_3.Name = "_txtEX_3"
		Me._txtEX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEX_3.Size = New System.Drawing.Size(49, 20)
		Me._txtEX_3.TabIndex = 56
		Me._txtNX_3.AcceptsReturn = True
		Me._txtNX_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtNX_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNX_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNX.SetIndex(Me._txtNX_3, CType(3, Short))
		Me._txtNX_3.Location = New System.Drawing.Point(184, 291)
		Me._txtNX_3.MaxLength = 0
		Me._txtNX_3.Name = "_txtNX_3"
		Me._txtNX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNX_3.Size = New System.Drawing.Size(32, 20)
		Me._txtNX_3.TabIndex = 55
		Me._txtDX_3.AcceptsReturn = True
		Me._txtDX_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtDX_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDX_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.SetIndex(Me._txtDX_3, CType(3, Short))
		Me._txtDX_3.Location = New System.Drawing.Point(184, 272)
		Me._txtDX_3.MaxLength = 0
		Me._txtDX_3.Name = "_txtDX_3"
		Me._txtDX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDX_3.Size = New System.Drawing.Size(49, 20)
		Me._txtDX_3.TabIndex = 54
		Me._cmbAlignZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignZ_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignZ_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignZ_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignZ.SetIndex(Me._cmbAlignZ_3, CType(3, Short))
		Me._cmbAlignZ_3.Location = New System.Drawing.Point(184, 248)
		Me._cmbAlignZ_3.Name = "_cmbAlignZ_3"
		Me._cmbAlignZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignZ_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignZ_3.TabIndex = 53
		Me._cmbAlignX_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignX_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignX_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignX_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignX.SetIndex(Me._cmbAlignX_3, CType(3, Short))
		Me._cmbAlignX_3.Location = New System.Drawing.Point(184, 232)
		Me._cmbAlignX_3.Name = "_cmbAlignX_3"
		Me._cmbAlignX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignX_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignX_3.TabIndex = 52
		Me._cmbPointZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPointZ_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPointZ_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPointZ_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPointZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPointZ.SetIndex(Me._cmbPointZ_3, CType(3, Short))
		Me._cmbPointZ_3.Location = New System.Drawing.Point(184, 208)
		Me._cmbPointZ_3.Name = "_cmbPointZ_3"
		Me._cmbPointZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPointZ_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbPointZ_3.TabIndex = 51
		Me._cmbPointX_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPointX_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPointX_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPointX_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPointX_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPointX.SetIndex(Me._cmbPointX_3, CType(3, Short))
		Me._cmbPointX_3.Location = New System.Drawing.Point(184, 192)
		Me._cmbPointX_3.Name = "_cmbPointX_3"
		Me._cmbPointX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPointX_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbPointX_3.TabIndex = 49
		Me._txtEZ_1.AcceptsReturn = True
		Me._txtEZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtEZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEZ.SetIndex(Me._txtEZ_1, CType(1, Short))
		Me._txtEZ_1.Location = New System.Drawing.Point(72, 372)
		Me._txtEZ_1.MaxLength = 0
		Me._txtEZ_1.Name = "_txtEZ_1"
		Me._txtEZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEZ_1.Size = New System.Drawing.Size(49, 20)
		Me._txtEZ_1.TabIndex = 47
		Me._txtNZ_3.AcceptsReturn = True
		Me._txtNZ_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtNZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNZ_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNZ_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNZ.SetIndex(Me._txtNZ_3, CType(3, Short))
		Me._txtNZ_3.Location = New System.Drawing.Point(184, 353)
		Me._txtNZ_3.MaxLength = 0
		Me._txtNZ_3.Name = "_txtNZ_3"
		Me._txtNZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNZ_3.Size = New System.Drawing.Size(32, 20)
		Me._txtNZ_3.TabIndex = 45
		Me._txtDZ_1.AcceptsReturn = True
		Me._txtDZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtDZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDZ.SetIndex(Me._txtDZ_1, CType(1, Short))
		Me._txtDZ_1.Location = New System.Drawing.Point(72, 334)
		Me._txtDZ_1.MaxLength = 0
		Me._txtDZ_1.Name = "_txtDZ_1"
		Me._txtDZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDZ_1.Size = New System.Drawing.Size(49, 20)
		Me._txtDZ_1.TabIndex = 44
		Me._txtEX_1.AcceptsReturn = True
		Me._txtEX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtEX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtEX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtEX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEX.SetIndex(Me._txtEX_1, CType(1, Short))
		Me._txtEX_1.Location = New System.Drawing.Point(72, 310)
		Me._txtEX_1.MaxLength = 0
		Me._txtEX_1.Name = "_txtEX_1"
		Me._txtEX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtEX_1.Size = New System.Drawing.Size(49, 20)
		Me._txtEX_1.TabIndex = 42
		Me._txtNX_1.AcceptsReturn = True
		Me._txtNX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtNX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNX.SetIndex(Me._txtNX_1, CType(1, Short))
		Me._txtNX_1.Location = New System.Drawing.Point(72, 291)
		Me._txtNX_1.MaxLength = 0
		Me._txtNX_1.Name = "_txtNX_1"
		Me._txtNX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNX_1.Size = New System.Drawing.Size(32, 20)
		Me._txtNX_1.TabIndex = 40
		Me._txtDX_1.AcceptsReturn = True
		Me._txtDX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtDX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDX.SetIndex(Me._txtDX_1, CType(1, Short))
		Me._txtDX_1.Location = New System.Drawing.Point(72, 272)
		Me._txtDX_1.MaxLength = 0
		Me._txtDX_1.Name = "_txtDX_1"
		Me._txtDX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDX_1.Size = New System.Drawing.Size(49, 20)
		Me._txtDX_1.TabIndex = 38
		Me._cmbAlignZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignZ_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignZ_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignZ.SetIndex(Me._cmbAlignZ_1, CType(1, Short))
		Me._cmbAlignZ_1.Location = New System.Drawing.Point(72, 248)
		Me._cmbAlignZ_1.Name = "_cmbAlignZ_1"
		Me._cmbAlignZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignZ_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignZ_1.TabIndex = 36
		Me._cmbAlignX_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbAlignX_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbAlignX_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbAlignX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbAlignX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAlignX.SetIndex(Me._cmbAlignX_1, CType(1, Short))
		Me._cmbAlignX_1.Location = New System.Drawing.Point(72, 232)
		Me._cmbAlignX_1.Name = "_cmbAlignX_1"
		Me._cmbAlignX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbAlignX_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbAlignX_1.TabIndex = 35
		Me._cmbPointZ_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPointZ_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPointZ_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPointZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPointZ_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPointZ.SetIndex(Me._cmbPointZ_1, CType(1, Short))
		Me._cmbPointZ_1.Location = New System.Drawing.Point(72, 208)
		Me._cmbPointZ_1.Name = "_cmbPointZ_1"
		Me._cmbPointZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPointZ_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbPointZ_1.TabIndex = 31
		Me._cmbPointX_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPointX_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPointX_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPointX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPointX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPointX.SetIndex(Me._cmbPointX_1, CType(1, Short))
		Me._cmbPointX_1.Location = New System.Drawing.Point(72, 192)
		Me._cmbPointX_1.Name = "_cmbPointX_1"
		Me._cmbPointX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPointX_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbPointX_1.TabIndex = 28
		Me.cmbModeCalcul.BackColor = System.Drawing.SystemColors.Window
		Me.cmbModeCalcul.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbModeCalcul.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbModeCalcul.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbModeCalcul.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbModeCalcul.Location = New System.Drawing.Point(96, 80)
		Me.cmbModeCalcul.Name = "cmbModeCalcul"
		Me.cmbModeCalcul.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbModeCalcul.Size = New System.Drawing.Size(105, 22)
		Me.cmbModeCalcul.TabIndex = 26
		Me.cmbBOU_nbgrp.BackColor = System.Drawing.SystemColors.Window
		Me.cmbBOU_nbgrp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbBOU_nbgrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbBOU_nbgrp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbBOU_nbgrp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBOU_nbgrp.Location = New System.Drawing.Point(96, 152)
		Me.cmbBOU_nbgrp.Name = "cmbBOU_nbgrp"
		Me.cmbBOU_nbgrp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbBOU_nbgrp.Size = New System.Drawing.Size(57, 22)
		Me.cmbBOU_nbgrp.TabIndex = 25
		Me.txtEFF_Mx.AcceptsReturn = True
		Me.txtEFF_Mx.BackColor = System.Drawing.SystemColors.Window
		Me.txtEFF_Mx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEFF_Mx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEFF_Mx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEFF_Mx.Location = New System.Drawing.Point(338, 88)
		Me.txtEFF_Mx.MaxLength = 0
		Me.txtEFF_Mx.Name = "txtEFF_Mx"
		Me.txtEFF_Mx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEFF_Mx.Size = New System.Drawing.Size(41, 20)
		Me.txtEFF_Mx.TabIndex = 23
		Me.txtEFF_Mx.Text = "Text1"
		Me.txtEFF_Mx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtEFF_Mz.AcceptsReturn = True
		Me.txtEFF_Mz.BackColor = System.Drawing.SystemColors.Window
		Me.txtEFF_Mz.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEFF_Mz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEFF_Mz.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEFF_Mz.Location = New System.Drawing.Point(338, 72)
		Me.txtEFF_Mz.MaxLength = 0
		Me.txtEFF_Mz.Name = "txtEFF_Mz"
		Me.txtEFF_Mz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEFF_Mz.Size = New System.Drawing.Size(41, 20)
		Me.txtEFF_Mz.TabIndex = 20
		Me.txtEFF_Mz.Text = "Text1"
		Me.txtEFF_Mz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtEff_Ny.AcceptsReturn = True
		Me.txtEff_Ny.BackColor = System.Drawing.SystemColors.Window
		Me.txtEff_Ny.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEff_Ny.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEff_Ny.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEff_Ny.Location = New System.Drawing.Point(338, 56)
		Me.txtEff_Ny.MaxLength = 0
		Me.txtEff_Ny.Name = "txtEff_Ny"
		Me.txtEff_Ny.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEff_Ny.Size = New System.Drawing.Size(41, 20)
		Me.txtEff_Ny.TabIndex = 17
		Me.txtEff_Ny.Text = "Text1"
		Me.txtEff_Ny.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtBOU_DTR.AcceptsReturn = True
		Me.txtBOU_DTR.BackColor = System.Drawing.SystemColors.Window
		Me.txtBOU_DTR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBOU_DTR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBOU_DTR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DTR.Location = New System.Drawing.Point(96, 128)
		Me.txtBOU_DTR.MaxLength = 0
		Me.txtBOU_DTR.Name = "txtBOU_DTR"
		Me.txtBOU_DTR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBOU_DTR.Size = New System.Drawing.Size(41, 20)
		Me.txtBOU_DTR.TabIndex = 11
		Me.txtBOU_DTR.Text = "Text1"
		Me.txtBOU_DTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtBOU_DIA.AcceptsReturn = True
		Me.txtBOU_DIA.BackColor = System.Drawing.SystemColors.Window
		Me.txtBOU_DIA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBOU_DIA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBOU_DIA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DIA.Location = New System.Drawing.Point(96, 112)
		Me.txtBOU_DIA.MaxLength = 0
		Me.txtBOU_DIA.Name = "txtBOU_DIA"
		Me.txtBOU_DIA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBOU_DIA.Size = New System.Drawing.Size(41, 20)
		Me.txtBOU_DIA.TabIndex = 10
		Me.txtBOU_DIA.Text = "Text1"
		Me.txtBOU_DIA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtLZ.AcceptsReturn = True
		Me.txtLZ.BackColor = System.Drawing.SystemColors.Window
		Me.txtLZ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLZ.Location = New System.Drawing.Point(96, 64)
		Me.txtLZ.MaxLength = 0
		Me.txtLZ.Name = "txtLZ"
		Me.txtLZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLZ.Size = New System.Drawing.Size(41, 20)
		Me.txtLZ.TabIndex = 3
		Me.txtLZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtLX.AcceptsReturn = True
		Me.txtLX.BackColor = System.Drawing.SystemColors.Window
		Me.txtLX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLX.Location = New System.Drawing.Point(96, 48)
		Me.txtLX.MaxLength = 0
		Me.txtLX.Name = "txtLX"
		Me.txtLX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLX.Size = New System.Drawing.Size(41, 20)
		Me.txtLX.TabIndex = 0
		Me.txtLX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgLOAD.Location = New System.Drawing.Point(136, 16)
		Me.imgLOAD.Name = "imgLOAD"
		Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
		Me.imgLOAD.TabIndex = 81
		Me.imgLOAD.TabStop = False
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(0, 0)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
		Me.imgAUTOCALCUL_ON.TabIndex = 82
		Me.imgAUTOCALCUL_ON.TabStop = False
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(24, 0)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
		Me.imgAUTOCALCUL_OFF.TabIndex = 83
		Me.imgAUTOCALCUL_OFF.TabStop = False
		Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSAVE.Location = New System.Drawing.Point(168, 16)
		Me.imgSAVE.Name = "imgSAVE"
		Me.imgSAVE.Size = New System.Drawing.Size(17, 17)
		Me.imgSAVE.TabIndex = 84
		Me.imgSAVE.TabStop = False
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(24, 0)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 85
		Me.imgQUIT.TabStop = False
		Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVISION.Location = New System.Drawing.Point(144, 0)
		Me.imgVISION.Name = "imgVISION"
		Me.imgVISION.Size = New System.Drawing.Size(25, 17)
		Me.imgVISION.TabIndex = 86
		Me.imgVISION.TabStop = False
		Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTRACER.Location = New System.Drawing.Point(176, 0)
		Me.imgTRACER.Name = "imgTRACER"
		Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
		Me.imgTRACER.TabIndex = 87
		Me.imgTRACER.TabStop = False
		Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDISP.Location = New System.Drawing.Point(200, 14)
		Me.imgDISP.Name = "imgDISP"
		Me.imgDISP.Size = New System.Drawing.Size(25, 25)
		Me.imgDISP.TabIndex = 88
		Me.imgDISP.TabStop = False
		Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgNOTE.Location = New System.Drawing.Point(248, 0)
		Me.imgNOTE.Name = "imgNOTE"
		Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
		Me.imgNOTE.TabIndex = 89
		Me.imgNOTE.TabStop = False
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(224, 0)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 90
		Me.imgAIDE.TabStop = False
		Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPPLIQUER.Location = New System.Drawing.Point(96, 0)
		Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
		Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
		Me.imgAPPLIQUER.TabIndex = 91
		Me.imgAPPLIQUER.TabStop = False
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(56, 0)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 92
		Me.imgVALIDER.TabStop = False
		Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEFFORTS.Location = New System.Drawing.Point(0, 0)
		Me.imgEFFORTS.Name = "imgEFFORTS"
		Me.imgEFFORTS.Size = New System.Drawing.Size(25, 25)
		Me.imgEFFORTS.TabIndex = 93
		Me.imgEFFORTS.TabStop = False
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
		Me._lblGrp_2.TabIndex = 63
		Me._lblGrp_2.Text = "groupe2"
		Me.lblGROUPES.AutoSize = True
		Me.lblGROUPES.BackColor = System.Drawing.Color.Transparent
		Me.lblGROUPES.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGROUPES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGROUPES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGROUPES.Location = New System.Drawing.Point(8, 176)
		Me.lblGROUPES.Name = "lblGROUPES"
		Me.lblGROUPES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGROUPES.Size = New System.Drawing.Size(47, 14)
		Me.lblGROUPES.TabIndex = 60
		Me.lblGROUPES.Text = "groupes"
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
		Me._lblGrp_3.TabIndex = 50
		Me._lblGrp_3.Text = "groupe3"
		Me.lblEZ.AutoSize = True
		Me.lblEZ.BackColor = System.Drawing.Color.Transparent
		Me.lblEZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEZ.Location = New System.Drawing.Point(8, 372)
		Me.lblEZ.Name = "lblEZ"
		Me.lblEZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEZ.Size = New System.Drawing.Size(42, 14)
		Me.lblEZ.TabIndex = 48
		Me.lblEZ.Text = "écart/Z"
		Me.lblNZ.AutoSize = True
		Me.lblNZ.BackColor = System.Drawing.Color.Transparent
		Me.lblNZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNZ.Location = New System.Drawing.Point(8, 353)
		Me.lblNZ.Name = "lblNZ"
		Me.lblNZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNZ.Size = New System.Drawing.Size(53, 14)
		Me.lblNZ.TabIndex = 46
		Me.lblNZ.Text = "nombre/Z"
		Me.lblDZ.AutoSize = True
		Me.lblDZ.BackColor = System.Drawing.Color.Transparent
		Me.lblDZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDZ.Location = New System.Drawing.Point(8, 334)
		Me.lblDZ.Name = "lblDZ"
		Me.lblDZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDZ.Size = New System.Drawing.Size(61, 14)
		Me.lblDZ.TabIndex = 43
		Me.lblDZ.Text = "décalage/Z"
		Me.lblEX.AutoSize = True
		Me.lblEX.BackColor = System.Drawing.Color.Transparent
		Me.lblEX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEX.Location = New System.Drawing.Point(8, 310)
		Me.lblEX.Name = "lblEX"
		Me.lblEX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEX.Size = New System.Drawing.Size(42, 14)
		Me.lblEX.TabIndex = 41
		Me.lblEX.Text = "écart/X"
		Me.lblNx.AutoSize = True
		Me.lblNx.BackColor = System.Drawing.Color.Transparent
		Me.lblNx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNx.Location = New System.Drawing.Point(8, 291)
		Me.lblNx.Name = "lblNx"
		Me.lblNx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNx.Size = New System.Drawing.Size(53, 14)
		Me.lblNx.TabIndex = 39
		Me.lblNx.Text = "nombre/X"
		Me.lblDX.AutoSize = True
		Me.lblDX.BackColor = System.Drawing.Color.Transparent
		Me.lblDX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDX.Location = New System.Drawing.Point(8, 272)
		Me.lblDX.Name = "lblDX"
		Me.lblDX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDX.Size = New System.Drawing.Size(61, 14)
		Me.lblDX.TabIndex = 37
		Me.lblDX.Text = "décalage/X"
		Me.lblAlignZ.AutoSize = True
		Me.lblAlignZ.BackColor = System.Drawing.Color.Transparent
		Me.lblAlignZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAlignZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAlignZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAlignZ.Location = New System.Drawing.Point(8, 248)
		Me.lblAlignZ.Name = "lblAlignZ"
		Me.lblAlignZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAlignZ.Size = New System.Drawing.Size(41, 14)
		Me.lblAlignZ.TabIndex = 34
		Me.lblAlignZ.Text = "Align/Z"
		Me.lblAlignX.AutoSize = True
		Me.lblAlignX.BackColor = System.Drawing.Color.Transparent
		Me.lblAlignX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAlignX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAlignX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAlignX.Location = New System.Drawing.Point(8, 232)
		Me.lblAlignX.Name = "lblAlignX"
		Me.lblAlignX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAlignX.Size = New System.Drawing.Size(41, 14)
		Me.lblAlignX.TabIndex = 33
		Me.lblAlignX.Text = "Align/X"
		Me.lblPointsZ.AutoSize = True
		Me.lblPointsZ.BackColor = System.Drawing.Color.Transparent
		Me.lblPointsZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPointsZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPointsZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPointsZ.Location = New System.Drawing.Point(8, 208)
		Me.lblPointsZ.Name = "lblPointsZ"
		Me.lblPointsZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPointsZ.Size = New System.Drawing.Size(46, 14)
		Me.lblPointsZ.TabIndex = 32
		Me.lblPointsZ.Text = "Points/Z"
		Me._lblGrp_1.AutoSize = True
		Me._lblGrp_1.BackColor = System.Drawing.Color.Transparent
		Me._lblGrp_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGrp_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGrp_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGrp.SetIndex(Me._lblGrp_1, CType(1, Short))
		Me._lblGrp_1.Location = New System.Drawing.Point(72, 176)
		Me._lblGrp_1.Name = "_lblGrp_1"
		Me._lblGrp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGrp_1.Size = New System.Drawing.Size(53, 14)
		Me._lblGrp_1.TabIndex = 30
		Me._lblGrp_1.Text = "groupe1"
		Me.lblPointsX.AutoSize = True
		Me.lblPointsX.BackColor = System.Drawing.Color.Transparent
		Me.lblPointsX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPointsX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPointsX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPointsX.Location = New System.Drawing.Point(8, 192)
		Me.lblPointsX.Name = "lblPointsX"
		Me.lblPointsX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPointsX.Size = New System.Drawing.Size(46, 14)
		Me.lblPointsX.TabIndex = 29
		Me.lblPointsX.Text = "Points/X"
		Me.lblModeCalcul.AutoSize = True
		Me.lblModeCalcul.BackColor = System.Drawing.Color.Transparent
		Me.lblModeCalcul.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModeCalcul.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblModeCalcul.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModeCalcul.Location = New System.Drawing.Point(8, 80)
		Me.lblModeCalcul.Name = "lblModeCalcul"
		Me.lblModeCalcul.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModeCalcul.Size = New System.Drawing.Size(36, 14)
		Me.lblModeCalcul.TabIndex = 27
		Me.lblModeCalcul.Text = "Calcul"
		Me._URTF_MOM_2.AutoSize = True
		Me._URTF_MOM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_MOM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_MOM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_MOM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_MOM.SetIndex(Me._URTF_MOM_2, CType(2, Short))
		Me._URTF_MOM_2.Location = New System.Drawing.Point(392, 91)
		Me._URTF_MOM_2.Name = "_URTF_MOM_2"
		Me._URTF_MOM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_MOM_2.Size = New System.Drawing.Size(35, 14)
		Me._URTF_MOM_2.TabIndex = 24
		Me._URTF_MOM_2.Text = "umom"
		Me.lblEFF_Mx.AutoSize = True
		Me.lblEFF_Mx.BackColor = System.Drawing.Color.Transparent
		Me.lblEFF_Mx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEFF_Mx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEFF_Mx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEFF_Mx.Location = New System.Drawing.Point(266, 91)
		Me.lblEFF_Mx.Name = "lblEFF_Mx"
		Me.lblEFF_Mx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEFF_Mx.Size = New System.Drawing.Size(99, 14)
		Me.lblEFF_Mx.TabIndex = 22
		Me.lblEFF_Mx.Text = "#-820# Mx''moment"
		Me._URTF_MOM_0.AutoSize = True
		Me._URTF_MOM_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_MOM_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_MOM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_MOM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_MOM.SetIndex(Me._URTF_MOM_0, CType(0, Short))
		Me._URTF_MOM_0.Location = New System.Drawing.Point(392, 72)
		Me._URTF_MOM_0.Name = "_URTF_MOM_0"
		Me._URTF_MOM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_MOM_0.Size = New System.Drawing.Size(35, 14)
		Me._URTF_MOM_0.TabIndex = 21
		Me._URTF_MOM_0.Text = "umom"
		Me.lblEFF_Mz.AutoSize = True
		Me.lblEFF_Mz.BackColor = System.Drawing.Color.Transparent
		Me.lblEFF_Mz.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEFF_Mz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEFF_Mz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEFF_Mz.Location = New System.Drawing.Point(266, 72)
		Me.lblEFF_Mz.Name = "lblEFF_Mz"
		Me.lblEFF_Mz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEFF_Mz.Size = New System.Drawing.Size(99, 14)
		Me.lblEFF_Mz.TabIndex = 19
		Me.lblEFF_Mz.Text = "#-820# Mz''moment"
		Me._URTF_EFP_0.AutoSize = True
		Me._URTF_EFP_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_EFP_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_EFP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_EFP_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_EFP.SetIndex(Me._URTF_EFP_0, CType(0, Short))
		Me._URTF_EFP_0.Location = New System.Drawing.Point(392, 56)
		Me._URTF_EFP_0.Name = "_URTF_EFP_0"
		Me._URTF_EFP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_EFP_0.Size = New System.Drawing.Size(29, 14)
		Me._URTF_EFP_0.TabIndex = 18
		Me._URTF_EFP_0.Text = "uefp"
		Me.lblEff_Ny.AutoSize = True
		Me.lblEff_Ny.BackColor = System.Drawing.Color.Transparent
		Me.lblEff_Ny.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEff_Ny.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEff_Ny.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEff_Ny.Location = New System.Drawing.Point(266, 56)
		Me.lblEff_Ny.Name = "lblEff_Ny"
		Me.lblEff_Ny.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEff_Ny.Size = New System.Drawing.Size(88, 14)
		Me.lblEff_Ny.TabIndex = 16
		Me.lblEff_Ny.Text = "#-881# Ny''effort"
		Me.lblEfforts.AutoSize = True
		Me.lblEfforts.BackColor = System.Drawing.Color.Transparent
		Me.lblEfforts.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEfforts.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEfforts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEfforts.Location = New System.Drawing.Point(266, 40)
		Me.lblEfforts.Name = "lblEfforts"
		Me.lblEfforts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEfforts.Size = New System.Drawing.Size(85, 14)
		Me.lblEfforts.TabIndex = 15
		Me.lblEfforts.Text = "#-477#''efforts"
		Me.lblBOU_nbgrp.AutoSize = True
		Me.lblBOU_nbgrp.BackColor = System.Drawing.Color.Transparent
		Me.lblBOU_nbgrp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBOU_nbgrp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBOU_nbgrp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_nbgrp.Location = New System.Drawing.Point(8, 152)
		Me.lblBOU_nbgrp.Name = "lblBOU_nbgrp"
		Me.lblBOU_nbgrp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBOU_nbgrp.Size = New System.Drawing.Size(141, 14)
		Me.lblBOU_nbgrp.TabIndex = 14
		Me.lblBOU_nbgrp.Text = "#-473# #-456#''nombre,files"
		Me._URTF_DIM_3.AutoSize = True
		Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
		Me._URTF_DIM_3.Location = New System.Drawing.Point(144, 128)
		Me._URTF_DIM_3.Name = "_URTF_DIM_3"
		Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_3.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_3.TabIndex = 13
		Me._URTF_DIM_3.Text = "udim3"
		Me._URTF_DIM_2.AutoSize = True
		Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
		Me._URTF_DIM_2.Location = New System.Drawing.Point(144, 112)
		Me._URTF_DIM_2.Name = "_URTF_DIM_2"
		Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_2.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_2.TabIndex = 12
		Me._URTF_DIM_2.Text = "udim2"
		Me.lblBou_Dtr.AutoSize = True
		Me.lblBou_Dtr.BackColor = System.Drawing.Color.Transparent
		Me.lblBou_Dtr.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBou_Dtr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBou_Dtr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBou_Dtr.Location = New System.Drawing.Point(8, 128)
		Me.lblBou_Dtr.Name = "lblBou_Dtr"
		Me.lblBou_Dtr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBou_Dtr.Size = New System.Drawing.Size(145, 14)
		Me.lblBou_Dtr.TabIndex = 9
		Me.lblBou_Dtr.Text = "#-732# #-735#''diamètre,trou"
		Me.lblBOU_Dia.AutoSize = True
		Me.lblBOU_Dia.BackColor = System.Drawing.Color.Transparent
		Me.lblBOU_Dia.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBOU_Dia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBOU_Dia.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_Dia.Location = New System.Drawing.Point(8, 112)
		Me.lblBOU_Dia.Name = "lblBOU_Dia"
		Me.lblBOU_Dia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBOU_Dia.Size = New System.Drawing.Size(164, 14)
		Me.lblBOU_Dia.TabIndex = 8
		Me.lblBOU_Dia.Text = "#-732# #-613#''diamètre,boulons"
		Me.lblBOU.AutoSize = True
		Me.lblBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU.Location = New System.Drawing.Point(8, 96)
		Me.lblBOU.Name = "lblBOU"
		Me.lblBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBOU.Size = New System.Drawing.Size(92, 14)
		Me.lblBOU.TabIndex = 7
		Me.lblBOU.Text = "#-613#''boulons"
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 32)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(84, 14)
		Me.Label8.TabIndex = 6
		Me.Label8.Text = "#-656#''Platine"
		Me._URTF_DIM_1.AutoSize = True
		Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
		Me._URTF_DIM_1.Location = New System.Drawing.Point(144, 64)
		Me._URTF_DIM_1.Name = "_URTF_DIM_1"
		Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_1.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_1.TabIndex = 5
		Me._URTF_DIM_1.Text = "udim1"
		Me._URTF_DIM_0.AutoSize = True
		Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
		Me._URTF_DIM_0.Location = New System.Drawing.Point(144, 48)
		Me._URTF_DIM_0.Name = "_URTF_DIM_0"
		Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_0.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_0.TabIndex = 4
		Me._URTF_DIM_0.Text = "udim0"
		Me.lblLZ.AutoSize = True
		Me.lblLZ.BackColor = System.Drawing.Color.Transparent
		Me.lblLZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLZ.Location = New System.Drawing.Point(8, 64)
		Me.lblLZ.Name = "lblLZ"
		Me.lblLZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLZ.Size = New System.Drawing.Size(96, 14)
		Me.lblLZ.TabIndex = 2
		Me.lblLZ.Text = "#-654# z''longueur"
		Me.lblLX.AutoSize = True
		Me.lblLX.BackColor = System.Drawing.Color.Transparent
		Me.lblLX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLX.Location = New System.Drawing.Point(8, 48)
		Me.lblLX.Name = "lblLX"
		Me.lblLX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLX.Size = New System.Drawing.Size(96, 14)
		Me.lblLX.TabIndex = 1
		Me.lblLX.Text = "#-654# x''longueur"
		Me._upd_txtNX_1.Location = New System.Drawing.Point(104, 291)
		Me._upd_txtNX_1.Name = "_upd_txtNX_1"
		Me._upd_txtNX_1.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNX_1.TabIndex = 94
		Me._upd_txtNZ_1.Location = New System.Drawing.Point(104, 353)
		Me._upd_txtNZ_1.Name = "_upd_txtNZ_1"
		Me._upd_txtNZ_1.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNZ_1.TabIndex = 95
		Me._upd_txtNX_2.Location = New System.Drawing.Point(160, 291)
		Me._upd_txtNX_2.Name = "_upd_txtNX_2"
		Me._upd_txtNX_2.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNX_2.TabIndex = 96
		Me._upd_txtNZ_2.Location = New System.Drawing.Point(160, 353)
		Me._upd_txtNZ_2.Name = "_upd_txtNZ_2"
		Me._upd_txtNZ_2.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNZ_2.TabIndex = 97
		Me._upd_txtNZ_3.Location = New System.Drawing.Point(216, 353)
		Me._upd_txtNZ_3.Name = "_upd_txtNZ_3"
		Me._upd_txtNZ_3.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNZ_3.TabIndex = 99
		Me._upd_txtNX_3.Location = New System.Drawing.Point(216, 291)
		Me._upd_txtNX_3.Name = "_upd_txtNX_3"
		Me._upd_txtNX_3.Size = New System.Drawing.Size(17, 20)
		Me._upd_txtNX_3.TabIndex = 98
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(476, 400)
		Me.ControlBox = False
		Me.Controls.Add(Me._upd_txtNZ_3)
		Me.Controls.Add(Me._upd_txtNX_3)
		Me.Controls.Add(Me._upd_txtNZ_2)
		Me.Controls.Add(Me._upd_txtNX_2)
		Me.Controls.Add(Me._upd_txtNZ_1)
		Me.Controls.Add(Me._upd_txtNX_1)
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
		Me.Controls.Add(Me._cmbPointZ_2)
		Me.Controls.Add(Me._cmbPointX_2)
		Me.Controls.Add(Me._txtNZ_2)
		Me.Controls.Add(Me._txtEZ_3)
		Me.Controls.Add(Me._txtNZ_1)
		Me.Controls.Add(Me._txtDZ_3)
		Me.Controls.Add(Me._txtEX_3)
		Me.Controls.Add(Me._txtNX_3)
		Me.Controls.Add(Me._txtDX_3)
		Me.Controls.Add(Me._cmbAlignZ_3)
		Me.Controls.Add(Me._cmbAlignX_3)
		Me.Controls.Add(Me._cmbPointZ_3)
		Me.Controls.Add(Me._cmbPointX_3)
		Me.Controls.Add(Me._txtEZ_1)
		Me.Controls.Add(Me._txtNZ_3)
		Me.Controls.Add(Me._txtDZ_1)
		Me.Controls.Add(Me._txtEX_1)
		Me.Controls.Add(Me._txtNX_1)
		Me.Controls.Add(Me._txtDX_1)
		Me.Controls.Add(Me._cmbAlignZ_1)
		Me.Controls.Add(Me._cmbAlignX_1)
		Me.Controls.Add(Me._cmbPointZ_1)
		Me.Controls.Add(Me._cmbPointX_1)
		Me.Controls.Add(Me.cmbModeCalcul)
		Me.Controls.Add(Me.cmbBOU_nbgrp)
		Me.Controls.Add(Me.txtEFF_Mx)
		Me.Controls.Add(Me.txtEFF_Mz)
		Me.Controls.Add(Me.txtEff_Ny)
		Me.Controls.Add(Me.txtBOU_DTR)
		Me.Controls.Add(Me.txtBOU_DIA)
		Me.Controls.Add(Me.txtLZ)
		Me.Controls.Add(Me.txtLX)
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
		Me.Controls.Add(Me.lblPointsZ)
		Me.Controls.Add(Me._lblGrp_1)
		Me.Controls.Add(Me.lblPointsX)
		Me.Controls.Add(Me.lblModeCalcul)
		Me.Controls.Add(Me._URTF_MOM_2)
		Me.Controls.Add(Me.lblEFF_Mx)
		Me.Controls.Add(Me._URTF_MOM_0)
		Me.Controls.Add(Me.lblEFF_Mz)
		Me.Controls.Add(Me._URTF_EFP_0)
		Me.Controls.Add(Me.lblEff_Ny)
		Me.Controls.Add(Me.lblEfforts)
		Me.Controls.Add(Me.lblBOU_nbgrp)
		Me.Controls.Add(Me._URTF_DIM_3)
		Me.Controls.Add(Me._URTF_DIM_2)
		Me.Controls.Add(Me.lblBou_Dtr)
		Me.Controls.Add(Me.lblBOU_Dia)
		Me.Controls.Add(Me.lblBOU)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me._URTF_DIM_1)
		Me.Controls.Add(Me._URTF_DIM_0)
		Me.Controls.Add(Me.lblLZ)
		Me.Controls.Add(Me.lblLX)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Name = "BL15"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tag = "BL15"
		Me.Text = "#042#''Platine+Boulons en flexion composée"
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
		CType(Me.cmbPointX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbPointZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblGrp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNZ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNX_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNZ_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNX_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNZ_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNZ_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._upd_txtNX_3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
