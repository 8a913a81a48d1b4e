Partial Class BL07
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Me._txtSecDy_1.TabIndex = 200
        Me._txtSecDy_1.Text = "Text1"
        Me._frmFinMode0_1.BackColor = System.Drawing.SystemColors.Control
        Me._frmFinMode0_1.Controls.Add(Me._txtPouLng_1)
        Me._frmFinMode0_1.Controls.Add(Me._txtPouAng_1)
        Me._frmFinMode0_1.Controls.Add(Me._txtPouPente_1)
        Me._frmFinMode0_1.Controls.Add(Me._urtf_dim_80)
        Me._frmFinMode0_1.Controls.Add(Me._lblFinLng_1)
        Me._frmFinMode0_1.Controls.Add(Me._lblFinAng_1)
        Me._frmFinMode0_1.Controls.Add(Me._lblUnitAng_1)
        Me._frmFinMode0_1.Controls.Add(Me._lblUnitPente_1)
        Me._frmFinMode0_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmFinMode0_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmFinMode0.SetIndex(Me._frmFinMode0_1, CType(1, Short))
        Me._frmFinMode0_1.Location = New System.Drawing.Point(8, 186)
        Me._frmFinMode0_1.Name = "_frmFinMode0_1"
        Me._frmFinMode0_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmFinMode0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmFinMode0_1.Size = New System.Drawing.Size(186, 60)
        Me._frmFinMode0_1.TabIndex = 208
        Me._frmFinMode0_1.TabStop = False
        Me._txtPouLng_1.AcceptsReturn = True
        Me._txtPouLng_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPouLng_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPouLng_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPouLng_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPouLng.SetIndex(Me._txtPouLng_1, CType(1, Short))
        Me._txtPouLng_1.Location = New System.Drawing.Point(47, 34)
        Me._txtPouLng_1.MaxLength = 0
        Me._txtPouLng_1.Name = "_txtPouLng_1"
        Me._txtPouLng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPouLng_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPouLng_1.TabIndex = 211
        Me._txtPouLng_1.Text = "Text1"
        Me._txtPouAng_1.AcceptsReturn = True
        Me._txtPouAng_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPouAng_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPouAng_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPouAng_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPouAng.SetIndex(Me._txtPouAng_1, CType(1, Short))
        Me._txtPouAng_1.Location = New System.Drawing.Point(47, 11)
        Me._txtPouAng_1.MaxLength = 0
        Me._txtPouAng_1.Name = "_txtPouAng_1"
        Me._txtPouAng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPouAng_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPouAng_1.TabIndex = 210
        Me._txtPouAng_1.Text = "Text1"
        Me._txtPouPente_1.AcceptsReturn = True
        Me._txtPouPente_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPouPente_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPouPente_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPouPente_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPouPente.SetIndex(Me._txtPouPente_1, CType(1, Short))
        Me._txtPouPente_1.Location = New System.Drawing.Point(47, 11)
        Me._txtPouPente_1.MaxLength = 0
        Me._txtPouPente_1.Name = "_txtPouPente_1"
        Me._txtPouPente_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPouPente_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPouPente_1.TabIndex = 209
        Me._txtPouPente_1.Text = "Text1"
        Me._urtf_dim_80.AutoSize = True
        Me._urtf_dim_80.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_80.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_80, CType(80, Short))
        Me._urtf_dim_80.Location = New System.Drawing.Point(94, 37)
        Me._urtf_dim_80.Name = "_urtf_dim_80"
        Me._urtf_dim_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_80.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_80.TabIndex = 216
        Me._urtf_dim_80.Text = "udim80"
        Me._lblFinLng_1.AutoSize = True
        Me._lblFinLng_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFinLng_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFinLng_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFinLng_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinLng.SetIndex(Me._lblFinLng_1, CType(1, Short))
        Me._lblFinLng_1.Location = New System.Drawing.Point(7, 37)
        Me._lblFinLng_1.Name = "_lblFinLng_1"
        Me._lblFinLng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFinLng_1.Size = New System.Drawing.Size(31, 14)
        Me._lblFinLng_1.TabIndex = 215
        Me._lblFinLng_1.Text = "Long"
        Me._lblFinAng_1.AutoSize = True
        Me._lblFinAng_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFinAng_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFinAng_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFinAng_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinAng.SetIndex(Me._lblFinAng_1, CType(1, Short))
        Me._lblFinAng_1.Location = New System.Drawing.Point(7, 14)
        Me._lblFinAng_1.Name = "_lblFinAng_1"
        Me._lblFinAng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFinAng_1.Size = New System.Drawing.Size(35, 14)
        Me._lblFinAng_1.TabIndex = 214
        Me._lblFinAng_1.Text = "Angle"
        Me._lblUnitAng_1.AutoSize = True
        Me._lblUnitAng_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnitAng_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitAng_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitAng_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitAng.SetIndex(Me._lblUnitAng_1, CType(1, Short))
        Me._lblUnitAng_1.Location = New System.Drawing.Point(94, 13)
        Me._lblUnitAng_1.Name = "_lblUnitAng_1"
        Me._lblUnitAng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitAng_1.Size = New System.Drawing.Size(41, 14)
        Me._lblUnitAng_1.TabIndex = 213
        Me._lblUnitAng_1.Text = "degrés"
        Me._lblUnitPente_1.AutoSize = True
        Me._lblUnitPente_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnitPente_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnitPente_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnitPente_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnitPente.SetIndex(Me._lblUnitPente_1, CType(1, Short))
        Me._lblUnitPente_1.Location = New System.Drawing.Point(91, 11)
        Me._lblUnitPente_1.Name = "_lblUnitPente_1"
        Me._lblUnitPente_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnitPente_1.Size = New System.Drawing.Size(17, 14)
        Me._lblUnitPente_1.TabIndex = 212
        Me._lblUnitPente_1.Text = "%"
        Me._frmFinMode2_1.BackColor = System.Drawing.SystemColors.Control
        Me._frmFinMode2_1.Controls.Add(Me._URTF_DIS_60)
        Me._frmFinMode2_1.Controls.Add(Me._lblFinY_1)
        Me._frmFinMode2_1.Controls.Add(Me._txtFinY_1)
        Me._frmFinMode2_1.Controls.Add(Me._lblFinX_1)
        Me._frmFinMode2_1.Controls.Add(Me._txtFinX_1)
        Me._frmFinMode2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmFinMode2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmFinMode2.SetIndex(Me._frmFinMode2_1, CType(1, Short))
        Me._frmFinMode2_1.Location = New System.Drawing.Point(8, 186)
        Me._frmFinMode2_1.Name = "_frmFinMode2_1"
        Me._frmFinMode2_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmFinMode2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmFinMode2_1.Size = New System.Drawing.Size(186, 60)
        Me._frmFinMode2_1.TabIndex = 223
        Me._frmFinMode2_1.TabStop = False
        Me._URTF_DIS_60.AutoSize = True
        Me._URTF_DIS_60.BackColor = System.Drawing.SystemColors.Control
        Me._URTF_DIS_60.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIS_60.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIS_60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIS.SetIndex(Me._URTF_DIS_60, CType(60, Short))
        Me._URTF_DIS_60.Location = New System.Drawing.Point(94, 14)
        Me._URTF_DIS_60.Name = "_URTF_DIS_60"
        Me._URTF_DIS_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIS_60.Size = New System.Drawing.Size(39, 14)
        Me._URTF_DIS_60.TabIndex = 228
        Me._URTF_DIS_60.Text = "udis60"
        Me._lblFinY_1.AutoSize = True
        Me._lblFinY_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFinY_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFinY_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFinY_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinY.SetIndex(Me._lblFinY_1, CType(1, Short))
        Me._lblFinY_1.Location = New System.Drawing.Point(7, 37)
        Me._lblFinY_1.Name = "_lblFinY_1"
        Me._lblFinY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFinY_1.Size = New System.Drawing.Size(15, 14)
        Me._lblFinY_1.TabIndex = 227
        Me._lblFinY_1.Text = "Y"
        Me._txtFinY_1.AcceptsReturn = True
        Me._txtFinY_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtFinY_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFinY_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFinY_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinY.SetIndex(Me._txtFinY_1, CType(1, Short))
        Me._txtFinY_1.Location = New System.Drawing.Point(47, 34)
        Me._txtFinY_1.MaxLength = 0
        Me._txtFinY_1.Name = "_txtFinY_1"
        Me._txtFinY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFinY_1.Size = New System.Drawing.Size(41, 20)
        Me._txtFinY_1.TabIndex = 225
        Me._txtFinY_1.Text = "Text1"
        Me._lblFinX_1.AutoSize = True
        Me._lblFinX_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFinX_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFinX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFinX_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinX.SetIndex(Me._lblFinX_1, CType(1, Short))
        Me._lblFinX_1.Location = New System.Drawing.Point(7, 14)
        Me._lblFinX_1.Name = "_lblFinX_1"
        Me._lblFinX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFinX_1.Size = New System.Drawing.Size(14, 14)
        Me._lblFinX_1.TabIndex = 226
        Me._lblFinX_1.Text = "X"
        Me._txtFinX_1.AcceptsReturn = True
        Me._txtFinX_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtFinX_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFinX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFinX_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinX.SetIndex(Me._txtFinX_1, CType(1, Short))
        Me._txtFinX_1.Location = New System.Drawing.Point(47, 11)
        Me._txtFinX_1.MaxLength = 0
        Me._txtFinX_1.Name = "_txtFinX_1"
        Me._txtFinX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFinX_1.Size = New System.Drawing.Size(41, 20)
        Me._txtFinX_1.TabIndex = 224
        Me._txtFinX_1.Text = "Text1"
        Me._frmFinMode1_1.BackColor = System.Drawing.SystemColors.Control
        Me._frmFinMode1_1.Controls.Add(Me._txtFinDy_1)
        Me._frmFinMode1_1.Controls.Add(Me._txtFinDx_1)
        Me._frmFinMode1_1.Controls.Add(Me._urtf_dim_41)
        Me._frmFinMode1_1.Controls.Add(Me._lblFinDy_1)
        Me._frmFinMode1_1.Controls.Add(Me._lblFinDx_1)
        Me._frmFinMode1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmFinMode1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmFinMode1.SetIndex(Me._frmFinMode1_1, CType(1, Short))
        Me._frmFinMode1_1.Location = New System.Drawing.Point(8, 186)
        Me._frmFinMode1_1.Name = "_frmFinMode1_1"
        Me._frmFinMode1_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmFinMode1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmFinMode1_1.Size = New System.Drawing.Size(186, 60)
        Me._frmFinMode1_1.TabIndex = 217
        Me._frmFinMode1_1.TabStop = False
        Me._txtFinDy_1.AcceptsReturn = True
        Me._txtFinDy_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtFinDy_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFinDy_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFinDy_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinDy.SetIndex(Me._txtFinDy_1, CType(1, Short))
        Me._txtFinDy_1.Location = New System.Drawing.Point(47, 34)
        Me._txtFinDy_1.MaxLength = 0
        Me._txtFinDy_1.Name = "_txtFinDy_1"
        Me._txtFinDy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFinDy_1.Size = New System.Drawing.Size(41, 20)
        Me._txtFinDy_1.TabIndex = 219
        Me._txtFinDy_1.Text = "Text1"
        Me._txtFinDx_1.AcceptsReturn = True
        Me._txtFinDx_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtFinDx_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFinDx_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFinDx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinDx.SetIndex(Me._txtFinDx_1, CType(1, Short))
        Me._txtFinDx_1.Location = New System.Drawing.Point(47, 11)
        Me._txtFinDx_1.MaxLength = 0
        Me._txtFinDx_1.Name = "_txtFinDx_1"
        Me._txtFinDx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFinDx_1.Size = New System.Drawing.Size(41, 20)
        Me._txtFinDx_1.TabIndex = 218
        Me._txtFinDx_1.Text = "Text1"
        Me._urtf_dim_41.AutoSize = True
        Me._urtf_dim_41.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_41.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_41, CType(41, Short))
        Me._urtf_dim_41.Location = New System.Drawing.Point(94, 14)
        Me._urtf_dim_41.Name = "_urtf_dim_41"
        Me._urtf_dim_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_41.Size = New System.Drawing.Size(29, 14)
        Me._urtf_dim_41.TabIndex = 222
        Me._urtf_dim_41.Text = "udim"
        Me._lblFinDy_1.AutoSize = True
        Me._lblFinDy_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFinDy_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFinDy_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFinDy_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinDy.SetIndex(Me._lblFinDy_1, CType(1, Short))
        Me._lblFinDy_1.Location = New System.Drawing.Point(7, 37)
        Me._lblFinDy_1.Name = "_lblFinDy_1"
        Me._lblFinDy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFinDy_1.Size = New System.Drawing.Size(20, 14)
        Me._lblFinDy_1.TabIndex = 221
        Me._lblFinDy_1.Text = "Dy"
        Me._lblFinDx_1.AutoSize = True
        Me._lblFinDx_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFinDx_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFinDx_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFinDx_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinDx.SetIndex(Me._lblFinDx_1, CType(1, Short))
        Me._lblFinDx_1.Location = New System.Drawing.Point(7, 14)
        Me._lblFinDx_1.Name = "_lblFinDx_1"
        Me._lblFinDx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFinDx_1.Size = New System.Drawing.Size(20, 14)
        Me._lblFinDx_1.TabIndex = 220
        Me._lblFinDx_1.Text = "Dx"
        Me._cmbPouTyp_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPouTyp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPouTyp_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPouTyp_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPouTyp_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPouTyp.SetIndex(Me._cmbPouTyp_1, CType(1, Short))
        Me._cmbPouTyp_1.Location = New System.Drawing.Point(8, 16)
        Me._cmbPouTyp_1.Name = "_cmbPouTyp_1"
        Me._cmbPouTyp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPouTyp_1.Size = New System.Drawing.Size(121, 22)
        Me._cmbPouTyp_1.TabIndex = 199
        Me._txtPOUVAR_HA_1.AcceptsReturn = True
        Me._txtPOUVAR_HA_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPOUVAR_HA_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPOUVAR_HA_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPOUVAR_HA_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPOUVAR_HA.SetIndex(Me._txtPOUVAR_HA_1, CType(1, Short))
        Me._txtPOUVAR_HA_1.Location = New System.Drawing.Point(100, 65)
        Me._txtPOUVAR_HA_1.MaxLength = 0
        Me._txtPOUVAR_HA_1.Name = "_txtPOUVAR_HA_1"
        Me._txtPOUVAR_HA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPOUVAR_HA_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPOUVAR_HA_1.TabIndex = 198
        Me._txtPOUVAR_HA_1.Text = "Text1"
        Me.lblPouG_Extrémité.AutoSize = True
        Me.lblPouG_Extrémité.BackColor = System.Drawing.SystemColors.Control
        Me.lblPouG_Extrémité.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPouG_Extrémité.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPouG_Extrémité.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPouG_Extrémité.Location = New System.Drawing.Point(8, 169)
        Me.lblPouG_Extrémité.Name = "lblPouG_Extrémité"
        Me.lblPouG_Extrémité.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPouG_Extrémité.Size = New System.Drawing.Size(82, 14)
        Me.lblPouG_Extrémité.TabIndex = 229
        Me.lblPouG_Extrémité.Text = "Extrémité Début"
        Me._cmdPOUsec_1.BackColor = System.Drawing.Color.White
        Me._cmdPOUsec_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdPOUsec_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdPOUsec_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdPOUsec_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPOUsec.SetIndex(Me._cmdPOUsec_1, CType(1, Short))
        Me._cmdPOUsec_1.Location = New System.Drawing.Point(8, 40)
        Me._cmdPOUsec_1.Name = "_cmdPOUsec_1"
        Me._cmdPOUsec_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdPOUsec_1.Size = New System.Drawing.Size(121, 17)
        Me._cmdPOUsec_1.TabIndex = 207
        Me._cmdPOUsec_1.Tag = "PRIM_SECTION"
        Me._imgPouSec_PLUS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPouSec_PLUS.SetIndex(Me._imgPouSec_PLUS_1, CType(1, Short))
        Me._imgPouSec_PLUS_1.Location = New System.Drawing.Point(144, 40)
        Me._imgPouSec_PLUS_1.Name = "_imgPouSec_PLUS_1"
        Me._imgPouSec_PLUS_1.Size = New System.Drawing.Size(17, 17)
        Me._imgPouSec_PLUS_1.TabIndex = 231
        Me._imgPouSec_PLUS_1.TabStop = False
        Me._urtf_dim_1.AutoSize = True
        Me._urtf_dim_1.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_1, CType(1, Short))
        Me._urtf_dim_1.Location = New System.Drawing.Point(147, 92)
        Me._urtf_dim_1.Name = "_urtf_dim_1"
        Me._urtf_dim_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_1.Size = New System.Drawing.Size(35, 14)
        Me._urtf_dim_1.TabIndex = 206
        Me._urtf_dim_1.Text = "udim1"
        Me._urtf_dim_23.AutoSize = True
        Me._urtf_dim_23.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_23, CType(23, Short))
        Me._urtf_dim_23.Location = New System.Drawing.Point(147, 68)
        Me._urtf_dim_23.Name = "_urtf_dim_23"
        Me._urtf_dim_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_23.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_23.TabIndex = 204
        Me._urtf_dim_23.Text = "udim23"
        Me.frmPOU_lib.BackColor = System.Drawing.SystemColors.Control
        Me.frmPOU_lib.Controls.Add(Me.cmbFinMode)
        Me.frmPOU_lib.Controls.Add(Me.lblPOUSEC)
        Me.frmPOU_lib.Controls.Add(Me.lblPOUMat)
        Me.frmPOU_lib.Controls.Add(Me.lblPOUrev)
        Me.frmPOU_lib.Controls.Add(Me.Label1)
        Me.frmPOU_lib.Controls.Add(Me.lblPOUTYP)
        Me.frmPOU_lib.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPOU_lib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPOU_lib.Location = New System.Drawing.Point(208, 30)
        Me.frmPOU_lib.Name = "frmPOU_lib"
        Me.frmPOU_lib.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPOU_lib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPOU_lib.Size = New System.Drawing.Size(165, 255)
        Me.frmPOU_lib.TabIndex = 252
        Me.frmPOU_lib.TabStop = False
        Me.cmbFinMode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFinMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFinMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFinMode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFinMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFinMode.Location = New System.Drawing.Point(18, 166)
        Me.cmbFinMode.Name = "cmbFinMode"
        Me.cmbFinMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFinMode.Size = New System.Drawing.Size(65, 22)
        Me.cmbFinMode.TabIndex = 253
        Me.lblPOUMat.AutoSize = True
        Me.lblPOUMat.BackColor = System.Drawing.SystemColors.Control
        Me.lblPOUMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUMat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUMat.Location = New System.Drawing.Point(15, 115)
        Me.lblPOUMat.Name = "lblPOUMat"
        Me.lblPOUMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUMat.Size = New System.Drawing.Size(62, 14)
        Me.lblPOUMat.TabIndex = 257
        Me.lblPOUMat.Text = "#-549#''mat"
        Me.lblPOUrev.AutoSize = True
        Me.lblPOUrev.BackColor = System.Drawing.SystemColors.Control
        Me.lblPOUrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUrev.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUrev.Location = New System.Drawing.Point(15, 139)
        Me.lblPOUrev.Name = "lblPOUrev"
        Me.lblPOUrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUrev.Size = New System.Drawing.Size(61, 14)
        Me.lblPOUrev.TabIndex = 256
        Me.lblPOUrev.Text = "#-551#''rev"
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(44, 14)
        Me.Label1.TabIndex = 255
        Me.Label1.Text = "Position"
        Me.lblPOUTYP.AutoSize = True
        Me.lblPOUTYP.BackColor = System.Drawing.SystemColors.Control
        Me.lblPOUTYP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPOUTYP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOUTYP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPOUTYP.Location = New System.Drawing.Point(15, 19)
        Me.lblPOUTYP.Name = "lblPOUTYP"
        Me.lblPOUTYP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPOUTYP.Size = New System.Drawing.Size(74, 14)
        Me.lblPOUTYP.TabIndex = 254
        Me.lblPOUTYP.Text = "Types section"
        Me.chk_VerifSecRDM.BackColor = System.Drawing.SystemColors.Control
        Me.chk_VerifSecRDM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_VerifSecRDM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_VerifSecRDM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_VerifSecRDM.Location = New System.Drawing.Point(8, 294)
        Me.chk_VerifSecRDM.Name = "chk_VerifSecRDM"
        Me.chk_VerifSecRDM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_VerifSecRDM.Size = New System.Drawing.Size(249, 20)
        Me.chk_VerifSecRDM.TabIndex = 337
        Me.chk_VerifSecRDM.Tag = "VerifSecRDM"
        Me.chk_VerifSecRDM.Text = "vérification RDM des sections de poutres"
        Me.chk_VerifSecRDM.UseVisualStyleBackColor = False
        Me._SSTab1_TabPage2.Controls.Add(Me.lblDirPla)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbDirPla)
        Me._SSTab1_TabPage2.Controls.Add(Me._frmPla_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._frmPla_1)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmPla_lib)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Sym_Pla)
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_Verif_PLA_soudable)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(601, 337)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "#-657#''Pla"
        Me.lblDirPla.AutoSize = True
        Me.lblDirPla.BackColor = System.Drawing.SystemColors.Control
        Me.lblDirPla.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDirPla.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirPla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDirPla.Location = New System.Drawing.Point(13, 273)
        Me.lblDirPla.Name = "lblDirPla"
        Me.lblDirPla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDirPla.Size = New System.Drawing.Size(49, 14)
        Me.lblDirPla.TabIndex = 57
        Me.lblDirPla.Text = "Direction"
        Me.cmbDirPla.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDirPla.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDirPla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDirPla.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDirPla.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDirPla.Location = New System.Drawing.Point(63, 270)
        Me.cmbDirPla.Name = "cmbDirPla"
        Me.cmbDirPla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDirPla.Size = New System.Drawing.Size(97, 22)
        Me.cmbDirPla.TabIndex = 56
        Me._frmPla_0.BackColor = System.Drawing.SystemColors.Control
        Me._frmPla_0.Controls.Add(Me._cmbPA_num_2)
        Me._frmPla_0.Controls.Add(Me._cmbPA_num_0)
        Me._frmPla_0.Controls.Add(Me._cmbPA_type_2)
        Me._frmPla_0.Controls.Add(Me._cmbPA_PosH_2)
        Me._frmPla_0.Controls.Add(Me._cmbPA_PosV_2)
        Me._frmPla_0.Controls.Add(Me._cmbPA_PosV_0)
        Me._frmPla_0.Controls.Add(Me._cmbPA_PosH_0)
        Me._frmPla_0.Controls.Add(Me._cmbPLA_E_0)
        Me._frmPla_0.Controls.Add(Me._txtPLA_B_0)
        Me._frmPla_0.Controls.Add(Me._cmbPlaMat_0)
        Me._frmPla_0.Controls.Add(Me._cmbPA_type_0)
        Me._frmPla_0.Controls.Add(Me._txtPla_P0dx_0)
        Me._frmPla_0.Controls.Add(Me._txtPla_P1dx_0)
        Me._frmPla_0.Controls.Add(Me.imgPREDIM_EPLA)
        Me._frmPla_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPla_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPla.SetIndex(Me._frmPla_0, CType(0, Short))
        Me._frmPla_0.Location = New System.Drawing.Point(372, 30)
        Me._frmPla_0.Name = "_frmPla_0"
        Me._frmPla_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frmPla_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmPla_0.Size = New System.Drawing.Size(201, 225)
        Me._frmPla_0.TabIndex = 170
        Me._frmPla_0.TabStop = False
        Me._frmPla_0.Text = "#84#''pouD"
        Me._cmbPA_num_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_num_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_num_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_num_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_num_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_num.SetIndex(Me._cmbPA_num_2, CType(2, Short))
        Me._cmbPA_num_2.Location = New System.Drawing.Point(80, 176)
        Me._cmbPA_num_2.Name = "_cmbPA_num_2"
        Me._cmbPA_num_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_num_2.Size = New System.Drawing.Size(41, 22)
        Me._cmbPA_num_2.TabIndex = 333
        Me._cmbPA_num_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_num_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_num_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_num_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_num_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_num.SetIndex(Me._cmbPA_num_0, CType(0, Short))
        Me._cmbPA_num_0.Location = New System.Drawing.Point(80, 120)
        Me._cmbPA_num_0.Name = "_cmbPA_num_0"
        Me._cmbPA_num_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_num_0.Size = New System.Drawing.Size(41, 22)
        Me._cmbPA_num_0.TabIndex = 331
        Me._cmbPA_type_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_type_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_type_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_type_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_type_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_type.SetIndex(Me._cmbPA_type_2, CType(2, Short))
        Me._cmbPA_type_2.Location = New System.Drawing.Point(8, 176)
        Me._cmbPA_type_2.Name = "_cmbPA_type_2"
        Me._cmbPA_type_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_type_2.Size = New System.Drawing.Size(73, 22)
        Me._cmbPA_type_2.TabIndex = 321
        Me._cmbPA_PosV_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosV_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosV_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_PosV_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_PosV_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_PosV.SetIndex(Me._cmbPA_PosV_2, CType(2, Short))
        Me._cmbPA_PosV_2.Location = New System.Drawing.Point(120, 176)
        Me._cmbPA_PosV_2.Name = "_cmbPA_PosV_2"
        Me._cmbPA_PosV_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_PosV_2.Size = New System.Drawing.Size(65, 22)
        Me._cmbPA_PosV_2.TabIndex = 319
        Me._cmbPA_PosV_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosV_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosV_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_PosV_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_PosV_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_PosV.SetIndex(Me._cmbPA_PosV_0, CType(0, Short))
        Me._cmbPA_PosV_0.Location = New System.Drawing.Point(120, 120)
        Me._cmbPA_PosV_0.Name = "_cmbPA_PosV_0"
        Me._cmbPA_PosV_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_PosV_0.Size = New System.Drawing.Size(65, 22)
        Me._cmbPA_PosV_0.TabIndex = 315
        Me._cmbPLA_E_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPLA_E_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPLA_E_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPLA_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPLA_E_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLA_E.SetIndex(Me._cmbPLA_E_0, CType(0, Short))
        Me._cmbPLA_E_0.Location = New System.Drawing.Point(8, 22)
        Me._cmbPLA_E_0.Name = "_cmbPLA_E_0"
        Me._cmbPLA_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPLA_E_0.Size = New System.Drawing.Size(68, 22)
        Me._cmbPLA_E_0.TabIndex = 76
        Me._cmbPLA_E_0.TabStop = False
        Me._txtPLA_B_0.AcceptsReturn = True
        Me._txtPLA_B_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPLA_B_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPLA_B_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPLA_B_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLA_B.SetIndex(Me._txtPLA_B_0, CType(0, Short))
        Me._txtPLA_B_0.Location = New System.Drawing.Point(8, 48)
        Me._txtPLA_B_0.MaxLength = 0
        Me._txtPLA_B_0.Name = "_txtPLA_B_0"
        Me._txtPLA_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPLA_B_0.Size = New System.Drawing.Size(49, 20)
        Me._txtPLA_B_0.TabIndex = 271
        Me._txtPLA_B_0.Text = "Text1"
        Me._cmbPlaMat_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPlaMat_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPlaMat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPlaMat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPlaMat_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPlaMat.SetIndex(Me._cmbPlaMat_0, CType(0, Short))
        Me._cmbPlaMat_0.Location = New System.Drawing.Point(8, 72)
        Me._cmbPlaMat_0.Name = "_cmbPlaMat_0"
        Me._cmbPlaMat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPlaMat_0.Size = New System.Drawing.Size(113, 22)
        Me._cmbPlaMat_0.TabIndex = 175
        Me._cmbPA_type_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_type_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_type_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_type_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_type_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_type.SetIndex(Me._cmbPA_type_0, CType(0, Short))
        Me._cmbPA_type_0.Location = New System.Drawing.Point(8, 120)
        Me._cmbPA_type_0.Name = "_cmbPA_type_0"
        Me._cmbPA_type_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_type_0.Size = New System.Drawing.Size(73, 22)
        Me._cmbPA_type_0.TabIndex = 174
        Me._txtPla_P0dx_0.AcceptsReturn = True
        Me._txtPla_P0dx_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPla_P0dx_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPla_P0dx_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPla_P0dx_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPla_P0dx.SetIndex(Me._txtPla_P0dx_0, CType(0, Short))
        Me._txtPla_P0dx_0.Location = New System.Drawing.Point(8, 144)
        Me._txtPla_P0dx_0.MaxLength = 0
        Me._txtPla_P0dx_0.Name = "_txtPla_P0dx_0"
        Me._txtPla_P0dx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPla_P0dx_0.Size = New System.Drawing.Size(41, 20)
        Me._txtPla_P0dx_0.TabIndex = 173
        Me._txtPla_P0dx_0.Text = "Text1"
        Me._txtPla_P1dx_0.AcceptsReturn = True
        Me._txtPla_P1dx_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPla_P1dx_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPla_P1dx_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPla_P1dx_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPla_P1dx.SetIndex(Me._txtPla_P1dx_0, CType(0, Short))
        Me._txtPla_P1dx_0.Location = New System.Drawing.Point(8, 200)
        Me._txtPla_P1dx_0.MaxLength = 0
        Me._txtPla_P1dx_0.Name = "_txtPla_P1dx_0"
        Me._txtPla_P1dx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPla_P1dx_0.Size = New System.Drawing.Size(41, 20)
        Me._txtPla_P1dx_0.TabIndex = 172
        Me._txtPla_P1dx_0.Text = "Text1"
        Me.imgPREDIM_EPLA.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPREDIM_EPLA.Location = New System.Drawing.Point(80, 22)
        Me.imgPREDIM_EPLA.Name = "imgPREDIM_EPLA"
        Me.imgPREDIM_EPLA.Size = New System.Drawing.Size(25, 25)
        Me.imgPREDIM_EPLA.TabIndex = 342
        Me.imgPREDIM_EPLA.TabStop = False
        Me._frmPla_1.BackColor = System.Drawing.SystemColors.Control
        Me._frmPla_1.Controls.Add(Me._cmbPA_num_3)
        Me._frmPla_1.Controls.Add(Me._cmbPA_num_1)
        Me._frmPla_1.Controls.Add(Me._cmbPA_type_3)
        Me._frmPla_1.Controls.Add(Me._cmbPA_PosH_3)
        Me._frmPla_1.Controls.Add(Me._cmbPA_PosV_3)
        Me._frmPla_1.Controls.Add(Me._cmbPA_type_1)
        Me._frmPla_1.Controls.Add(Me._cmbPA_PosH_1)
        Me._frmPla_1.Controls.Add(Me._cmbPA_PosV_1)
        Me._frmPla_1.Controls.Add(Me._cmbPLA_E_1)
        Me._frmPla_1.Controls.Add(Me._txtPLA_B_1)
        Me._frmPla_1.Controls.Add(Me._txtPla_P1dx_1)
        Me._frmPla_1.Controls.Add(Me._txtPla_P0dx_1)
        Me._frmPla_1.Controls.Add(Me._cmbPlaMat_1)
        Me._frmPla_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmPla_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPla.SetIndex(Me._frmPla_1, CType(1, Short))
        Me._frmPla_1.Location = New System.Drawing.Point(8, 30)
        Me._frmPla_1.Name = "_frmPla_1"
        Me._frmPla_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmPla_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmPla_1.Size = New System.Drawing.Size(201, 225)
        Me._frmPla_1.TabIndex = 171
        Me._frmPla_1.TabStop = False
        Me._frmPla_1.Text = "#85#''pouG"
        Me._cmbPA_num_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_num_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_num_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_num_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_num_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_num.SetIndex(Me._cmbPA_num_3, CType(3, Short))
        Me._cmbPA_num_3.Location = New System.Drawing.Point(80, 176)
        Me._cmbPA_num_3.Name = "_cmbPA_num_3"
        Me._cmbPA_num_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_num_3.Size = New System.Drawing.Size(41, 22)
        Me._cmbPA_num_3.TabIndex = 334
        Me._cmbPA_num_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_num_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_num_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_num_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_num_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_num.SetIndex(Me._cmbPA_num_1, CType(1, Short))
        Me._cmbPA_num_1.Location = New System.Drawing.Point(80, 120)
        Me._cmbPA_num_1.Name = "_cmbPA_num_1"
        Me._cmbPA_num_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_num_1.Size = New System.Drawing.Size(41, 22)
        Me._cmbPA_num_1.TabIndex = 332
        Me._cmbPA_type_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_type_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_type_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_type_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_type_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_type.SetIndex(Me._cmbPA_type_3, CType(3, Short))
        Me._cmbPA_type_3.Location = New System.Drawing.Point(8, 176)
        Me._cmbPA_type_3.Name = "_cmbPA_type_3"
        Me._cmbPA_type_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_type_3.Size = New System.Drawing.Size(73, 22)
        Me._cmbPA_type_3.TabIndex = 324
        Me._cmbPA_PosV_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosV_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosV_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_PosV_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_PosV_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_PosV.SetIndex(Me._cmbPA_PosV_3, CType(3, Short))
        Me._cmbPA_PosV_3.Location = New System.Drawing.Point(120, 176)
        Me._cmbPA_PosV_3.Name = "_cmbPA_PosV_3"
        Me._cmbPA_PosV_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_PosV_3.Size = New System.Drawing.Size(65, 22)
        Me._cmbPA_PosV_3.TabIndex = 322
        Me._cmbPA_type_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_type_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_type_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_type_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_type_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_type.SetIndex(Me._cmbPA_type_1, CType(1, Short))
        Me._cmbPA_type_1.Location = New System.Drawing.Point(8, 120)
        Me._cmbPA_type_1.Name = "_cmbPA_type_1"
	End Sub
#End Region 
End Class
