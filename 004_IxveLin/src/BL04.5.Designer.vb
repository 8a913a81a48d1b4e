Partial Class BL04
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Me.txtP2ECART.AcceptsReturn = True
		Me.txtP2ECART.BackColor = System.Drawing.SystemColors.Window
		Me.txtP2ECART.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtP2ECART.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtP2ECART.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtP2ECART.Location = New System.Drawing.Point(160, 116)
		Me.txtP2ECART.MaxLength = 0
		Me.txtP2ECART.Name = "txtP2ECART"
		Me.txtP2ECART.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtP2ECART.Size = New System.Drawing.Size(49, 20)
		Me.txtP2ECART.TabIndex = 137
		Me.txtP2PINCE1.AcceptsReturn = True
		Me.txtP2PINCE1.BackColor = System.Drawing.SystemColors.Window
		Me.txtP2PINCE1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtP2PINCE1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtP2PINCE1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtP2PINCE1.Location = New System.Drawing.Point(160, 78)
		Me.txtP2PINCE1.MaxLength = 0
		Me.txtP2PINCE1.Name = "txtP2PINCE1"
		Me.txtP2PINCE1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtP2PINCE1.Size = New System.Drawing.Size(49, 20)
		Me.txtP2PINCE1.TabIndex = 134
		Me.txtPTRUSQ.AcceptsReturn = True
		Me.txtPTRUSQ.BackColor = System.Drawing.SystemColors.Window
		Me.txtPTRUSQ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPTRUSQ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPTRUSQ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPTRUSQ.Location = New System.Drawing.Point(356, 9)
		Me.txtPTRUSQ.MaxLength = 0
		Me.txtPTRUSQ.Name = "txtPTRUSQ"
		Me.txtPTRUSQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPTRUSQ.Size = New System.Drawing.Size(33, 20)
		Me.txtPTRUSQ.TabIndex = 125
		Me.cmbPTRUSQ.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPTRUSQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPTRUSQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPTRUSQ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPTRUSQ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPTRUSQ.Location = New System.Drawing.Point(255, 9)
		Me.cmbPTRUSQ.Name = "cmbPTRUSQ"
		Me.cmbPTRUSQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPTRUSQ.Size = New System.Drawing.Size(89, 22)
		Me.cmbPTRUSQ.TabIndex = 124
		Me.cmbPQUALITE.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPQUALITE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPQUALITE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPQUALITE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPQUALITE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPQUALITE.Location = New System.Drawing.Point(92, 33)
		Me.cmbPQUALITE.Name = "cmbPQUALITE"
		Me.cmbPQUALITE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPQUALITE.Size = New System.Drawing.Size(73, 22)
		Me.cmbPQUALITE.TabIndex = 123
		Me.txtP1PINCE2.AcceptsReturn = True
		Me.txtP1PINCE2.BackColor = System.Drawing.SystemColors.Window
		Me.txtP1PINCE2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtP1PINCE2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtP1PINCE2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtP1PINCE2.Location = New System.Drawing.Point(88, 132)
		Me.txtP1PINCE2.MaxLength = 0
		Me.txtP1PINCE2.Name = "txtP1PINCE2"
		Me.txtP1PINCE2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtP1PINCE2.Size = New System.Drawing.Size(49, 20)
		Me.txtP1PINCE2.TabIndex = 122
		Me.txtP1ECART.AcceptsReturn = True
		Me.txtP1ECART.BackColor = System.Drawing.SystemColors.Window
		Me.txtP1ECART.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtP1ECART.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtP1ECART.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtP1ECART.Location = New System.Drawing.Point(88, 116)
		Me.txtP1ECART.MaxLength = 0
		Me.txtP1ECART.Name = "txtP1ECART"
		Me.txtP1ECART.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtP1ECART.Size = New System.Drawing.Size(49, 20)
		Me.txtP1ECART.TabIndex = 121
		Me.txtP1PINCE1.AcceptsReturn = True
		Me.txtP1PINCE1.BackColor = System.Drawing.SystemColors.Window
		Me.txtP1PINCE1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtP1PINCE1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtP1PINCE1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtP1PINCE1.Location = New System.Drawing.Point(88, 78)
		Me.txtP1PINCE1.MaxLength = 0
		Me.txtP1PINCE1.Name = "txtP1PINCE1"
		Me.txtP1PINCE1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtP1PINCE1.Size = New System.Drawing.Size(49, 20)
		Me.txtP1PINCE1.TabIndex = 119
		Me.cmbPDIA.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPDIA.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPDIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPDIA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPDIA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPDIA.Location = New System.Drawing.Point(92, 9)
		Me.cmbPDIA.Name = "cmbPDIA"
		Me.cmbPDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPDIA.Size = New System.Drawing.Size(73, 22)
		Me.cmbPDIA.TabIndex = 118
		Me.cmbPDIA.Tag = "DIA"
		Me.lblPnBOU.AutoSize = True
		Me.lblPnBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblPnBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPnBOU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPnBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPnBOU.Location = New System.Drawing.Point(216, 97)
		Me.lblPnBOU.Name = "lblPnBOU"
		Me.lblPnBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPnBOU.Size = New System.Drawing.Size(46, 14)
		Me.lblPnBOU.TabIndex = 191
		Me.lblPnBOU.Text = "0=Optim"
		Me._URTF_DIM_19.AutoSize = True
		Me._URTF_DIM_19.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_19.Location = New System.Drawing.Point(216, 132)
		Me._URTF_DIM_19.Name = "_URTF_DIM_19"
		Me._URTF_DIM_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_19.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_19.TabIndex = 156
		Me._URTF_DIM_19.Text = "udim3"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_19, CType(19, Short))
		Me._URTF_DIM_18.AutoSize = True
		Me._URTF_DIM_18.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_18.Location = New System.Drawing.Point(216, 116)
		Me._URTF_DIM_18.Name = "_URTF_DIM_18"
		Me._URTF_DIM_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_18.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_18.TabIndex = 155
		Me._URTF_DIM_18.Text = "udim3"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_18, CType(18, Short))
		Me._URTF_DIM_17.AutoSize = True
		Me._URTF_DIM_17.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_17.Location = New System.Drawing.Point(216, 78)
		Me._URTF_DIM_17.Name = "_URTF_DIM_17"
		Me._URTF_DIM_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_17.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_17.TabIndex = 154
		Me._URTF_DIM_17.Text = "udim3"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_17, CType(17, Short))
		Me._URTF_DIM_4.AutoSize = True
		Me._URTF_DIM_4.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_4.Location = New System.Drawing.Point(395, 12)
		Me._URTF_DIM_4.Name = "_URTF_DIM_4"
		Me._URTF_DIM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_4.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_4.TabIndex = 141
		Me._URTF_DIM_4.Text = "udim3"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_4, CType(4, Short))
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(155, 62)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(69, 14)
		Me.Label3.TabIndex = 135
		Me.Label3.Text = "Barre arrière"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(85, 62)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(64, 14)
		Me.Label2.TabIndex = 133
		Me.Label2.Text = "Barre avant"
		Me._blblTrusq_3.AutoSize = True
		Me._blblTrusq_3.BackColor = System.Drawing.Color.Transparent
		Me._blblTrusq_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._blblTrusq_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._blblTrusq_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._blblTrusq_3.Location = New System.Drawing.Point(190, 12)
		Me._blblTrusq_3.Name = "_blblTrusq_3"
		Me._blblTrusq_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._blblTrusq_3.Size = New System.Drawing.Size(67, 14)
		Me._blblTrusq_3.TabIndex = 132
		Me._blblTrusq_3.Text = "Trusquinage"
		Me.blblTrusq.SetIndex(Me._blblTrusq_3, CType(3, Short))
		Me.lblPQualité.AutoSize = True
		Me.lblPQualité.BackColor = System.Drawing.Color.Transparent
		Me.lblPQualité.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPQualité.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPQualité.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPQualité.Location = New System.Drawing.Point(8, 33)
		Me.lblPQualité.Name = "lblPQualité"
		Me.lblPQualité.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPQualité.Size = New System.Drawing.Size(70, 14)
		Me.lblPQualité.TabIndex = 131
		Me.lblPQualité.Text = "#-615#''qualit"
		Me.lblPPince2.AutoSize = True
		Me.lblPPince2.BackColor = System.Drawing.Color.Transparent
		Me.lblPPince2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPPince2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPPince2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPPince2.Location = New System.Drawing.Point(8, 132)
		Me.lblPPince2.Name = "lblPPince2"
		Me.lblPPince2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPPince2.Size = New System.Drawing.Size(42, 14)
		Me.lblPPince2.TabIndex = 130
		Me.lblPPince2.Text = "Pince 2"
		Me.lblPEcart.AutoSize = True
		Me.lblPEcart.BackColor = System.Drawing.Color.Transparent
		Me.lblPEcart.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPEcart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPEcart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPEcart.Location = New System.Drawing.Point(8, 116)
		Me.lblPEcart.Name = "lblPEcart"
		Me.lblPEcart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPEcart.Size = New System.Drawing.Size(61, 14)
		Me.lblPEcart.TabIndex = 129
		Me.lblPEcart.Text = "Ecartement"
		Me.lblPPince1.AutoSize = True
		Me.lblPPince1.BackColor = System.Drawing.Color.Transparent
		Me.lblPPince1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPPince1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPPince1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPPince1.Location = New System.Drawing.Point(8, 78)
		Me.lblPPince1.Name = "lblPPince1"
		Me.lblPPince1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPPince1.Size = New System.Drawing.Size(42, 14)
		Me.lblPPince1.TabIndex = 127
		Me.lblPPince1.Text = "Pince 1"
		Me.lblPDIA.AutoSize = True
		Me.lblPDIA.BackColor = System.Drawing.Color.Transparent
		Me.lblPDIA.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPDIA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPDIA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPDIA.Location = New System.Drawing.Point(8, 9)
		Me.lblPDIA.Name = "lblPDIA"
		Me.lblPDIA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPDIA.Size = New System.Drawing.Size(87, 14)
		Me.lblPDIA.TabIndex = 126
		Me.lblPDIA.Text = "#-732#''Diamètre"
		Me._SSMain_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSMain_TabPage2.Controls.Add(Me.chk_PGOU_ini)
		Me._SSMain_TabPage2.Controls.Add(Me._lblG_Mat_2)
		Me._SSMain_TabPage2.Controls.Add(Me.lblEpGousset)
		Me._SSMain_TabPage2.Controls.Add(Me._URTF_DIM_3)
		Me._SSMain_TabPage2.Controls.Add(Me.lblPGOU_Décalages)
		Me._SSMain_TabPage2.Controls.Add(Me.lblPGOU_dx_avant)
		Me._SSMain_TabPage2.Controls.Add(Me.lblPGOU_dx_arriere)
		Me._SSMain_TabPage2.Controls.Add(Me._URTF_DIM_20)
		Me._SSMain_TabPage2.Controls.Add(Me._URTF_DIM_21)
		Me._SSMain_TabPage2.Controls.Add(Me.lbl_PGOU_PostTrait)
		Me._SSMain_TabPage2.Controls.Add(Me.cmbG_MAT)
		Me._SSMain_TabPage2.Controls.Add(Me.txtPGOU_E)
		Me._SSMain_TabPage2.Controls.Add(Me.txtPGOU_dx_avant)
		Me._SSMain_TabPage2.Controls.Add(Me.txtPGOU_dx_arriere)
		Me._SSMain_TabPage2.Controls.Add(Me.txt_PGOU_SupprBord_Lst)
		Me._SSMain_TabPage2.Controls.Add(Me.cmb_PGOU_PostTrait)
		Me._SSMain_TabPage2.Controls.Add(Me.frmWELD)
		Me._SSMain_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSMain_TabPage2.Name = "_SSMain_TabPage2"
		Me._SSMain_TabPage2.Size = New System.Drawing.Size(449, 185)
		Me._SSMain_TabPage2.TabIndex = 2
		Me._SSMain_TabPage2.Text = "#-762#''Gousset"
		Me._SSMain_TabPage2.UseVisualStyleBackColor = True
		Me.chk_PGOU_ini.AutoSize = True
		Me.chk_PGOU_ini.BackColor = System.Drawing.Color.Transparent
		Me.chk_PGOU_ini.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_PGOU_ini.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PGOU_ini.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PGOU_ini.Location = New System.Drawing.Point(200, 150)
		Me.chk_PGOU_ini.Name = "chk_PGOU_ini"
		Me.chk_PGOU_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_PGOU_ini.Size = New System.Drawing.Size(91, 18)
		Me.chk_PGOU_ini.TabIndex = 186
		Me.chk_PGOU_ini.Text = "gousset initial"
		Me.chk_PGOU_ini.UseVisualStyleBackColor = False
		Me._lblG_Mat_2.AutoSize = True
		Me._lblG_Mat_2.BackColor = System.Drawing.Color.Transparent
		Me._lblG_Mat_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblG_Mat_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblG_Mat_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblG_Mat_2.Location = New System.Drawing.Point(8, 30)
		Me._lblG_Mat_2.Name = "_lblG_Mat_2"
		Me._lblG_Mat_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblG_Mat_2.Size = New System.Drawing.Size(62, 14)
		Me._lblG_Mat_2.TabIndex = 53
		Me._lblG_Mat_2.Text = "#-513#''mat"
		Me.lblG_Mat.SetIndex(Me._lblG_Mat_2, CType(2, Short))
		Me.lblEpGousset.AutoSize = True
		Me.lblEpGousset.BackColor = System.Drawing.Color.Transparent
		Me.lblEpGousset.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEpGousset.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEpGousset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEpGousset.Location = New System.Drawing.Point(8, 6)
		Me.lblEpGousset.Name = "lblEpGousset"
		Me.lblEpGousset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEpGousset.Size = New System.Drawing.Size(57, 14)
		Me.lblEpGousset.TabIndex = 54
		Me.lblEpGousset.Text = "#-669#''ép"
		Me._URTF_DIM_3.AutoSize = True
		Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_3.Location = New System.Drawing.Point(134, 6)
		Me._URTF_DIM_3.Name = "_URTF_DIM_3"
		Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_3.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_3.TabIndex = 140
		Me._URTF_DIM_3.Text = "udim3"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
		Me.lblPGOU_dx_avant.AutoSize = True
		Me.lblPGOU_dx_avant.BackColor = System.Drawing.Color.Transparent
		Me.lblPGOU_dx_avant.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPGOU_dx_avant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPGOU_dx_avant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_dx_avant.Location = New System.Drawing.Point(8, 103)
		Me.lblPGOU_dx_avant.Name = "lblPGOU_dx_avant"
		Me.lblPGOU_dx_avant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPGOU_dx_avant.Size = New System.Drawing.Size(72, 14)
		Me.lblPGOU_dx_avant.TabIndex = 176
		Me.lblPGOU_dx_avant.Text = "#-784#''avant"
		Me.lblPGOU_dx_arriere.AutoSize = True
		Me.lblPGOU_dx_arriere.BackColor = System.Drawing.Color.Transparent
		Me.lblPGOU_dx_arriere.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPGOU_dx_arriere.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPGOU_dx_arriere.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_dx_arriere.Location = New System.Drawing.Point(8, 127)
		Me.lblPGOU_dx_arriere.Name = "lblPGOU_dx_arriere"
		Me.lblPGOU_dx_arriere.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPGOU_dx_arriere.Size = New System.Drawing.Size(77, 14)
		Me.lblPGOU_dx_arriere.TabIndex = 179
		Me.lblPGOU_dx_arriere.Text = "#-785#''arrière"
		Me._URTF_DIM_20.AutoSize = True
		Me._URTF_DIM_20.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_20.Location = New System.Drawing.Point(134, 105)
		Me._URTF_DIM_20.Name = "_URTF_DIM_20"
		Me._URTF_DIM_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_20.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIM_20.TabIndex = 180
		Me._URTF_DIM_20.Text = "udim20"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_20, CType(20, Short))
		Me._URTF_DIM_21.AutoSize = True
		Me._URTF_DIM_21.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_21.Location = New System.Drawing.Point(134, 127)
		Me._URTF_DIM_21.Name = "_URTF_DIM_21"
		Me._URTF_DIM_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_21.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIM_21.TabIndex = 181
		Me._URTF_DIM_21.Text = "udim21"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_21, CType(21, Short))
		Me.lbl_PGOU_PostTrait.AutoSize = True
		Me.lbl_PGOU_PostTrait.BackColor = System.Drawing.Color.Transparent
		Me.lbl_PGOU_PostTrait.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_PGOU_PostTrait.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_PGOU_PostTrait.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_PGOU_PostTrait.Location = New System.Drawing.Point(197, 75)
		Me.lbl_PGOU_PostTrait.Name = "lbl_PGOU_PostTrait"
		Me.lbl_PGOU_PostTrait.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_PGOU_PostTrait.Size = New System.Drawing.Size(45, 14)
		Me.lbl_PGOU_PostTrait.TabIndex = 184
		Me.lbl_PGOU_PostTrait.Text = "Contour"
		Me.cmbG_MAT.BackColor = System.Drawing.SystemColors.Window
		Me.cmbG_MAT.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbG_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbG_MAT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbG_MAT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbG_MAT.Location = New System.Drawing.Point(72, 27)
		Me.cmbG_MAT.Name = "cmbG_MAT"
		Me.cmbG_MAT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbG_MAT.Size = New System.Drawing.Size(97, 22)
		Me.cmbG_MAT.TabIndex = 52
		Me.txtPGOU_E.AcceptsReturn = True
		Me.txtPGOU_E.BackColor = System.Drawing.SystemColors.Window
		Me.txtPGOU_E.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPGOU_E.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPGOU_E.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_E.Location = New System.Drawing.Point(72, 6)
		Me.txtPGOU_E.MaxLength = 0
		Me.txtPGOU_E.Name = "txtPGOU_E"
		Me.txtPGOU_E.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPGOU_E.Size = New System.Drawing.Size(57, 20)
		Me.txtPGOU_E.TabIndex = 139
		Me.txtPGOU_dx_avant.AcceptsReturn = True
		Me.txtPGOU_dx_avant.BackColor = System.Drawing.SystemColors.Window
		Me.txtPGOU_dx_avant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPGOU_dx_avant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPGOU_dx_avant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_dx_avant.Location = New System.Drawing.Point(72, 102)
		Me.txtPGOU_dx_avant.MaxLength = 0
		Me.txtPGOU_dx_avant.Name = "txtPGOU_dx_avant"
		Me.txtPGOU_dx_avant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPGOU_dx_avant.Size = New System.Drawing.Size(57, 20)
		Me.txtPGOU_dx_avant.TabIndex = 177
		Me.txtPGOU_dx_avant.Text = "Text1"
		Me.txtPGOU_dx_arriere.AcceptsReturn = True
		Me.txtPGOU_dx_arriere.BackColor = System.Drawing.SystemColors.Window
		Me.txtPGOU_dx_arriere.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPGOU_dx_arriere.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPGOU_dx_arriere.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_dx_arriere.Location = New System.Drawing.Point(72, 124)
		Me.txtPGOU_dx_arriere.MaxLength = 0
		Me.txtPGOU_dx_arriere.Name = "txtPGOU_dx_arriere"
		Me.txtPGOU_dx_arriere.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPGOU_dx_arriere.Size = New System.Drawing.Size(57, 20)
		Me.txtPGOU_dx_arriere.TabIndex = 178
		Me.txtPGOU_dx_arriere.Text = "Text1"
		Me.txt_PGOU_SupprBord_Lst.AcceptsReturn = True
		Me.txt_PGOU_SupprBord_Lst.BackColor = System.Drawing.SystemColors.Window
		Me.txt_PGOU_SupprBord_Lst.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_PGOU_SupprBord_Lst.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_PGOU_SupprBord_Lst.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_PGOU_SupprBord_Lst.Location = New System.Drawing.Point(200, 124)
		Me.txt_PGOU_SupprBord_Lst.MaxLength = 0
		Me.txt_PGOU_SupprBord_Lst.Name = "txt_PGOU_SupprBord_Lst"
		Me.txt_PGOU_SupprBord_Lst.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_PGOU_SupprBord_Lst.Size = New System.Drawing.Size(129, 20)
		Me.txt_PGOU_SupprBord_Lst.TabIndex = 182
		Me.txt_PGOU_SupprBord_Lst.Text = "Text1"
		Me.cmb_PGOU_PostTrait.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_PGOU_PostTrait.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_PGOU_PostTrait.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_PGOU_PostTrait.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_PGOU_PostTrait.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_PGOU_PostTrait.Location = New System.Drawing.Point(200, 99)
		Me.cmb_PGOU_PostTrait.Name = "cmb_PGOU_PostTrait"
		Me.cmb_PGOU_PostTrait.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_PGOU_PostTrait.Size = New System.Drawing.Size(129, 22)
		Me.cmb_PGOU_PostTrait.TabIndex = 183
		Me.frmWELD.BackColor = System.Drawing.Color.Transparent
		Me.frmWELD.Controls.Add(Me.txt_WELD_a)
		Me.frmWELD.Controls.Add(Me.cmb_WELD_Q)
		Me.frmWELD.Controls.Add(Me._URTF_DIM_22)
		Me.frmWELD.Controls.Add(Me.lbl_WELD_a)
		Me.frmWELD.Controls.Add(Me.lbl_WELD_Q)
		Me.frmWELD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmWELD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmWELD.Location = New System.Drawing.Point(200, 6)
		Me.frmWELD.Name = "frmWELD"
		Me.frmWELD.Padding = New System.Windows.Forms.Padding(0)
		Me.frmWELD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmWELD.Size = New System.Drawing.Size(202, 64)
		Me.frmWELD.TabIndex = 185
		Me.frmWELD.TabStop = False
		Me.frmWELD.Text = "#-757#''soudures"
		Me.txt_WELD_a.AcceptsReturn = True
		Me.txt_WELD_a.BackColor = System.Drawing.SystemColors.Window
		Me.txt_WELD_a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_WELD_a.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_WELD_a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_WELD_a.Location = New System.Drawing.Point(96, 40)
		Me.txt_WELD_a.MaxLength = 0
		Me.txt_WELD_a.Name = "txt_WELD_a"
		Me.txt_WELD_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_WELD_a.Size = New System.Drawing.Size(57, 20)
		Me.txt_WELD_a.TabIndex = 189
		Me.txt_WELD_a.Text = "Text1"
		Me.cmb_WELD_Q.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_WELD_Q.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_WELD_Q.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_WELD_Q.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_WELD_Q.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_WELD_Q.Location = New System.Drawing.Point(96, 16)
		Me.cmb_WELD_Q.Name = "cmb_WELD_Q"
		Me.cmb_WELD_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_WELD_Q.Size = New System.Drawing.Size(89, 22)
		Me.cmb_WELD_Q.TabIndex = 188
		Me._URTF_DIM_22.AutoSize = True
		Me._URTF_DIM_22.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_22.Location = New System.Drawing.Point(155, 44)
		Me._URTF_DIM_22.Name = "_URTF_DIM_22"
		Me._URTF_DIM_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_22.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIM_22.TabIndex = 190
		Me._URTF_DIM_22.Text = "udim22"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_22, CType(22, Short))
		Me.lbl_WELD_a.AutoSize = True
		Me.lbl_WELD_a.BackColor = System.Drawing.Color.Transparent
		Me.lbl_WELD_a.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_WELD_a.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_WELD_a.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_WELD_a.Location = New System.Drawing.Point(8, 40)
		Me.lbl_WELD_a.Name = "lbl_WELD_a"
		Me.lbl_WELD_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_WELD_a.Size = New System.Drawing.Size(74, 14)
		Me.lbl_WELD_a.TabIndex = 187
		Me.lbl_WELD_a.Text = "#-669# (a)''ép"
		Me.lbl_WELD_Q.AutoSize = True
		Me.lbl_WELD_Q.BackColor = System.Drawing.Color.Transparent
		Me.lbl_WELD_Q.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_WELD_Q.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_WELD_Q.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_WELD_Q.Location = New System.Drawing.Point(8, 20)
		Me.lbl_WELD_Q.Name = "lbl_WELD_Q"
		Me.lbl_WELD_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_WELD_Q.Size = New System.Drawing.Size(76, 14)
		Me.lbl_WELD_Q.TabIndex = 186
		Me.lbl_WELD_Q.Text = "#-615#''qualité"
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.lblNbreDiag)
		Me._SSTab1_TabPage2.Controls.Add(Me._SSDiag_0)
		Me._SSTab1_TabPage2.Controls.Add(Me._chk_CopieDiag1_2)
		Me._SSTab1_TabPage2.Controls.Add(Me._chk_CopieDiag1_1)
		Me._SSTab1_TabPage2.Controls.Add(Me._cmdCopierToutDiag_2)
		Me._SSTab1_TabPage2.Controls.Add(Me._cmdCopierToutDiag_1)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmbNbreDiag)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(464, 274)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "#-778# 1''sec"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		Me.lblNbreDiag.AutoSize = True
		Me.lblNbreDiag.BackColor = System.Drawing.Color.Transparent
		Me.lblNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNbreDiag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNbreDiag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNbreDiag.Location = New System.Drawing.Point(64, 27)
		Me.lblNbreDiag.Name = "lblNbreDiag"
		Me.lblNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNbreDiag.Size = New System.Drawing.Size(105, 14)
		Me.lblNbreDiag.TabIndex = 17
		Me.lblNbreDiag.Text = "#-779#''secondaires"
		Me._SSDiag_0.Controls.Add(Me.__SSDiag_0_TabPage0)
		Me._SSDiag_0.Controls.Add(Me.__SSDiag_0_TabPage1)
		Me._SSDiag_0.Controls.Add(Me.__SSDiag_0_TabPage2)
		Me._SSDiag_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._SSDiag_0.ItemSize = New System.Drawing.Size(42, 18)
		Me._SSDiag_0.Location = New System.Drawing.Point(3, 64)
		Me._SSDiag_0.Name = "_SSDiag_0"
		Me._SSDiag_0.SelectedIndex = 2
		Me._SSDiag_0.Size = New System.Drawing.Size(462, 210)
		Me._SSDiag_0.TabIndex = 1
		Me.SSDiag.SetIndex(Me._SSDiag_0, CType(0, Short))
		Me.__SSDiag_0_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._chkTourne_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._cmbD_MAT_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._cmbDIAG_POS_L_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._txtDIAG_ANGLE_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._txtDIAG_JEU_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._Label1_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._URTF_DIM_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._imgDSEC_Plus_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._imgDSEC_Moins_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._lblDIAG_ANGLE_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._lblDIAG_SECTION_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._cmdD_SEC_0)
		Me.__SSDiag_0_TabPage0.Controls.Add(Me._lblDIAG_JEU_0)
		Me.__SSDiag_0_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_0_TabPage0.Name = "__SSDiag_0_TabPage0"
		Me.__SSDiag_0_TabPage0.Size = New System.Drawing.Size(454, 184)
		Me.__SSDiag_0_TabPage0.TabIndex = 0
		Me.__SSDiag_0_TabPage0.Text = "Barre"
		Me.__SSDiag_0_TabPage0.UseVisualStyleBackColor = True
		Me._chkTourne_0.AutoSize = True
		Me._chkTourne_0.BackColor = System.Drawing.Color.Transparent
		Me._chkTourne_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkTourne_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkTourne_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkTourne_0.Location = New System.Drawing.Point(190, 30)
		Me._chkTourne_0.Name = "_chkTourne_0"
		Me._chkTourne_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkTourne_0.Size = New System.Drawing.Size(61, 18)
		Me._chkTourne_0.TabIndex = 6
		Me._chkTourne_0.Text = "tourner"
		Me._chkTourne_0.UseVisualStyleBackColor = False
		Me.chkTourne.SetIndex(Me._chkTourne_0, CType(0, Short))
		Me._cmbD_MAT_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbD_MAT_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbD_MAT_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbD_MAT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbD_MAT_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cmbD_MAT_0.Location = New System.Drawing.Point(70, 29)
		Me._cmbD_MAT_0.Name = "_cmbD_MAT_0"
		Me._cmbD_MAT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbD_MAT_0.Size = New System.Drawing.Size(105, 22)
		Me._cmbD_MAT_0.TabIndex = 5
		Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_0, CType(0, Short))
		Me._cmbDIAG_POS_L_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDIAG_POS_L_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDIAG_POS_L_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDIAG_POS_L_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDIAG_POS_L_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cmbDIAG_POS_L_0.Location = New System.Drawing.Point(70, 53)
		Me._cmbDIAG_POS_L_0.Name = "_cmbDIAG_POS_L_0"
		Me._cmbDIAG_POS_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDIAG_POS_L_0.Size = New System.Drawing.Size(105, 22)
		Me._cmbDIAG_POS_L_0.TabIndex = 4
		Me.cmbDIAG_POS_L.SetIndex(Me._cmbDIAG_POS_L_0, CType(0, Short))
		Me._txtDIAG_ANGLE_0.AcceptsReturn = True
		Me._txtDIAG_ANGLE_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtDIAG_ANGLE_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDIAG_ANGLE_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDIAG_ANGLE_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDIAG_ANGLE_0.Location = New System.Drawing.Point(70, 77)
		Me._txtDIAG_ANGLE_0.MaxLength = 0
		Me._txtDIAG_ANGLE_0.Name = "_txtDIAG_ANGLE_0"
		Me._txtDIAG_ANGLE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDIAG_ANGLE_0.Size = New System.Drawing.Size(73, 20)
		Me._txtDIAG_ANGLE_0.TabIndex = 3
		Me._txtDIAG_ANGLE_0.Tag = "DIAG_ANGLE_1"
		Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_0, CType(0, Short))
		Me._txtDIAG_JEU_0.AcceptsReturn = True
		Me._txtDIAG_JEU_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtDIAG_JEU_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDIAG_JEU_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDIAG_JEU_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDIAG_JEU_0.Location = New System.Drawing.Point(70, 99)
		Me._txtDIAG_JEU_0.MaxLength = 0
		Me._txtDIAG_JEU_0.Name = "_txtDIAG_JEU_0"
		Me._txtDIAG_JEU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDIAG_JEU_0.Size = New System.Drawing.Size(73, 20)
		Me._txtDIAG_JEU_0.TabIndex = 2
		Me._txtDIAG_JEU_0.Tag = "DIAG_JEU"
		Me.txtDIAG_JEU.SetIndex(Me._txtDIAG_JEU_0, CType(0, Short))
		Me._Label1_0.AutoSize = True
		Me._Label1_0.BackColor = System.Drawing.Color.Transparent
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label1_0.Location = New System.Drawing.Point(160, 80)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(41, 14)
		Me._Label1_0.TabIndex = 37
		Me._Label1_0.Text = "degrés"
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._URTF_DIM_0.AutoSize = True
		Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._URTF_DIM_0.Location = New System.Drawing.Point(160, 102)
		Me._URTF_DIM_0.Name = "_URTF_DIM_0"
		Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_0.Size = New System.Drawing.Size(30, 14)
		Me._URTF_DIM_0.TabIndex = 18
		Me._URTF_DIM_0.Text = "uDIM"
		Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
		Me._imgDSEC_Plus_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgDSEC_Plus_0.Location = New System.Drawing.Point(310, 13)
		Me._imgDSEC_Plus_0.Name = "_imgDSEC_Plus_0"
		Me._imgDSEC_Plus_0.Size = New System.Drawing.Size(17, 17)
		Me._imgDSEC_Plus_0.TabIndex = 38
		Me._imgDSEC_Plus_0.TabStop = False
		Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_0, CType(0, Short))
		Me._imgDSEC_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._imgDSEC_Moins_0.Location = New System.Drawing.Point(294, 13)
		Me._imgDSEC_Moins_0.Name = "_imgDSEC_Moins_0"
		Me._imgDSEC_Moins_0.Size = New System.Drawing.Size(17, 17)
		Me._imgDSEC_Moins_0.TabIndex = 39
		Me._imgDSEC_Moins_0.TabStop = False
		Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_0, CType(0, Short))
		Me._lblDIAG_ANGLE_0.AutoSize = True
		Me._lblDIAG_ANGLE_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_ANGLE_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_ANGLE_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_ANGLE_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDIAG_ANGLE_0.Location = New System.Drawing.Point(5, 80)
		Me._lblDIAG_ANGLE_0.Name = "_lblDIAG_ANGLE_0"
		Me._lblDIAG_ANGLE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_ANGLE_0.Size = New System.Drawing.Size(35, 14)
		Me._lblDIAG_ANGLE_0.TabIndex = 10
		Me._lblDIAG_ANGLE_0.Text = "Angle"
		Me.lblDIAG_ANGLE.SetIndex(Me._lblDIAG_ANGLE_0, CType(0, Short))
		Me._lblDIAG_SECTION_0.AutoSize = True
		Me._lblDIAG_SECTION_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_SECTION_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_SECTION_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_SECTION_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDIAG_SECTION_0.Location = New System.Drawing.Point(5, 12)
		Me._lblDIAG_SECTION_0.Name = "_lblDIAG_SECTION_0"
		Me._lblDIAG_SECTION_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_SECTION_0.Size = New System.Drawing.Size(63, 14)
		Me._lblDIAG_SECTION_0.TabIndex = 9
		Me._lblDIAG_SECTION_0.Text = "#-548#''sec"
		Me.lblDIAG_SECTION.SetIndex(Me._lblDIAG_SECTION_0, CType(0, Short))
		Me._cmdD_SEC_0.BackColor = System.Drawing.Color.Transparent
		Me._cmdD_SEC_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._cmdD_SEC_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdD_SEC_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdD_SEC_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdD_SEC_0.Location = New System.Drawing.Point(70, 11)
		Me._cmdD_SEC_0.Name = "_cmdD_SEC_0"
		Me._cmdD_SEC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdD_SEC_0.Size = New System.Drawing.Size(225, 17)
		Me._cmdD_SEC_0.TabIndex = 8
		Me._cmdD_SEC_0.Tag = "DIAG_SECTION_1"
		Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_0, CType(0, Short))
		Me._lblDIAG_JEU_0.AutoSize = True
		Me._lblDIAG_JEU_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_JEU_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_JEU_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	End Sub
#End Region
End Class
