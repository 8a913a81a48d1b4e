Partial Friend Class BL10
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
        'Elle peut être modifiée à l'aide du Concepteur Windows Form.
        'Ne la modifiez pas à l'aide de l'éditeur de code.
        Me.imgNOTE.Location = New System.Drawing.Point(256, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 245
        Me.imgNOTE.TabStop = False
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(216, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 246
        Me.imgAIDE.TabStop = False
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(160, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
        Me.imgSAVE.TabIndex = 247
        Me.imgSAVE.TabStop = False
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(56, 8)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 248
        Me.imgAPPLIQUER.TabStop = False
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 16)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 249
        Me.imgVALIDER.TabStop = False
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 8)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 250
        Me.imgQUIT.TabStop = False
        Me.cmbP_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_MAT.FormattingEnabled = True
        Me.cmbP_MAT.Location = New System.Drawing.Point(99, 80)
        Me.cmbP_MAT.Name = "cmbP_MAT"
        Me.cmbP_MAT.Size = New System.Drawing.Size(142, 22)
        Me.cmbP_MAT.TabIndex = 225
        '
        'BL10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(482, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbFicBLS)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgEFFORTS)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL10"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "PROP"
        Me.Text = "MELODY #-389# - #-755#''Att tubes gousset"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTabPRIM.ResumeLayout(False)
        Me._SSTabPRIM_TabPage0.ResumeLayout(False)
        Me._SSTabPRIM_TabPage0.PerformLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTabPRIM_TabPage1.ResumeLayout(False)
        Me._SSTabPRIM_TabPage1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._SSDiag_0.ResumeLayout(False)
        Me.__SSDiag_0_TabPage0.ResumeLayout(False)
        Me.__SSDiag_0_TabPage0.PerformLayout()
        Me.__SSDiag_0_TabPage1.ResumeLayout(False)
        Me.__SSDiag_0_TabPage1.PerformLayout()
        Me.__SSDiag_0_TabPage2.ResumeLayout(False)
        Me.__SSDiag_0_TabPage2.PerformLayout()
        Me.__SSDiag_0_TabPage3.ResumeLayout(False)
        Me.__SSDiag_0_TabPage3.PerformLayout()
        CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.__SSDiag_0_TabPage4.ResumeLayout(False)
        Me.__SSDiag_0_TabPage4.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSDiag_1.ResumeLayout(False)
        Me.__SSDiag_1_TabPage0.ResumeLayout(False)
        Me.__SSDiag_1_TabPage0.PerformLayout()
        Me.__SSDiag_1_TabPage1.ResumeLayout(False)
        Me.__SSDiag_1_TabPage1.PerformLayout()
        Me.__SSDiag_1_TabPage2.ResumeLayout(False)
        Me.__SSDiag_1_TabPage2.PerformLayout()
        Me.__SSDiag_1_TabPage3.ResumeLayout(False)
        Me.__SSDiag_1_TabPage3.PerformLayout()
        CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.__SSDiag_1_TabPage4.ResumeLayout(False)
        Me.__SSDiag_1_TabPage4.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSDiag_2.ResumeLayout(False)
        Me.__SSDiag_2_TabPage0.ResumeLayout(False)
        Me.__SSDiag_2_TabPage0.PerformLayout()
        Me.__SSDiag_2_TabPage1.ResumeLayout(False)
        Me.__SSDiag_2_TabPage1.PerformLayout()
        Me.__SSDiag_2_TabPage2.ResumeLayout(False)
        Me.__SSDiag_2_TabPage2.PerformLayout()
        Me.__SSDiag_2_TabPage3.ResumeLayout(False)
        Me.__SSDiag_2_TabPage3.PerformLayout()
        CType(Me._imgDSEC_Moins_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Plus_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.__SSDiag_2_TabPage4.ResumeLayout(False)
        Me.__SSDiag_2_TabPage4.PerformLayout()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage5.PerformLayout()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LNG_PEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSDiag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_ROT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkD_TOURNE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGOU_PEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_CopieDiag1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBOU_NX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBOU_NY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDGOU_MAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDiaBou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGOU_NB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGOU_POS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCopierToutDiag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBOU_DIST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBOU_NB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBOU_PINCE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBOU_SUIVANT_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBOU_SUIVANT_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChp_Tub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChp_diag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDGOU_MAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDIAG_SECTION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDia_bou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiag_Mat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDispoBou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDistances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEpGoussetDiag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGOU_COIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGOU_NB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGOU_POS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLNG_PEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPGOU_Débord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPINCE2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSOUDURES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoud_Gou_Chp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_PWELD_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_PWELD_mat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBOU_DX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBOU_DY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBOU_P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBOU_P2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCHP_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCHP_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCHP_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGOU_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGOU_COIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGOU_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGOU_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJEU_CHP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJEU_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPGOU_Débord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoud_Chp_Tub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoud_Gou_Chp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
