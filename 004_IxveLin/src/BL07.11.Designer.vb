Partial Class BL07
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart6()
		'
		'_imgJARINF_SEC_Plus_0
		'
		Me._imgJARINF_SEC_Plus_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARINF_SEC_Plus.SetIndex(Me._imgJARINF_SEC_Plus_0, CType(0, Short))
		Me._imgJARINF_SEC_Plus_0.Location = New System.Drawing.Point(128, 10)
		Me._imgJARINF_SEC_Plus_0.Name = "_imgJARINF_SEC_Plus_0"
		Me._imgJARINF_SEC_Plus_0.Size = New System.Drawing.Size(17, 17)
		Me._imgJARINF_SEC_Plus_0.TabIndex = 1
		Me._imgJARINF_SEC_Plus_0.TabStop = False
		'
		'_SEC_JarINF_0
		'
		Me._SEC_JarINF_0.BackColor = System.Drawing.Color.White
		Me._SEC_JarINF_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._SEC_JarINF_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._SEC_JarINF_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._SEC_JarINF_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SEC_JarINF.SetIndex(Me._SEC_JarINF_0, CType(0, Short))
		Me._SEC_JarINF_0.Location = New System.Drawing.Point(8, 10)
		Me._SEC_JarINF_0.Name = "_SEC_JarINF_0"
		Me._SEC_JarINF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._SEC_JarINF_0.Size = New System.Drawing.Size(105, 17)
		Me._SEC_JarINF_0.TabIndex = 119
		'
		'_frmJARINF_DIM_0
		'
		Me._frmJARINF_DIM_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARINF_DIM_0.Controls.Add(Me._txtJARINF_hDEB_0)
		Me._frmJARINF_DIM_0.Controls.Add(Me._txtJARINF_hFIN_0)
		Me._frmJARINF_DIM_0.Controls.Add(Me._txtJarretInf_Lng_0)
		Me._frmJARINF_DIM_0.Controls.Add(Me._urtf_dim_28)
		Me._frmJARINF_DIM_0.Controls.Add(Me._urtf_dim_24)
		Me._frmJARINF_DIM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARINF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARINF_DIM.SetIndex(Me._frmJARINF_DIM_0, CType(0, Short))
		Me._frmJARINF_DIM_0.Location = New System.Drawing.Point(3, 216)
		Me._frmJARINF_DIM_0.Name = "_frmJARINF_DIM_0"
		Me._frmJARINF_DIM_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARINF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARINF_DIM_0.Size = New System.Drawing.Size(153, 58)
		Me._frmJARINF_DIM_0.TabIndex = 106
		Me._frmJARINF_DIM_0.TabStop = False
		'
		'_txtJARINF_hDEB_0
		'
		Me._txtJARINF_hDEB_0.AcceptsReturn = True
		Me._txtJARINF_hDEB_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARINF_hDEB_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARINF_hDEB_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARINF_hDEB_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARINF_hDEB.SetIndex(Me._txtJARINF_hDEB_0, CType(0, Short))
		Me._txtJARINF_hDEB_0.Location = New System.Drawing.Point(8, 34)
		Me._txtJARINF_hDEB_0.MaxLength = 0
		Me._txtJARINF_hDEB_0.Name = "_txtJARINF_hDEB_0"
		Me._txtJARINF_hDEB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARINF_hDEB_0.Size = New System.Drawing.Size(41, 20)
		Me._txtJARINF_hDEB_0.TabIndex = 109
		Me._txtJARINF_hDEB_0.Text = "Text1"
		'
		'_txtJARINF_hFIN_0
		'
		Me._txtJARINF_hFIN_0.AcceptsReturn = True
		Me._txtJARINF_hFIN_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARINF_hFIN_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARINF_hFIN_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARINF_hFIN_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARINF_hFIN.SetIndex(Me._txtJARINF_hFIN_0, CType(0, Short))
		Me._txtJARINF_hFIN_0.Location = New System.Drawing.Point(56, 34)
		Me._txtJARINF_hFIN_0.MaxLength = 0
		Me._txtJARINF_hFIN_0.Name = "_txtJARINF_hFIN_0"
		Me._txtJARINF_hFIN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARINF_hFIN_0.Size = New System.Drawing.Size(41, 20)
		Me._txtJARINF_hFIN_0.TabIndex = 108
		Me._txtJARINF_hFIN_0.Text = "Text1"
		'
		'_txtJarretInf_Lng_0
		'
		Me._txtJarretInf_Lng_0.AcceptsReturn = True
		Me._txtJarretInf_Lng_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJarretInf_Lng_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJarretInf_Lng_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJarretInf_Lng_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJarretInf_Lng.SetIndex(Me._txtJarretInf_Lng_0, CType(0, Short))
		Me._txtJarretInf_Lng_0.Location = New System.Drawing.Point(8, 9)
		Me._txtJarretInf_Lng_0.MaxLength = 0
		Me._txtJarretInf_Lng_0.Name = "_txtJarretInf_Lng_0"
		Me._txtJarretInf_Lng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJarretInf_Lng_0.Size = New System.Drawing.Size(41, 20)
		Me._txtJarretInf_Lng_0.TabIndex = 107
		Me._txtJarretInf_Lng_0.Text = "Text1"
		'
		'_urtf_dim_28
		'
		Me._urtf_dim_28.AutoSize = True
		Me._urtf_dim_28.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_28, CType(28, Short))
		Me._urtf_dim_28.Location = New System.Drawing.Point(103, 37)
		Me._urtf_dim_28.Name = "_urtf_dim_28"
		Me._urtf_dim_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_28.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_28.TabIndex = 111
		Me._urtf_dim_28.Text = "udim28"
		'
		'_urtf_dim_24
		'
		Me._urtf_dim_24.AutoSize = True
		Me._urtf_dim_24.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_24, CType(24, Short))
		Me._urtf_dim_24.Location = New System.Drawing.Point(53, 12)
		Me._urtf_dim_24.Name = "_urtf_dim_24"
		Me._urtf_dim_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_24.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_24.TabIndex = 110
		Me._urtf_dim_24.Text = "udim24"
		'
		'_cmbJarretInf_TYP_0
		'
		Me._cmbJarretInf_TYP_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbJarretInf_TYP_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbJarretInf_TYP_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbJarretInf_TYP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbJarretInf_TYP_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbJarretInf_TYP.SetIndex(Me._cmbJarretInf_TYP_0, CType(0, Short))
		Me._cmbJarretInf_TYP_0.Location = New System.Drawing.Point(8, 164)
		Me._cmbJarretInf_TYP_0.Name = "_cmbJarretInf_TYP_0"
		Me._cmbJarretInf_TYP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbJarretInf_TYP_0.Size = New System.Drawing.Size(97, 22)
		Me._cmbJarretInf_TYP_0.TabIndex = 94
		'
		'_cmbJarretSup_TYP_0
		'
		Me._cmbJarretSup_TYP_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbJarretSup_TYP_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbJarretSup_TYP_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbJarretSup_TYP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbJarretSup_TYP_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbJarretSup_TYP.SetIndex(Me._cmbJarretSup_TYP_0, CType(0, Short))
		Me._cmbJarretSup_TYP_0.Location = New System.Drawing.Point(8, 29)
		Me._cmbJarretSup_TYP_0.Name = "_cmbJarretSup_TYP_0"
		Me._cmbJarretSup_TYP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbJarretSup_TYP_0.Size = New System.Drawing.Size(105, 22)
		Me._cmbJarretSup_TYP_0.TabIndex = 93
		'
		'_frmJAR_1
		'
		Me._frmJAR_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmJAR_1.Controls.Add(Me._frmJARINF_SEC_1)
		Me._frmJAR_1.Controls.Add(Me._frmJARSUP_SEC_1)
		Me._frmJAR_1.Controls.Add(Me._frmJARSUP_DIM_1)
		Me._frmJAR_1.Controls.Add(Me._frmJARINF_DIM_1)
		Me._frmJAR_1.Controls.Add(Me._cmbJarretInf_TYP_1)
		Me._frmJAR_1.Controls.Add(Me._cmbJarretSup_TYP_1)
		Me._frmJAR_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJAR_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJAR.SetIndex(Me._frmJAR_1, CType(1, Short))
		Me._frmJAR_1.Location = New System.Drawing.Point(8, 24)
		Me._frmJAR_1.Name = "_frmJAR_1"
		Me._frmJAR_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJAR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJAR_1.Size = New System.Drawing.Size(201, 288)
		Me._frmJAR_1.TabIndex = 89
		Me._frmJAR_1.TabStop = False
		Me._frmJAR_1.Text = "#85#''pouG"
		'
		'_frmJARINF_SEC_1
		'
		Me._frmJARINF_SEC_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARINF_SEC_1.Controls.Add(Me._SEC_JarINF_1)
		Me._frmJARINF_SEC_1.Controls.Add(Me._imgJARINF_SEC_Plus_1)
		Me._frmJARINF_SEC_1.Controls.Add(Me._imgJARINF_SEC_Moins_1)
		Me._frmJARINF_SEC_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARINF_SEC_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARINF_SEC.SetIndex(Me._frmJARINF_SEC_1, CType(1, Short))
		Me._frmJARINF_SEC_1.Location = New System.Drawing.Point(3, 184)
		Me._frmJARINF_SEC_1.Name = "_frmJARINF_SEC_1"
		Me._frmJARINF_SEC_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARINF_SEC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARINF_SEC_1.Size = New System.Drawing.Size(153, 33)
		Me._frmJARINF_SEC_1.TabIndex = 136
		Me._frmJARINF_SEC_1.TabStop = False
		'
		'_SEC_JarINF_1
		'
		Me._SEC_JarINF_1.BackColor = System.Drawing.Color.White
		Me._SEC_JarINF_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._SEC_JarINF_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._SEC_JarINF_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._SEC_JarINF_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SEC_JarINF.SetIndex(Me._SEC_JarINF_1, CType(1, Short))
		Me._SEC_JarINF_1.Location = New System.Drawing.Point(8, 10)
		Me._SEC_JarINF_1.Name = "_SEC_JarINF_1"
		Me._SEC_JarINF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._SEC_JarINF_1.Size = New System.Drawing.Size(105, 17)
		Me._SEC_JarINF_1.TabIndex = 137
		'
		'_imgJARINF_SEC_Plus_1
		'
		Me._imgJARINF_SEC_Plus_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARINF_SEC_Plus.SetIndex(Me._imgJARINF_SEC_Plus_1, CType(1, Short))
		Me._imgJARINF_SEC_Plus_1.Location = New System.Drawing.Point(128, 10)
		Me._imgJARINF_SEC_Plus_1.Name = "_imgJARINF_SEC_Plus_1"
		Me._imgJARINF_SEC_Plus_1.Size = New System.Drawing.Size(17, 17)
		Me._imgJARINF_SEC_Plus_1.TabIndex = 138
		Me._imgJARINF_SEC_Plus_1.TabStop = False
		'
		'_imgJARINF_SEC_Moins_1
		'
		Me._imgJARINF_SEC_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARINF_SEC_Moins.SetIndex(Me._imgJARINF_SEC_Moins_1, CType(1, Short))
		Me._imgJARINF_SEC_Moins_1.Location = New System.Drawing.Point(112, 10)
		Me._imgJARINF_SEC_Moins_1.Name = "_imgJARINF_SEC_Moins_1"
		Me._imgJARINF_SEC_Moins_1.Size = New System.Drawing.Size(17, 17)
		Me._imgJARINF_SEC_Moins_1.TabIndex = 139
		Me._imgJARINF_SEC_Moins_1.TabStop = False
		'
		'_frmJARSUP_SEC_1
		'
		Me._frmJARSUP_SEC_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARSUP_SEC_1.Controls.Add(Me._imgJARSUP_SEC_Moins_1)
		Me._frmJARSUP_SEC_1.Controls.Add(Me._SEC_JarSup_1)
		Me._frmJARSUP_SEC_1.Controls.Add(Me._imgJARSUP_SEC_Plus_1)
		Me._frmJARSUP_SEC_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARSUP_SEC_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARSUP_SEC.SetIndex(Me._frmJARSUP_SEC_1, CType(1, Short))
		Me._frmJARSUP_SEC_1.Location = New System.Drawing.Point(3, 51)
		Me._frmJARSUP_SEC_1.Name = "_frmJARSUP_SEC_1"
		Me._frmJARSUP_SEC_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARSUP_SEC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARSUP_SEC_1.Size = New System.Drawing.Size(153, 33)
		Me._frmJARSUP_SEC_1.TabIndex = 134
		Me._frmJARSUP_SEC_1.TabStop = False
		'
		'_imgJARSUP_SEC_Moins_1
		'
		Me._imgJARSUP_SEC_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARSUP_SEC_Moins.SetIndex(Me._imgJARSUP_SEC_Moins_1, CType(1, Short))
		Me._imgJARSUP_SEC_Moins_1.Location = New System.Drawing.Point(112, 10)
		Me._imgJARSUP_SEC_Moins_1.Name = "_imgJARSUP_SEC_Moins_1"
		Me._imgJARSUP_SEC_Moins_1.Size = New System.Drawing.Size(17, 17)
		Me._imgJARSUP_SEC_Moins_1.TabIndex = 136
		Me._imgJARSUP_SEC_Moins_1.TabStop = False
		'
		'_SEC_JarSup_1
		'
		Me._SEC_JarSup_1.BackColor = System.Drawing.Color.White
		Me._SEC_JarSup_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._SEC_JarSup_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._SEC_JarSup_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._SEC_JarSup_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SEC_JarSup.SetIndex(Me._SEC_JarSup_1, CType(1, Short))
		Me._SEC_JarSup_1.Location = New System.Drawing.Point(8, 10)
		Me._SEC_JarSup_1.Name = "_SEC_JarSup_1"
		Me._SEC_JarSup_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._SEC_JarSup_1.Size = New System.Drawing.Size(105, 17)
		Me._SEC_JarSup_1.TabIndex = 135
		'
		'_imgJARSUP_SEC_Plus_1
		'
		Me._imgJARSUP_SEC_Plus_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARSUP_SEC_Plus.SetIndex(Me._imgJARSUP_SEC_Plus_1, CType(1, Short))
		Me._imgJARSUP_SEC_Plus_1.Location = New System.Drawing.Point(128, 10)
		Me._imgJARSUP_SEC_Plus_1.Name = "_imgJARSUP_SEC_Plus_1"
		Me._imgJARSUP_SEC_Plus_1.Size = New System.Drawing.Size(17, 17)
		Me._imgJARSUP_SEC_Plus_1.TabIndex = 137
		Me._imgJARSUP_SEC_Plus_1.TabStop = False
		'
		'_frmJARSUP_DIM_1
		'
		Me._frmJARSUP_DIM_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARSUP_DIM_1.Controls.Add(Me._txtJARSUP_hFIN_1)
		Me._frmJARSUP_DIM_1.Controls.Add(Me._txtJARSUP_hDEB_1)
		Me._frmJARSUP_DIM_1.Controls.Add(Me._txtJarretSup_Lng_1)
		Me._frmJARSUP_DIM_1.Controls.Add(Me._urtf_dim_14)
		Me._frmJARSUP_DIM_1.Controls.Add(Me._urtf_dim_27)
		Me._frmJARSUP_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARSUP_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARSUP_DIM.SetIndex(Me._frmJARSUP_DIM_1, CType(1, Short))
		Me._frmJARSUP_DIM_1.Location = New System.Drawing.Point(3, 84)
		Me._frmJARSUP_DIM_1.Name = "_frmJARSUP_DIM_1"
		Me._frmJARSUP_DIM_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARSUP_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARSUP_DIM_1.Size = New System.Drawing.Size(153, 58)
		Me._frmJARSUP_DIM_1.TabIndex = 128
		Me._frmJARSUP_DIM_1.TabStop = False
		'
		'_txtJARSUP_hFIN_1
		'
		Me._txtJARSUP_hFIN_1.AcceptsReturn = True
		Me._txtJARSUP_hFIN_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARSUP_hFIN_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARSUP_hFIN_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARSUP_hFIN_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARSUP_hFIN.SetIndex(Me._txtJARSUP_hFIN_1, CType(1, Short))
		Me._txtJARSUP_hFIN_1.Location = New System.Drawing.Point(56, 34)
		Me._txtJARSUP_hFIN_1.MaxLength = 0
		Me._txtJARSUP_hFIN_1.Name = "_txtJARSUP_hFIN_1"
		Me._txtJARSUP_hFIN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARSUP_hFIN_1.Size = New System.Drawing.Size(41, 20)
		Me._txtJARSUP_hFIN_1.TabIndex = 131
		Me._txtJARSUP_hFIN_1.Text = "Text1"
		'
		'_txtJARSUP_hDEB_1
		'
		Me._txtJARSUP_hDEB_1.AcceptsReturn = True
		Me._txtJARSUP_hDEB_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARSUP_hDEB_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARSUP_hDEB_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARSUP_hDEB_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARSUP_hDEB.SetIndex(Me._txtJARSUP_hDEB_1, CType(1, Short))
		Me._txtJARSUP_hDEB_1.Location = New System.Drawing.Point(8, 34)
		Me._txtJARSUP_hDEB_1.MaxLength = 0
		Me._txtJARSUP_hDEB_1.Name = "_txtJARSUP_hDEB_1"
		Me._txtJARSUP_hDEB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARSUP_hDEB_1.Size = New System.Drawing.Size(41, 20)
		Me._txtJARSUP_hDEB_1.TabIndex = 130
		Me._txtJARSUP_hDEB_1.Text = "Text1"
		'
		'_txtJarretSup_Lng_1
		'
		Me._txtJarretSup_Lng_1.AcceptsReturn = True
		Me._txtJarretSup_Lng_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJarretSup_Lng_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJarretSup_Lng_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJarretSup_Lng_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJarretSup_Lng.SetIndex(Me._txtJarretSup_Lng_1, CType(1, Short))
		Me._txtJarretSup_Lng_1.Location = New System.Drawing.Point(8, 9)
		Me._txtJarretSup_Lng_1.MaxLength = 0
		Me._txtJarretSup_Lng_1.Name = "_txtJarretSup_Lng_1"
		Me._txtJarretSup_Lng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJarretSup_Lng_1.Size = New System.Drawing.Size(41, 20)
		Me._txtJarretSup_Lng_1.TabIndex = 129
		Me._txtJarretSup_Lng_1.Text = "Text1"
		'
		'_urtf_dim_14
		'
		Me._urtf_dim_14.AutoSize = True
		Me._urtf_dim_14.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_14, CType(14, Short))
		Me._urtf_dim_14.Location = New System.Drawing.Point(103, 37)
		Me._urtf_dim_14.Name = "_urtf_dim_14"
		Me._urtf_dim_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_14.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_14.TabIndex = 133
		Me._urtf_dim_14.Text = "udim14"
		'
		'_urtf_dim_27
		'
		Me._urtf_dim_27.AutoSize = True
		Me._urtf_dim_27.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_27, CType(27, Short))
		Me._urtf_dim_27.Location = New System.Drawing.Point(53, 12)
		Me._urtf_dim_27.Name = "_urtf_dim_27"
		Me._urtf_dim_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_27.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_27.TabIndex = 132
		Me._urtf_dim_27.Text = "udim27"
		'
		'_frmJARINF_DIM_1
		'
		Me._frmJARINF_DIM_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARINF_DIM_1.Controls.Add(Me._txtJarretInf_Lng_1)
		Me._frmJARINF_DIM_1.Controls.Add(Me._txtJARINF_hFIN_1)
		Me._frmJARINF_DIM_1.Controls.Add(Me._txtJARINF_hDEB_1)
		Me._frmJARINF_DIM_1.Controls.Add(Me._urtf_dim_25)
		Me._frmJARINF_DIM_1.Controls.Add(Me._urtf_dim_29)
		Me._frmJARINF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARINF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARINF_DIM.SetIndex(Me._frmJARINF_DIM_1, CType(1, Short))
		Me._frmJARINF_DIM_1.Location = New System.Drawing.Point(3, 216)
		Me._frmJARINF_DIM_1.Name = "_frmJARINF_DIM_1"
		Me._frmJARINF_DIM_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARINF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARINF_DIM_1.Size = New System.Drawing.Size(153, 58)
		Me._frmJARINF_DIM_1.TabIndex = 112
		Me._frmJARINF_DIM_1.TabStop = False
		'
		'_txtJarretInf_Lng_1
		'
		Me._txtJarretInf_Lng_1.AcceptsReturn = True
		Me._txtJarretInf_Lng_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJarretInf_Lng_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJarretInf_Lng_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJarretInf_Lng_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJarretInf_Lng.SetIndex(Me._txtJarretInf_Lng_1, CType(1, Short))
		Me._txtJarretInf_Lng_1.Location = New System.Drawing.Point(8, 9)
		Me._txtJarretInf_Lng_1.MaxLength = 0
		Me._txtJarretInf_Lng_1.Name = "_txtJarretInf_Lng_1"
		Me._txtJarretInf_Lng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJarretInf_Lng_1.Size = New System.Drawing.Size(41, 20)
		Me._txtJarretInf_Lng_1.TabIndex = 115
		Me._txtJarretInf_Lng_1.Text = "Text1"
		'
		'_txtJARINF_hFIN_1
		'
		Me._txtJARINF_hFIN_1.AcceptsReturn = True
		Me._txtJARINF_hFIN_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARINF_hFIN_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARINF_hFIN_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARINF_hFIN_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARINF_hFIN.SetIndex(Me._txtJARINF_hFIN_1, CType(1, Short))
		Me._txtJARINF_hFIN_1.Location = New System.Drawing.Point(56, 34)
		Me._txtJARINF_hFIN_1.MaxLength = 0
		Me._txtJARINF_hFIN_1.Name = "_txtJARINF_hFIN_1"
		Me._txtJARINF_hFIN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARINF_hFIN_1.Size = New System.Drawing.Size(41, 20)
		Me._txtJARINF_hFIN_1.TabIndex = 114
		Me._txtJARINF_hFIN_1.Text = "Text1"
		'
		'_txtJARINF_hDEB_1
		'
		Me._txtJARINF_hDEB_1.AcceptsReturn = True
		Me._txtJARINF_hDEB_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARINF_hDEB_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARINF_hDEB_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARINF_hDEB_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARINF_hDEB.SetIndex(Me._txtJARINF_hDEB_1, CType(1, Short))
		Me._txtJARINF_hDEB_1.Location = New System.Drawing.Point(8, 34)
		Me._txtJARINF_hDEB_1.MaxLength = 0
		Me._txtJARINF_hDEB_1.Name = "_txtJARINF_hDEB_1"
		Me._txtJARINF_hDEB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARINF_hDEB_1.Size = New System.Drawing.Size(41, 20)
		Me._txtJARINF_hDEB_1.TabIndex = 113
		Me._txtJARINF_hDEB_1.Text = "Text1"
		'
		'_urtf_dim_25
		'
		Me._urtf_dim_25.AutoSize = True
		Me._urtf_dim_25.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_25, CType(25, Short))
		Me._urtf_dim_25.Location = New System.Drawing.Point(53, 12)
		Me._urtf_dim_25.Name = "_urtf_dim_25"
		Me._urtf_dim_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_25.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_25.TabIndex = 117
		Me._urtf_dim_25.Text = "udim25"
		'
		'_urtf_dim_29
		'
		Me._urtf_dim_29.AutoSize = True
		Me._urtf_dim_29.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_29, CType(29, Short))
		Me._urtf_dim_29.Location = New System.Drawing.Point(103, 37)
		Me._urtf_dim_29.Name = "_urtf_dim_29"
		Me._urtf_dim_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_29.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_29.TabIndex = 116
		Me._urtf_dim_29.Text = "udim29"
		'
		'_cmbJarretInf_TYP_1
		'
		Me._cmbJarretInf_TYP_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbJarretInf_TYP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbJarretInf_TYP_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbJarretInf_TYP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbJarretInf_TYP_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbJarretInf_TYP.SetIndex(Me._cmbJarretInf_TYP_1, CType(1, Short))
		Me._cmbJarretInf_TYP_1.Location = New System.Drawing.Point(8, 164)
		Me._cmbJarretInf_TYP_1.Name = "_cmbJarretInf_TYP_1"
		Me._cmbJarretInf_TYP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbJarretInf_TYP_1.Size = New System.Drawing.Size(97, 22)
		Me._cmbJarretInf_TYP_1.TabIndex = 91
		'
		'_cmbJarretSup_TYP_1
		'
		Me._cmbJarretSup_TYP_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbJarretSup_TYP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbJarretSup_TYP_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbJarretSup_TYP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbJarretSup_TYP_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbJarretSup_TYP.SetIndex(Me._cmbJarretSup_TYP_1, CType(1, Short))
		Me._cmbJarretSup_TYP_1.Location = New System.Drawing.Point(8, 29)
		Me._cmbJarretSup_TYP_1.Name = "_cmbJarretSup_TYP_1"
		Me._cmbJarretSup_TYP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbJarretSup_TYP_1.Size = New System.Drawing.Size(105, 22)
		Me._cmbJarretSup_TYP_1.TabIndex = 90
		'
		'_SSTab1_TabPage7
		'
		Me._SSTab1_TabPage7.Controls.Add(Me.SSTab_Renforts)
		Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
		Me._SSTab1_TabPage7.Size = New System.Drawing.Size(601, 337)
		Me._SSTab1_TabPage7.TabIndex = 7
		Me._SSTab1_TabPage7.Text = "Renforts"
		'
		'SSTab_Renforts
		'
		Me.SSTab_Renforts.Controls.Add(Me._SSTab_Renforts_TabPage0)
		Me.SSTab_Renforts.Controls.Add(Me._SSTab_Renforts_TabPage1)
		Me.SSTab_Renforts.Controls.Add(Me._SSTab_Renforts_TabPage2)
		Me.SSTab_Renforts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_Renforts.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab_Renforts.Location = New System.Drawing.Point(8, 8)
		Me.SSTab_Renforts.Name = "SSTab_Renforts"
		Me.SSTab_Renforts.SelectedIndex = 1
		Me.SSTab_Renforts.Size = New System.Drawing.Size(578, 322)
		Me.SSTab_Renforts.TabIndex = 63
		'
		'_SSTab_Renforts_TabPage0
		'
		Me._SSTab_Renforts_TabPage0.Controls.Add(Me._frmRenAile_1)
		Me._SSTab_Renforts_TabPage0.Controls.Add(Me.frmRenAil_lib)
		Me._SSTab_Renforts_TabPage0.Controls.Add(Me._frmRenAile_0)
		Me._SSTab_Renforts_TabPage0.Controls.Add(Me.chk_Sym_RenAile)
		Me._SSTab_Renforts_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab_Renforts_TabPage0.Name = "_SSTab_Renforts_TabPage0"
		Me._SSTab_Renforts_TabPage0.Size = New System.Drawing.Size(570, 296)
		Me._SSTab_Renforts_TabPage0.TabIndex = 0
		Me._SSTab_Renforts_TabPage0.Text = "#-666#''Ailes"
		'
		'_frmRenAile_1
		'
		Me._frmRenAile_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmRenAile_1.Controls.Add(Me._txtRenAileInf_E_1)
		Me._frmRenAile_1.Controls.Add(Me._cmbRenAileInf_E_1)
		Me._frmRenAile_1.Controls.Add(Me._txtRenAileSup_E_1)
		Me._frmRenAile_1.Controls.Add(Me._cmbRenAileSup_E_1)
		Me._frmRenAile_1.Controls.Add(Me._txtRenAileInf_B_1)
		Me._frmRenAile_1.Controls.Add(Me._txtRenAileSup_B_1)
		Me._frmRenAile_1.Controls.Add(Me._cmb_RenAileInf_mat_1)
		Me._frmRenAile_1.Controls.Add(Me._cmb_RenAileSup_mat_1)
		Me._frmRenAile_1.Controls.Add(Me._txtRenAileInf_L_1)
		Me._frmRenAile_1.Controls.Add(Me._txtRenAileSup_L_1)
		Me._frmRenAile_1.Controls.Add(Me._cmbRenAileInf_1)
		Me._frmRenAile_1.Controls.Add(Me._cmbRenAileSup_1)
		Me._frmRenAile_1.Controls.Add(Me._urtf_dim_11)
		Me._frmRenAile_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmRenAile_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRenAile.SetIndex(Me._frmRenAile_1, CType(1, Short))
		Me._frmRenAile_1.Location = New System.Drawing.Point(8, 30)
		Me._frmRenAile_1.Name = "_frmRenAile_1"
		Me._frmRenAile_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmRenAile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmRenAile_1.Size = New System.Drawing.Size(185, 246)
		Me._frmRenAile_1.TabIndex = 64
		Me._frmRenAile_1.TabStop = False
		Me._frmRenAile_1.Text = "#85#''pouG"
		'
		'_txtRenAileInf_E_1
		'
		Me._txtRenAileInf_E_1.AcceptsReturn = True
		Me._txtRenAileInf_E_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtRenAileInf_E_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRenAileInf_E_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRenAileInf_E_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileInf_E.SetIndex(Me._txtRenAileInf_E_1, CType(1, Short))
		Me._txtRenAileInf_E_1.Location = New System.Drawing.Point(80, 145)
		Me._txtRenAileInf_E_1.MaxLength = 0
		Me._txtRenAileInf_E_1.Name = "_txtRenAileInf_E_1"
		Me._txtRenAileInf_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRenAileInf_E_1.Size = New System.Drawing.Size(41, 20)
		Me._txtRenAileInf_E_1.TabIndex = 299
		Me._txtRenAileInf_E_1.Text = "Text1"
		'
		'_cmbRenAileInf_E_1
		'
		Me._cmbRenAileInf_E_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRenAileInf_E_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRenAileInf_E_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRenAileInf_E_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRenAileInf_E_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileInf_E.SetIndex(Me._cmbRenAileInf_E_1, CType(1, Short))
		Me._cmbRenAileInf_E_1.Location = New System.Drawing.Point(80, 144)
		Me._cmbRenAileInf_E_1.Name = "_cmbRenAileInf_E_1"
		Me._cmbRenAileInf_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRenAileInf_E_1.Size = New System.Drawing.Size(59, 22)
		Me._cmbRenAileInf_E_1.TabIndex = 298
		'
		'_txtRenAileSup_E_1
		'
		Me._txtRenAileSup_E_1.AcceptsReturn = True
		Me._txtRenAileSup_E_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtRenAileSup_E_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRenAileSup_E_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRenAileSup_E_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileSup_E.SetIndex(Me._txtRenAileSup_E_1, CType(1, Short))
		Me._txtRenAileSup_E_1.Location = New System.Drawing.Point(80, 33)
		Me._txtRenAileSup_E_1.MaxLength = 0
		Me._txtRenAileSup_E_1.Name = "_txtRenAileSup_E_1"
		Me._txtRenAileSup_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRenAileSup_E_1.Size = New System.Drawing.Size(41, 20)
		Me._txtRenAileSup_E_1.TabIndex = 295
		Me._txtRenAileSup_E_1.Text = "Text1"
		'
		'_cmbRenAileSup_E_1
		'
		Me._cmbRenAileSup_E_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRenAileSup_E_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRenAileSup_E_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRenAileSup_E_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRenAileSup_E_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileSup_E.SetIndex(Me._cmbRenAileSup_E_1, CType(1, Short))
		Me._cmbRenAileSup_E_1.Location = New System.Drawing.Point(80, 32)
		Me._cmbRenAileSup_E_1.Name = "_cmbRenAileSup_E_1"
		Me._cmbRenAileSup_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRenAileSup_E_1.Size = New System.Drawing.Size(59, 22)
		Me._cmbRenAileSup_E_1.TabIndex = 294
		'
		'_txtRenAileInf_B_1
		'
		Me._txtRenAileInf_B_1.AcceptsReturn = True
		Me._txtRenAileInf_B_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtRenAileInf_B_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRenAileInf_B_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRenAileInf_B_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileInf_B.SetIndex(Me._txtRenAileInf_B_1, CType(1, Short))
		Me._txtRenAileInf_B_1.Location = New System.Drawing.Point(80, 168)
		Me._txtRenAileInf_B_1.MaxLength = 0
		Me._txtRenAileInf_B_1.Name = "_txtRenAileInf_B_1"
		Me._txtRenAileInf_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRenAileInf_B_1.Size = New System.Drawing.Size(41, 20)
		Me._txtRenAileInf_B_1.TabIndex = 266
		Me._txtRenAileInf_B_1.Text = "Text1"
		'
		'_txtRenAileSup_B_1
		'
		Me._txtRenAileSup_B_1.AcceptsReturn = True
		Me._txtRenAileSup_B_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtRenAileSup_B_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRenAileSup_B_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRenAileSup_B_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileSup_B.SetIndex(Me._txtRenAileSup_B_1, CType(1, Short))
		Me._txtRenAileSup_B_1.Location = New System.Drawing.Point(80, 56)
		Me._txtRenAileSup_B_1.MaxLength = 0
		Me._txtRenAileSup_B_1.Name = "_txtRenAileSup_B_1"
		Me._txtRenAileSup_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRenAileSup_B_1.Size = New System.Drawing.Size(41, 20)
		Me._txtRenAileSup_B_1.TabIndex = 263
		Me._txtRenAileSup_B_1.Text = "Text1"
		'
		'_cmb_RenAileInf_mat_1
		'
		Me._cmb_RenAileInf_mat_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmb_RenAileInf_mat_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmb_RenAileInf_mat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_RenAileInf_mat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmb_RenAileInf_mat_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_RenAileInf_mat.SetIndex(Me._cmb_RenAileInf_mat_1, CType(1, Short))
		Me._cmb_RenAileInf_mat_1.Location = New System.Drawing.Point(8, 216)
		Me._cmb_RenAileInf_mat_1.Name = "_cmb_RenAileInf_mat_1"
		Me._cmb_RenAileInf_mat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmb_RenAileInf_mat_1.Size = New System.Drawing.Size(113, 22)
		Me._cmb_RenAileInf_mat_1.TabIndex = 70
		'
		'_cmb_RenAileSup_mat_1
		'
		Me._cmb_RenAileSup_mat_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmb_RenAileSup_mat_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmb_RenAileSup_mat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_RenAileSup_mat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmb_RenAileSup_mat_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_RenAileSup_mat.SetIndex(Me._cmb_RenAileSup_mat_1, CType(1, Short))
		Me._cmb_RenAileSup_mat_1.Location = New System.Drawing.Point(8, 104)
		Me._cmb_RenAileSup_mat_1.Name = "_cmb_RenAileSup_mat_1"
		Me._cmb_RenAileSup_mat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmb_RenAileSup_mat_1.Size = New System.Drawing.Size(113, 22)
		Me._cmb_RenAileSup_mat_1.TabIndex = 69
		'
		'_txtRenAileInf_L_1
		'
		Me._txtRenAileInf_L_1.AcceptsReturn = True
		Me._txtRenAileInf_L_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtRenAileInf_L_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRenAileInf_L_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRenAileInf_L_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileInf_L.SetIndex(Me._txtRenAileInf_L_1, CType(1, Short))
		Me._txtRenAileInf_L_1.Location = New System.Drawing.Point(80, 192)
		Me._txtRenAileInf_L_1.MaxLength = 0
		Me._txtRenAileInf_L_1.Name = "_txtRenAileInf_L_1"
		Me._txtRenAileInf_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRenAileInf_L_1.Size = New System.Drawing.Size(41, 20)
		Me._txtRenAileInf_L_1.TabIndex = 68
		Me._txtRenAileInf_L_1.Text = "Text1"
		'
		'_txtRenAileSup_L_1
		'
		Me._txtRenAileSup_L_1.AcceptsReturn = True
		Me._txtRenAileSup_L_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtRenAileSup_L_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRenAileSup_L_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRenAileSup_L_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRenAileSup_L.SetIndex(Me._txtRenAileSup_L_1, CType(1, Short))
		Me._txtRenAileSup_L_1.Location = New System.Drawing.Point(80, 80)
		Me._txtRenAileSup_L_1.MaxLength = 0
		Me._txtRenAileSup_L_1.Name = "_txtRenAileSup_L_1"
		Me._txtRenAileSup_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRenAileSup_L_1.Size = New System.Drawing.Size(41, 20)
		Me._txtRenAileSup_L_1.TabIndex = 67
		Me._txtRenAileSup_L_1.Text = "Text1"
		'
		'_cmbRenAileInf_1
		'
		Me._cmbRenAileInf_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRenAileInf_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRenAileInf_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRenAileInf_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRenAileInf_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileInf.SetIndex(Me._cmbRenAileInf_1, CType(1, Short))
		Me._cmbRenAileInf_1.Location = New System.Drawing.Point(8, 144)
		Me._cmbRenAileInf_1.Name = "_cmbRenAileInf_1"
		Me._cmbRenAileInf_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRenAileInf_1.Size = New System.Drawing.Size(73, 22)
		Me._cmbRenAileInf_1.TabIndex = 66
		'
		'_cmbRenAileSup_1
		'
		Me._cmbRenAileSup_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRenAileSup_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRenAileSup_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRenAileSup_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRenAileSup_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRenAileSup.SetIndex(Me._cmbRenAileSup_1, CType(1, Short))
		Me._cmbRenAileSup_1.Location = New System.Drawing.Point(8, 32)
		Me._cmbRenAileSup_1.Name = "_cmbRenAileSup_1"
		Me._cmbRenAileSup_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRenAileSup_1.Size = New System.Drawing.Size(73, 22)
		Me._cmbRenAileSup_1.TabIndex = 65
		'
		'_urtf_dim_11
		'
		Me._urtf_dim_11.AutoSize = True
		Me._urtf_dim_11.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_11, CType(11, Short))
		Me._urtf_dim_11.Location = New System.Drawing.Point(141, 36)
		Me._urtf_dim_11.Name = "_urtf_dim_11"
		Me._urtf_dim_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_11.Size = New System.Drawing.Size(40, 14)
		Me._urtf_dim_11.TabIndex = 71
		Me._urtf_dim_11.Text = "udim11"
		'
		'frmRenAil_lib
		'
		Me.frmRenAil_lib.BackColor = System.Drawing.SystemColors.Control
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileInf_B)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileSup_B)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileInf_mat)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileSup_mat)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileInf_Lng_Ini)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileSup_Lng_Ini)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileInf_E)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileSup_E)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileInf)
		Me.frmRenAil_lib.Controls.Add(Me.lblRenAileSup)
		Me.frmRenAil_lib.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmRenAil_lib.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRenAil_lib.Location = New System.Drawing.Point(192, 30)
		Me.frmRenAil_lib.Name = "frmRenAil_lib"
		Me.frmRenAil_lib.Padding = New System.Windows.Forms.Padding(0)
		Me.frmRenAil_lib.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmRenAil_lib.Size = New System.Drawing.Size(149, 246)
		Me.frmRenAil_lib.TabIndex = 72
		Me.frmRenAil_lib.TabStop = False
		'
		'lblRenAileInf_B
		'
		Me.lblRenAileInf_B.AutoSize = True
		Me.lblRenAileInf_B.BackColor = System.Drawing.SystemColors.Control
		Me.lblRenAileInf_B.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRenAileInf_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRenAileInf_B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRenAileInf_B.Location = New System.Drawing.Point(32, 171)
		Me.lblRenAileInf_B.Name = "lblRenAileInf_B"
		Me.lblRenAileInf_B.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRenAileInf_B.Size = New System.Drawing.Size(85, 14)
		Me.lblRenAileInf_B.TabIndex = 264
		Me.lblRenAileInf_B.Text = "#-716#''largeurs"
		'
		'lblRenAileSup_B
		'
		Me.lblRenAileSup_B.AutoSize = True
		Me.lblRenAileSup_B.BackColor = System.Drawing.SystemColors.Control
		Me.lblRenAileSup_B.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRenAileSup_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRenAileSup_B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRenAileSup_B.Location = New System.Drawing.Point(32, 59)
		Me.lblRenAileSup_B.Name = "lblRenAileSup_B"
		Me.lblRenAileSup_B.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRenAileSup_B.Size = New System.Drawing.Size(85, 14)
		Me.lblRenAileSup_B.TabIndex = 261
		Me.lblRenAileSup_B.Text = "#-716#''largeurs"
		'
		'lblRenAileInf_mat
		'
		Me.lblRenAileInf_mat.AutoSize = True
		Me.lblRenAileInf_mat.BackColor = System.Drawing.SystemColors.Control
		Me.lblRenAileInf_mat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRenAileInf_mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRenAileInf_mat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRenAileInf_mat.Location = New System.Drawing.Point(32, 219)
		Me.lblRenAileInf_mat.Name = "lblRenAileInf_mat"
		Me.lblRenAileInf_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRenAileInf_mat.Size = New System.Drawing.Size(62, 14)
		Me.lblRenAileInf_mat.TabIndex = 81
		Me.lblRenAileInf_mat.Text = "#-549#''mat"
		'
		'lblRenAileSup_mat
		'
		Me.lblRenAileSup_mat.AutoSize = True
		Me.lblRenAileSup_mat.BackColor = System.Drawing.SystemColors.Control
		Me.lblRenAileSup_mat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRenAileSup_mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRenAileSup_mat.ForeColor = System.Drawing.SystemColors.ControlText
	End Sub
End Class
