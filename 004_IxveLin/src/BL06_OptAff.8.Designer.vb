Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me._chk6_CotX_BouAIL_pou_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_pou_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_pou.SetIndex(Me._chk6_CotX_BouAIL_pou_3, CType(3, Short))
        Me._chk6_CotX_BouAIL_pou_3.Location = New System.Drawing.Point(312, 66)
        Me._chk6_CotX_BouAIL_pou_3.Name = "_chk6_CotX_BouAIL_pou_3"
        Me._chk6_CotX_BouAIL_pou_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_pou_3.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotX_BouAIL_pou_3.TabIndex = 147
        Me._chk6_CotX_BouAIL_pou_3.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_pou_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_pou_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_pou_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_pou_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_pou.SetIndex(Me._chk6_CotX_BouAME_pou_3, CType(3, Short))
        Me._chk6_CotX_BouAME_pou_3.Location = New System.Drawing.Point(312, 40)
        Me._chk6_CotX_BouAME_pou_3.Name = "_chk6_CotX_BouAME_pou_3"
        Me._chk6_CotX_BouAME_pou_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_pou_3.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_pou_3.TabIndex = 146
        Me._chk6_CotX_BouAME_pou_3.UseVisualStyleBackColor = False
        Me._cmbBL06_BouAIL_Tx_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Tx_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Tx_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Tx_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Tx_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Tx.SetIndex(Me._cmbBL06_BouAIL_Tx_3, CType(3, Short))
        Me._cmbBL06_BouAIL_Tx_3.Location = New System.Drawing.Point(148, 59)
        Me._cmbBL06_BouAIL_Tx_3.Name = "_cmbBL06_BouAIL_Tx_3"
        Me._cmbBL06_BouAIL_Tx_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Tx_3.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAIL_Tx_3.TabIndex = 11
        Me._cmbBL06_BouAME_Tx_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Tx_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Tx_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Tx_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Tx_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Tx.SetIndex(Me._cmbBL06_BouAME_Tx_3, CType(3, Short))
        Me._cmbBL06_BouAME_Tx_3.Location = New System.Drawing.Point(148, 28)
        Me._cmbBL06_BouAME_Tx_3.Name = "_cmbBL06_BouAME_Tx_3"
        Me._cmbBL06_BouAME_Tx_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Tx_3.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAME_Tx_3.TabIndex = 10
        Me._chkBL06_BouAIL_Num_3.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_Num_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_Num_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_Num_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_Num.SetIndex(Me._chkBL06_BouAIL_Num_3, CType(3, Short))
        Me._chkBL06_BouAIL_Num_3.Location = New System.Drawing.Point(120, 63)
        Me._chkBL06_BouAIL_Num_3.Name = "_chkBL06_BouAIL_Num_3"
        Me._chkBL06_BouAIL_Num_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_Num_3.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_Num_3.TabIndex = 9
        Me._chkBL06_BouAIL_Num_3.UseVisualStyleBackColor = False
        Me._chkBL06_BouAME_Num_3.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_Num_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_Num_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_Num_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_Num.SetIndex(Me._chkBL06_BouAME_Num_3, CType(3, Short))
        Me._chkBL06_BouAME_Num_3.Location = New System.Drawing.Point(120, 33)
        Me._chkBL06_BouAME_Num_3.Name = "_chkBL06_BouAME_Num_3"
        Me._chkBL06_BouAME_Num_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_Num_3.Size = New System.Drawing.Size(14, 13)
        Me._chkBL06_BouAME_Num_3.TabIndex = 8
        Me._chkBL06_BouAME_Num_3.UseVisualStyleBackColor = False
        Me._cmbBL06_BouAIL_Axe_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Axe_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Axe_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Axe_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Axe_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Axe.SetIndex(Me._cmbBL06_BouAIL_Axe_3, CType(3, Short))
        Me._cmbBL06_BouAIL_Axe_3.Location = New System.Drawing.Point(48, 59)
        Me._cmbBL06_BouAIL_Axe_3.Name = "_cmbBL06_BouAIL_Axe_3"
        Me._cmbBL06_BouAIL_Axe_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Axe_3.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAIL_Axe_3.TabIndex = 7
        Me._cmbBL06_BouAME_Axe_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Axe_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Axe_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Axe_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Axe_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Axe.SetIndex(Me._cmbBL06_BouAME_Axe_3, CType(3, Short))
        Me._cmbBL06_BouAME_Axe_3.Location = New System.Drawing.Point(48, 28)
        Me._cmbBL06_BouAME_Axe_3.Name = "_cmbBL06_BouAME_Axe_3"
        Me._cmbBL06_BouAME_Axe_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Axe_3.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAME_Axe_3.TabIndex = 6
        Me._chkBL06_BouAME_CDG_3.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_CDG_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_CDG_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_CDG_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_CDG.SetIndex(Me._chkBL06_BouAME_CDG_3, CType(3, Short))
        Me._chkBL06_BouAME_CDG_3.Location = New System.Drawing.Point(256, 32)
        Me._chkBL06_BouAME_CDG_3.Name = "_chkBL06_BouAME_CDG_3"
        Me._chkBL06_BouAME_CDG_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_CDG_3.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAME_CDG_3.TabIndex = 5
        Me._chkBL06_BouAME_CDG_3.UseVisualStyleBackColor = False
        Me._chkBL06_BouAIL_CDG_3.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_CDG_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_CDG_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_CDG_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_CDG.SetIndex(Me._chkBL06_BouAIL_CDG_3, CType(3, Short))
        Me._chkBL06_BouAIL_CDG_3.Location = New System.Drawing.Point(256, 63)
        Me._chkBL06_BouAIL_CDG_3.Name = "_chkBL06_BouAIL_CDG_3"
        Me._chkBL06_BouAIL_CDG_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_CDG_3.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_CDG_3.TabIndex = 4
        Me._chkBL06_BouAIL_CDG_3.UseVisualStyleBackColor = False
        Me._Label22_3.AutoSize = True
        Me._Label22_3.BackColor = System.Drawing.Color.Transparent
        Me._Label22_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label22_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label22_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.SetIndex(Me._Label22_3, CType(3, Short))
        Me._Label22_3.Location = New System.Drawing.Point(411, 23)
        Me._Label22_3.Name = "_Label22_3"
        Me._Label22_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label22_3.Size = New System.Drawing.Size(13, 14)
        Me._Label22_3.TabIndex = 159
        Me._Label22_3.Text = "y"
        Me._Label21_3.AutoSize = True
        Me._Label21_3.BackColor = System.Drawing.Color.Transparent
        Me._Label21_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label21_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label21_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.SetIndex(Me._Label21_3, CType(3, Short))
        Me._Label21_3.Location = New System.Drawing.Point(387, 23)
        Me._Label21_3.Name = "_Label21_3"
        Me._Label21_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label21_3.Size = New System.Drawing.Size(13, 14)
        Me._Label21_3.TabIndex = 158
        Me._Label21_3.Text = "x"
        Me._Label18_3.AutoSize = True
        Me._Label18_3.BackColor = System.Drawing.Color.Transparent
        Me._Label18_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label18_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label18_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.SetIndex(Me._Label18_3, CType(3, Short))
        Me._Label18_3.Location = New System.Drawing.Point(336, 26)
        Me._Label18_3.Name = "_Label18_3"
        Me._Label18_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label18_3.Size = New System.Drawing.Size(13, 14)
        Me._Label18_3.TabIndex = 155
        Me._Label18_3.Text = "y"
        Me._Label17_3.AutoSize = True
        Me._Label17_3.BackColor = System.Drawing.Color.Transparent
        Me._Label17_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label17_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_3, CType(3, Short))
        Me._Label17_3.Location = New System.Drawing.Point(312, 26)
        Me._Label17_3.Name = "_Label17_3"
        Me._Label17_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_3.Size = New System.Drawing.Size(13, 14)
        Me._Label17_3.TabIndex = 154
        Me._Label17_3.Text = "x"
        Me.lblBL06_Dessus_BouAil.AutoSize = True
        Me.lblBL06_Dessus_BouAil.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Dessus_BouAil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Dessus_BouAil.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Dessus_BouAil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Dessus_BouAil.Location = New System.Drawing.Point(14, 62)
        Me.lblBL06_Dessus_BouAil.Name = "lblBL06_Dessus_BouAil"
        Me.lblBL06_Dessus_BouAil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Dessus_BouAil.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Dessus_BouAil.TabIndex = 17
        Me.lblBL06_Dessus_BouAil.Text = "Ailes"
        Me._lblBL06_Dessus_BouAme_3.AutoSize = True
        Me._lblBL06_Dessus_BouAme_3.BackColor = System.Drawing.Color.Transparent
        Me._lblBL06_Dessus_BouAme_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBL06_Dessus_BouAme_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBL06_Dessus_BouAme_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Dessus_BouAme.SetIndex(Me._lblBL06_Dessus_BouAme_3, CType(3, Short))
        Me._lblBL06_Dessus_BouAme_3.Location = New System.Drawing.Point(14, 31)
        Me._lblBL06_Dessus_BouAme_3.Name = "_lblBL06_Dessus_BouAme_3"
        Me._lblBL06_Dessus_BouAme_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBL06_Dessus_BouAme_3.Size = New System.Drawing.Size(29, 14)
        Me._lblBL06_Dessus_BouAme_3.TabIndex = 16
        Me._lblBL06_Dessus_BouAme_3.Text = "Ame"
        Me.lblBL06_Dessus_BouTx.AutoSize = True
        Me.lblBL06_Dessus_BouTx.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Dessus_BouTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Dessus_BouTx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Dessus_BouTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Dessus_BouTx.Location = New System.Drawing.Point(179, 11)
        Me.lblBL06_Dessus_BouTx.Name = "lblBL06_Dessus_BouTx"
        Me.lblBL06_Dessus_BouTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Dessus_BouTx.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Dessus_BouTx.TabIndex = 15
        Me.lblBL06_Dessus_BouTx.Text = "Taux"
        Me.lblBL06_Dessus_BouNum.AutoSize = True
        Me.lblBL06_Dessus_BouNum.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Dessus_BouNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Dessus_BouNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Dessus_BouNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Dessus_BouNum.Location = New System.Drawing.Point(120, 14)
        Me.lblBL06_Dessus_BouNum.Name = "lblBL06_Dessus_BouNum"
        Me.lblBL06_Dessus_BouNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Dessus_BouNum.Size = New System.Drawing.Size(18, 14)
        Me.lblBL06_Dessus_BouNum.TabIndex = 14
        Me.lblBL06_Dessus_BouNum.Text = "N°"
        Me.lblBL06_Dessus_BouAxe.AutoSize = True
        Me.lblBL06_Dessus_BouAxe.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Dessus_BouAxe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Dessus_BouAxe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Dessus_BouAxe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Dessus_BouAxe.Location = New System.Drawing.Point(67, 11)
        Me.lblBL06_Dessus_BouAxe.Name = "lblBL06_Dessus_BouAxe"
        Me.lblBL06_Dessus_BouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Dessus_BouAxe.Size = New System.Drawing.Size(33, 14)
        Me.lblBL06_Dessus_BouAxe.TabIndex = 13
        Me.lblBL06_Dessus_BouAxe.Text = "Axes"
        Me.lblBL06_Dessus_BouCDG.AutoSize = True
        Me.lblBL06_Dessus_BouCDG.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Dessus_BouCDG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Dessus_BouCDG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Dessus_BouCDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Dessus_BouCDG.Location = New System.Drawing.Point(253, 11)
        Me.lblBL06_Dessus_BouCDG.Name = "lblBL06_Dessus_BouCDG"
        Me.lblBL06_Dessus_BouCDG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Dessus_BouCDG.Size = New System.Drawing.Size(29, 14)
        Me.lblBL06_Dessus_BouCDG.TabIndex = 12
        Me.lblBL06_Dessus_BouCDG.Text = "CDG"
        Me._SSTab4_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab4_TabPage4.Controls.Add(Me.BL6_Persp_BOU)
        Me._SSTab4_TabPage4.Controls.Add(Me.chkBL06_VuePersp_DessinCongés)
        Me._SSTab4_TabPage4.Controls.Add(Me._frmMSK_0)
        Me._SSTab4_TabPage4.Controls.Add(Me._chkBL06_TraitCoupe_0)
        Me._SSTab4_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab4_TabPage4.Name = "_SSTab4_TabPage4"
        Me._SSTab4_TabPage4.Size = New System.Drawing.Size(476, 230)
        Me._SSTab4_TabPage4.TabIndex = 4
        Me._SSTab4_TabPage4.Text = "#-724#''pers"
        Me._SSTab4_TabPage4.UseVisualStyleBackColor = True
        Me.BL6_Persp_BOU.BackColor = System.Drawing.Color.Transparent
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotY_BouAIL_PLe_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotY_BouAME_PLa_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotX_BouAIL_PLe_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotX_BouAME_PLa_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotY_BouAIL_pou_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotY_BouAME_pou_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotX_BouAIL_pou_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chk6_CotX_BouAME_pou_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._cmbBL06_BouAME_Axe_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._cmbBL06_BouAIL_Axe_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chkBL06_BouAME_Num_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chkBL06_BouAIL_Num_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._cmbBL06_BouAME_Tx_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._cmbBL06_BouAIL_Tx_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chkBL06_BouAME_CDG_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._chkBL06_BouAIL_CDG_0)
        Me.BL6_Persp_BOU.Controls.Add(Me._Label22_1)
        Me.BL6_Persp_BOU.Controls.Add(Me._Label21_1)
        Me.BL6_Persp_BOU.Controls.Add(Me._Label20_1)
        Me.BL6_Persp_BOU.Controls.Add(Me._Label19_1)
        Me.BL6_Persp_BOU.Controls.Add(Me._Label18_1)
        Me.BL6_Persp_BOU.Controls.Add(Me._Label17_1)
        Me.BL6_Persp_BOU.Controls.Add(Me.lblBL06_Persp_BouAxe)
        Me.BL6_Persp_BOU.Controls.Add(Me.lblBL06_Persp_BouNum)
        Me.BL6_Persp_BOU.Controls.Add(Me.lblBL06_Persp_BouTx)
        Me.BL6_Persp_BOU.Controls.Add(Me.lblBL06_Persp_BouAme)
        Me.BL6_Persp_BOU.Controls.Add(Me.lblBL06_Persp_BouAil)
        Me.BL6_Persp_BOU.Controls.Add(Me.lblBL06_Persp_BouCDG)
        Me.BL6_Persp_BOU.Controls.Add(Me.ShapeContainer5)
        Me.BL6_Persp_BOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BL6_Persp_BOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BL6_Persp_BOU.Location = New System.Drawing.Point(8, 101)
        Me.BL6_Persp_BOU.Name = "BL6_Persp_BOU"
        Me.BL6_Persp_BOU.Padding = New System.Windows.Forms.Padding(0)
        Me.BL6_Persp_BOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BL6_Persp_BOU.Size = New System.Drawing.Size(457, 91)
        Me.BL6_Persp_BOU.TabIndex = 62
        Me.BL6_Persp_BOU.TabStop = False
        Me.BL6_Persp_BOU.Text = "Boulons"
        Me._chk6_CotY_BouAIL_PLe_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_PLe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_PLe_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_PLe_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_PLe.SetIndex(Me._chk6_CotY_BouAIL_PLe_0, CType(0, Short))
        Me._chk6_CotY_BouAIL_PLe_0.Location = New System.Drawing.Point(428, 67)
        Me._chk6_CotY_BouAIL_PLe_0.Name = "_chk6_CotY_BouAIL_PLe_0"
        Me._chk6_CotY_BouAIL_PLe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_PLe_0.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAIL_PLe_0.TabIndex = 125
        Me._chk6_CotY_BouAIL_PLe_0.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAME_PLa_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_PLa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_PLa_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_PLa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_PLa.SetIndex(Me._chk6_CotY_BouAME_PLa_0, CType(0, Short))
        Me._chk6_CotY_BouAME_PLa_0.Location = New System.Drawing.Point(428, 40)
        Me._chk6_CotY_BouAME_PLa_0.Name = "_chk6_CotY_BouAME_PLa_0"
        Me._chk6_CotY_BouAME_PLa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_PLa_0.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAME_PLa_0.TabIndex = 124
        Me._chk6_CotY_BouAME_PLa_0.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAIL_PLe_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_PLe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_PLe_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_PLe_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_PLe.SetIndex(Me._chk6_CotX_BouAIL_PLe_0, CType(0, Short))
        Me._chk6_CotX_BouAIL_PLe_0.Location = New System.Drawing.Point(404, 67)
        Me._chk6_CotX_BouAIL_PLe_0.Name = "_chk6_CotX_BouAIL_PLe_0"
        Me._chk6_CotX_BouAIL_PLe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_PLe_0.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAIL_PLe_0.TabIndex = 123
        Me._chk6_CotX_BouAIL_PLe_0.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_PLa_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_PLa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_PLa_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_PLa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_PLa.SetIndex(Me._chk6_CotX_BouAME_PLa_0, CType(0, Short))
        Me._chk6_CotX_BouAME_PLa_0.Location = New System.Drawing.Point(404, 40)
        Me._chk6_CotX_BouAME_PLa_0.Name = "_chk6_CotX_BouAME_PLa_0"
        Me._chk6_CotX_BouAME_PLa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_PLa_0.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_PLa_0.TabIndex = 122
        Me._chk6_CotX_BouAME_PLa_0.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAIL_pou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_pou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_pou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_pou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_pou.SetIndex(Me._chk6_CotY_BouAIL_pou_0, CType(0, Short))
        Me._chk6_CotY_BouAIL_pou_0.Location = New System.Drawing.Point(348, 66)
        Me._chk6_CotY_BouAIL_pou_0.Name = "_chk6_CotY_BouAIL_pou_0"
        Me._chk6_CotY_BouAIL_pou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_pou_0.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAIL_pou_0.TabIndex = 121
        Me._chk6_CotY_BouAIL_pou_0.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAME_pou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_pou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_pou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_pou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_pou.SetIndex(Me._chk6_CotY_BouAME_pou_0, CType(0, Short))
        Me._chk6_CotY_BouAME_pou_0.Location = New System.Drawing.Point(348, 40)
        Me._chk6_CotY_BouAME_pou_0.Name = "_chk6_CotY_BouAME_pou_0"
        Me._chk6_CotY_BouAME_pou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_pou_0.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAME_pou_0.TabIndex = 120
        Me._chk6_CotY_BouAME_pou_0.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAIL_pou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_pou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_pou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_pou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_pou.SetIndex(Me._chk6_CotX_BouAIL_pou_0, CType(0, Short))
        Me._chk6_CotX_BouAIL_pou_0.Location = New System.Drawing.Point(324, 66)
        Me._chk6_CotX_BouAIL_pou_0.Name = "_chk6_CotX_BouAIL_pou_0"
        Me._chk6_CotX_BouAIL_pou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_pou_0.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotX_BouAIL_pou_0.TabIndex = 119
        Me._chk6_CotX_BouAIL_pou_0.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_pou_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_pou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_pou_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_pou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_pou.SetIndex(Me._chk6_CotX_BouAME_pou_0, CType(0, Short))
        Me._chk6_CotX_BouAME_pou_0.Location = New System.Drawing.Point(324, 40)
        Me._chk6_CotX_BouAME_pou_0.Name = "_chk6_CotX_BouAME_pou_0"
        Me._chk6_CotX_BouAME_pou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_pou_0.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_pou_0.TabIndex = 118
        Me._chk6_CotX_BouAME_pou_0.UseVisualStyleBackColor = False
        Me._cmbBL06_BouAME_Axe_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Axe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Axe_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Axe_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Axe_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Axe.SetIndex(Me._cmbBL06_BouAME_Axe_0, CType(0, Short))
        Me._cmbBL06_BouAME_Axe_0.Location = New System.Drawing.Point(48, 35)
        Me._cmbBL06_BouAME_Axe_0.Name = "_cmbBL06_BouAME_Axe_0"
        Me._cmbBL06_BouAME_Axe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Axe_0.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAME_Axe_0.TabIndex = 70
        Me._cmbBL06_BouAIL_Axe_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Axe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Axe_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Axe_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Axe_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Axe.SetIndex(Me._cmbBL06_BouAIL_Axe_0, CType(0, Short))
        Me._cmbBL06_BouAIL_Axe_0.Location = New System.Drawing.Point(48, 61)
        Me._cmbBL06_BouAIL_Axe_0.Name = "_cmbBL06_BouAIL_Axe_0"
        Me._cmbBL06_BouAIL_Axe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Axe_0.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAIL_Axe_0.TabIndex = 69
        Me._chkBL06_BouAME_Num_0.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_Num_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_Num_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_Num_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_Num.SetIndex(Me._chkBL06_BouAME_Num_0, CType(0, Short))
        Me._chkBL06_BouAME_Num_0.Location = New System.Drawing.Point(124, 40)
        Me._chkBL06_BouAME_Num_0.Name = "_chkBL06_BouAME_Num_0"
        Me._chkBL06_BouAME_Num_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_Num_0.Size = New System.Drawing.Size(14, 13)
        Me._chkBL06_BouAME_Num_0.TabIndex = 68
        Me._chkBL06_BouAME_Num_0.UseVisualStyleBackColor = False
        Me._chkBL06_BouAIL_Num_0.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_Num_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_Num_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_Num_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_Num.SetIndex(Me._chkBL06_BouAIL_Num_0, CType(0, Short))
        Me._chkBL06_BouAIL_Num_0.Location = New System.Drawing.Point(125, 66)
        Me._chkBL06_BouAIL_Num_0.Name = "_chkBL06_BouAIL_Num_0"
        Me._chkBL06_BouAIL_Num_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_Num_0.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_Num_0.TabIndex = 67
        Me._chkBL06_BouAIL_Num_0.UseVisualStyleBackColor = False
        Me._cmbBL06_BouAME_Tx_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Tx_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Tx_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Tx_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Tx_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Tx.SetIndex(Me._cmbBL06_BouAME_Tx_0, CType(0, Short))
        Me._cmbBL06_BouAME_Tx_0.Location = New System.Drawing.Point(152, 35)
        Me._cmbBL06_BouAME_Tx_0.Name = "_cmbBL06_BouAME_Tx_0"
        Me._cmbBL06_BouAME_Tx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Tx_0.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAME_Tx_0.TabIndex = 66
        Me._cmbBL06_BouAIL_Tx_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Tx_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Tx_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Tx_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Tx_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Tx.SetIndex(Me._cmbBL06_BouAIL_Tx_0, CType(0, Short))
        Me._cmbBL06_BouAIL_Tx_0.Location = New System.Drawing.Point(152, 61)
        Me._cmbBL06_BouAIL_Tx_0.Name = "_cmbBL06_BouAIL_Tx_0"
        Me._cmbBL06_BouAIL_Tx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Tx_0.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAIL_Tx_0.TabIndex = 65
        Me._chkBL06_BouAME_CDG_0.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_CDG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_CDG_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_CDG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_CDG.SetIndex(Me._chkBL06_BouAME_CDG_0, CType(0, Short))
        Me._chkBL06_BouAME_CDG_0.Location = New System.Drawing.Point(269, 40)
        Me._chkBL06_BouAME_CDG_0.Name = "_chkBL06_BouAME_CDG_0"
        Me._chkBL06_BouAME_CDG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_CDG_0.Size = New System.Drawing.Size(14, 13)
        Me._chkBL06_BouAME_CDG_0.TabIndex = 64
        Me._chkBL06_BouAME_CDG_0.UseVisualStyleBackColor = False
        Me._chkBL06_BouAIL_CDG_0.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_CDG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_CDG_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_CDG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_CDG.SetIndex(Me._chkBL06_BouAIL_CDG_0, CType(0, Short))
        Me._chkBL06_BouAIL_CDG_0.Location = New System.Drawing.Point(269, 65)
        Me._chkBL06_BouAIL_CDG_0.Name = "_chkBL06_BouAIL_CDG_0"
        Me._chkBL06_BouAIL_CDG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_CDG_0.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_CDG_0.TabIndex = 63
        Me._chkBL06_BouAIL_CDG_0.UseVisualStyleBackColor = False
        Me._Label22_1.AutoSize = True
        Me._Label22_1.BackColor = System.Drawing.Color.Transparent
        Me._Label22_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label22_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label22_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.SetIndex(Me._Label22_1, CType(1, Short))
        Me._Label22_1.Location = New System.Drawing.Point(428, 26)
        Me._Label22_1.Name = "_Label22_1"
        Me._Label22_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label22_1.Size = New System.Drawing.Size(13, 14)
        Me._Label22_1.TabIndex = 131
        Me._Label22_1.Text = "y"
        Me._Label21_1.AutoSize = True
        Me._Label21_1.BackColor = System.Drawing.Color.Transparent
        Me._Label21_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label21_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label21_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.SetIndex(Me._Label21_1, CType(1, Short))
        Me._Label21_1.Location = New System.Drawing.Point(404, 26)
        Me._Label21_1.Name = "_Label21_1"
        Me._Label21_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label21_1.Size = New System.Drawing.Size(13, 14)
        Me._Label21_1.TabIndex = 130
        Me._Label21_1.Text = "x"
        Me._Label18_1.AutoSize = True
        Me._Label18_1.BackColor = System.Drawing.Color.Transparent
        Me._Label18_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label18_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label18_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.SetIndex(Me._Label18_1, CType(1, Short))
        Me._Label18_1.Location = New System.Drawing.Point(348, 26)
        Me._Label18_1.Name = "_Label18_1"
        Me._Label18_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label18_1.Size = New System.Drawing.Size(13, 14)
        Me._Label18_1.TabIndex = 127
        Me._Label18_1.Text = "y"
        Me._Label17_1.AutoSize = True
        Me._Label17_1.BackColor = System.Drawing.Color.Transparent
        Me._Label17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label17_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_1, CType(1, Short))
        Me._Label17_1.Location = New System.Drawing.Point(324, 26)
        Me._Label17_1.Name = "_Label17_1"
        Me._Label17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_1.Size = New System.Drawing.Size(13, 14)
        Me._Label17_1.TabIndex = 126
        Me._Label17_1.Text = "x"
        Me.lblBL06_Persp_BouAxe.AutoSize = True
        Me.lblBL06_Persp_BouAxe.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Persp_BouAxe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Persp_BouAxe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Persp_BouAxe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Persp_BouAxe.Location = New System.Drawing.Point(68, 15)
        Me.lblBL06_Persp_BouAxe.Name = "lblBL06_Persp_BouAxe"
        Me.lblBL06_Persp_BouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Persp_BouAxe.Size = New System.Drawing.Size(33, 14)
        Me.lblBL06_Persp_BouAxe.TabIndex = 76
        Me.lblBL06_Persp_BouAxe.Text = "Axes"
        Me.lblBL06_Persp_BouNum.AutoSize = True
        Me.lblBL06_Persp_BouNum.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Persp_BouNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Persp_BouNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Persp_BouNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Persp_BouNum.Location = New System.Drawing.Point(121, 15)
        Me.lblBL06_Persp_BouNum.Name = "lblBL06_Persp_BouNum"
        Me.lblBL06_Persp_BouNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Persp_BouNum.Size = New System.Drawing.Size(18, 14)
        Me.lblBL06_Persp_BouNum.TabIndex = 75
        Me.lblBL06_Persp_BouNum.Text = "N°"
        Me.lblBL06_Persp_BouTx.AutoSize = True
        Me.lblBL06_Persp_BouTx.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Persp_BouTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Persp_BouTx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Persp_BouTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Persp_BouTx.Location = New System.Drawing.Point(183, 15)
        Me.lblBL06_Persp_BouTx.Name = "lblBL06_Persp_BouTx"
        Me.lblBL06_Persp_BouTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Persp_BouTx.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Persp_BouTx.TabIndex = 74
        Me.lblBL06_Persp_BouTx.Text = "Taux"
        Me.lblBL06_Persp_BouAme.AutoSize = True
        Me.lblBL06_Persp_BouAme.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Persp_BouAme.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Persp_BouAme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Persp_BouAme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Persp_BouAme.Location = New System.Drawing.Point(11, 38)
        Me.lblBL06_Persp_BouAme.Name = "lblBL06_Persp_BouAme"
        Me.lblBL06_Persp_BouAme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Persp_BouAme.Size = New System.Drawing.Size(29, 14)
        Me.lblBL06_Persp_BouAme.TabIndex = 73
        Me.lblBL06_Persp_BouAme.Text = "Ame"
        Me.lblBL06_Persp_BouAil.AutoSize = True
        Me.lblBL06_Persp_BouAil.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Persp_BouAil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Persp_BouAil.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Persp_BouAil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Persp_BouAil.Location = New System.Drawing.Point(11, 65)
        Me.lblBL06_Persp_BouAil.Name = "lblBL06_Persp_BouAil"
        Me.lblBL06_Persp_BouAil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Persp_BouAil.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Persp_BouAil.TabIndex = 72
        Me.lblBL06_Persp_BouAil.Text = "Ailes"
        Me.lblBL06_Persp_BouCDG.AutoSize = True
        Me.lblBL06_Persp_BouCDG.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Persp_BouCDG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Persp_BouCDG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Persp_BouCDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Persp_BouCDG.Location = New System.Drawing.Point(266, 15)
        Me.lblBL06_Persp_BouCDG.Name = "lblBL06_Persp_BouCDG"
        Me.lblBL06_Persp_BouCDG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Persp_BouCDG.Size = New System.Drawing.Size(29, 14)
        Me.lblBL06_Persp_BouCDG.TabIndex = 71
        Me.lblBL06_Persp_BouCDG.Text = "CDG"
        Me.chkBL06_VuePersp_DessinCongés.BackColor = System.Drawing.Color.Transparent
        Me.chkBL06_VuePersp_DessinCongés.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL06_VuePersp_DessinCongés.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL06_VuePersp_DessinCongés.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_VuePersp_DessinCongés.Location = New System.Drawing.Point(8, 26)
        Me.chkBL06_VuePersp_DessinCongés.Name = "chkBL06_VuePersp_DessinCongés"
        Me.chkBL06_VuePersp_DessinCongés.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL06_VuePersp_DessinCongés.Size = New System.Drawing.Size(197, 23)
        Me.chkBL06_VuePersp_DessinCongés.TabIndex = 78
        Me.chkBL06_VuePersp_DessinCongés.Text = "Dessiner les congés des profilés"
        Me.chkBL06_VuePersp_DessinCongés.UseVisualStyleBackColor = False
        Me._chkBL06_TraitCoupe_0.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_TraitCoupe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_TraitCoupe_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_TraitCoupe_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_TraitCoupe.SetIndex(Me._chkBL06_TraitCoupe_0, CType(0, Short))
        Me._chkBL06_TraitCoupe_0.Location = New System.Drawing.Point(8, 55)
        Me._chkBL06_TraitCoupe_0.Name = "_chkBL06_TraitCoupe_0"
        Me._chkBL06_TraitCoupe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_TraitCoupe_0.Size = New System.Drawing.Size(173, 21)
        Me._chkBL06_TraitCoupe_0.TabIndex = 160
        Me._chkBL06_TraitCoupe_0.Text = "Traits de coupes de la poutre"
    End Sub
#End Region 
End Class
