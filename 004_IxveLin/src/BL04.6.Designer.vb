Partial Class BL04
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Me._URTF_DIM_12.Name = "_URTF_DIM_12"
		Me._URTF_DIM_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_12.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_12.TabIndex = 149
		Me._URTF_DIM_12.Text = "udim3"
		Me._URTF_DIM_11.AutoSize = True
		Me._URTF_DIM_11.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_11, CType(11, Short))
		Me._URTF_DIM_11.Location = New System.Drawing.Point(136, 70)
		Me._URTF_DIM_11.Name = "_URTF_DIM_11"
		Me._URTF_DIM_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_11.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_11.TabIndex = 148
		Me._URTF_DIM_11.Text = "udim3"
		Me._URTF_DIM_101.AutoSize = True
		Me._URTF_DIM_101.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_101.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_101.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_101.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_101, CType(101, Short))
		Me._URTF_DIM_101.Location = New System.Drawing.Point(372, 8)
		Me._URTF_DIM_101.Name = "_URTF_DIM_101"
		Me._URTF_DIM_101.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_101.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_101.TabIndex = 143
		Me._URTF_DIM_101.Text = "udim3"
		Me._lblDIA_BOU_1.AutoSize = True
		Me._lblDIA_BOU_1.BackColor = System.Drawing.Color.Transparent
		Me._lblDIA_BOU_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIA_BOU_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIA_BOU_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIA_BOU.SetIndex(_lblDIA_BOU_1, CType(1, Short))
		Me._lblDIA_BOU_1.Location = New System.Drawing.Point(3, 8)
		Me._lblDIA_BOU_1.Name = "_lblDIA_BOU_1"
		Me._lblDIA_BOU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIA_BOU_1.Size = New System.Drawing.Size(87, 14)
		Me._lblDIA_BOU_1.TabIndex = 101
		Me._lblDIA_BOU_1.Text = "#-732#''Diamètre"
		Me._lblPince1_1.AutoSize = True
		Me._lblPince1_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPince1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPince1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPince1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPince1.SetIndex(_lblPince1_1, CType(1, Short))
		Me._lblPince1_1.Location = New System.Drawing.Point(8, 70)
		Me._lblPince1_1.Name = "_lblPince1_1"
		Me._lblPince1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPince1_1.Size = New System.Drawing.Size(42, 14)
		Me._lblPince1_1.TabIndex = 100
		Me._lblPince1_1.Text = "Pince 1"
		Me._lblNombre_1.AutoSize = True
		Me._lblNombre_1.BackColor = System.Drawing.Color.Transparent
		Me._lblNombre_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNombre_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblNombre_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNombre.SetIndex(_lblNombre_1, CType(1, Short))
		Me._lblNombre_1.Location = New System.Drawing.Point(9, 89)
		Me._lblNombre_1.Name = "_lblNombre_1"
		Me._lblNombre_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNombre_1.Size = New System.Drawing.Size(44, 14)
		Me._lblNombre_1.TabIndex = 99
		Me._lblNombre_1.Text = "Nombre"
		Me._lblEcart_1.AutoSize = True
		Me._lblEcart_1.BackColor = System.Drawing.Color.Transparent
		Me._lblEcart_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblEcart_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblEcart_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEcart.SetIndex(_lblEcart_1, CType(1, Short))
		Me._lblEcart_1.Location = New System.Drawing.Point(8, 108)
		Me._lblEcart_1.Name = "_lblEcart_1"
		Me._lblEcart_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblEcart_1.Size = New System.Drawing.Size(61, 14)
		Me._lblEcart_1.TabIndex = 98
		Me._lblEcart_1.Text = "Ecartement"
		Me._lblPince2_1.AutoSize = True
		Me._lblPince2_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPince2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPince2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPince2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPince2.SetIndex(_lblPince2_1, CType(1, Short))
		Me._lblPince2_1.Location = New System.Drawing.Point(8, 124)
		Me._lblPince2_1.Name = "_lblPince2_1"
		Me._lblPince2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPince2_1.Size = New System.Drawing.Size(42, 14)
		Me._lblPince2_1.TabIndex = 97
		Me._lblPince2_1.Text = "Pince 2"
		Me._lblQualité_1.AutoSize = True
		Me._lblQualité_1.BackColor = System.Drawing.Color.Transparent
		Me._lblQualité_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblQualité_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblQualité_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblQualité.SetIndex(_lblQualité_1, CType(1, Short))
		Me._lblQualité_1.Location = New System.Drawing.Point(8, 29)
		Me._lblQualité_1.Name = "_lblQualité_1"
		Me._lblQualité_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblQualité_1.Size = New System.Drawing.Size(70, 14)
		Me._lblQualité_1.TabIndex = 96
		Me._lblQualité_1.Text = "#-615#''qualit"
		Me._lblSnBOU_optim_1.AutoSize = True
		Me._lblSnBOU_optim_1.BackColor = System.Drawing.Color.Transparent
		Me._lblSnBOU_optim_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSnBOU_optim_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSnBOU_optim_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSnBOU_optim.SetIndex(_lblSnBOU_optim_1, CType(1, Short))
		Me._lblSnBOU_optim_1.Location = New System.Drawing.Point(135, 89)
		Me._lblSnBOU_optim_1.Name = "_lblSnBOU_optim_1"
		Me._lblSnBOU_optim_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSnBOU_optim_1.Size = New System.Drawing.Size(46, 14)
		Me._lblSnBOU_optim_1.TabIndex = 95
		Me._lblSnBOU_optim_1.Text = "0=Optim"
		Me._blblTrusq_1.AutoSize = True
		Me._blblTrusq_1.BackColor = System.Drawing.Color.Transparent
		Me._blblTrusq_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._blblTrusq_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._blblTrusq_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.blblTrusq.SetIndex(_blblTrusq_1, CType(1, Short))
		Me._blblTrusq_1.Location = New System.Drawing.Point(183, 8)
		Me._blblTrusq_1.Name = "_blblTrusq_1"
		Me._blblTrusq_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._blblTrusq_1.Size = New System.Drawing.Size(67, 14)
		Me._blblTrusq_1.TabIndex = 94
		Me._blblTrusq_1.Text = "Trusquinage"
		Me.__SSDiag_1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblPGOU_Débord_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_URTF_DIM_6)
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtPGOU_Débord_1)
		Me.__SSDiag_1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_1_TabPage2.Name = "__SSDiag_1_TabPage2"
		Me.__SSDiag_1_TabPage2.Size = New System.Drawing.Size(449, 192)
		Me.__SSDiag_1_TabPage2.TabIndex = 2
		Me.__SSDiag_1_TabPage2.Text = "#-762#''Gousset"
		Me.__SSDiag_1_TabPage2.UseVisualStyleBackColor = True
		Me._lblPGOU_Débord_1.AutoSize = True
		Me._lblPGOU_Débord_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPGOU_Débord_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPGOU_Débord_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPGOU_Débord_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_Débord.SetIndex(_lblPGOU_Débord_1, CType(1, Short))
		Me._lblPGOU_Débord_1.Location = New System.Drawing.Point(9, 16)
		Me._lblPGOU_Débord_1.Name = "_lblPGOU_Débord_1"
		Me._lblPGOU_Débord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPGOU_Débord_1.Size = New System.Drawing.Size(86, 14)
		Me._lblPGOU_Débord_1.TabIndex = 163
		Me._lblPGOU_Débord_1.Text = "#-777#''Débords"
		Me._URTF_DIM_6.AutoSize = True
		Me._URTF_DIM_6.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_6, CType(6, Short))
		Me._URTF_DIM_6.Location = New System.Drawing.Point(123, 16)
		Me._URTF_DIM_6.Name = "_URTF_DIM_6"
		Me._URTF_DIM_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_6.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_6.TabIndex = 164
		Me._URTF_DIM_6.Text = "udim3"
		Me._txtPGOU_Débord_1.AcceptsReturn = True
		Me._txtPGOU_Débord_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtPGOU_Débord_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPGOU_Débord_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPGOU_Débord_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_Débord.SetIndex(_txtPGOU_Débord_1, CType(1, Short))
		Me._txtPGOU_Débord_1.Location = New System.Drawing.Point(60, 13)
		Me._txtPGOU_Débord_1.MaxLength = 0
		Me._txtPGOU_Débord_1.Name = "_txtPGOU_Débord_1"
		Me._txtPGOU_Débord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPGOU_Débord_1.Size = New System.Drawing.Size(57, 20)
		Me._txtPGOU_Débord_1.TabIndex = 162
		Me._txtPGOU_Débord_1.Text = "Text1"
		Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage4.Controls.Add(_SSDiag_2)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(464, 274)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "#-778# 3''sec"
		Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
		Me._SSDiag_2.Controls.Add(__SSDiag_2_TabPage0)
		Me._SSDiag_2.Controls.Add(__SSDiag_2_TabPage1)
		Me._SSDiag_2.Controls.Add(__SSDiag_2_TabPage2)
		Me._SSDiag_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSDiag.SetIndex(_SSDiag_2, CType(2, Short))
		Me._SSDiag_2.ItemSize = New System.Drawing.Size(42, 18)
		Me._SSDiag_2.Location = New System.Drawing.Point(4, 51)
		Me._SSDiag_2.Name = "_SSDiag_2"
		Me._SSDiag_2.SelectedIndex = 0
		Me._SSDiag_2.Size = New System.Drawing.Size(454, 221)
		Me._SSDiag_2.TabIndex = 20
		Me.__SSDiag_2_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_2_TabPage0.Controls.Add(_URTF_DIM_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_imgDSEC_Plus_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_imgDSEC_Moins_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_lblDIAG_SECTION_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_cmdD_SEC_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_lblDIAG_JEU_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_lblDIAG_ANGLE_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_Label1_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_chkTourne_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_cmbDIAG_POS_L_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_txtDIAG_ANGLE_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_txtDIAG_JEU_2)
		Me.__SSDiag_2_TabPage0.Controls.Add(_cmbD_MAT_2)
		Me.__SSDiag_2_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_2_TabPage0.Name = "__SSDiag_2_TabPage0"
		Me.__SSDiag_2_TabPage0.Size = New System.Drawing.Size(446, 195)
		Me.__SSDiag_2_TabPage0.TabIndex = 0
		Me.__SSDiag_2_TabPage0.Text = "Barre"
		Me.__SSDiag_2_TabPage0.UseVisualStyleBackColor = True
		Me._URTF_DIM_2.AutoSize = True
		Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_2, CType(2, Short))
		Me._URTF_DIM_2.Location = New System.Drawing.Point(146, 112)
		Me._URTF_DIM_2.Name = "_URTF_DIM_2"
		Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_2.Size = New System.Drawing.Size(30, 14)
		Me._URTF_DIM_2.TabIndex = 33
		Me._URTF_DIM_2.Text = "uDIM"
		Me._imgDSEC_Plus_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDSEC_Plus.SetIndex(_imgDSEC_Plus_2, CType(2, Short))
		Me._imgDSEC_Plus_2.Location = New System.Drawing.Point(315, 21)
		Me._imgDSEC_Plus_2.Name = "_imgDSEC_Plus_2"
		Me._imgDSEC_Plus_2.Size = New System.Drawing.Size(17, 17)
		Me._imgDSEC_Plus_2.TabIndex = 34
		Me._imgDSEC_Plus_2.TabStop = False
		Me._imgDSEC_Moins_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDSEC_Moins.SetIndex(_imgDSEC_Moins_2, CType(2, Short))
		Me._imgDSEC_Moins_2.Location = New System.Drawing.Point(296, 21)
		Me._imgDSEC_Moins_2.Name = "_imgDSEC_Moins_2"
		Me._imgDSEC_Moins_2.Size = New System.Drawing.Size(17, 17)
		Me._imgDSEC_Moins_2.TabIndex = 35
		Me._imgDSEC_Moins_2.TabStop = False
		Me._lblDIAG_SECTION_2.AutoSize = True
		Me._lblDIAG_SECTION_2.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_SECTION_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_SECTION_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_SECTION_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_SECTION.SetIndex(_lblDIAG_SECTION_2, CType(2, Short))
		Me._lblDIAG_SECTION_2.Location = New System.Drawing.Point(2, 20)
		Me._lblDIAG_SECTION_2.Name = "_lblDIAG_SECTION_2"
		Me._lblDIAG_SECTION_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_SECTION_2.Size = New System.Drawing.Size(63, 14)
		Me._lblDIAG_SECTION_2.TabIndex = 34
		Me._lblDIAG_SECTION_2.Text = "#-548#''sec"
		Me._cmdD_SEC_2.BackColor = System.Drawing.Color.Transparent
		Me._cmdD_SEC_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._cmdD_SEC_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdD_SEC_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdD_SEC_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdD_SEC.SetIndex(_cmdD_SEC_2, CType(2, Short))
		Me._cmdD_SEC_2.Location = New System.Drawing.Point(67, 18)
		Me._cmdD_SEC_2.Name = "_cmdD_SEC_2"
		Me._cmdD_SEC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdD_SEC_2.Size = New System.Drawing.Size(225, 17)
		Me._cmdD_SEC_2.TabIndex = 35
		Me._cmdD_SEC_2.Tag = "DIAG_SECTION_1"
		Me._lblDIAG_JEU_2.AutoSize = True
		Me._lblDIAG_JEU_2.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_JEU_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_JEU_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_JEU_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_JEU.SetIndex(_lblDIAG_JEU_2, CType(2, Short))
		Me._lblDIAG_JEU_2.Location = New System.Drawing.Point(2, 112)
		Me._lblDIAG_JEU_2.Name = "_lblDIAG_JEU_2"
		Me._lblDIAG_JEU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_JEU_2.Size = New System.Drawing.Size(24, 14)
		Me._lblDIAG_JEU_2.TabIndex = 36
		Me._lblDIAG_JEU_2.Text = "Jeu"
		Me._lblDIAG_ANGLE_2.AutoSize = True
		Me._lblDIAG_ANGLE_2.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_ANGLE_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_ANGLE_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_ANGLE_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_ANGLE.SetIndex(_lblDIAG_ANGLE_2, CType(2, Short))
		Me._lblDIAG_ANGLE_2.Location = New System.Drawing.Point(2, 90)
		Me._lblDIAG_ANGLE_2.Name = "_lblDIAG_ANGLE_2"
		Me._lblDIAG_ANGLE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_ANGLE_2.Size = New System.Drawing.Size(35, 14)
		Me._lblDIAG_ANGLE_2.TabIndex = 42
		Me._lblDIAG_ANGLE_2.Text = "Angle"
		Me._Label1_2.AutoSize = True
		Me._Label1_2.BackColor = System.Drawing.Color.Transparent
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(146, 90)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(41, 14)
		Me._Label1_2.TabIndex = 43
		Me._Label1_2.Text = "degrés"
		Me._chkTourne_2.AutoSize = True
		Me._chkTourne_2.BackColor = System.Drawing.Color.Transparent
		Me._chkTourne_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkTourne_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkTourne_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTourne.SetIndex(_chkTourne_2, CType(2, Short))
		Me._chkTourne_2.Location = New System.Drawing.Point(184, 48)
		Me._chkTourne_2.Name = "_chkTourne_2"
		Me._chkTourne_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkTourne_2.Size = New System.Drawing.Size(61, 18)
		Me._chkTourne_2.TabIndex = 29
		Me._chkTourne_2.Text = "tourner"
		Me._chkTourne_2.UseVisualStyleBackColor = False
		Me._cmbDIAG_POS_L_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDIAG_POS_L_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDIAG_POS_L_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDIAG_POS_L_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDIAG_POS_L_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDIAG_POS_L.SetIndex(_cmbDIAG_POS_L_2, CType(2, Short))
		Me._cmbDIAG_POS_L_2.Items.AddRange(New Object(){"Devant", "Derrière"})
		Me._cmbDIAG_POS_L_2.Location = New System.Drawing.Point(67, 62)
		Me._cmbDIAG_POS_L_2.Name = "_cmbDIAG_POS_L_2"
		Me._cmbDIAG_POS_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDIAG_POS_L_2.Size = New System.Drawing.Size(105, 22)
		Me._cmbDIAG_POS_L_2.TabIndex = 30
		Me._txtDIAG_ANGLE_2.AcceptsReturn = True
		Me._txtDIAG_ANGLE_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDIAG_ANGLE_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDIAG_ANGLE_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDIAG_ANGLE_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDIAG_ANGLE.SetIndex(_txtDIAG_ANGLE_2, CType(2, Short))
		Me._txtDIAG_ANGLE_2.Location = New System.Drawing.Point(67, 87)
		Me._txtDIAG_ANGLE_2.MaxLength = 0
		Me._txtDIAG_ANGLE_2.Name = "_txtDIAG_ANGLE_2"
		Me._txtDIAG_ANGLE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDIAG_ANGLE_2.Size = New System.Drawing.Size(73, 20)
		Me._txtDIAG_ANGLE_2.TabIndex = 31
		Me._txtDIAG_ANGLE_2.Tag = "DIAG_ANGLE_1"
		Me._txtDIAG_JEU_2.AcceptsReturn = True
		Me._txtDIAG_JEU_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDIAG_JEU_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDIAG_JEU_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDIAG_JEU_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDIAG_JEU.SetIndex(_txtDIAG_JEU_2, CType(2, Short))
		Me._txtDIAG_JEU_2.Location = New System.Drawing.Point(67, 109)
		Me._txtDIAG_JEU_2.MaxLength = 0
		Me._txtDIAG_JEU_2.Name = "_txtDIAG_JEU_2"
		Me._txtDIAG_JEU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDIAG_JEU_2.Size = New System.Drawing.Size(73, 20)
		Me._txtDIAG_JEU_2.TabIndex = 32
		Me._txtDIAG_JEU_2.Tag = "DIAG_JEU"
		Me._cmbD_MAT_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbD_MAT_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbD_MAT_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbD_MAT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbD_MAT_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbD_MAT.SetIndex(_cmbD_MAT_2, CType(2, Short))
		Me._cmbD_MAT_2.Location = New System.Drawing.Point(67, 38)
		Me._cmbD_MAT_2.Name = "_cmbD_MAT_2"
		Me._cmbD_MAT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbD_MAT_2.Size = New System.Drawing.Size(105, 22)
		Me._cmbD_MAT_2.TabIndex = 41
		Me.__SSDiag_2_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_2_TabPage1.Controls.Add(_txtNOMBRE_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_cmbDIA_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_txtPINCE1_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_txtECART_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_txtPINCE2_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_cmbQUALITE_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_cmbTRUSQ_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_txtTRUSQ_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_URTF_DIM_10)
		Me.__SSDiag_2_TabPage1.Controls.Add(_URTF_DIM_9)
		Me.__SSDiag_2_TabPage1.Controls.Add(_URTF_DIM_8)
		Me.__SSDiag_2_TabPage1.Controls.Add(_URTF_DIM_102)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblDIA_BOU_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblPince1_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblNombre_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblEcart_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblPince2_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblQualité_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_lblSnBOU_optim_2)
		Me.__SSDiag_2_TabPage1.Controls.Add(_blblTrusq_2)
		Me.__SSDiag_2_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_2_TabPage1.Name = "__SSDiag_2_TabPage1"
		Me.__SSDiag_2_TabPage1.Size = New System.Drawing.Size(446, 195)
		Me.__SSDiag_2_TabPage1.TabIndex = 1
		Me.__SSDiag_2_TabPage1.Text = "#-613#''bouS"
		Me.__SSDiag_2_TabPage1.UseVisualStyleBackColor = True
		Me._txtNOMBRE_2.Location = New System.Drawing.Point(88, 99)
		Me._txtNOMBRE_2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me._txtNOMBRE_2.Name = "_txtNOMBRE_2"
		Me._txtNOMBRE_2.Size = New System.Drawing.Size(41, 20)
		Me._txtNOMBRE_2.TabIndex = 171
		Me._cmbDIA_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDIA_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDIA_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDIA_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDIA_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDIA.SetIndex(_cmbDIA_2, CType(2, Short))
		Me._cmbDIA_2.Location = New System.Drawing.Point(88, 16)
		Me._cmbDIA_2.Name = "_cmbDIA_2"
		Me._cmbDIA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDIA_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbDIA_2.TabIndex = 109
		Me._cmbDIA_2.Tag = "DIA"
		Me._txtPINCE1_2.AcceptsReturn = True
		Me._txtPINCE1_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtPINCE1_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPINCE1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPINCE1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPINCE1.SetIndex(_txtPINCE1_2, CType(2, Short))
		Me._txtPINCE1_2.Location = New System.Drawing.Point(88, 80)
		Me._txtPINCE1_2.MaxLength = 0
		Me._txtPINCE1_2.Name = "_txtPINCE1_2"
		Me._txtPINCE1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPINCE1_2.Size = New System.Drawing.Size(41, 20)
		Me._txtPINCE1_2.TabIndex = 108
		Me._txtECART_2.AcceptsReturn = True
		Me._txtECART_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtECART_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtECART_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtECART_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtECART.SetIndex(_txtECART_2, CType(2, Short))
		Me._txtECART_2.Location = New System.Drawing.Point(88, 118)
		Me._txtECART_2.MaxLength = 0
		Me._txtECART_2.Name = "_txtECART_2"
		Me._txtECART_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtECART_2.Size = New System.Drawing.Size(41, 20)
		Me._txtECART_2.TabIndex = 106
		Me._txtPINCE2_2.AcceptsReturn = True
		Me._txtPINCE2_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtPINCE2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPINCE2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPINCE2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPINCE2.SetIndex(_txtPINCE2_2, CType(2, Short))
		Me._txtPINCE2_2.Location = New System.Drawing.Point(88, 134)
		Me._txtPINCE2_2.MaxLength = 0
		Me._txtPINCE2_2.Name = "_txtPINCE2_2"
		Me._txtPINCE2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPINCE2_2.Size = New System.Drawing.Size(41, 20)
		Me._txtPINCE2_2.TabIndex = 105
		Me._cmbQUALITE_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbQUALITE_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbQUALITE_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbQUALITE_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbQUALITE_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbQUALITE.SetIndex(_cmbQUALITE_2, CType(2, Short))
		Me._cmbQUALITE_2.Location = New System.Drawing.Point(88, 40)
		Me._cmbQUALITE_2.Name = "_cmbQUALITE_2"
		Me._cmbQUALITE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbQUALITE_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbQUALITE_2.TabIndex = 104
		Me._cmbTRUSQ_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTRUSQ_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTRUSQ_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTRUSQ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTRUSQ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTRUSQ.SetIndex(_cmbTRUSQ_2, CType(2, Short))
		Me._cmbTRUSQ_2.Location = New System.Drawing.Point(256, 16)
		Me._cmbTRUSQ_2.Name = "_cmbTRUSQ_2"
		Me._cmbTRUSQ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTRUSQ_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbTRUSQ_2.TabIndex = 103
		Me._txtTRUSQ_2.AcceptsReturn = True
		Me._txtTRUSQ_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtTRUSQ_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTRUSQ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTRUSQ_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTRUSQ.SetIndex(_txtTRUSQ_2, CType(2, Short))
		Me._txtTRUSQ_2.Location = New System.Drawing.Point(335, 17)
		Me._txtTRUSQ_2.MaxLength = 0
		Me._txtTRUSQ_2.Name = "_txtTRUSQ_2"
		Me._txtTRUSQ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTRUSQ_2.Size = New System.Drawing.Size(41, 20)
		Me._txtTRUSQ_2.TabIndex = 102
		Me._URTF_DIM_10.AutoSize = True
		Me._URTF_DIM_10.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_10, CType(10, Short))
		Me._URTF_DIM_10.Location = New System.Drawing.Point(136, 137)
		Me._URTF_DIM_10.Name = "_URTF_DIM_10"
		Me._URTF_DIM_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_10.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_10.TabIndex = 147
		Me._URTF_DIM_10.Text = "udim3"
		Me._URTF_DIM_9.AutoSize = True
		Me._URTF_DIM_9.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_9, CType(9, Short))
		Me._URTF_DIM_9.Location = New System.Drawing.Point(136, 121)
		Me._URTF_DIM_9.Name = "_URTF_DIM_9"
		Me._URTF_DIM_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_9.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_9.TabIndex = 146
		Me._URTF_DIM_9.Text = "udim3"
		Me._URTF_DIM_8.AutoSize = True
		Me._URTF_DIM_8.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_8, CType(8, Short))
		Me._URTF_DIM_8.Location = New System.Drawing.Point(136, 83)
		Me._URTF_DIM_8.Name = "_URTF_DIM_8"
		Me._URTF_DIM_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_8.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_8.TabIndex = 145
		Me._URTF_DIM_8.Text = "udim3"
		Me._URTF_DIM_102.AutoSize = True
		Me._URTF_DIM_102.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_102.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_102.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_102.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_102, CType(102, Short))
		Me._URTF_DIM_102.Location = New System.Drawing.Point(382, 19)
		Me._URTF_DIM_102.Name = "_URTF_DIM_102"
		Me._URTF_DIM_102.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_102.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_102.TabIndex = 144
		Me._URTF_DIM_102.Text = "udim3"
		Me._lblDIA_BOU_2.AutoSize = True
		Me._lblDIA_BOU_2.BackColor = System.Drawing.Color.Transparent
		Me._lblDIA_BOU_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIA_BOU_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIA_BOU_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIA_BOU.SetIndex(_lblDIA_BOU_2, CType(2, Short))
		Me._lblDIA_BOU_2.Location = New System.Drawing.Point(8, 16)
		Me._lblDIA_BOU_2.Name = "_lblDIA_BOU_2"
		Me._lblDIA_BOU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIA_BOU_2.Size = New System.Drawing.Size(87, 14)
		Me._lblDIA_BOU_2.TabIndex = 117
		Me._lblDIA_BOU_2.Text = "#-732#''Diamètre"
		Me._lblPince1_2.AutoSize = True
		Me._lblPince1_2.BackColor = System.Drawing.Color.Transparent
		Me._lblPince1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPince1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPince1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPince1.SetIndex(_lblPince1_2, CType(2, Short))
		Me._lblPince1_2.Location = New System.Drawing.Point(8, 83)
		Me._lblPince1_2.Name = "_lblPince1_2"
		Me._lblPince1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPince1_2.Size = New System.Drawing.Size(42, 14)
		Me._lblPince1_2.TabIndex = 116
		Me._lblPince1_2.Text = "Pince 1"
		Me._lblNombre_2.AutoSize = True
		Me._lblNombre_2.BackColor = System.Drawing.Color.Transparent
		Me._lblNombre_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNombre_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblNombre_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNombre.SetIndex(_lblNombre_2, CType(2, Short))
		Me._lblNombre_2.Location = New System.Drawing.Point(8, 102)
		Me._lblNombre_2.Name = "_lblNombre_2"
		Me._lblNombre_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNombre_2.Size = New System.Drawing.Size(44, 14)
		Me._lblNombre_2.TabIndex = 115
		Me._lblNombre_2.Text = "Nombre"
		Me._lblEcart_2.AutoSize = True
		Me._lblEcart_2.BackColor = System.Drawing.Color.Transparent
		Me._lblEcart_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblEcart_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblEcart_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEcart.SetIndex(_lblEcart_2, CType(2, Short))
		Me._lblEcart_2.Location = New System.Drawing.Point(8, 121)
		Me._lblEcart_2.Name = "_lblEcart_2"
		Me._lblEcart_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblEcart_2.Size = New System.Drawing.Size(61, 14)
		Me._lblEcart_2.TabIndex = 114
		Me._lblEcart_2.Text = "Ecartement"
		Me._lblPince2_2.AutoSize = True
		Me._lblPince2_2.BackColor = System.Drawing.Color.Transparent
		Me._lblPince2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPince2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPince2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPince2.SetIndex(_lblPince2_2, CType(2, Short))
		Me._lblPince2_2.Location = New System.Drawing.Point(9, 137)
		Me._lblPince2_2.Name = "_lblPince2_2"
		Me._lblPince2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPince2_2.Size = New System.Drawing.Size(42, 14)
		Me._lblPince2_2.TabIndex = 113
		Me._lblPince2_2.Text = "Pince 2"
		Me._lblQualité_2.AutoSize = True
		Me._lblQualité_2.BackColor = System.Drawing.Color.Transparent
		Me._lblQualité_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblQualité_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblQualité_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblQualité.SetIndex(_lblQualité_2, CType(2, Short))
		Me._lblQualité_2.Location = New System.Drawing.Point(8, 40)
		Me._lblQualité_2.Name = "_lblQualité_2"
		Me._lblQualité_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblQualité_2.Size = New System.Drawing.Size(70, 14)
		Me._lblQualité_2.TabIndex = 112
		Me._lblQualité_2.Text = "#-615#''qualit"
		Me._lblSnBOU_optim_2.AutoSize = True
		Me._lblSnBOU_optim_2.BackColor = System.Drawing.Color.Transparent
		Me._lblSnBOU_optim_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSnBOU_optim_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSnBOU_optim_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSnBOU_optim.SetIndex(_lblSnBOU_optim_2, CType(2, Short))
		Me._lblSnBOU_optim_2.Location = New System.Drawing.Point(136, 102)
		Me._lblSnBOU_optim_2.Name = "_lblSnBOU_optim_2"
		Me._lblSnBOU_optim_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSnBOU_optim_2.Size = New System.Drawing.Size(46, 14)
		Me._lblSnBOU_optim_2.TabIndex = 111
		Me._lblSnBOU_optim_2.Text = "0=Optim"
		Me._blblTrusq_2.AutoSize = True
		Me._blblTrusq_2.BackColor = System.Drawing.Color.Transparent
		Me._blblTrusq_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._blblTrusq_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._blblTrusq_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.blblTrusq.SetIndex(_blblTrusq_2, CType(2, Short))
		Me._blblTrusq_2.Location = New System.Drawing.Point(186, 19)
		Me._blblTrusq_2.Name = "_blblTrusq_2"
		Me._blblTrusq_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._blblTrusq_2.Size = New System.Drawing.Size(67, 14)
		Me._blblTrusq_2.TabIndex = 110
		Me._blblTrusq_2.Text = "Trusquinage"
		Me.__SSDiag_2_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblPGOU_Débord_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_URTF_DIM_7)
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtPGOU_Débord_2)
		Me.__SSDiag_2_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_2_TabPage2.Name = "__SSDiag_2_TabPage2"
		Me.__SSDiag_2_TabPage2.Size = New System.Drawing.Size(446, 195)
		Me.__SSDiag_2_TabPage2.TabIndex = 2
		Me.__SSDiag_2_TabPage2.Text = "#-762#''Gousset"
		Me.__SSDiag_2_TabPage2.UseVisualStyleBackColor = True
		Me._lblPGOU_Débord_2.AutoSize = True
		Me._lblPGOU_Débord_2.BackColor = System.Drawing.Color.Transparent
		Me._lblPGOU_Débord_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPGOU_Débord_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPGOU_Débord_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_Débord.SetIndex(_lblPGOU_Débord_2, CType(2, Short))
		Me._lblPGOU_Débord_2.Location = New System.Drawing.Point(9, 19)
		Me._lblPGOU_Débord_2.Name = "_lblPGOU_Débord_2"
		Me._lblPGOU_Débord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPGOU_Débord_2.Size = New System.Drawing.Size(86, 14)
		Me._lblPGOU_Débord_2.TabIndex = 166
		Me._lblPGOU_Débord_2.Text = "#-777#''Débords"
		Me._URTF_DIM_7.AutoSize = True
		Me._URTF_DIM_7.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_7, CType(7, Short))
		Me._URTF_DIM_7.Location = New System.Drawing.Point(123, 19)
		Me._URTF_DIM_7.Name = "_URTF_DIM_7"
		Me._URTF_DIM_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_7.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_7.TabIndex = 167
		Me._URTF_DIM_7.Text = "udim3"
		Me._txtPGOU_Débord_2.AcceptsReturn = True
		Me._txtPGOU_Débord_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtPGOU_Débord_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPGOU_Débord_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPGOU_Débord_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_Débord.SetIndex(_txtPGOU_Débord_2, CType(2, Short))
		Me._txtPGOU_Débord_2.Location = New System.Drawing.Point(60, 16)
		Me._txtPGOU_Débord_2.MaxLength = 0
		Me._txtPGOU_Débord_2.Name = "_txtPGOU_Débord_2"
		Me._txtPGOU_Débord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPGOU_Débord_2.Size = New System.Drawing.Size(57, 20)
		Me._txtPGOU_Débord_2.TabIndex = 165
		Me._txtPGOU_Débord_2.Text = "Text1"
		Me._SSTab1_TabPage5.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage5.Controls.Add(Label6)
		Me._SSTab1_TabPage5.Controls.Add(cmb_Verif_BlockShearing_Angles)
		Me._SSTab1_TabPage5.Controls.Add(cmb_Verif_BlockShearing_Gusset)
		Me._SSTab1_TabPage5.Controls.Add(Label5)
		Me._SSTab1_TabPage5.Controls.Add(Label4)
		Me._SSTab1_TabPage5.Controls.Add(Label17)
		Me._SSTab1_TabPage5.Controls.Add(lbl_NoVerif)
		Me._SSTab1_TabPage5.Controls.Add(cmbNbBouMini)
		Me._SSTab1_TabPage5.Controls.Add(chk_PGOU_NoVerifPince)
		Me._SSTab1_TabPage5.Controls.Add(chk_DeformationGenante)
		Me._SSTab1_TabPage5.Controls.Add(chk_FiletageNoCis)
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(464, 274)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "Calcul"
		Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
		Me.cmb_Verif_BlockShearing_Gusset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_Verif_BlockShearing_Gusset.FormattingEnabled = True
		Me.cmb_Verif_BlockShearing_Gusset.Location = New System.Drawing.Point(140, 199)
		Me.cmb_Verif_BlockShearing_Gusset.Name = "cmb_Verif_BlockShearing_Gusset"
		Me.cmb_Verif_BlockShearing_Gusset.Size = New System.Drawing.Size(96, 22)
		Me.cmb_Verif_BlockShearing_Gusset.TabIndex = 177
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(8, 182)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(203, 14)
		Me.Label5.TabIndex = 176
		Me.Label5.Text = "Arrachements par bloc (Eurocode3)"
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(11, 202)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(104, 14)
		Me.Label4.TabIndex = 175
		Me.Label4.Text = "Vérification gousset"
	End Sub
#End Region 
End Class
