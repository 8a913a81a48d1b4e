Partial Friend Class BL10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		_lblGOU_COIN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblGOU_COIN_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_COIN.SetIndex(_lblGOU_COIN_2, CType(2, Short))
		_lblGOU_COIN_2.Location = New System.Drawing.Point(12, 103)
		_lblGOU_COIN_2.Name = "_lblGOU_COIN_2"
		_lblGOU_COIN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblGOU_COIN_2.Size = New System.Drawing.Size(60, 14)
		_lblGOU_COIN_2.TabIndex = 166
		_lblGOU_COIN_2.Text = "Chanfreins"
		_lblDGOU_MAT_2.AutoSize = True
		_lblDGOU_MAT_2.BackColor = System.Drawing.Color.Transparent
		_lblDGOU_MAT_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblDGOU_MAT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblDGOU_MAT_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDGOU_MAT.SetIndex(_lblDGOU_MAT_2, CType(2, Short))
		_lblDGOU_MAT_2.Location = New System.Drawing.Point(236, 18)
		_lblDGOU_MAT_2.Name = "_lblDGOU_MAT_2"
		_lblDGOU_MAT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblDGOU_MAT_2.Size = New System.Drawing.Size(62, 14)
		_lblDGOU_MAT_2.TabIndex = 165
		_lblDGOU_MAT_2.Text = "#-513#''mat"
		_lblGOU_POS_2.AutoSize = True
		_lblGOU_POS_2.BackColor = System.Drawing.Color.Transparent
		_lblGOU_POS_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblGOU_POS_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblGOU_POS_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_POS.SetIndex(_lblGOU_POS_2, CType(2, Short))
		_lblGOU_POS_2.Location = New System.Drawing.Point(236, 66)
		_lblGOU_POS_2.Name = "_lblGOU_POS_2"
		_lblGOU_POS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblGOU_POS_2.Size = New System.Drawing.Size(44, 14)
		_lblGOU_POS_2.TabIndex = 164
		_lblGOU_POS_2.Text = "Position"
		_lblGOU_POS_2.Visible = False
		_Label1_7.AutoSize = True
		_Label1_7.BackColor = System.Drawing.Color.Transparent
		_Label1_7.Cursor = System.Windows.Forms.Cursors.Default
		_Label1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_7, CType(7, Short))
		_Label1_7.Location = New System.Drawing.Point(12, 55)
		_Label1_7.Name = "_Label1_7"
		_Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Label1_7.Size = New System.Drawing.Size(83, 14)
		_Label1_7.TabIndex = 163
		_Label1_7.Text = "#-715#''Largeur"
		_URTF_DIM_13.AutoSize = True
		_URTF_DIM_13.BackColor = System.Drawing.Color.Transparent
		_URTF_DIM_13.Cursor = System.Windows.Forms.Cursors.Default
		_URTF_DIM_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_URTF_DIM_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_13, CType(13, Short))
		_URTF_DIM_13.Location = New System.Drawing.Point(164, 15)
		_URTF_DIM_13.Name = "_URTF_DIM_13"
		_URTF_DIM_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		_URTF_DIM_13.Size = New System.Drawing.Size(35, 14)
		_URTF_DIM_13.TabIndex = 162
		_URTF_DIM_13.Text = "udim2"
		_URTF_DIM_12.AutoSize = True
		_URTF_DIM_12.BackColor = System.Drawing.Color.Transparent
		_URTF_DIM_12.Cursor = System.Windows.Forms.Cursors.Default
		_URTF_DIM_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_URTF_DIM_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_12, CType(12, Short))
		_URTF_DIM_12.Location = New System.Drawing.Point(364, 147)
		_URTF_DIM_12.Name = "_URTF_DIM_12"
		_URTF_DIM_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_URTF_DIM_12.Size = New System.Drawing.Size(41, 14)
		_URTF_DIM_12.TabIndex = 161
		_URTF_DIM_12.Text = "udim10"
		Me.__SSDiag_2_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtCHP_H_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtCHP_B_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtSoud_Gou_Chp_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtSoud_Chp_Tub_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtJEU_CHP_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_txtCHP_E_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblChp_diag_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblEpGoussetDiag_5)
		Me.__SSDiag_2_TabPage2.Controls.Add(_Label1_8)
		Me.__SSDiag_2_TabPage2.Controls.Add(_Label3_5)
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblSOUDURES_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblSoud_Gou_Chp_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblChp_Tub_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_lblDistances_2)
		Me.__SSDiag_2_TabPage2.Controls.Add(_URTF_DIM_16)
		Me.__SSDiag_2_TabPage2.Controls.Add(_URTF_DIM_14)
		Me.__SSDiag_2_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_2_TabPage2.Name = "__SSDiag_2_TabPage2"
		Me.__SSDiag_2_TabPage2.Size = New System.Drawing.Size(457, 184)
		Me.__SSDiag_2_TabPage2.TabIndex = 2
		Me.__SSDiag_2_TabPage2.Text = "Divers"
		Me.__SSDiag_2_TabPage2.UseVisualStyleBackColor = True
		_txtCHP_H_2.AcceptsReturn = True
		_txtCHP_H_2.BackColor = System.Drawing.SystemColors.Window
		_txtCHP_H_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtCHP_H_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtCHP_H_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_H.SetIndex(_txtCHP_H_2, CType(2, Short))
		_txtCHP_H_2.Location = New System.Drawing.Point(99, 69)
		_txtCHP_H_2.MaxLength = 0
		_txtCHP_H_2.Name = "_txtCHP_H_2"
		_txtCHP_H_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtCHP_H_2.Size = New System.Drawing.Size(49, 20)
		_txtCHP_H_2.TabIndex = 177
		_txtCHP_H_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		_txtCHP_B_2.AcceptsReturn = True
		_txtCHP_B_2.BackColor = System.Drawing.SystemColors.Window
		_txtCHP_B_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtCHP_B_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtCHP_B_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_B.SetIndex(_txtCHP_B_2, CType(2, Short))
		_txtCHP_B_2.Location = New System.Drawing.Point(99, 48)
		_txtCHP_B_2.MaxLength = 0
		_txtCHP_B_2.Name = "_txtCHP_B_2"
		_txtCHP_B_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtCHP_B_2.Size = New System.Drawing.Size(49, 20)
		_txtCHP_B_2.TabIndex = 176
		_txtCHP_B_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		_txtSoud_Gou_Chp_2.AcceptsReturn = True
		_txtSoud_Gou_Chp_2.BackColor = System.Drawing.SystemColors.Window
		_txtSoud_Gou_Chp_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtSoud_Gou_Chp_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtSoud_Gou_Chp_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoud_Gou_Chp.SetIndex(_txtSoud_Gou_Chp_2, CType(2, Short))
		_txtSoud_Gou_Chp_2.Location = New System.Drawing.Point(325, 27)
		_txtSoud_Gou_Chp_2.MaxLength = 0
		_txtSoud_Gou_Chp_2.Name = "_txtSoud_Gou_Chp_2"
		_txtSoud_Gou_Chp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtSoud_Gou_Chp_2.Size = New System.Drawing.Size(49, 20)
		_txtSoud_Gou_Chp_2.TabIndex = 175
		_txtSoud_Gou_Chp_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		_txtSoud_Chp_Tub_2.AcceptsReturn = True
		_txtSoud_Chp_Tub_2.BackColor = System.Drawing.SystemColors.Window
		_txtSoud_Chp_Tub_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtSoud_Chp_Tub_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtSoud_Chp_Tub_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoud_Chp_Tub.SetIndex(_txtSoud_Chp_Tub_2, CType(2, Short))
		_txtSoud_Chp_Tub_2.Location = New System.Drawing.Point(325, 48)
		_txtSoud_Chp_Tub_2.MaxLength = 0
		_txtSoud_Chp_Tub_2.Name = "_txtSoud_Chp_Tub_2"
		_txtSoud_Chp_Tub_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtSoud_Chp_Tub_2.Size = New System.Drawing.Size(49, 20)
		_txtSoud_Chp_Tub_2.TabIndex = 174
		_txtSoud_Chp_Tub_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		_txtJEU_CHP_2.AcceptsReturn = True
		_txtJEU_CHP_2.BackColor = System.Drawing.SystemColors.Window
		_txtJEU_CHP_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtJEU_CHP_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtJEU_CHP_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJEU_CHP.SetIndex(_txtJEU_CHP_2, CType(2, Short))
		_txtJEU_CHP_2.Location = New System.Drawing.Point(99, 90)
		_txtJEU_CHP_2.MaxLength = 0
		_txtJEU_CHP_2.Name = "_txtJEU_CHP_2"
		_txtJEU_CHP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtJEU_CHP_2.Size = New System.Drawing.Size(49, 20)
		_txtJEU_CHP_2.TabIndex = 173
		_txtJEU_CHP_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		_txtCHP_E_2.AcceptsReturn = True
		_txtCHP_E_2.BackColor = System.Drawing.SystemColors.Window
		_txtCHP_E_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtCHP_E_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtCHP_E_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_E.SetIndex(_txtCHP_E_2, CType(2, Short))
		_txtCHP_E_2.Location = New System.Drawing.Point(99, 27)
		_txtCHP_E_2.MaxLength = 0
		_txtCHP_E_2.Name = "_txtCHP_E_2"
		_txtCHP_E_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtCHP_E_2.Size = New System.Drawing.Size(49, 20)
		_txtCHP_E_2.TabIndex = 172
		_txtCHP_E_2.Text = "Text1"
		_txtCHP_E_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		_lblChp_diag_2.AutoSize = True
		_lblChp_diag_2.BackColor = System.Drawing.Color.Transparent
		_lblChp_diag_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblChp_diag_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblChp_diag_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChp_diag.SetIndex(_lblChp_diag_2, CType(2, Short))
		_lblChp_diag_2.Location = New System.Drawing.Point(3, 11)
		_lblChp_diag_2.Name = "_lblChp_diag_2"
		_lblChp_diag_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblChp_diag_2.Size = New System.Drawing.Size(38, 14)
		_lblChp_diag_2.TabIndex = 187
		_lblChp_diag_2.Text = "Chape"
		_lblEpGoussetDiag_5.AutoSize = True
		_lblEpGoussetDiag_5.BackColor = System.Drawing.Color.Transparent
		_lblEpGoussetDiag_5.Cursor = System.Windows.Forms.Cursors.Default
		_lblEpGoussetDiag_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblEpGoussetDiag_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEpGoussetDiag.SetIndex(_lblEpGoussetDiag_5, CType(5, Short))
		_lblEpGoussetDiag_5.Location = New System.Drawing.Point(3, 30)
		_lblEpGoussetDiag_5.Name = "_lblEpGoussetDiag_5"
		_lblEpGoussetDiag_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblEpGoussetDiag_5.Size = New System.Drawing.Size(93, 14)
		_lblEpGoussetDiag_5.TabIndex = 186
		_lblEpGoussetDiag_5.Text = "#-669#''Epaisseur"
		_Label1_8.AutoSize = True
		_Label1_8.BackColor = System.Drawing.Color.Transparent
		_Label1_8.Cursor = System.Windows.Forms.Cursors.Default
		_Label1_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_8, CType(8, Short))
		_Label1_8.Location = New System.Drawing.Point(3, 51)
		_Label1_8.Name = "_Label1_8"
		_Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Label1_8.Size = New System.Drawing.Size(83, 14)
		_Label1_8.TabIndex = 185
		_Label1_8.Text = "#-715#''Largeur"
		_Label3_5.AutoSize = True
		_Label3_5.BackColor = System.Drawing.Color.Transparent
		_Label3_5.Cursor = System.Windows.Forms.Cursors.Default
		_Label3_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Label3_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(_Label3_5, CType(5, Short))
		_Label3_5.Location = New System.Drawing.Point(3, 72)
		_Label3_5.Name = "_Label3_5"
		_Label3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Label3_5.Size = New System.Drawing.Size(83, 14)
		_Label3_5.TabIndex = 184
		_Label3_5.Text = "#-671#''Hauteur"
		_lblSOUDURES_2.AutoSize = True
		_lblSOUDURES_2.BackColor = System.Drawing.Color.Transparent
		_lblSOUDURES_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblSOUDURES_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblSOUDURES_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSOUDURES.SetIndex(_lblSOUDURES_2, CType(2, Short))
		_lblSOUDURES_2.Location = New System.Drawing.Point(237, 11)
		_lblSOUDURES_2.Name = "_lblSOUDURES_2"
		_lblSOUDURES_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblSOUDURES_2.Size = New System.Drawing.Size(92, 14)
		_lblSOUDURES_2.TabIndex = 183
		_lblSOUDURES_2.Text = "#-757#''Soudures"
		_lblSoud_Gou_Chp_2.AutoSize = True
		_lblSoud_Gou_Chp_2.BackColor = System.Drawing.Color.Transparent
		_lblSoud_Gou_Chp_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblSoud_Gou_Chp_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblSoud_Gou_Chp_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSoud_Gou_Chp.SetIndex(_lblSoud_Gou_Chp_2, CType(2, Short))
		_lblSoud_Gou_Chp_2.Location = New System.Drawing.Point(237, 30)
		_lblSoud_Gou_Chp_2.Name = "_lblSoud_Gou_Chp_2"
		_lblSoud_Gou_Chp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblSoud_Gou_Chp_2.Size = New System.Drawing.Size(82, 14)
		_lblSoud_Gou_Chp_2.TabIndex = 182
		_lblSoud_Gou_Chp_2.Text = "Gousset/Chape"
		_lblChp_Tub_2.AutoSize = True
		_lblChp_Tub_2.BackColor = System.Drawing.Color.Transparent
		_lblChp_Tub_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblChp_Tub_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblChp_Tub_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChp_Tub.SetIndex(_lblChp_Tub_2, CType(2, Short))
		_lblChp_Tub_2.Location = New System.Drawing.Point(237, 51)
		_lblChp_Tub_2.Name = "_lblChp_Tub_2"
		_lblChp_Tub_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblChp_Tub_2.Size = New System.Drawing.Size(65, 14)
		_lblChp_Tub_2.TabIndex = 181
		_lblChp_Tub_2.Text = "Chape/Tube"
		_lblDistances_2.AutoSize = True
		_lblDistances_2.BackColor = System.Drawing.Color.Transparent
		_lblDistances_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblDistances_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblDistances_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDistances.SetIndex(_lblDistances_2, CType(2, Short))
		_lblDistances_2.Location = New System.Drawing.Point(3, 93)
		_lblDistances_2.Name = "_lblDistances_2"
		_lblDistances_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblDistances_2.Size = New System.Drawing.Size(24, 14)
		_lblDistances_2.TabIndex = 180
		_lblDistances_2.Text = "Jeu"
		_URTF_DIM_16.AutoSize = True
		_URTF_DIM_16.BackColor = System.Drawing.Color.Transparent
		_URTF_DIM_16.Cursor = System.Windows.Forms.Cursors.Default
		_URTF_DIM_16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_URTF_DIM_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_16, CType(16, Short))
		_URTF_DIM_16.Location = New System.Drawing.Point(154, 30)
		_URTF_DIM_16.Name = "_URTF_DIM_16"
		_URTF_DIM_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		_URTF_DIM_16.Size = New System.Drawing.Size(35, 14)
		_URTF_DIM_16.TabIndex = 179
		_URTF_DIM_16.Text = "udim5"
		_URTF_DIM_14.AutoSize = True
		_URTF_DIM_14.BackColor = System.Drawing.Color.Transparent
		_URTF_DIM_14.Cursor = System.Windows.Forms.Cursors.Default
		_URTF_DIM_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_URTF_DIM_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_14, CType(14, Short))
		_URTF_DIM_14.Location = New System.Drawing.Point(380, 30)
		_URTF_DIM_14.Name = "_URTF_DIM_14"
		_URTF_DIM_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		_URTF_DIM_14.Size = New System.Drawing.Size(35, 14)
		_URTF_DIM_14.TabIndex = 178
		_URTF_DIM_14.Text = "udim9"
		Me.__SSDiag_2_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_2_TabPage3.Controls.Add(_chkD_TOURNE_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_cmbD_MAT_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_txtDIAG_ANGLE_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_URTF_ROT_3)
		Me.__SSDiag_2_TabPage3.Controls.Add(_imgDSEC_Moins_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_imgDSEC_Plus_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_lblDiag_Mat_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_lblDIAG_ANGLE_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_lblDIAG_SECTION_2)
		Me.__SSDiag_2_TabPage3.Controls.Add(_cmdD_SEC_2)
		Me.__SSDiag_2_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_2_TabPage3.Name = "__SSDiag_2_TabPage3"
		Me.__SSDiag_2_TabPage3.Size = New System.Drawing.Size(457, 184)
		Me.__SSDiag_2_TabPage3.TabIndex = 3
		Me.__SSDiag_2_TabPage3.Text = "Barre"
		Me.__SSDiag_2_TabPage3.UseVisualStyleBackColor = True
		_chkD_TOURNE_2.BackColor = System.Drawing.Color.Transparent
		_chkD_TOURNE_2.Cursor = System.Windows.Forms.Cursors.Default
		_chkD_TOURNE_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chkD_TOURNE_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkD_TOURNE.SetIndex(_chkD_TOURNE_2, CType(2, Short))
		_chkD_TOURNE_2.Location = New System.Drawing.Point(71, 34)
		_chkD_TOURNE_2.Name = "_chkD_TOURNE_2"
		_chkD_TOURNE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chkD_TOURNE_2.Size = New System.Drawing.Size(169, 18)
		_chkD_TOURNE_2.TabIndex = 190
		_chkD_TOURNE_2.Tag = "D_TOURNE_2"
		_chkD_TOURNE_2.Text = "tourner"
		_chkD_TOURNE_2.UseVisualStyleBackColor = False
		_cmbD_MAT_2.BackColor = System.Drawing.SystemColors.Window
		_cmbD_MAT_2.Cursor = System.Windows.Forms.Cursors.Default
		_cmbD_MAT_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cmbD_MAT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmbD_MAT_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbD_MAT.SetIndex(_cmbD_MAT_2, CType(2, Short))
		_cmbD_MAT_2.Location = New System.Drawing.Point(71, 81)
		_cmbD_MAT_2.Name = "_cmbD_MAT_2"
		_cmbD_MAT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmbD_MAT_2.Size = New System.Drawing.Size(89, 22)
		_cmbD_MAT_2.TabIndex = 189
		_txtDIAG_ANGLE_2.AcceptsReturn = True
		_txtDIAG_ANGLE_2.BackColor = System.Drawing.SystemColors.Window
		_txtDIAG_ANGLE_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtDIAG_ANGLE_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtDIAG_ANGLE_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDIAG_ANGLE.SetIndex(_txtDIAG_ANGLE_2, CType(2, Short))
		_txtDIAG_ANGLE_2.Location = New System.Drawing.Point(71, 55)
		_txtDIAG_ANGLE_2.MaxLength = 0
		_txtDIAG_ANGLE_2.Name = "_txtDIAG_ANGLE_2"
		_txtDIAG_ANGLE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtDIAG_ANGLE_2.Size = New System.Drawing.Size(73, 20)
		_txtDIAG_ANGLE_2.TabIndex = 188
		_txtDIAG_ANGLE_2.Tag = "DIAG_ANGLE_1"
		_URTF_ROT_3.AutoSize = True
		_URTF_ROT_3.BackColor = System.Drawing.Color.Transparent
		_URTF_ROT_3.Cursor = System.Windows.Forms.Cursors.Default
		_URTF_ROT_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_URTF_ROT_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_ROT.SetIndex(_URTF_ROT_3, CType(3, Short))
		_URTF_ROT_3.Location = New System.Drawing.Point(151, 55)
		_URTF_ROT_3.Name = "_URTF_ROT_3"
		_URTF_ROT_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		_URTF_ROT_3.Size = New System.Drawing.Size(60, 14)
		_URTF_ROT_3.TabIndex = 195
		_URTF_ROT_3.Text = "URTF_ROT"
		_imgDSEC_Moins_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDSEC_Moins.SetIndex(_imgDSEC_Moins_2, CType(2, Short))
		_imgDSEC_Moins_2.Location = New System.Drawing.Point(259, 14)
		_imgDSEC_Moins_2.Name = "_imgDSEC_Moins_2"
		_imgDSEC_Moins_2.Size = New System.Drawing.Size(17, 17)
		_imgDSEC_Moins_2.TabIndex = 196
		_imgDSEC_Moins_2.TabStop = False
		_imgDSEC_Plus_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDSEC_Plus.SetIndex(_imgDSEC_Plus_2, CType(2, Short))
		_imgDSEC_Plus_2.Location = New System.Drawing.Point(275, 14)
		_imgDSEC_Plus_2.Name = "_imgDSEC_Plus_2"
		_imgDSEC_Plus_2.Size = New System.Drawing.Size(17, 17)
		_imgDSEC_Plus_2.TabIndex = 197
		_imgDSEC_Plus_2.TabStop = False
		_lblDiag_Mat_2.AutoSize = True
		_lblDiag_Mat_2.BackColor = System.Drawing.Color.Transparent
		_lblDiag_Mat_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblDiag_Mat_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblDiag_Mat_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDiag_Mat.SetIndex(_lblDiag_Mat_2, CType(2, Short))
		_lblDiag_Mat_2.Location = New System.Drawing.Point(7, 84)
		_lblDiag_Mat_2.Name = "_lblDiag_Mat_2"
		_lblDiag_Mat_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblDiag_Mat_2.Size = New System.Drawing.Size(62, 14)
		_lblDiag_Mat_2.TabIndex = 194
		_lblDiag_Mat_2.Text = "#-513#''mat"
		_lblDIAG_ANGLE_2.AutoSize = True
		_lblDIAG_ANGLE_2.BackColor = System.Drawing.Color.Transparent
		_lblDIAG_ANGLE_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblDIAG_ANGLE_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblDIAG_ANGLE_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_ANGLE.SetIndex(_lblDIAG_ANGLE_2, CType(2, Short))
		_lblDIAG_ANGLE_2.Location = New System.Drawing.Point(7, 55)
		_lblDIAG_ANGLE_2.Name = "_lblDIAG_ANGLE_2"
		_lblDIAG_ANGLE_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblDIAG_ANGLE_2.Size = New System.Drawing.Size(35, 14)
		_lblDIAG_ANGLE_2.TabIndex = 193
		_lblDIAG_ANGLE_2.Text = "Angle"
		_lblDIAG_SECTION_2.AutoSize = True
		_lblDIAG_SECTION_2.BackColor = System.Drawing.Color.Transparent
		_lblDIAG_SECTION_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblDIAG_SECTION_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblDIAG_SECTION_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_SECTION.SetIndex(_lblDIAG_SECTION_2, CType(2, Short))
		_lblDIAG_SECTION_2.Location = New System.Drawing.Point(7, 14)
		_lblDIAG_SECTION_2.Name = "_lblDIAG_SECTION_2"
		_lblDIAG_SECTION_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblDIAG_SECTION_2.Size = New System.Drawing.Size(63, 14)
		_lblDIAG_SECTION_2.TabIndex = 192
		_lblDIAG_SECTION_2.Text = "#-548#''sec"
		_cmdD_SEC_2.BackColor = System.Drawing.Color.Transparent
		_cmdD_SEC_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		_cmdD_SEC_2.Cursor = System.Windows.Forms.Cursors.Default
		_cmdD_SEC_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cmdD_SEC_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdD_SEC.SetIndex(_cmdD_SEC_2, CType(2, Short))
		_cmdD_SEC_2.Location = New System.Drawing.Point(71, 13)
		_cmdD_SEC_2.Name = "_cmdD_SEC_2"
		_cmdD_SEC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmdD_SEC_2.Size = New System.Drawing.Size(185, 17)
		_cmdD_SEC_2.TabIndex = 191
		_cmdD_SEC_2.Tag = "DIAG_SECTION_1"
		Me.__SSDiag_2_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_2_TabPage4.Controls.Add(_lblPGOU_Débord_2)
		Me.__SSDiag_2_TabPage4.Controls.Add(_URTF_DIM_19)
		Me.__SSDiag_2_TabPage4.Controls.Add(_txtPGOU_Débord_2)
		Me.__SSDiag_2_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_2_TabPage4.Name = "__SSDiag_2_TabPage4"
		Me.__SSDiag_2_TabPage4.Size = New System.Drawing.Size(457, 184)
		Me.__SSDiag_2_TabPage4.TabIndex = 4
		Me.__SSDiag_2_TabPage4.Text = "#-762#0''Gousset"
		Me.__SSDiag_2_TabPage4.UseVisualStyleBackColor = True
		_lblPGOU_Débord_2.AutoSize = True
		_lblPGOU_Débord_2.BackColor = System.Drawing.Color.Transparent
		_lblPGOU_Débord_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblPGOU_Débord_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblPGOU_Débord_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_Débord.SetIndex(_lblPGOU_Débord_2, CType(2, Short))
		_lblPGOU_Débord_2.Location = New System.Drawing.Point(13, 17)
		_lblPGOU_Débord_2.Name = "_lblPGOU_Débord_2"
		_lblPGOU_Débord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblPGOU_Débord_2.Size = New System.Drawing.Size(86, 14)
		_lblPGOU_Débord_2.TabIndex = 247
		_lblPGOU_Débord_2.Text = "#-777#''Débords"
		_URTF_DIM_19.AutoSize = True
		_URTF_DIM_19.BackColor = System.Drawing.Color.Transparent
		_URTF_DIM_19.Cursor = System.Windows.Forms.Cursors.Default
		_URTF_DIM_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_URTF_DIM_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_19, CType(19, Short))
		_URTF_DIM_19.Location = New System.Drawing.Point(129, 17)
		_URTF_DIM_19.Name = "_URTF_DIM_19"
		_URTF_DIM_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		_URTF_DIM_19.Size = New System.Drawing.Size(35, 14)
		_URTF_DIM_19.TabIndex = 248
		_URTF_DIM_19.Text = "udim3"
		_txtPGOU_Débord_2.AcceptsReturn = True
		_txtPGOU_Débord_2.BackColor = System.Drawing.SystemColors.Window
		_txtPGOU_Débord_2.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtPGOU_Débord_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtPGOU_Débord_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_Débord.SetIndex(_txtPGOU_Débord_2, CType(2, Short))
		_txtPGOU_Débord_2.Location = New System.Drawing.Point(66, 14)
		_txtPGOU_Débord_2.MaxLength = 0
		_txtPGOU_Débord_2.Name = "_txtPGOU_Débord_2"
		_txtPGOU_Débord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtPGOU_Débord_2.Size = New System.Drawing.Size(57, 20)
		_txtPGOU_Débord_2.TabIndex = 246
		_txtPGOU_Débord_2.Text = "Text1"
		Me._SSTab1_TabPage5.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage5.Controls.Add(chk_NoVerif_EpChp)
		Me._SSTab1_TabPage5.Controls.Add(chk_FiletageNoCis)
		Me._SSTab1_TabPage5.Controls.Add(chk_DeformationGenante)
		Me._SSTab1_TabPage5.Controls.Add(chk_PGOU_NoPince)
		Me._SSTab1_TabPage5.Controls.Add(chk_SBAR_NoVerif)
		Me._SSTab1_TabPage5.Controls.Add(lbl_NoVerif)
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(472, 259)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "Calcul"
		Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
		chk_NoVerif_EpChp.BackColor = System.Drawing.Color.Transparent
		chk_NoVerif_EpChp.Cursor = System.Windows.Forms.Cursors.Default
		chk_NoVerif_EpChp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chk_NoVerif_EpChp.ForeColor = System.Drawing.SystemColors.ControlText
		chk_NoVerif_EpChp.Location = New System.Drawing.Point(209, 73)
		chk_NoVerif_EpChp.Name = "chk_NoVerif_EpChp"
		chk_NoVerif_EpChp.RightToLeft = System.Windows.Forms.RightToLeft.No
		chk_NoVerif_EpChp.Size = New System.Drawing.Size(121, 22)
		chk_NoVerif_EpChp.TabIndex = 238
		chk_NoVerif_EpChp.Text = "épaisseur chapes"
		chk_NoVerif_EpChp.UseVisualStyleBackColor = False
		chk_FiletageNoCis.BackColor = System.Drawing.Color.Transparent
		chk_FiletageNoCis.Cursor = System.Windows.Forms.Cursors.Default
		chk_FiletageNoCis.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chk_FiletageNoCis.ForeColor = System.Drawing.SystemColors.ControlText
		chk_FiletageNoCis.Location = New System.Drawing.Point(8, 41)
		chk_FiletageNoCis.Name = "chk_FiletageNoCis"
		chk_FiletageNoCis.RightToLeft = System.Windows.Forms.RightToLeft.No
		chk_FiletageNoCis.Size = New System.Drawing.Size(169, 22)
		chk_FiletageNoCis.TabIndex = 232
		chk_FiletageNoCis.Text = "#44#''Filetages non cisaillés"
		chk_FiletageNoCis.UseVisualStyleBackColor = False
		chk_DeformationGenante.BackColor = System.Drawing.Color.Transparent
		chk_DeformationGenante.Cursor = System.Windows.Forms.Cursors.Default
		chk_DeformationGenante.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chk_DeformationGenante.ForeColor = System.Drawing.SystemColors.ControlText
		chk_DeformationGenante.Location = New System.Drawing.Point(8, 15)
		chk_DeformationGenante.Name = "chk_DeformationGenante"
		chk_DeformationGenante.RightToLeft = System.Windows.Forms.RightToLeft.No
		chk_DeformationGenante.Size = New System.Drawing.Size(169, 20)
		chk_DeformationGenante.TabIndex = 231
		chk_DeformationGenante.Text = "#-767#''Déformation gênante"
		chk_DeformationGenante.UseVisualStyleBackColor = False
		chk_PGOU_NoPince.BackColor = System.Drawing.Color.Transparent
		chk_PGOU_NoPince.Cursor = System.Windows.Forms.Cursors.Default
		chk_PGOU_NoPince.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chk_PGOU_NoPince.ForeColor = System.Drawing.SystemColors.ControlText
		chk_PGOU_NoPince.Location = New System.Drawing.Point(209, 54)
		chk_PGOU_NoPince.Name = "chk_PGOU_NoPince"
		chk_PGOU_NoPince.RightToLeft = System.Windows.Forms.RightToLeft.No
		chk_PGOU_NoPince.Size = New System.Drawing.Size(169, 23)
		chk_PGOU_NoPince.TabIndex = 230
		chk_PGOU_NoPince.Text = "#-776#''pinces"
		chk_PGOU_NoPince.UseVisualStyleBackColor = False
		chk_SBAR_NoVerif.BackColor = System.Drawing.Color.Transparent
		chk_SBAR_NoVerif.Cursor = System.Windows.Forms.Cursors.Default
		chk_SBAR_NoVerif.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chk_SBAR_NoVerif.ForeColor = System.Drawing.SystemColors.ControlText
		chk_SBAR_NoVerif.Location = New System.Drawing.Point(209, 34)
		chk_SBAR_NoVerif.Name = "chk_SBAR_NoVerif"
		chk_SBAR_NoVerif.RightToLeft = System.Windows.Forms.RightToLeft.No
		chk_SBAR_NoVerif.Size = New System.Drawing.Size(153, 22)
		chk_SBAR_NoVerif.TabIndex = 210
		chk_SBAR_NoVerif.Text = "#-481#''barres"
		chk_SBAR_NoVerif.UseVisualStyleBackColor = False
		lbl_NoVerif.AutoSize = True
		lbl_NoVerif.BackColor = System.Drawing.Color.Transparent
		lbl_NoVerif.Cursor = System.Windows.Forms.Cursors.Default
		lbl_NoVerif.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lbl_NoVerif.ForeColor = System.Drawing.SystemColors.ControlText
		lbl_NoVerif.Location = New System.Drawing.Point(209, 17)
		lbl_NoVerif.Name = "lbl_NoVerif"
		lbl_NoVerif.RightToLeft = System.Windows.Forms.RightToLeft.No
		lbl_NoVerif.Size = New System.Drawing.Size(116, 14)
		lbl_NoVerif.TabIndex = 229
		lbl_NoVerif.Text = "#-259#''Ne pas vérifier"
		_Label1_2.AutoSize = True
		_Label1_2.BackColor = System.Drawing.Color.Transparent
		_Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		_Label1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_2, CType(2, Short))
		_Label1_2.Location = New System.Drawing.Point(-4832, 32)
		_Label1_2.Name = "_Label1_2"
		_Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Label1_2.Size = New System.Drawing.Size(45, 13)
		_Label1_2.TabIndex = 48
		_Label1_2.Text = "Longueur"
		_Label1_4.AutoSize = True
		_Label1_4.BackColor = System.Drawing.Color.Transparent
		_Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		_Label1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_4, CType(4, Short))
		_Label1_4.Location = New System.Drawing.Point(-4832, 32)
		_Label1_4.Name = "_Label1_4"
		_Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Label1_4.Size = New System.Drawing.Size(45, 13)
		_Label1_4.TabIndex = 98
		_Label1_4.Text = "Longueur"
		imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
		imgEFFORTS.Location = New System.Drawing.Point(352, 8)
		imgEFFORTS.Name = "imgEFFORTS"
		imgEFFORTS.Size = New System.Drawing.Size(25, 25)
		imgEFFORTS.TabIndex = 240
		imgEFFORTS.TabStop = False
		imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		imgAUTOCALCUL_ON.Location = New System.Drawing.Point(96, 0)
		imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
		imgAUTOCALCUL_ON.TabIndex = 241
		imgAUTOCALCUL_ON.TabStop = False
		imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(120, 0)
		imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
		imgAUTOCALCUL_OFF.TabIndex = 242
		imgAUTOCALCUL_OFF.TabStop = False
		imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
		imgTRACER.Location = New System.Drawing.Point(184, 8)
		imgTRACER.Name = "imgTRACER"
		imgTRACER.Size = New System.Drawing.Size(17, 17)
		imgTRACER.TabIndex = 243
		imgTRACER.TabStop = False
		imgDISP.Cursor = System.Windows.Forms.Cursors.Default
		imgDISP.Location = New System.Drawing.Point(304, 8)
		imgDISP.Name = "imgDISP"
		imgDISP.Size = New System.Drawing.Size(25, 25)
		imgDISP.TabIndex = 244
		imgDISP.TabStop = False
		imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
#End Region 
End Class
