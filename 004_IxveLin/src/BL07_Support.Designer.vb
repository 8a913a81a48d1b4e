Partial Class BL07
	Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		lblRenAileSup_mat.Location = New System.Drawing.Point(32, 107)
		lblRenAileSup_mat.Name = "lblRenAileSup_mat"
		lblRenAileSup_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileSup_mat.Size = New System.Drawing.Size(62, 14)
		lblRenAileSup_mat.TabIndex = 80
		lblRenAileSup_mat.Text = "#-549#''mat"
		lblRenAileInf_Lng_Ini.AutoSize = True
		lblRenAileInf_Lng_Ini.BackColor = System.Drawing.SystemColors.Control
		lblRenAileInf_Lng_Ini.Cursor = System.Windows.Forms.Cursors.Default
		lblRenAileInf_Lng_Ini.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRenAileInf_Lng_Ini.ForeColor = System.Drawing.SystemColors.ControlText
		lblRenAileInf_Lng_Ini.Location = New System.Drawing.Point(32, 195)
		lblRenAileInf_Lng_Ini.Name = "lblRenAileInf_Lng_Ini"
		lblRenAileInf_Lng_Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileInf_Lng_Ini.Size = New System.Drawing.Size(69, 14)
		lblRenAileInf_Lng_Ini.TabIndex = 79
		lblRenAileInf_Lng_Ini.Text = "#-655#''Long"
		lblRenAileSup_Lng_Ini.AutoSize = True
		lblRenAileSup_Lng_Ini.BackColor = System.Drawing.SystemColors.Control
		lblRenAileSup_Lng_Ini.Cursor = System.Windows.Forms.Cursors.Default
		lblRenAileSup_Lng_Ini.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRenAileSup_Lng_Ini.ForeColor = System.Drawing.SystemColors.ControlText
		lblRenAileSup_Lng_Ini.Location = New System.Drawing.Point(32, 83)
		lblRenAileSup_Lng_Ini.Name = "lblRenAileSup_Lng_Ini"
		lblRenAileSup_Lng_Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileSup_Lng_Ini.Size = New System.Drawing.Size(69, 14)
		lblRenAileSup_Lng_Ini.TabIndex = 78
		lblRenAileSup_Lng_Ini.Text = "#-655#''Long"
		lblRenAileInf_E.AutoSize = True
		lblRenAileInf_E.BackColor = System.Drawing.SystemColors.Control
		lblRenAileInf_E.Cursor = System.Windows.Forms.Cursors.Default
		lblRenAileInf_E.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRenAileInf_E.ForeColor = System.Drawing.SystemColors.ControlText
		lblRenAileInf_E.Location = New System.Drawing.Point(32, 147)
		lblRenAileInf_E.Name = "lblRenAileInf_E"
		lblRenAileInf_E.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileInf_E.Size = New System.Drawing.Size(160, 14)
		lblRenAileInf_E.TabIndex = 77
		lblRenAileInf_E.Text = "#-670# (%U_DIM%)''épaisseurs"
		lblRenAileSup_E.AutoSize = True
		lblRenAileSup_E.BackColor = System.Drawing.SystemColors.Control
		lblRenAileSup_E.Cursor = System.Windows.Forms.Cursors.Default
		lblRenAileSup_E.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRenAileSup_E.ForeColor = System.Drawing.SystemColors.ControlText
		lblRenAileSup_E.Location = New System.Drawing.Point(32, 35)
		lblRenAileSup_E.Name = "lblRenAileSup_E"
		lblRenAileSup_E.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileSup_E.Size = New System.Drawing.Size(160, 14)
		lblRenAileSup_E.TabIndex = 75
		lblRenAileSup_E.Text = "#-670# (%U_DIM%)''épaisseurs"
		lblRenAileInf.AutoSize = True
		lblRenAileInf.BackColor = System.Drawing.SystemColors.Control
		lblRenAileInf.Cursor = System.Windows.Forms.Cursors.Default
		lblRenAileInf.Font = New System.Drawing.Font("Arial", 8.25!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRenAileInf.ForeColor = System.Drawing.SystemColors.ControlText
		lblRenAileInf.Location = New System.Drawing.Point(8, 128)
		lblRenAileInf.Name = "lblRenAileInf"
		lblRenAileInf.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileInf.Size = New System.Drawing.Size(96, 14)
		lblRenAileInf.TabIndex = 74
		lblRenAileInf.Text = "#-664#''dessous"
		lblRenAileSup.AutoSize = True
		lblRenAileSup.BackColor = System.Drawing.SystemColors.Control
		lblRenAileSup.Cursor = System.Windows.Forms.Cursors.Default
		lblRenAileSup.Font = New System.Drawing.Font("Arial", 8.25!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRenAileSup.ForeColor = System.Drawing.SystemColors.ControlText
		lblRenAileSup.Location = New System.Drawing.Point(10, 16)
		lblRenAileSup.Name = "lblRenAileSup"
		lblRenAileSup.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRenAileSup.Size = New System.Drawing.Size(89, 14)
		lblRenAileSup.TabIndex = 73
		lblRenAileSup.Text = "#-663#''Dessus"
		_frmRenAile_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmRenAile_0.Controls.Add(_txtRenAileInf_E_0)
		Me._frmRenAile_0.Controls.Add(_cmbRenAileInf_E_0)
		Me._frmRenAile_0.Controls.Add(_txtRenAileSup_E_0)
		Me._frmRenAile_0.Controls.Add(_cmbRenAileSup_E_0)
		Me._frmRenAile_0.Controls.Add(_txtRenAileInf_B_0)
		Me._frmRenAile_0.Controls.Add(_txtRenAileSup_B_0)
		Me._frmRenAile_0.Controls.Add(_cmb_RenAileInf_mat_0)
		Me._frmRenAile_0.Controls.Add(_cmb_RenAileSup_mat_0)
		Me._frmRenAile_0.Controls.Add(_txtRenAileInf_L_0)
		Me._frmRenAile_0.Controls.Add(_txtRenAileSup_L_0)
		Me._frmRenAile_0.Controls.Add(_cmbRenAileInf_0)
		Me._frmRenAile_0.Controls.Add(_cmbRenAileSup_0)
		Me._frmRenAile_0.Controls.Add(_urtf_dim_36)
		Me._frmRenAile_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmRenAile_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRenAile.SetIndex(_frmRenAile_0, CType(0, Short))
		_frmRenAile_0.Location = New System.Drawing.Point(339, 30)
		_frmRenAile_0.Name = "_frmRenAile_0"
		_frmRenAile_0.Padding = New System.Windows.Forms.Padding(0)
		_frmRenAile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_frmRenAile_0.Size = New System.Drawing.Size(191, 246)
		_frmRenAile_0.TabIndex = 82
		_frmRenAile_0.TabStop = False
		_frmRenAile_0.Text = "#84#''pouD"
		_txtRenAileInf_E_0.AcceptsReturn = True
		_txtRenAileInf_E_0.BackColor = System.Drawing.SystemColors.Window
		_txtRenAileInf_E_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRenAileInf_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRenAileInf_E_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileInf_E.SetIndex(_txtRenAileInf_E_0, CType(0, Short))
		_txtRenAileInf_E_0.Location = New System.Drawing.Point(80, 145)
		_txtRenAileInf_E_0.MaxLength = 0
		_txtRenAileInf_E_0.Name = "_txtRenAileInf_E_0"
		_txtRenAileInf_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRenAileInf_E_0.Size = New System.Drawing.Size(41, 20)
		_txtRenAileInf_E_0.TabIndex = 297
		_txtRenAileInf_E_0.Text = "Text1"
		_cmbRenAileInf_E_0.BackColor = System.Drawing.SystemColors.Window
		_cmbRenAileInf_E_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRenAileInf_E_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRenAileInf_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRenAileInf_E_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileInf_E.SetIndex(_cmbRenAileInf_E_0, CType(0, Short))
		_cmbRenAileInf_E_0.Location = New System.Drawing.Point(80, 144)
		_cmbRenAileInf_E_0.Name = "_cmbRenAileInf_E_0"
		_cmbRenAileInf_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRenAileInf_E_0.Size = New System.Drawing.Size(59, 22)
		_cmbRenAileInf_E_0.TabIndex = 296
		_txtRenAileSup_E_0.AcceptsReturn = True
		_txtRenAileSup_E_0.BackColor = System.Drawing.SystemColors.Window
		_txtRenAileSup_E_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRenAileSup_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRenAileSup_E_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileSup_E.SetIndex(_txtRenAileSup_E_0, CType(0, Short))
		_txtRenAileSup_E_0.Location = New System.Drawing.Point(80, 33)
		_txtRenAileSup_E_0.MaxLength = 0
		_txtRenAileSup_E_0.Name = "_txtRenAileSup_E_0"
		_txtRenAileSup_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRenAileSup_E_0.Size = New System.Drawing.Size(41, 20)
		_txtRenAileSup_E_0.TabIndex = 293
		_txtRenAileSup_E_0.Text = "Text1"
		_cmbRenAileSup_E_0.BackColor = System.Drawing.SystemColors.Window
		_cmbRenAileSup_E_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRenAileSup_E_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRenAileSup_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRenAileSup_E_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileSup_E.SetIndex(_cmbRenAileSup_E_0, CType(0, Short))
		_cmbRenAileSup_E_0.Location = New System.Drawing.Point(80, 32)
		_cmbRenAileSup_E_0.Name = "_cmbRenAileSup_E_0"
		_cmbRenAileSup_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRenAileSup_E_0.Size = New System.Drawing.Size(59, 22)
		_cmbRenAileSup_E_0.TabIndex = 292
		_txtRenAileInf_B_0.AcceptsReturn = True
		_txtRenAileInf_B_0.BackColor = System.Drawing.SystemColors.Window
		_txtRenAileInf_B_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRenAileInf_B_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRenAileInf_B_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileInf_B.SetIndex(_txtRenAileInf_B_0, CType(0, Short))
		_txtRenAileInf_B_0.Location = New System.Drawing.Point(80, 168)
		_txtRenAileInf_B_0.MaxLength = 0
		_txtRenAileInf_B_0.Name = "_txtRenAileInf_B_0"
		_txtRenAileInf_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRenAileInf_B_0.Size = New System.Drawing.Size(41, 20)
		_txtRenAileInf_B_0.TabIndex = 265
		_txtRenAileInf_B_0.Text = "Text1"
		_txtRenAileSup_B_0.AcceptsReturn = True
		_txtRenAileSup_B_0.BackColor = System.Drawing.SystemColors.Window
		_txtRenAileSup_B_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRenAileSup_B_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRenAileSup_B_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileSup_B.SetIndex(_txtRenAileSup_B_0, CType(0, Short))
		_txtRenAileSup_B_0.Location = New System.Drawing.Point(80, 56)
		_txtRenAileSup_B_0.MaxLength = 0
		_txtRenAileSup_B_0.Name = "_txtRenAileSup_B_0"
		_txtRenAileSup_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRenAileSup_B_0.Size = New System.Drawing.Size(41, 20)
		_txtRenAileSup_B_0.TabIndex = 262
		_txtRenAileSup_B_0.Text = "Text1"
		_cmb_RenAileInf_mat_0.BackColor = System.Drawing.SystemColors.Window
		_cmb_RenAileInf_mat_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmb_RenAileInf_mat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmb_RenAileInf_mat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmb_RenAileInf_mat_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_RenAileInf_mat.SetIndex(_cmb_RenAileInf_mat_0, CType(0, Short))
		_cmb_RenAileInf_mat_0.Location = New System.Drawing.Point(8, 216)
		_cmb_RenAileInf_mat_0.Name = "_cmb_RenAileInf_mat_0"
		_cmb_RenAileInf_mat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmb_RenAileInf_mat_0.Size = New System.Drawing.Size(113, 22)
		_cmb_RenAileInf_mat_0.TabIndex = 88
		_cmb_RenAileSup_mat_0.BackColor = System.Drawing.SystemColors.Window
		_cmb_RenAileSup_mat_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmb_RenAileSup_mat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmb_RenAileSup_mat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmb_RenAileSup_mat_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_RenAileSup_mat.SetIndex(_cmb_RenAileSup_mat_0, CType(0, Short))
		_cmb_RenAileSup_mat_0.Location = New System.Drawing.Point(8, 104)
		_cmb_RenAileSup_mat_0.Name = "_cmb_RenAileSup_mat_0"
		_cmb_RenAileSup_mat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmb_RenAileSup_mat_0.Size = New System.Drawing.Size(113, 22)
		_cmb_RenAileSup_mat_0.TabIndex = 87
		_txtRenAileInf_L_0.AcceptsReturn = True
		_txtRenAileInf_L_0.BackColor = System.Drawing.SystemColors.Window
		_txtRenAileInf_L_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRenAileInf_L_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRenAileInf_L_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileInf_L.SetIndex(_txtRenAileInf_L_0, CType(0, Short))
		_txtRenAileInf_L_0.Location = New System.Drawing.Point(80, 192)
		_txtRenAileInf_L_0.MaxLength = 0
		_txtRenAileInf_L_0.Name = "_txtRenAileInf_L_0"
		_txtRenAileInf_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRenAileInf_L_0.Size = New System.Drawing.Size(41, 20)
		_txtRenAileInf_L_0.TabIndex = 86
		_txtRenAileInf_L_0.Text = "Text1"
		_txtRenAileSup_L_0.AcceptsReturn = True
		_txtRenAileSup_L_0.BackColor = System.Drawing.SystemColors.Window
		_txtRenAileSup_L_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRenAileSup_L_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRenAileSup_L_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileSup_L.SetIndex(_txtRenAileSup_L_0, CType(0, Short))
		_txtRenAileSup_L_0.Location = New System.Drawing.Point(80, 80)
		_txtRenAileSup_L_0.MaxLength = 0
		_txtRenAileSup_L_0.Name = "_txtRenAileSup_L_0"
		_txtRenAileSup_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRenAileSup_L_0.Size = New System.Drawing.Size(41, 20)
		_txtRenAileSup_L_0.TabIndex = 85
		_txtRenAileSup_L_0.Text = "Text1"
		_cmbRenAileInf_0.BackColor = System.Drawing.SystemColors.Window
		_cmbRenAileInf_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRenAileInf_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRenAileInf_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRenAileInf_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileInf.SetIndex(_cmbRenAileInf_0, CType(0, Short))
		_cmbRenAileInf_0.Location = New System.Drawing.Point(8, 144)
		_cmbRenAileInf_0.Name = "_cmbRenAileInf_0"
		_cmbRenAileInf_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRenAileInf_0.Size = New System.Drawing.Size(73, 22)
		_cmbRenAileInf_0.TabIndex = 84
		_cmbRenAileSup_0.BackColor = System.Drawing.SystemColors.Window
		_cmbRenAileSup_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRenAileSup_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRenAileSup_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRenAileSup_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileSup.SetIndex(_cmbRenAileSup_0, CType(0, Short))
		_cmbRenAileSup_0.Location = New System.Drawing.Point(8, 32)
		_cmbRenAileSup_0.Name = "_cmbRenAileSup_0"
		_cmbRenAileSup_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRenAileSup_0.Size = New System.Drawing.Size(73, 22)
		_cmbRenAileSup_0.TabIndex = 83
		_urtf_dim_36.AutoSize = True
		_urtf_dim_36.BackColor = System.Drawing.SystemColors.Control
		_urtf_dim_36.Cursor = System.Windows.Forms.Cursors.Default
		_urtf_dim_36.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_urtf_dim_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(_urtf_dim_36, CType(36, Short))
		_urtf_dim_36.Location = New System.Drawing.Point(141, 36)
		_urtf_dim_36.Name = "_urtf_dim_36"
		_urtf_dim_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		_urtf_dim_36.Size = New System.Drawing.Size(41, 14)
		_urtf_dim_36.TabIndex = 260
		_urtf_dim_36.Text = "udim36"
		chk_Sym_RenAile.BackColor = System.Drawing.SystemColors.Control
		chk_Sym_RenAile.Cursor = System.Windows.Forms.Cursors.Default
		chk_Sym_RenAile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chk_Sym_RenAile.ForeColor = System.Drawing.SystemColors.ControlText
		chk_Sym_RenAile.Location = New System.Drawing.Point(339, 6)
		chk_Sym_RenAile.Name = "chk_Sym_RenAile"
		chk_Sym_RenAile.RightToLeft = System.Windows.Forms.RightToLeft.No
		chk_Sym_RenAile.Size = New System.Drawing.Size(121, 22)
		chk_Sym_RenAile.TabIndex = 169
		chk_Sym_RenAile.Text = "#-675#=#-676#"
		chk_Sym_RenAile.UseVisualStyleBackColor = False
		_SSTab_Renforts_TabPage1.Controls.Add(lblRBE_chan)
		_SSTab_Renforts_TabPage1.Controls.Add(_urtf_dim_35)
		_SSTab_Renforts_TabPage1.Controls.Add(frmRBE_lib)
		_SSTab_Renforts_TabPage1.Controls.Add(_frmRBE_0)
		_SSTab_Renforts_TabPage1.Controls.Add(_frmRBE_1)
		_SSTab_Renforts_TabPage1.Controls.Add(txtRBE_chan)
		_SSTab_Renforts_TabPage1.Controls.Add(chk_Sym_RBE)
		_SSTab_Renforts_TabPage1.Location = New System.Drawing.Point(4, 22)
		_SSTab_Renforts_TabPage1.Name = "_SSTab_Renforts_TabPage1"
		_SSTab_Renforts_TabPage1.Size = New System.Drawing.Size(570, 296)
		_SSTab_Renforts_TabPage1.TabIndex = 1
		_SSTab_Renforts_TabPage1.Text = "#89#''BouExt"
		lblRBE_chan.AutoSize = True
		lblRBE_chan.BackColor = System.Drawing.SystemColors.Control
		lblRBE_chan.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_chan.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_chan.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_chan.Location = New System.Drawing.Point(412, 39)
		lblRBE_chan.Name = "lblRBE_chan"
		lblRBE_chan.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_chan.Size = New System.Drawing.Size(98, 14)
		lblRBE_chan.TabIndex = 165
		lblRBE_chan.Text = "#-684#''Chanfreins"
		_urtf_dim_35.AutoSize = True
		_urtf_dim_35.BackColor = System.Drawing.SystemColors.Control
		_urtf_dim_35.Cursor = System.Windows.Forms.Cursors.Default
		_urtf_dim_35.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_urtf_dim_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(_urtf_dim_35, CType(35, Short))
		_urtf_dim_35.Location = New System.Drawing.Point(522, 39)
		_urtf_dim_35.Name = "_urtf_dim_35"
		_urtf_dim_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		_urtf_dim_35.Size = New System.Drawing.Size(41, 14)
		_urtf_dim_35.TabIndex = 167
		_urtf_dim_35.Text = "udim34"
		frmRBE_lib.BackColor = System.Drawing.SystemColors.Control
		frmRBE_lib.Controls.Add(lblRBE_inf_h)
		frmRBE_lib.Controls.Add(lblRBE_sup_h)
		frmRBE_lib.Controls.Add(lblRBE_inf_e)
		frmRBE_lib.Controls.Add(lblRBE_sup_e)
		frmRBE_lib.Controls.Add(lblRBE_sup)
		frmRBE_lib.Controls.Add(lblRBE_inf)
		frmRBE_lib.Controls.Add(lblRBE_sup_lng)
		frmRBE_lib.Controls.Add(lblRBE_inf_lng)
		frmRBE_lib.Controls.Add(lblRBE_sup_mat)
		frmRBE_lib.Controls.Add(lblRBE_inf_mat)
		frmRBE_lib.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		frmRBE_lib.ForeColor = System.Drawing.SystemColors.ControlText
		frmRBE_lib.Location = New System.Drawing.Point(146, 26)
		frmRBE_lib.Name = "frmRBE_lib"
		frmRBE_lib.Padding = New System.Windows.Forms.Padding(0)
		frmRBE_lib.RightToLeft = System.Windows.Forms.RightToLeft.No
		frmRBE_lib.Size = New System.Drawing.Size(139, 241)
		frmRBE_lib.TabIndex = 138
		frmRBE_lib.TabStop = False
		lblRBE_inf_h.AutoSize = True
		lblRBE_inf_h.BackColor = System.Drawing.SystemColors.Control
		lblRBE_inf_h.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_inf_h.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_inf_h.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_inf_h.Location = New System.Drawing.Point(18, 194)
		lblRBE_inf_h.Name = "lblRBE_inf_h"
		lblRBE_inf_h.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_inf_h.Size = New System.Drawing.Size(82, 14)
		lblRBE_inf_h.TabIndex = 162
		lblRBE_inf_h.Text = "#-672#''hauteur"
		lblRBE_sup_h.AutoSize = True
		lblRBE_sup_h.BackColor = System.Drawing.SystemColors.Control
		lblRBE_sup_h.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_sup_h.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_sup_h.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_sup_h.Location = New System.Drawing.Point(18, 81)
		lblRBE_sup_h.Name = "lblRBE_sup_h"
		lblRBE_sup_h.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_sup_h.Size = New System.Drawing.Size(82, 14)
		lblRBE_sup_h.TabIndex = 161
		lblRBE_sup_h.Text = "#-672#''hauteur"
		lblRBE_inf_e.AutoSize = True
		lblRBE_inf_e.BackColor = System.Drawing.SystemColors.Control
		lblRBE_inf_e.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_inf_e.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_inf_e.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_inf_e.Location = New System.Drawing.Point(18, 149)
		lblRBE_inf_e.Name = "lblRBE_inf_e"
		lblRBE_inf_e.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_inf_e.Size = New System.Drawing.Size(160, 14)
		lblRBE_inf_e.TabIndex = 148
		lblRBE_inf_e.Text = "#-670# (%U_DIM%)''épaisseurs"
		lblRBE_sup_e.AutoSize = True
		lblRBE_sup_e.BackColor = System.Drawing.SystemColors.Control
		lblRBE_sup_e.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_sup_e.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_sup_e.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_sup_e.Location = New System.Drawing.Point(18, 36)
		lblRBE_sup_e.Name = "lblRBE_sup_e"
		lblRBE_sup_e.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_sup_e.Size = New System.Drawing.Size(160, 14)
		lblRBE_sup_e.TabIndex = 147
		lblRBE_sup_e.Text = "#-670# (%U_DIM%)''épaisseurs"
		lblRBE_sup.AutoSize = True
		lblRBE_sup.BackColor = System.Drawing.SystemColors.Control
		lblRBE_sup.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_sup.Font = New System.Drawing.Font("Arial", 8.25!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_sup.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_sup.Location = New System.Drawing.Point(2, 16)
		lblRBE_sup.Name = "lblRBE_sup"
		lblRBE_sup.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_sup.Size = New System.Drawing.Size(89, 14)
		lblRBE_sup.TabIndex = 144
		lblRBE_sup.Text = "#-663#''Dessus"
		lblRBE_inf.AutoSize = True
		lblRBE_inf.BackColor = System.Drawing.SystemColors.Control
		lblRBE_inf.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_inf.Font = New System.Drawing.Font("Arial", 8.25!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_inf.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_inf.Location = New System.Drawing.Point(2, 130)
		lblRBE_inf.Name = "lblRBE_inf"
		lblRBE_inf.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_inf.Size = New System.Drawing.Size(96, 14)
		lblRBE_inf.TabIndex = 143
		lblRBE_inf.Text = "#-664#''dessous"
		lblRBE_sup_lng.AutoSize = True
		lblRBE_sup_lng.BackColor = System.Drawing.SystemColors.Control
		lblRBE_sup_lng.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_sup_lng.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_sup_lng.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_sup_lng.Location = New System.Drawing.Point(18, 59)
		lblRBE_sup_lng.Name = "lblRBE_sup_lng"
		lblRBE_sup_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_sup_lng.Size = New System.Drawing.Size(69, 14)
		lblRBE_sup_lng.TabIndex = 142
		lblRBE_sup_lng.Text = "#-655#''Long"
		lblRBE_inf_lng.AutoSize = True
		lblRBE_inf_lng.BackColor = System.Drawing.SystemColors.Control
		lblRBE_inf_lng.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_inf_lng.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_inf_lng.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_inf_lng.Location = New System.Drawing.Point(18, 172)
		lblRBE_inf_lng.Name = "lblRBE_inf_lng"
		lblRBE_inf_lng.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_inf_lng.Size = New System.Drawing.Size(69, 14)
		lblRBE_inf_lng.TabIndex = 141
		lblRBE_inf_lng.Text = "#-655#''Long"
		lblRBE_sup_mat.AutoSize = True
		lblRBE_sup_mat.BackColor = System.Drawing.SystemColors.Control
		lblRBE_sup_mat.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_sup_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_sup_mat.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_sup_mat.Location = New System.Drawing.Point(18, 103)
		lblRBE_sup_mat.Name = "lblRBE_sup_mat"
		lblRBE_sup_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_sup_mat.Size = New System.Drawing.Size(62, 14)
		lblRBE_sup_mat.TabIndex = 140
		lblRBE_sup_mat.Text = "#-549#''mat"
		lblRBE_inf_mat.AutoSize = True
		lblRBE_inf_mat.BackColor = System.Drawing.SystemColors.Control
		lblRBE_inf_mat.Cursor = System.Windows.Forms.Cursors.Default
		lblRBE_inf_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblRBE_inf_mat.ForeColor = System.Drawing.SystemColors.ControlText
		lblRBE_inf_mat.Location = New System.Drawing.Point(18, 216)
		lblRBE_inf_mat.Name = "lblRBE_inf_mat"
		lblRBE_inf_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRBE_inf_mat.Size = New System.Drawing.Size(62, 14)
		lblRBE_inf_mat.TabIndex = 139
		lblRBE_inf_mat.Text = "#-549#''mat"
		_frmRBE_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmRBE_0.Controls.Add(_txtRBE_e_2)
		Me._frmRBE_0.Controls.Add(_cmbRBE_e_2)
		Me._frmRBE_0.Controls.Add(_txtRBE_e_0)
		Me._frmRBE_0.Controls.Add(_cmbRBE_e_0)
		Me._frmRBE_0.Controls.Add(_txtRBE_h_2)
		Me._frmRBE_0.Controls.Add(_txtRBE_h_0)
		Me._frmRBE_0.Controls.Add(_cmbRBE_mat_2)
		Me._frmRBE_0.Controls.Add(_txtRBE_lng_2)
		Me._frmRBE_0.Controls.Add(_cmbRBE_mat_0)
		Me._frmRBE_0.Controls.Add(_txtRBE_lng_0)
		Me._frmRBE_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_frmRBE_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRBE.SetIndex(_frmRBE_0, CType(0, Short))
		_frmRBE_0.Location = New System.Drawing.Point(284, 26)
		_frmRBE_0.Name = "_frmRBE_0"
		_frmRBE_0.Padding = New System.Windows.Forms.Padding(0)
		_frmRBE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_frmRBE_0.Size = New System.Drawing.Size(123, 241)
		_frmRBE_0.TabIndex = 145
		_frmRBE_0.TabStop = False
		_frmRBE_0.Text = "#84#''pouD"
		_txtRBE_e_2.AcceptsReturn = True
		_txtRBE_e_2.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_e_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_e_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_e_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_e.SetIndex(_txtRBE_e_2, CType(2, Short))
		_txtRBE_e_2.Location = New System.Drawing.Point(10, 146)
		_txtRBE_e_2.MaxLength = 0
		_txtRBE_e_2.Name = "_txtRBE_e_2"
		_txtRBE_e_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_e_2.Size = New System.Drawing.Size(41, 20)
		_txtRBE_e_2.TabIndex = 305
		_txtRBE_e_2.Text = "Text1"
		_cmbRBE_e_2.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_e_2.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_e_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_e_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_e_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_e.SetIndex(_cmbRBE_e_2, CType(2, Short))
		_cmbRBE_e_2.Location = New System.Drawing.Point(10, 145)
		_cmbRBE_e_2.Name = "_cmbRBE_e_2"
		_cmbRBE_e_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_e_2.Size = New System.Drawing.Size(59, 22)
		_cmbRBE_e_2.TabIndex = 304
		_txtRBE_e_0.AcceptsReturn = True
		_txtRBE_e_0.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_e_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_e_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_e_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_e.SetIndex(_txtRBE_e_0, CType(0, Short))
		_txtRBE_e_0.Location = New System.Drawing.Point(10, 33)
		_txtRBE_e_0.MaxLength = 0
		_txtRBE_e_0.Name = "_txtRBE_e_0"
		_txtRBE_e_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_e_0.Size = New System.Drawing.Size(41, 20)
		_txtRBE_e_0.TabIndex = 301
		_txtRBE_e_0.Text = "Text1"
		_cmbRBE_e_0.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_e_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_e_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_e_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_e_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_e.SetIndex(_cmbRBE_e_0, CType(0, Short))
		_cmbRBE_e_0.Location = New System.Drawing.Point(10, 32)
		_cmbRBE_e_0.Name = "_cmbRBE_e_0"
		_cmbRBE_e_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_e_0.Size = New System.Drawing.Size(59, 22)
		_cmbRBE_e_0.TabIndex = 300
		_txtRBE_h_2.AcceptsReturn = True
		_txtRBE_h_2.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_h_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_h_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_h_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_h.SetIndex(_txtRBE_h_2, CType(2, Short))
		_txtRBE_h_2.Location = New System.Drawing.Point(10, 191)
		_txtRBE_h_2.MaxLength = 0
		_txtRBE_h_2.Name = "_txtRBE_h_2"
		_txtRBE_h_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_h_2.Size = New System.Drawing.Size(41, 20)
		_txtRBE_h_2.TabIndex = 159
		_txtRBE_h_2.Text = "Text1"
		_txtRBE_h_0.AcceptsReturn = True
		_txtRBE_h_0.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_h_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_h_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_h_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_h.SetIndex(_txtRBE_h_0, CType(0, Short))
		_txtRBE_h_0.Location = New System.Drawing.Point(10, 78)
		_txtRBE_h_0.MaxLength = 0
		_txtRBE_h_0.Name = "_txtRBE_h_0"
		_txtRBE_h_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_h_0.Size = New System.Drawing.Size(41, 20)
		_txtRBE_h_0.TabIndex = 157
		_txtRBE_h_0.Text = "Text1"
		_cmbRBE_mat_2.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_mat_2.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_mat_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_mat_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_mat_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_mat.SetIndex(_cmbRBE_mat_2, CType(2, Short))
		_cmbRBE_mat_2.Location = New System.Drawing.Point(10, 213)
		_cmbRBE_mat_2.Name = "_cmbRBE_mat_2"
		_cmbRBE_mat_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_mat_2.Size = New System.Drawing.Size(97, 22)
		_cmbRBE_mat_2.TabIndex = 155
		_txtRBE_lng_2.AcceptsReturn = True
		_txtRBE_lng_2.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_lng_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_lng_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_lng_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_lng.SetIndex(_txtRBE_lng_2, CType(2, Short))
		_txtRBE_lng_2.Location = New System.Drawing.Point(10, 169)
		_txtRBE_lng_2.MaxLength = 0
		_txtRBE_lng_2.Name = "_txtRBE_lng_2"
		_txtRBE_lng_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_lng_2.Size = New System.Drawing.Size(41, 20)
		_txtRBE_lng_2.TabIndex = 152
		_txtRBE_lng_2.Text = "Text1"
		_cmbRBE_mat_0.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_mat_0.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_mat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_mat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_mat_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_mat.SetIndex(_cmbRBE_mat_0, CType(0, Short))
		_cmbRBE_mat_0.Location = New System.Drawing.Point(10, 100)
		_cmbRBE_mat_0.Name = "_cmbRBE_mat_0"
		_cmbRBE_mat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_mat_0.Size = New System.Drawing.Size(97, 22)
		_cmbRBE_mat_0.TabIndex = 150
		_txtRBE_lng_0.AcceptsReturn = True
		_txtRBE_lng_0.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_lng_0.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_lng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_lng_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_lng.SetIndex(_txtRBE_lng_0, CType(0, Short))
		_txtRBE_lng_0.Location = New System.Drawing.Point(10, 56)
		_txtRBE_lng_0.MaxLength = 0
		_txtRBE_lng_0.Name = "_txtRBE_lng_0"
		_txtRBE_lng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_lng_0.Size = New System.Drawing.Size(41, 20)
		_txtRBE_lng_0.TabIndex = 149
		_txtRBE_lng_0.Text = "Text1"
		_frmRBE_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmRBE_1.Controls.Add(_txtRBE_e_3)
		Me._frmRBE_1.Controls.Add(_cmbRBE_e_3)
		Me._frmRBE_1.Controls.Add(_txtRBE_e_1)
		Me._frmRBE_1.Controls.Add(_cmbRBE_e_1)
		Me._frmRBE_1.Controls.Add(_txtRBE_h_3)
		Me._frmRBE_1.Controls.Add(_txtRBE_h_1)
		Me._frmRBE_1.Controls.Add(_cmbRBE_mat_3)
		Me._frmRBE_1.Controls.Add(_cmbRBE_mat_1)
		Me._frmRBE_1.Controls.Add(_txtRBE_lng_3)
		Me._frmRBE_1.Controls.Add(_txtRBE_lng_1)
		Me._frmRBE_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmRBE_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRBE.SetIndex(_frmRBE_1, CType(1, Short))
		_frmRBE_1.Location = New System.Drawing.Point(21, 26)
		_frmRBE_1.Name = "_frmRBE_1"
		_frmRBE_1.Padding = New System.Windows.Forms.Padding(0)
		_frmRBE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_frmRBE_1.Size = New System.Drawing.Size(127, 241)
		_frmRBE_1.TabIndex = 146
		_frmRBE_1.TabStop = False
		_frmRBE_1.Text = "#85#''pouG"
		_txtRBE_e_3.AcceptsReturn = True
		_txtRBE_e_3.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_e_3.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_e_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_e_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_e.SetIndex(_txtRBE_e_3, CType(3, Short))
		_txtRBE_e_3.Location = New System.Drawing.Point(11, 146)
		_txtRBE_e_3.MaxLength = 0
		_txtRBE_e_3.Name = "_txtRBE_e_3"
		_txtRBE_e_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_e_3.Size = New System.Drawing.Size(41, 20)
		_txtRBE_e_3.TabIndex = 307
		_txtRBE_e_3.Text = "Text1"
		_cmbRBE_e_3.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_e_3.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_e_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_e_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_e_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_e.SetIndex(_cmbRBE_e_3, CType(3, Short))
		_cmbRBE_e_3.Location = New System.Drawing.Point(11, 145)
		_cmbRBE_e_3.Name = "_cmbRBE_e_3"
		_cmbRBE_e_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_e_3.Size = New System.Drawing.Size(59, 22)
		_cmbRBE_e_3.TabIndex = 306
		_txtRBE_e_1.AcceptsReturn = True
		_txtRBE_e_1.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_e_1.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_e_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_e_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_e.SetIndex(_txtRBE_e_1, CType(1, Short))
		_txtRBE_e_1.Location = New System.Drawing.Point(11, 33)
		_txtRBE_e_1.MaxLength = 0
		_txtRBE_e_1.Name = "_txtRBE_e_1"
		_txtRBE_e_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_e_1.Size = New System.Drawing.Size(41, 20)
		_txtRBE_e_1.TabIndex = 303
		_txtRBE_e_1.Text = "Text1"
		_cmbRBE_e_1.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_e_1.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_e_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_e_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_e_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_e.SetIndex(_cmbRBE_e_1, CType(1, Short))
		_cmbRBE_e_1.Location = New System.Drawing.Point(11, 32)
		_cmbRBE_e_1.Name = "_cmbRBE_e_1"
		_cmbRBE_e_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_e_1.Size = New System.Drawing.Size(59, 22)
		_cmbRBE_e_1.TabIndex = 302
		_txtRBE_h_3.AcceptsReturn = True
		_txtRBE_h_3.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_h_3.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_h_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_h_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_h.SetIndex(_txtRBE_h_3, CType(3, Short))
		_txtRBE_h_3.Location = New System.Drawing.Point(11, 191)
		_txtRBE_h_3.MaxLength = 0
		_txtRBE_h_3.Name = "_txtRBE_h_3"
		_txtRBE_h_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_h_3.Size = New System.Drawing.Size(41, 20)
		_txtRBE_h_3.TabIndex = 160
		_txtRBE_h_3.Text = "Text1"
		_txtRBE_h_1.AcceptsReturn = True
		_txtRBE_h_1.BackColor = System.Drawing.SystemColors.Window
		_txtRBE_h_1.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtRBE_h_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtRBE_h_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRBE_h.SetIndex(_txtRBE_h_1, CType(1, Short))
		_txtRBE_h_1.Location = New System.Drawing.Point(11, 78)
		_txtRBE_h_1.MaxLength = 0
		_txtRBE_h_1.Name = "_txtRBE_h_1"
		_txtRBE_h_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtRBE_h_1.Size = New System.Drawing.Size(41, 20)
		_txtRBE_h_1.TabIndex = 158
		_txtRBE_h_1.Text = "Text1"
		_cmbRBE_mat_3.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_mat_3.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_mat_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_mat_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_mat_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRBE_mat.SetIndex(_cmbRBE_mat_3, CType(3, Short))
		_cmbRBE_mat_3.Location = New System.Drawing.Point(11, 213)
		_cmbRBE_mat_3.Name = "_cmbRBE_mat_3"
		_cmbRBE_mat_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbRBE_mat_3.Size = New System.Drawing.Size(97, 22)
		_cmbRBE_mat_3.TabIndex = 156
		_cmbRBE_mat_1.BackColor = System.Drawing.SystemColors.Window
		_cmbRBE_mat_1.Cursor = System.Windows.Forms.Cursors.Default
		_cmbRBE_mat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbRBE_mat_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbRBE_mat_1.ForeColor = System.Drawing.SystemColors.WindowText
	End Sub
#End Region 
End Class
