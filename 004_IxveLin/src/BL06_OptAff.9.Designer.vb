Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me._chkBL06_TraitCoupe_0.UseVisualStyleBackColor = False
        Me._chkBL06_TraitCoupe_0.Visible = False
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(104, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 1
        Me.imgAUTOCALCUL_ON.TabStop = False
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(24, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 2
        Me.imgAUTOCALCUL_OFF.TabStop = False
        Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTPL.Location = New System.Drawing.Point(0, 0)
        Me.imgTPL.Name = "imgTPL"
        Me.imgTPL.Size = New System.Drawing.Size(25, 25)
        Me.imgTPL.TabIndex = 3
        Me.imgTPL.TabStop = False
        Me.imgUNIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNIT.Location = New System.Drawing.Point(336, 21)
        Me.imgUNIT.Name = "imgUNIT"
        Me.imgUNIT.Size = New System.Drawing.Size(33, 22)
        Me.imgUNIT.TabIndex = 4
        Me.imgUNIT.TabStop = False
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(376, 0)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
        Me.imgSAVE.TabIndex = 5
        Me.imgSAVE.TabStop = False
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(232, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
        Me.imgLOAD.TabIndex = 6
        Me.imgLOAD.TabStop = False
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(344, 8)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 17)
        Me.imgIMPR.TabIndex = 7
        Me.imgIMPR.TabStop = False
        Me.imgCOULEURS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCOULEURS.Location = New System.Drawing.Point(256, 8)
        Me.imgCOULEURS.Name = "imgCOULEURS"
        Me.imgCOULEURS.Size = New System.Drawing.Size(25, 25)
        Me.imgCOULEURS.TabIndex = 8
        Me.imgCOULEURS.TabStop = False
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(184, 4)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 9
        Me.imgMINI.TabStop = False
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 10
        Me.imgMAXI.TabStop = False
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(304, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 11
        Me.imgAIDE.TabStop = False
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(72, 4)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 12
        Me.imgAPPLIQUER.TabStop = False
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 4)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 13
        Me.imgVALIDER.TabStop = False
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 14
        Me.imgQUIT.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(486, 293)
        Me.ControlBox = False
        Me.Controls.Add(SSTab4)
        Me.Controls.Add(imgAUTOCALCUL_ON)
        Me.Controls.Add(imgAUTOCALCUL_OFF)
        Me.Controls.Add(imgTPL)
        Me.Controls.Add(imgUNIT)
        Me.Controls.Add(imgSAVE)
        Me.Controls.Add(imgLOAD)
        Me.Controls.Add(imgIMPR)
        Me.Controls.Add(imgCOULEURS)
        Me.Controls.Add(imgMINI)
        Me.Controls.Add(imgMAXI)
        Me.Controls.Add(imgAIDE)
        Me.Controls.Add(imgAPPLIQUER)
        Me.Controls.Add(imgVALIDER)
        Me.Controls.Add(imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(211, 264)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL06_OptAff"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_AFF"
        Me.Text = "#-501# - #-907# - #-520#''aff opt2 Eclissages"
        Me._frmMSK_1.ResumeLayout(False)
        Me._frmMSK_2.ResumeLayout(False)
        Me._frmMSK_3.ResumeLayout(False)
        Me._frmMSK_0.ResumeLayout(False)
        Me.SSTab4.ResumeLayout(False)
        Me._SSTab4_TabPage0.ResumeLayout(False)
        Me._SSTab4_TabPage0.PerformLayout()
        Me._SSTab4_TabPage1.ResumeLayout(False)
        Me._SSTab4_TabPage1.PerformLayout()
        Me.BL6_Elev_BOU.ResumeLayout(False)
        Me.BL6_Elev_BOU.PerformLayout()
        Me._SSTab4_TabPage2.ResumeLayout(False)
        Me.BL6_Coupe_BOU.ResumeLayout(False)
        Me.BL6_Coupe_BOU.PerformLayout()
        Me._SSTab4_TabPage3.ResumeLayout(False)
        Me.BL6_Dessus_BOU.ResumeLayout(False)
        Me.BL6_Dessus_BOU.PerformLayout()
        Me._SSTab4_TabPage4.ResumeLayout(False)
        Me.BL6_Persp_BOU.ResumeLayout(False)
        Me.BL6_Persp_BOU.PerformLayout()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotX_BouAIL_PLe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotX_BouAIL_pou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotX_BouAME_PLa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotX_BouAME_pou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotY_BouAIL_PLe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotY_BouAIL_pou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotY_BouAME_PLa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_CotY_BouAME_pou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_Msk_PLa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_Msk_PLe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_Msk_PouD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_Msk_PouG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_Msk_trouAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk6_Msk_trouAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBL06_BouAIL_CDG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBL06_BouAIL_Num, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBL06_BouAME_CDG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBL06_BouAME_Num, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBL06_TraitCoupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBL06_BouAIL_Axe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBL06_BouAIL_Tx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBL06_BouAME_Axe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBL06_BouAME_Tx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmMSK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBL06_Coupe_BouTx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBL06_Dessus_BouAme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
