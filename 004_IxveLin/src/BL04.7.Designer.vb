Partial Friend Class BL04
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(8, 68)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(143, 14)
		Me.Label17.TabIndex = 63
		Me.Label17.Text = "Nombre minimum de boulons"
		Me.lbl_NoVerif.AutoSize = True
		Me.lbl_NoVerif.BackColor = System.Drawing.Color.Transparent
		Me.lbl_NoVerif.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_NoVerif.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_NoVerif.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_NoVerif.Location = New System.Drawing.Point(11, 99)
		Me.lbl_NoVerif.Name = "lbl_NoVerif"
		Me.lbl_NoVerif.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_NoVerif.Size = New System.Drawing.Size(116, 14)
		Me.lbl_NoVerif.TabIndex = 158
		Me.lbl_NoVerif.Text = "#-259#''Ne pas vérifier"
		Me.cmbNbBouMini.BackColor = System.Drawing.SystemColors.Window
		Me.cmbNbBouMini.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbNbBouMini.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbNbBouMini.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbNbBouMini.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbNbBouMini.Location = New System.Drawing.Point(160, 65)
		Me.cmbNbBouMini.Name = "cmbNbBouMini"
		Me.cmbNbBouMini.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbNbBouMini.Size = New System.Drawing.Size(65, 22)
		Me.cmbNbBouMini.TabIndex = 62
		Me.chk_PGOU_NoVerifPince.AutoSize = True
		Me.chk_PGOU_NoVerifPince.BackColor = System.Drawing.Color.Transparent
		Me.chk_PGOU_NoVerifPince.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_PGOU_NoVerifPince.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PGOU_NoVerifPince.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PGOU_NoVerifPince.Location = New System.Drawing.Point(14, 116)
		Me.chk_PGOU_NoVerifPince.Name = "chk_PGOU_NoVerifPince"
		Me.chk_PGOU_NoVerifPince.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_PGOU_NoVerifPince.Size = New System.Drawing.Size(96, 18)
		Me.chk_PGOU_NoVerifPince.TabIndex = 157
		Me.chk_PGOU_NoVerifPince.Text = "#-776#''pinces"
		Me.chk_PGOU_NoVerifPince.UseVisualStyleBackColor = False
		Me.chk_DeformationGenante.AutoSize = True
		Me.chk_DeformationGenante.BackColor = System.Drawing.Color.Transparent
		Me.chk_DeformationGenante.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_DeformationGenante.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_DeformationGenante.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_DeformationGenante.Location = New System.Drawing.Point(11, 18)
		Me.chk_DeformationGenante.Name = "chk_DeformationGenante"
		Me.chk_DeformationGenante.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_DeformationGenante.Size = New System.Drawing.Size(164, 18)
		Me.chk_DeformationGenante.TabIndex = 173
		Me.chk_DeformationGenante.Text = "#-767#''Déformation gênante"
		Me.chk_DeformationGenante.UseVisualStyleBackColor = False
		Me.chk_FiletageNoCis.AutoSize = True
		Me.chk_FiletageNoCis.BackColor = System.Drawing.Color.Transparent
		Me.chk_FiletageNoCis.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_FiletageNoCis.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_FiletageNoCis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_FiletageNoCis.Location = New System.Drawing.Point(11, 38)
		Me.chk_FiletageNoCis.Name = "chk_FiletageNoCis"
		Me.chk_FiletageNoCis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_FiletageNoCis.Size = New System.Drawing.Size(159, 18)
		Me.chk_FiletageNoCis.TabIndex = 174
		Me.chk_FiletageNoCis.Text = "#44#''Filetages non cisaillés"
		Me.chk_FiletageNoCis.UseVisualStyleBackColor = False
        Me.imgEFFORTS_MEMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS_MEMB.Location = New System.Drawing.Point(0, 0)
        Me.imgEFFORTS_MEMB.Name = "imgEFFORTS_MEMB"
        Me.imgEFFORTS_MEMB.Size = New System.Drawing.Size(25, 25)
        Me.imgEFFORTS_MEMB.TabIndex = 193
        Me.imgEFFORTS_MEMB.TabStop = False
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(384, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(17, 17)
        Me.imgSAVE.TabIndex = 194
        Me.imgSAVE.TabStop = False
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(368, 8)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
        Me.imgTRACER.TabIndex = 195
        Me.imgTRACER.TabStop = False
        Me.imgEFFORTS_DIAG.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS_DIAG.Location = New System.Drawing.Point(0, 0)
        Me.imgEFFORTS_DIAG.Name = "imgEFFORTS_DIAG"
        Me.imgEFFORTS_DIAG.Size = New System.Drawing.Size(25, 25)
        Me.imgEFFORTS_DIAG.TabIndex = 196
        Me.imgEFFORTS_DIAG.TabStop = False
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(0, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 197
        Me.imgAUTOCALCUL_ON.TabStop = False
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(24, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 198
        Me.imgAUTOCALCUL_OFF.TabStop = False
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDISP.Location = New System.Drawing.Point(296, 8)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Size = New System.Drawing.Size(25, 25)
        Me.imgDISP.TabIndex = 199
        Me.imgDISP.TabStop = False
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(256, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 200
        Me.imgNOTE.TabStop = False
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(216, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 201
        Me.imgAIDE.TabStop = False
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(104, 8)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 202
        Me.imgAPPLIQUER.TabStop = False
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(56, 8)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 203
        Me.imgVALIDER.TabStop = False
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 8)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 204
        Me.imgQUIT.TabStop = False
		Me.cmb_Verif_BlockShearing_Angles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_Verif_BlockShearing_Angles.FormattingEnabled = True
		Me.cmb_Verif_BlockShearing_Angles.Location = New System.Drawing.Point(140, 227)
		Me.cmb_Verif_BlockShearing_Angles.Name = "cmb_Verif_BlockShearing_Angles"
		Me.cmb_Verif_BlockShearing_Angles.Size = New System.Drawing.Size(96, 22)
		Me.cmb_Verif_BlockShearing_Angles.TabIndex = 178
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(11, 230)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(111, 14)
		Me.Label6.TabIndex = 179
		Me.Label6.Text = "Vérification cornières"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 14!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(470, 339)
		Me.ControlBox = False
		Me.Controls.Add(cmbFicBLS)
		Me.Controls.Add(SSTab1)
		Me.Controls.Add(imgEFFORTS_MEMB)
		Me.Controls.Add(imgSAVE)
		Me.Controls.Add(imgTRACER)
		Me.Controls.Add(imgEFFORTS_DIAG)
		Me.Controls.Add(imgAUTOCALCUL_ON)
		Me.Controls.Add(imgAUTOCALCUL_OFF)
		Me.Controls.Add(imgDISP)
		Me.Controls.Add(imgNOTE)
		Me.Controls.Add(imgAIDE)
		Me.Controls.Add(imgAPPLIQUER)
		Me.Controls.Add(imgVALIDER)
		Me.Controls.Add(imgQUIT)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL04"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "PROP"
		Me.Text = "MELODY #-389# - #-753#''opt aff attCORN_gousset"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me.SSMain.ResumeLayout(False)
		Me._SSMain_TabPage0.ResumeLayout(False)
		Me._SSMain_TabPage0.PerformLayout()
		CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSMain_TabPage1.ResumeLayout(False)
		Me._SSMain_TabPage1.PerformLayout()
		CType(Me.txtP2NOMBRE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtP1NOMBRE, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSMain_TabPage2.ResumeLayout(False)
		Me._SSMain_TabPage2.PerformLayout()
		Me.frmWELD.ResumeLayout(False)
		Me.frmWELD.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._SSTab1_TabPage2.PerformLayout()
		Me._SSDiag_0.ResumeLayout(False)
		Me.__SSDiag_0_TabPage0.ResumeLayout(False)
		Me.__SSDiag_0_TabPage0.PerformLayout()
		CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.__SSDiag_0_TabPage1.ResumeLayout(False)
		Me.__SSDiag_0_TabPage1.PerformLayout()
		CType(Me._txtNOMBRE_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.__SSDiag_0_TabPage2.ResumeLayout(False)
		Me.__SSDiag_0_TabPage2.PerformLayout()
		Me._SSTab1_TabPage3.ResumeLayout(False)
		Me._SSDiag_1.ResumeLayout(False)
		Me.__SSDiag_1_TabPage0.ResumeLayout(False)
		Me.__SSDiag_1_TabPage0.PerformLayout()
		CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.__SSDiag_1_TabPage1.ResumeLayout(False)
		Me.__SSDiag_1_TabPage1.PerformLayout()
		CType(Me._txtNOMBRE_1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.__SSDiag_1_TabPage2.ResumeLayout(False)
		Me.__SSDiag_1_TabPage2.PerformLayout()
		Me._SSTab1_TabPage4.ResumeLayout(False)
		Me._SSDiag_2.ResumeLayout(False)
		Me.__SSDiag_2_TabPage0.ResumeLayout(False)
		Me.__SSDiag_2_TabPage0.PerformLayout()
		CType(Me._imgDSEC_Plus_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me._imgDSEC_Moins_2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.__SSDiag_2_TabPage1.ResumeLayout(False)
		Me.__SSDiag_2_TabPage1.PerformLayout()
		CType(Me._txtNOMBRE_2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.__SSDiag_2_TabPage2.ResumeLayout(False)
		Me.__SSDiag_2_TabPage2.PerformLayout()
		Me._SSTab1_TabPage5.ResumeLayout(False)
		Me._SSTab1_TabPage5.PerformLayout()
		CType(Me.imgEFFORTS_MEMB, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgEFFORTS_DIAG, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SSDiag, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.blblTrusq, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chkTourne, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_CopieDiag1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbDIA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbDIAG_POS_L, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbQUALITE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbTRUSQ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdCopierToutDiag, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDIAG_JEU, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDIAG_SECTION, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDIA_BOU, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEcart, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblG_Mat, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNombre, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPGOU_Débord, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPince1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPince2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblQualité, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSnBOU_optim, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDIAG_JEU, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtECART, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPGOU_Débord, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPINCE1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPINCE2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTRUSQ, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
