Partial Class BL10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>  Private Sub InitializeComponentPart2()
		Me.lblP_Mat.TabIndex = 221
		Me.lblP_Mat.Text = "#-513#''mat"
		Me.lblPrim_Angle.AutoSize = True
		Me.lblPrim_Angle.BackColor = System.Drawing.Color.Transparent
		Me.lblPrim_Angle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrim_Angle.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrim_Angle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrim_Angle.Location = New System.Drawing.Point(8, 55)
		Me.lblPrim_Angle.Name = "lblPrim_Angle"
		Me.lblPrim_Angle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrim_Angle.Size = New System.Drawing.Size(35, 14)
		Me.lblPrim_Angle.TabIndex = 222
		Me.lblPrim_Angle.Text = "Angle"
		Me.cmdP_SEC.BackColor = System.Drawing.Color.Transparent
		Me.cmdP_SEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.cmdP_SEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdP_SEC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdP_SEC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdP_SEC.Location = New System.Drawing.Point(96, 12)
		Me.cmdP_SEC.Name = "cmdP_SEC"
		Me.cmdP_SEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdP_SEC.Size = New System.Drawing.Size(153, 17)
		Me.cmdP_SEC.TabIndex = 223
		Me.cmdP_SEC.Tag = "PRIM_SECTION"
		Me.lblPRIM_SECTION.AutoSize = True
		Me.lblPRIM_SECTION.BackColor = System.Drawing.Color.Transparent
		Me.lblPRIM_SECTION.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPRIM_SECTION.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPRIM_SECTION.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPRIM_SECTION.Location = New System.Drawing.Point(8, 16)
		Me.lblPRIM_SECTION.Name = "lblPRIM_SECTION"
		Me.lblPRIM_SECTION.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPRIM_SECTION.Size = New System.Drawing.Size(63, 14)
		Me.lblPRIM_SECTION.TabIndex = 224
		Me.lblPRIM_SECTION.Text = "#-548#''sec"
		Me.chkP_tourne.BackColor = System.Drawing.Color.Transparent
		Me.chkP_tourne.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkP_tourne.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkP_tourne.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkP_tourne.Location = New System.Drawing.Point(96, 32)
		Me.chkP_tourne.Name = "chkP_tourne"
		Me.chkP_tourne.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkP_tourne.Size = New System.Drawing.Size(145, 18)
		Me.chkP_tourne.TabIndex = 217
		Me.chkP_tourne.Tag = "P_TOURNE"
		Me.chkP_tourne.Text = "tourner"
		Me.chkP_tourne.UseVisualStyleBackColor = False
		Me.txtPRIM_ANGLE.AcceptsReturn = True
		Me.txtPRIM_ANGLE.BackColor = System.Drawing.SystemColors.Window
		Me.txtPRIM_ANGLE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPRIM_ANGLE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPRIM_ANGLE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPRIM_ANGLE.Location = New System.Drawing.Point(96, 52)
		Me.txtPRIM_ANGLE.MaxLength = 0
		Me.txtPRIM_ANGLE.Name = "txtPRIM_ANGLE"
		Me.txtPRIM_ANGLE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPRIM_ANGLE.Size = New System.Drawing.Size(73, 20)
		Me.txtPRIM_ANGLE.TabIndex = 219
		Me.txtPRIM_ANGLE.Tag = "PRIM_ANGLE"
		Me._SSTabPRIM_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTabPRIM_TabPage1.Controls.Add(chk_PGOU_ini)
		Me._SSTabPRIM_TabPage1.Controls.Add(_URTF_DIM_0)
		Me._SSTabPRIM_TabPage1.Controls.Add(lblGOU_POT_MAT)
		Me._SSTabPRIM_TabPage1.Controls.Add(lblGOU_POT_EP)
		Me._SSTabPRIM_TabPage1.Controls.Add(_URTF_DIM_2)
		Me._SSTabPRIM_TabPage1.Controls.Add(_lbl_PWELD_a_1)
		Me._SSTabPRIM_TabPage1.Controls.Add(_Label1_0)
		Me._SSTabPRIM_TabPage1.Controls.Add(_lbl_PWELD_mat_0)
		Me._SSTabPRIM_TabPage1.Controls.Add(_URTF_DIM_21)
		Me._SSTabPRIM_TabPage1.Controls.Add(_URTF_DIM_20)
		Me._SSTabPRIM_TabPage1.Controls.Add(lblPGOU_dx_arriere)
		Me._SSTabPRIM_TabPage1.Controls.Add(lblPGOU_dx_avant)
		Me._SSTabPRIM_TabPage1.Controls.Add(lblPGOU_Décalages)
		Me._SSTabPRIM_TabPage1.Controls.Add(lbl_PGOU_PostTrait)
		Me._SSTabPRIM_TabPage1.Controls.Add(txtGOU_POT_EP)
		Me._SSTabPRIM_TabPage1.Controls.Add(cmbMAT)
		Me._SSTabPRIM_TabPage1.Controls.Add(txt_PWELD_a)
		Me._SSTabPRIM_TabPage1.Controls.Add(cmb_PWELD_mat)
		Me._SSTabPRIM_TabPage1.Controls.Add(txtPGOU_dx_arriere)
		Me._SSTabPRIM_TabPage1.Controls.Add(txtPGOU_dx_avant)
		Me._SSTabPRIM_TabPage1.Controls.Add(cmb_PGOU_PostTrait)
		Me._SSTabPRIM_TabPage1.Controls.Add(txt_PGOU_SupprBord_Lst)
		Me._SSTabPRIM_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTabPRIM_TabPage1.Name = "_SSTabPRIM_TabPage1"
		Me._SSTabPRIM_TabPage1.Size = New System.Drawing.Size(457, 206)
		Me._SSTabPRIM_TabPage1.TabIndex = 1
		Me._SSTabPRIM_TabPage1.Text = "#-762#0''Gousset"
		Me._SSTabPRIM_TabPage1.UseVisualStyleBackColor = True
		Me.chk_PGOU_ini.AutoSize = True
		Me.chk_PGOU_ini.BackColor = System.Drawing.Color.Transparent
		Me.chk_PGOU_ini.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_PGOU_ini.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PGOU_ini.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PGOU_ini.Location = New System.Drawing.Point(263, 144)
		Me.chk_PGOU_ini.Name = "chk_PGOU_ini"
		Me.chk_PGOU_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_PGOU_ini.Size = New System.Drawing.Size(91, 18)
		Me.chk_PGOU_ini.TabIndex = 259
		Me.chk_PGOU_ini.Text = "gousset initial"
		Me.chk_PGOU_ini.UseVisualStyleBackColor = False
		Me._URTF_DIM_0.AutoSize = True
		Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
		Me._URTF_DIM_0.Location = New System.Drawing.Point(165, 44)
		Me._URTF_DIM_0.Name = "_URTF_DIM_0"
		Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_0.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_0.TabIndex = 214
		Me._URTF_DIM_0.Text = "udim0"
		Me.lblGOU_POT_MAT.AutoSize = True
		Me.lblGOU_POT_MAT.BackColor = System.Drawing.Color.Transparent
		Me.lblGOU_POT_MAT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGOU_POT_MAT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGOU_POT_MAT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_POT_MAT.Location = New System.Drawing.Point(13, 20)
		Me.lblGOU_POT_MAT.Name = "lblGOU_POT_MAT"
		Me.lblGOU_POT_MAT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGOU_POT_MAT.Size = New System.Drawing.Size(62, 14)
		Me.lblGOU_POT_MAT.TabIndex = 215
		Me.lblGOU_POT_MAT.Text = "#-513#''mat"
		Me.lblGOU_POT_EP.AutoSize = True
		Me.lblGOU_POT_EP.BackColor = System.Drawing.Color.Transparent
		Me.lblGOU_POT_EP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGOU_POT_EP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGOU_POT_EP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_POT_EP.Location = New System.Drawing.Point(13, 44)
		Me.lblGOU_POT_EP.Name = "lblGOU_POT_EP"
		Me.lblGOU_POT_EP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGOU_POT_EP.Size = New System.Drawing.Size(93, 14)
		Me.lblGOU_POT_EP.TabIndex = 216
		Me.lblGOU_POT_EP.Text = "#-669#''Epaisseur"
		Me._URTF_DIM_2.AutoSize = True
		Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
		Me._URTF_DIM_2.Location = New System.Drawing.Point(163, 122)
		Me._URTF_DIM_2.Name = "_URTF_DIM_2"
		Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_2.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_2.TabIndex = 226
		Me._URTF_DIM_2.Text = "udim2"
		Me._lbl_PWELD_a_1.AutoSize = True
		Me._lbl_PWELD_a_1.BackColor = System.Drawing.Color.Transparent
		Me._lbl_PWELD_a_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_PWELD_a_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_PWELD_a_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_PWELD_a.SetIndex(Me._lbl_PWELD_a_1, CType(1, Short))
		Me._lbl_PWELD_a_1.Location = New System.Drawing.Point(13, 122)
		Me._lbl_PWELD_a_1.Name = "_lbl_PWELD_a_1"
		Me._lbl_PWELD_a_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_PWELD_a_1.Size = New System.Drawing.Size(93, 14)
		Me._lbl_PWELD_a_1.TabIndex = 227
		Me._lbl_PWELD_a_1.Text = "#-669#''Epaisseur"
		Me._Label1_0.AutoSize = True
		Me._Label1_0.BackColor = System.Drawing.Color.Transparent
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(13, 79)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(92, 14)
		Me._Label1_0.TabIndex = 228
		Me._Label1_0.Text = "#-757#''Soudures"
		Me._lbl_PWELD_mat_0.AutoSize = True
		Me._lbl_PWELD_mat_0.BackColor = System.Drawing.Color.Transparent
		Me._lbl_PWELD_mat_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_PWELD_mat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_PWELD_mat_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_PWELD_mat.SetIndex(Me._lbl_PWELD_mat_0, CType(0, Short))
		Me._lbl_PWELD_mat_0.Location = New System.Drawing.Point(13, 98)
		Me._lbl_PWELD_mat_0.Name = "_lbl_PWELD_mat_0"
		Me._lbl_PWELD_mat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_PWELD_mat_0.Size = New System.Drawing.Size(70, 14)
		Me._lbl_PWELD_mat_0.TabIndex = 233
		Me._lbl_PWELD_mat_0.Text = "#-615#''qualit"
		Me._URTF_DIM_21.AutoSize = True
		Me._URTF_DIM_21.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_21, CType(21, Short))
		Me._URTF_DIM_21.Location = New System.Drawing.Point(403, 46)
		Me._URTF_DIM_21.Name = "_URTF_DIM_21"
		Me._URTF_DIM_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_21.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIM_21.TabIndex = 251
		Me._URTF_DIM_21.Text = "udim21"
		Me._URTF_DIM_20.AutoSize = True
		Me._URTF_DIM_20.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_20, CType(20, Short))
		Me._URTF_DIM_20.Location = New System.Drawing.Point(403, 25)
		Me._URTF_DIM_20.Name = "_URTF_DIM_20"
		Me._URTF_DIM_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_20.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIM_20.TabIndex = 252
		Me._URTF_DIM_20.Text = "udim20"
		Me.lblPGOU_dx_arriere.AutoSize = True
		Me.lblPGOU_dx_arriere.BackColor = System.Drawing.Color.Transparent
		Me.lblPGOU_dx_arriere.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPGOU_dx_arriere.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPGOU_dx_arriere.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_dx_arriere.Location = New System.Drawing.Point(260, 46)
		Me.lblPGOU_dx_arriere.Name = "lblPGOU_dx_arriere"
		Me.lblPGOU_dx_arriere.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPGOU_dx_arriere.Size = New System.Drawing.Size(77, 14)
		Me.lblPGOU_dx_arriere.TabIndex = 253
		Me.lblPGOU_dx_arriere.Text = "#-785#''arrière"
		Me.lblPGOU_dx_avant.AutoSize = True
		Me.lblPGOU_dx_avant.BackColor = System.Drawing.Color.Transparent
		Me.lblPGOU_dx_avant.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPGOU_dx_avant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPGOU_dx_avant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_dx_avant.Location = New System.Drawing.Point(260, 25)
		Me.lblPGOU_dx_avant.Name = "lblPGOU_dx_avant"
		Me.lblPGOU_dx_avant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPGOU_dx_avant.Size = New System.Drawing.Size(72, 14)
		Me.lblPGOU_dx_avant.TabIndex = 254
		Me.lblPGOU_dx_avant.Text = "#-784#''avant"
		Me.lbl_PGOU_PostTrait.AutoSize = True
		Me.lbl_PGOU_PostTrait.BackColor = System.Drawing.Color.Transparent
		Me.lbl_PGOU_PostTrait.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_PGOU_PostTrait.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_PGOU_PostTrait.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_PGOU_PostTrait.Location = New System.Drawing.Point(263, 78)
		Me.lbl_PGOU_PostTrait.Name = "lbl_PGOU_PostTrait"
		Me.lbl_PGOU_PostTrait.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_PGOU_PostTrait.Size = New System.Drawing.Size(45, 14)
		Me.lbl_PGOU_PostTrait.TabIndex = 258
		Me.lbl_PGOU_PostTrait.Text = "Contour"
		Me.txtGOU_POT_EP.AcceptsReturn = True
		Me.txtGOU_POT_EP.BackColor = System.Drawing.SystemColors.Window
		Me.txtGOU_POT_EP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGOU_POT_EP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGOU_POT_EP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_POT_EP.Location = New System.Drawing.Point(111, 41)
		Me.txtGOU_POT_EP.MaxLength = 0
		Me.txtGOU_POT_EP.Name = "txtGOU_POT_EP"
		Me.txtGOU_POT_EP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGOU_POT_EP.Size = New System.Drawing.Size(41, 20)
		Me.txtGOU_POT_EP.TabIndex = 212
		Me.cmbMAT.BackColor = System.Drawing.SystemColors.Window
		Me.cmbMAT.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbMAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbMAT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbMAT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMAT.Location = New System.Drawing.Point(111, 17)
		Me.cmbMAT.Name = "cmbMAT"
		Me.cmbMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbMAT.Size = New System.Drawing.Size(89, 22)
		Me.cmbMAT.TabIndex = 213
		Me.txt_PWELD_a.AcceptsReturn = True
		Me.txt_PWELD_a.BackColor = System.Drawing.SystemColors.Window
		Me.txt_PWELD_a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_PWELD_a.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PWELD_a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_PWELD_a.Location = New System.Drawing.Point(109, 119)
		Me.txt_PWELD_a.MaxLength = 0
		Me.txt_PWELD_a.Name = "txt_PWELD_a"
		Me.txt_PWELD_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_PWELD_a.Size = New System.Drawing.Size(41, 20)
		Me.txt_PWELD_a.TabIndex = 225
		Me.txt_PWELD_a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.cmb_PWELD_mat.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_PWELD_mat.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_PWELD_mat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_PWELD_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_PWELD_mat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_PWELD_mat.Location = New System.Drawing.Point(109, 95)
		Me.cmb_PWELD_mat.Name = "cmb_PWELD_mat"
		Me.cmb_PWELD_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_PWELD_mat.Size = New System.Drawing.Size(89, 22)
		Me.cmb_PWELD_mat.TabIndex = 234
		Me.txtPGOU_dx_arriere.AcceptsReturn = True
		Me.txtPGOU_dx_arriere.BackColor = System.Drawing.SystemColors.Window
		Me.txtPGOU_dx_arriere.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPGOU_dx_arriere.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPGOU_dx_arriere.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_dx_arriere.Location = New System.Drawing.Point(340, 43)
		Me.txtPGOU_dx_arriere.MaxLength = 0
		Me.txtPGOU_dx_arriere.Name = "txtPGOU_dx_arriere"
		Me.txtPGOU_dx_arriere.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPGOU_dx_arriere.Size = New System.Drawing.Size(57, 20)
		Me.txtPGOU_dx_arriere.TabIndex = 249
		Me.txtPGOU_dx_arriere.Text = "Text1"
		Me.txtPGOU_dx_avant.AcceptsReturn = True
		Me.txtPGOU_dx_avant.BackColor = System.Drawing.SystemColors.Window
		Me.txtPGOU_dx_avant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPGOU_dx_avant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPGOU_dx_avant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_dx_avant.Location = New System.Drawing.Point(340, 22)
		Me.txtPGOU_dx_avant.MaxLength = 0
		Me.txtPGOU_dx_avant.Name = "txtPGOU_dx_avant"
		Me.txtPGOU_dx_avant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPGOU_dx_avant.Size = New System.Drawing.Size(57, 20)
		Me.txtPGOU_dx_avant.TabIndex = 250
		Me.txtPGOU_dx_avant.Text = "Text1"
		Me.cmb_PGOU_PostTrait.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_PGOU_PostTrait.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_PGOU_PostTrait.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_PGOU_PostTrait.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_PGOU_PostTrait.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_PGOU_PostTrait.Location = New System.Drawing.Point(263, 94)
		Me.cmb_PGOU_PostTrait.Name = "cmb_PGOU_PostTrait"
		Me.cmb_PGOU_PostTrait.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_PGOU_PostTrait.Size = New System.Drawing.Size(129, 22)
		Me.cmb_PGOU_PostTrait.TabIndex = 256
		Me.txt_PGOU_SupprBord_Lst.AcceptsReturn = True
		Me.txt_PGOU_SupprBord_Lst.BackColor = System.Drawing.SystemColors.Window
		Me.txt_PGOU_SupprBord_Lst.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_PGOU_SupprBord_Lst.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PGOU_SupprBord_Lst.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_PGOU_SupprBord_Lst.Location = New System.Drawing.Point(263, 118)
		Me.txt_PGOU_SupprBord_Lst.MaxLength = 0
		Me.txt_PGOU_SupprBord_Lst.Name = "txt_PGOU_SupprBord_Lst"
		Me.txt_PGOU_SupprBord_Lst.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_PGOU_SupprBord_Lst.Size = New System.Drawing.Size(129, 20)
		Me.txt_PGOU_SupprBord_Lst.TabIndex = 257
		Me.txt_PGOU_SupprBord_Lst.Text = "Text1"
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(_chk_CopieDiag1_2)
		Me._SSTab1_TabPage2.Controls.Add(_chk_CopieDiag1_1)
		Me._SSTab1_TabPage2.Controls.Add(_cmdCopierToutDiag_2)
		Me._SSTab1_TabPage2.Controls.Add(_cmdCopierToutDiag_1)
		Me._SSTab1_TabPage2.Controls.Add(cmbNbreDiag)
		Me._SSTab1_TabPage2.Controls.Add(_SSDiag_0)
		Me._SSTab1_TabPage2.Controls.Add(lblNbreDiag)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(472, 259)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "#-778# 1''sec"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		Me._chk_CopieDiag1_2.BackColor = System.Drawing.Color.Transparent
		Me._chk_CopieDiag1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_CopieDiag1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_CopieDiag1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_CopieDiag1.SetIndex(Me._chk_CopieDiag1_2, CType(2, Short))
		Me._chk_CopieDiag1_2.Location = New System.Drawing.Point(244, 30)
		Me._chk_CopieDiag1_2.Name = "_chk_CopieDiag1_2"
		Me._chk_CopieDiag1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_CopieDiag1_2.Size = New System.Drawing.Size(104, 18)
		Me._chk_CopieDiag1_2.TabIndex = 209
		Me._chk_CopieDiag1_2.Text = "Copie Saisie->3"
		Me._chk_CopieDiag1_2.UseVisualStyleBackColor = False
		Me._chk_CopieDiag1_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_CopieDiag1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_CopieDiag1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_CopieDiag1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_CopieDiag1.SetIndex(Me._chk_CopieDiag1_1, CType(1, Short))
		Me._chk_CopieDiag1_1.Location = New System.Drawing.Point(244, 7)
		Me._chk_CopieDiag1_1.Name = "_chk_CopieDiag1_1"
		Me._chk_CopieDiag1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_CopieDiag1_1.Size = New System.Drawing.Size(104, 20)
		Me._chk_CopieDiag1_1.TabIndex = 208
		Me._chk_CopieDiag1_1.Text = "Copie Saisie->2"
		Me._chk_CopieDiag1_1.UseVisualStyleBackColor = False
		Me._cmdCopierToutDiag_2.BackColor = System.Drawing.Color.Transparent
		Me._cmdCopierToutDiag_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdCopierToutDiag_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdCopierToutDiag_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCopierToutDiag.SetIndex(Me._cmdCopierToutDiag_2, CType(2, Short))
		Me._cmdCopierToutDiag_2.Location = New System.Drawing.Point(354, 28)
		Me._cmdCopierToutDiag_2.Name = "_cmdCopierToutDiag_2"
		Me._cmdCopierToutDiag_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdCopierToutDiag_2.Size = New System.Drawing.Size(85, 20)
		Me._cmdCopierToutDiag_2.TabIndex = 207
		Me._cmdCopierToutDiag_2.Text = "Copier tout->3"
		Me._cmdCopierToutDiag_2.UseVisualStyleBackColor = False
		Me._cmdCopierToutDiag_1.BackColor = System.Drawing.Color.Transparent
		Me._cmdCopierToutDiag_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdCopierToutDiag_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdCopierToutDiag_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCopierToutDiag.SetIndex(Me._cmdCopierToutDiag_1, CType(1, Short))
		Me._cmdCopierToutDiag_1.Location = New System.Drawing.Point(354, 5)
		Me._cmdCopierToutDiag_1.Name = "_cmdCopierToutDiag_1"
		Me._cmdCopierToutDiag_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdCopierToutDiag_1.Size = New System.Drawing.Size(85, 22)
		Me._cmdCopierToutDiag_1.TabIndex = 203
		Me._cmdCopierToutDiag_1.Text = "Copier tout->2"
		Me._cmdCopierToutDiag_1.UseVisualStyleBackColor = False
		Me.cmbNbreDiag.BackColor = System.Drawing.SystemColors.Window
		Me.cmbNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbNbreDiag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbNbreDiag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbNbreDiag.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbNbreDiag.Location = New System.Drawing.Point(14, 19)
		Me.cmbNbreDiag.Name = "cmbNbreDiag"
		Me.cmbNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbNbreDiag.Size = New System.Drawing.Size(49, 22)
		Me.cmbNbreDiag.TabIndex = 134
		Me.cmbNbreDiag.Tag = "Nbre_Diag"
		Me._SSDiag_0.Controls.Add(__SSDiag_0_TabPage0)
		Me._SSDiag_0.Controls.Add(__SSDiag_0_TabPage1)
		Me._SSDiag_0.Controls.Add(__SSDiag_0_TabPage2)
		Me._SSDiag_0.Controls.Add(__SSDiag_0_TabPage3)
		Me._SSDiag_0.Controls.Add(__SSDiag_0_TabPage4)
		Me._SSDiag_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSDiag.SetIndex(Me._SSDiag_0, CType(0, Short))
		Me._SSDiag_0.ItemSize = New System.Drawing.Size(42, 18)
		Me._SSDiag_0.Location = New System.Drawing.Point(3, 56)
		Me._SSDiag_0.Name = "_SSDiag_0"
		Me._SSDiag_0.SelectedIndex = 4
		Me._SSDiag_0.Size = New System.Drawing.Size(469, 202)
		Me._SSDiag_0.TabIndex = 15
		Me.__SSDiag_0_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_0_TabPage0.Controls.Add(cmbClasseBou)
		Me.__SSDiag_0_TabPage0.Controls.Add(_cmbBOU_NX_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_txtBOU_DX_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_txtBOU_DY_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_cmbBOU_NY_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_txtBOU_P1_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_txtBOU_P2_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_cmbDiaBou_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_URTF_DIM_6)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblBOU_NB_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblBOU_DIST_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblBOU_SUIVANT_X_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblDispoBou_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblBOU_SUIVANT_Y_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblBOU_PINCE1_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblPINCE2_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(_lblDia_bou_0)
		Me.__SSDiag_0_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_0_TabPage0.Name = "__SSDiag_0_TabPage0"
		Me.__SSDiag_0_TabPage0.Size = New System.Drawing.Size(461, 176)
		Me.__SSDiag_0_TabPage0.TabIndex = 0
		Me.__SSDiag_0_TabPage0.Text = "#-613#''bouS"
		Me.__SSDiag_0_TabPage0.UseVisualStyleBackColor = True
		Me.cmbClasseBou.BackColor = System.Drawing.SystemColors.Window
		Me.cmbClasseBou.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbClasseBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbClasseBou.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbClasseBou.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbClasseBou.Location = New System.Drawing.Point(240, 16)
		Me.cmbClasseBou.Name = "cmbClasseBou"
		Me.cmbClasseBou.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbClasseBou.Size = New System.Drawing.Size(49, 22)
		Me.cmbClasseBou.TabIndex = 237
		Me.cmbClasseBou.Tag = "ClasseBou"
		Me._cmbBOU_NX_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBOU_NX_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBOU_NX_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBOU_NX_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBOU_NX_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBOU_NX.SetIndex(Me._cmbBOU_NX_0, CType(0, Short))
		Me._cmbBOU_NX_0.Location = New System.Drawing.Point(173, 64)
		Me._cmbBOU_NX_0.Name = "_cmbBOU_NX_0"
		Me._cmbBOU_NX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBOU_NX_0.Size = New System.Drawing.Size(49, 22)
		Me._cmbBOU_NX_0.TabIndex = 35
		Me._txtBOU_DX_0.AcceptsReturn = True
		Me._txtBOU_DX_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_DX_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_DX_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_DX_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DX.SetIndex(Me._txtBOU_DX_0, CType(0, Short))
		Me._txtBOU_DX_0.Location = New System.Drawing.Point(173, 88)
		Me._txtBOU_DX_0.MaxLength = 0
		Me._txtBOU_DX_0.Name = "_txtBOU_DX_0"
		Me._txtBOU_DX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_DX_0.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_DX_0.TabIndex = 34
		Me._txtBOU_DX_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBOU_DY_0.AcceptsReturn = True
		Me._txtBOU_DY_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_DY_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_DY_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_DY_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DY.SetIndex(Me._txtBOU_DY_0, CType(0, Short))
		Me._txtBOU_DY_0.Location = New System.Drawing.Point(240, 88)
		Me._txtBOU_DY_0.MaxLength = 0
		Me._txtBOU_DY_0.Name = "_txtBOU_DY_0"
		Me._txtBOU_DY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_DY_0.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_DY_0.TabIndex = 33
		Me._txtBOU_DY_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBOU_NY_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBOU_NY_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBOU_NY_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBOU_NY_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBOU_NY_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBOU_NY.SetIndex(Me._cmbBOU_NY_0, CType(0, Short))
		Me._cmbBOU_NY_0.Location = New System.Drawing.Point(240, 64)
		Me._cmbBOU_NY_0.Name = "_cmbBOU_NY_0"
		Me._cmbBOU_NY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBOU_NY_0.Size = New System.Drawing.Size(49, 22)
		Me._cmbBOU_NY_0.TabIndex = 32
		Me._txtBOU_P1_0.AcceptsReturn = True
		Me._txtBOU_P1_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_P1_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_P1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_P1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_P1.SetIndex(Me._txtBOU_P1_0, CType(0, Short))
		Me._txtBOU_P1_0.Location = New System.Drawing.Point(173, 110)
		Me._txtBOU_P1_0.MaxLength = 0
		Me._txtBOU_P1_0.Name = "_txtBOU_P1_0"
		Me._txtBOU_P1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_P1_0.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_P1_0.TabIndex = 31
		Me._txtBOU_P1_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBOU_P2_0.AcceptsReturn = True
		Me._txtBOU_P2_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_P2_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_P2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_P2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_P2.SetIndex(Me._txtBOU_P2_0, CType(0, Short))
		Me._txtBOU_P2_0.Location = New System.Drawing.Point(173, 132)
		Me._txtBOU_P2_0.MaxLength = 0
		Me._txtBOU_P2_0.Name = "_txtBOU_P2_0"
		Me._txtBOU_P2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_P2_0.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_P2_0.TabIndex = 30
		Me._txtBOU_P2_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbDiaBou_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDiaBou_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDiaBou_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDiaBou_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDiaBou_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDiaBou.SetIndex(Me._cmbDiaBou_0, CType(0, Short))
		Me._cmbDiaBou_0.Location = New System.Drawing.Point(173, 16)
		Me._cmbDiaBou_0.Name = "_cmbDiaBou_0"
		Me._cmbDiaBou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDiaBou_0.Size = New System.Drawing.Size(49, 22)
		Me._cmbDiaBou_0.TabIndex = 16
		Me._URTF_DIM_6.AutoSize = True
		Me._URTF_DIM_6.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_6, CType(6, Short))
		Me._URTF_DIM_6.Location = New System.Drawing.Point(295, 91)
		Me._URTF_DIM_6.Name = "_URTF_DIM_6"
		Me._URTF_DIM_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_6.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_6.TabIndex = 204
		Me._URTF_DIM_6.Text = "udim1"
		Me._lblBOU_NB_0.AutoSize = True
		Me._lblBOU_NB_0.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_NB_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_NB_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_NB_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_NB.SetIndex(Me._lblBOU_NB_0, CType(0, Short))
		Me._lblBOU_NB_0.Location = New System.Drawing.Point(13, 67)
		Me._lblBOU_NB_0.Name = "_lblBOU_NB_0"
		Me._lblBOU_NB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_NB_0.Size = New System.Drawing.Size(44, 14)
		Me._lblBOU_NB_0.TabIndex = 58
		Me._lblBOU_NB_0.Text = "Nombre"
		Me._lblBOU_DIST_0.AutoSize = True
		Me._lblBOU_DIST_0.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_DIST_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_DIST_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_DIST_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_DIST.SetIndex(Me._lblBOU_DIST_0, CType(0, Short))
		Me._lblBOU_DIST_0.Location = New System.Drawing.Point(13, 91)
		Me._lblBOU_DIST_0.Name = "_lblBOU_DIST_0"
		Me._lblBOU_DIST_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_DIST_0.Size = New System.Drawing.Size(49, 14)
		Me._lblBOU_DIST_0.TabIndex = 57
		Me._lblBOU_DIST_0.Text = "Distance"
		Me._lblBOU_SUIVANT_X_0.AutoSize = True
		Me._lblBOU_SUIVANT_X_0.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_SUIVANT_X_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_SUIVANT_X_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_SUIVANT_X_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_SUIVANT_X.SetIndex(Me._lblBOU_SUIVANT_X_0, CType(0, Short))
		Me._lblBOU_SUIVANT_X_0.Location = New System.Drawing.Point(173, 48)
		Me._lblBOU_SUIVANT_X_0.Name = "_lblBOU_SUIVANT_X_0"
		Me._lblBOU_SUIVANT_X_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_SUIVANT_X_0.Size = New System.Drawing.Size(56, 14)
		Me._lblBOU_SUIVANT_X_0.TabIndex = 56
		Me._lblBOU_SUIVANT_X_0.Text = "Suivant X "
		Me._lblDispoBou_0.AutoSize = True
		Me._lblDispoBou_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDispoBou_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDispoBou_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDispoBou_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDispoBou.SetIndex(Me._lblDispoBou_0, CType(0, Short))
		Me._lblDispoBou_0.Location = New System.Drawing.Point(13, 48)
		Me._lblDispoBou_0.Name = "_lblDispoBou_0"
		Me._lblDispoBou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDispoBou_0.Size = New System.Drawing.Size(59, 14)
		Me._lblDispoBou_0.TabIndex = 55
		Me._lblDispoBou_0.Text = "Disposition"
		Me._lblBOU_SUIVANT_Y_0.AutoSize = True
		Me._lblBOU_SUIVANT_Y_0.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_SUIVANT_Y_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_SUIVANT_Y_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_SUIVANT_Y_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_SUIVANT_Y.SetIndex(Me._lblBOU_SUIVANT_Y_0, CType(0, Short))
		Me._lblBOU_SUIVANT_Y_0.Location = New System.Drawing.Point(240, 48)
		Me._lblBOU_SUIVANT_Y_0.Name = "_lblBOU_SUIVANT_Y_0"
		Me._lblBOU_SUIVANT_Y_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_SUIVANT_Y_0.Size = New System.Drawing.Size(54, 14)
		Me._lblBOU_SUIVANT_Y_0.TabIndex = 54
		Me._lblBOU_SUIVANT_Y_0.Text = "Suivant Y"
		Me._lblBOU_PINCE1_0.AutoSize = True
		Me._lblBOU_PINCE1_0.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_PINCE1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_PINCE1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_PINCE1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_PINCE1.SetIndex(Me._lblBOU_PINCE1_0, CType(0, Short))
		Me._lblBOU_PINCE1_0.Location = New System.Drawing.Point(13, 113)
		Me._lblBOU_PINCE1_0.Name = "_lblBOU_PINCE1_0"
		Me._lblBOU_PINCE1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_PINCE1_0.Size = New System.Drawing.Size(101, 14)
		Me._lblBOU_PINCE1_0.TabIndex = 53
		Me._lblBOU_PINCE1_0.Text = "Pince Gousset Diag"
		Me._lblPINCE2_0.AutoSize = True
		Me._lblPINCE2_0.BackColor = System.Drawing.Color.Transparent
		Me._lblPINCE2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPINCE2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPINCE2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPINCE2.SetIndex(Me._lblPINCE2_0, CType(0, Short))
		Me._lblPINCE2_0.Location = New System.Drawing.Point(13, 135)
		Me._lblPINCE2_0.Name = "_lblPINCE2_0"
		Me._lblPINCE2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPINCE2_0.Size = New System.Drawing.Size(113, 14)
		Me._lblPINCE2_0.TabIndex = 52
		Me._lblPINCE2_0.Text = "Pince Gousset Poteau"
		Me._lblDia_bou_0.AutoSize = True
		Me._lblDia_bou_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDia_bou_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDia_bou_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDia_bou_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDia_bou.SetIndex(Me._lblDia_bou_0, CType(0, Short))
		Me._lblDia_bou_0.Location = New System.Drawing.Point(13, 19)
		Me._lblDia_bou_0.Name = "_lblDia_bou_0"
		Me._lblDia_bou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDia_bou_0.Size = New System.Drawing.Size(157, 14)
		Me._lblDia_bou_0.TabIndex = 36
		Me._lblDia_bou_0.Text = "#-732#,#-615#''diamètre qualité"
		Me.__SSDiag_0_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_0_TabPage1.Controls.Add(_txtJEU_POT_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_txtGOU_E_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_chkGOU_PEN_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_LNG_PEN_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_txtGOU_B_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_txtGOU_H_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_cmbGOU_NB_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_cmbGOU_POS_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_txtGOU_COIN_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_cmbDGOU_MAT_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(Label2)
		Me.__SSDiag_0_TabPage1.Controls.Add(_URTF_DIM_11)
		Me.__SSDiag_0_TabPage1.Controls.Add(_URTF_DIM_1)
		Me.__SSDiag_0_TabPage1.Controls.Add(_lblGOU_POS_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_Label1_5)
		Me.__SSDiag_0_TabPage1.Controls.Add(_lblLNG_PEN_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_lblEpGoussetDiag_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_lblGOU_NB_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_Label3_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_lblGOU_COIN_0)
		Me.__SSDiag_0_TabPage1.Controls.Add(_lblDGOU_MAT_0)
		Me.__SSDiag_0_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_0_TabPage1.Name = "__SSDiag_0_TabPage1"
		Me.__SSDiag_0_TabPage1.Size = New System.Drawing.Size(461, 176)
		Me.__SSDiag_0_TabPage1.TabIndex = 1
		Me.__SSDiag_0_TabPage1.Text = "#-762#1''Gousset"
		Me.__SSDiag_0_TabPage1.UseVisualStyleBackColor = True
		Me._txtJEU_POT_0.AcceptsReturn = True
		Me._txtJEU_POT_0.BackColor = System.Drawing.SystemColors.Window
	End Sub
#End Region 
End Class
