Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Me.lblBL06_Elev_BouTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Elev_BouTx.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Elev_BouTx.TabIndex = 59
        Me.lblBL06_Elev_BouTx.Text = "Taux"
        Me.lblBL06_Elev_BouNum.AutoSize = True
        Me.lblBL06_Elev_BouNum.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Elev_BouNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Elev_BouNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Elev_BouNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Elev_BouNum.Location = New System.Drawing.Point(124, 19)
        Me.lblBL06_Elev_BouNum.Name = "lblBL06_Elev_BouNum"
        Me.lblBL06_Elev_BouNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Elev_BouNum.Size = New System.Drawing.Size(18, 14)
        Me.lblBL06_Elev_BouNum.TabIndex = 58
        Me.lblBL06_Elev_BouNum.Text = "N°"
        Me.lblBL06_Elev_BouAxe.AutoSize = True
        Me.lblBL06_Elev_BouAxe.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Elev_BouAxe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Elev_BouAxe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Elev_BouAxe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Elev_BouAxe.Location = New System.Drawing.Point(57, 19)
        Me.lblBL06_Elev_BouAxe.Name = "lblBL06_Elev_BouAxe"
        Me.lblBL06_Elev_BouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Elev_BouAxe.Size = New System.Drawing.Size(33, 14)
        Me.lblBL06_Elev_BouAxe.TabIndex = 57
        Me.lblBL06_Elev_BouAxe.Text = "Axes"
        Me.lblBL06_Elev_BouCDG.AutoSize = True
        Me.lblBL06_Elev_BouCDG.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Elev_BouCDG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Elev_BouCDG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Elev_BouCDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Elev_BouCDG.Location = New System.Drawing.Point(253, 19)
        Me.lblBL06_Elev_BouCDG.Name = "lblBL06_Elev_BouCDG"
        Me.lblBL06_Elev_BouCDG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Elev_BouCDG.Size = New System.Drawing.Size(25, 14)
        Me.lblBL06_Elev_BouCDG.TabIndex = 56
        Me.lblBL06_Elev_BouCDG.Text = "cdg"
        Me._Label17_0.AutoSize = True
        Me._Label17_0.BackColor = System.Drawing.Color.Transparent
        Me._Label17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label17_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_0, CType(0, Short))
        Me._Label17_0.Location = New System.Drawing.Point(314, 33)
        Me._Label17_0.Name = "_Label17_0"
        Me._Label17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_0.Size = New System.Drawing.Size(13, 14)
        Me._Label17_0.TabIndex = 55
        Me._Label17_0.Text = "x"
        Me._Label18_0.AutoSize = True
        Me._Label18_0.BackColor = System.Drawing.Color.Transparent
        Me._Label18_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label18_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label18_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.SetIndex(Me._Label18_0, CType(0, Short))
        Me._Label18_0.Location = New System.Drawing.Point(338, 33)
        Me._Label18_0.Name = "_Label18_0"
        Me._Label18_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label18_0.Size = New System.Drawing.Size(13, 14)
        Me._Label18_0.TabIndex = 54
        Me._Label18_0.Text = "y"
        Me._Label21_0.AutoSize = True
        Me._Label21_0.BackColor = System.Drawing.Color.Transparent
        Me._Label21_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label21_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label21_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.SetIndex(Me._Label21_0, CType(0, Short))
        Me._Label21_0.Location = New System.Drawing.Point(401, 33)
        Me._Label21_0.Name = "_Label21_0"
        Me._Label21_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label21_0.Size = New System.Drawing.Size(13, 14)
        Me._Label21_0.TabIndex = 51
        Me._Label21_0.Text = "x"
        Me._Label22_0.AutoSize = True
        Me._Label22_0.BackColor = System.Drawing.Color.Transparent
        Me._Label22_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label22_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label22_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.SetIndex(Me._Label22_0, CType(0, Short))
        Me._Label22_0.Location = New System.Drawing.Point(425, 33)
        Me._Label22_0.Name = "_Label22_0"
        Me._Label22_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label22_0.Size = New System.Drawing.Size(13, 14)
        Me._Label22_0.TabIndex = 50
        Me._Label22_0.Text = "y"
        Me.cmbBouAME_EffVec.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouAME_EffVec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouAME_EffVec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouAME_EffVec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouAME_EffVec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAME_EffVec.Location = New System.Drawing.Point(63, 65)
        Me.cmbBouAME_EffVec.Name = "cmbBouAME_EffVec"
        Me.cmbBouAME_EffVec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouAME_EffVec.Size = New System.Drawing.Size(65, 22)
        Me.cmbBouAME_EffVec.TabIndex = 165
        Me.cmbBouAME_EffVal.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouAME_EffVal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouAME_EffVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouAME_EffVal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouAME_EffVal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouAME_EffVal.Location = New System.Drawing.Point(63, 90)
        Me.cmbBouAME_EffVal.Name = "cmbBouAME_EffVal"
        Me.cmbBouAME_EffVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouAME_EffVal.Size = New System.Drawing.Size(65, 22)
        Me.cmbBouAME_EffVal.TabIndex = 167
        Me.cmbEffBou_numax.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEffBou_numax.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEffBou_numax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEffBou_numax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEffBou_numax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEffBou_numax.Location = New System.Drawing.Point(136, 65)
        Me.cmbEffBou_numax.Name = "cmbEffBou_numax"
        Me.cmbEffBou_numax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEffBou_numax.Size = New System.Drawing.Size(121, 22)
        Me.cmbEffBou_numax.TabIndex = 168
        Me._SSTab4_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab4_TabPage2.Controls.Add(BL6_Coupe_BOU)
        Me._SSTab4_TabPage2.Controls.Add(chkBL06_VueCoupe_DessinCongés)
        Me._SSTab4_TabPage2.Controls.Add(_frmMSK_2)
        Me._SSTab4_TabPage2.Controls.Add(_chkBL06_TraitCoupe_2)
        Me._SSTab4_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab4_TabPage2.Name = "_SSTab4_TabPage2"
        Me._SSTab4_TabPage2.Size = New System.Drawing.Size(476, 230)
        Me._SSTab4_TabPage2.TabIndex = 2
        Me._SSTab4_TabPage2.Text = "Coupe"
        Me._SSTab4_TabPage2.UseVisualStyleBackColor = True
        Me.BL6_Coupe_BOU.BackColor = System.Drawing.Color.Transparent
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotY_BouAIL_PLe_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotY_BouAME_PLa_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotX_BouAIL_PLe_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotX_BouAME_PLa_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotY_BouAIL_pou_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotY_BouAME_pou_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotX_BouAIL_pou_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chk6_CotX_BouAME_pou_2)
        Me.BL6_Coupe_BOU.Controls.Add(_cmbBL06_BouAIL_Tx_2)
        Me.BL6_Coupe_BOU.Controls.Add(_cmbBL06_BouAME_Tx_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chkBL06_BouAIL_Num_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chkBL06_BouAME_Num_2)
        Me.BL6_Coupe_BOU.Controls.Add(_cmbBL06_BouAIL_Axe_2)
        Me.BL6_Coupe_BOU.Controls.Add(_cmbBL06_BouAME_Axe_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chkBL06_BouAME_CDG_2)
        Me.BL6_Coupe_BOU.Controls.Add(_chkBL06_BouAIL_CDG_2)
        Me.BL6_Coupe_BOU.Controls.Add(_Label22_2)
        Me.BL6_Coupe_BOU.Controls.Add(_Label21_2)
        Me.BL6_Coupe_BOU.Controls.Add(_Label20_2)
        Me.BL6_Coupe_BOU.Controls.Add(_Label19_2)
        Me.BL6_Coupe_BOU.Controls.Add(_Label18_2)
        Me.BL6_Coupe_BOU.Controls.Add(_Label17_2)
        Me.BL6_Coupe_BOU.Controls.Add(lblBL06_Coupe_BouAil)
        Me.BL6_Coupe_BOU.Controls.Add(lblBL06_Coupe_BouAme)
        Me.BL6_Coupe_BOU.Controls.Add(_lblBL06_Coupe_BouTx_0)
        Me.BL6_Coupe_BOU.Controls.Add(lblBL06_Coupe_BouNum)
        Me.BL6_Coupe_BOU.Controls.Add(lblBL06_Coupe_BouAxe)
        Me.BL6_Coupe_BOU.Controls.Add(lblBL06_Coupe_BouCDG)
        Me.BL6_Coupe_BOU.Controls.Add(ShapeContainer3)
        Me.BL6_Coupe_BOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BL6_Coupe_BOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BL6_Coupe_BOU.Location = New System.Drawing.Point(8, 114)
        Me.BL6_Coupe_BOU.Name = "BL6_Coupe_BOU"
        Me.BL6_Coupe_BOU.Padding = New System.Windows.Forms.Padding(0)
        Me.BL6_Coupe_BOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BL6_Coupe_BOU.Size = New System.Drawing.Size(457, 101)
        Me.BL6_Coupe_BOU.TabIndex = 18
        Me.BL6_Coupe_BOU.TabStop = False
        Me.BL6_Coupe_BOU.Text = "Boulons"
        Me._chk6_CotY_BouAIL_PLe_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_PLe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_PLe_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_PLe_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_PLe.SetIndex(Me._chk6_CotY_BouAIL_PLe_2, CType(2, Short))
        Me._chk6_CotY_BouAIL_PLe_2.Location = New System.Drawing.Point(422, 68)
        Me._chk6_CotY_BouAIL_PLe_2.Name = "_chk6_CotY_BouAIL_PLe_2"
        Me._chk6_CotY_BouAIL_PLe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_PLe_2.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAIL_PLe_2.TabIndex = 139
        Me._chk6_CotY_BouAIL_PLe_2.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAIL_PLe_2.Visible = False
        Me._chk6_CotY_BouAME_PLa_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_PLa_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_PLa_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_PLa_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_PLa.SetIndex(Me._chk6_CotY_BouAME_PLa_2, CType(2, Short))
        Me._chk6_CotY_BouAME_PLa_2.Location = New System.Drawing.Point(422, 40)
        Me._chk6_CotY_BouAME_PLa_2.Name = "_chk6_CotY_BouAME_PLa_2"
        Me._chk6_CotY_BouAME_PLa_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_PLa_2.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAME_PLa_2.TabIndex = 138
        Me._chk6_CotY_BouAME_PLa_2.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAIL_PLe_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_PLe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_PLe_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_PLe_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_PLe.SetIndex(Me._chk6_CotX_BouAIL_PLe_2, CType(2, Short))
        Me._chk6_CotX_BouAIL_PLe_2.Location = New System.Drawing.Point(398, 68)
        Me._chk6_CotX_BouAIL_PLe_2.Name = "_chk6_CotX_BouAIL_PLe_2"
        Me._chk6_CotX_BouAIL_PLe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_PLe_2.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAIL_PLe_2.TabIndex = 137
        Me._chk6_CotX_BouAIL_PLe_2.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_PLa_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_PLa_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_PLa_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_PLa_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_PLa.SetIndex(Me._chk6_CotX_BouAME_PLa_2, CType(2, Short))
        Me._chk6_CotX_BouAME_PLa_2.Location = New System.Drawing.Point(398, 40)
        Me._chk6_CotX_BouAME_PLa_2.Name = "_chk6_CotX_BouAME_PLa_2"
        Me._chk6_CotX_BouAME_PLa_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_PLa_2.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_PLa_2.TabIndex = 136
        Me._chk6_CotX_BouAME_PLa_2.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_PLa_2.Visible = False
        Me._chk6_CotY_BouAIL_pou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_pou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_pou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_pou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_pou.SetIndex(Me._chk6_CotY_BouAIL_pou_2, CType(2, Short))
        Me._chk6_CotY_BouAIL_pou_2.Location = New System.Drawing.Point(349, 66)
        Me._chk6_CotY_BouAIL_pou_2.Name = "_chk6_CotY_BouAIL_pou_2"
        Me._chk6_CotY_BouAIL_pou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_pou_2.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAIL_pou_2.TabIndex = 135
        Me._chk6_CotY_BouAIL_pou_2.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAIL_pou_2.Visible = False
        Me._chk6_CotY_BouAME_pou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_pou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_pou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_pou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_pou.SetIndex(Me._chk6_CotY_BouAME_pou_2, CType(2, Short))
        Me._chk6_CotY_BouAME_pou_2.Location = New System.Drawing.Point(349, 41)
        Me._chk6_CotY_BouAME_pou_2.Name = "_chk6_CotY_BouAME_pou_2"
        Me._chk6_CotY_BouAME_pou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_pou_2.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAME_pou_2.TabIndex = 134
        Me._chk6_CotY_BouAME_pou_2.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAIL_pou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_pou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_pou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_pou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_pou.SetIndex(Me._chk6_CotX_BouAIL_pou_2, CType(2, Short))
        Me._chk6_CotX_BouAIL_pou_2.Location = New System.Drawing.Point(324, 66)
        Me._chk6_CotX_BouAIL_pou_2.Name = "_chk6_CotX_BouAIL_pou_2"
        Me._chk6_CotX_BouAIL_pou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_pou_2.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotX_BouAIL_pou_2.TabIndex = 133
        Me._chk6_CotX_BouAIL_pou_2.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_pou_2.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_pou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_pou_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_pou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_pou.SetIndex(Me._chk6_CotX_BouAME_pou_2, CType(2, Short))
        Me._chk6_CotX_BouAME_pou_2.Location = New System.Drawing.Point(324, 41)
        Me._chk6_CotX_BouAME_pou_2.Name = "_chk6_CotX_BouAME_pou_2"
        Me._chk6_CotX_BouAME_pou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_pou_2.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_pou_2.TabIndex = 132
        Me._chk6_CotX_BouAME_pou_2.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_pou_2.Visible = False
        Me._cmbBL06_BouAIL_Tx_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Tx_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Tx_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Tx_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Tx_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Tx.SetIndex(Me._cmbBL06_BouAIL_Tx_2, CType(2, Short))
        Me._cmbBL06_BouAIL_Tx_2.Location = New System.Drawing.Point(152, 59)
        Me._cmbBL06_BouAIL_Tx_2.Name = "_cmbBL06_BouAIL_Tx_2"
        Me._cmbBL06_BouAIL_Tx_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Tx_2.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAIL_Tx_2.TabIndex = 26
        Me._cmbBL06_BouAME_Tx_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Tx_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Tx_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Tx_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Tx_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Tx.SetIndex(Me._cmbBL06_BouAME_Tx_2, CType(2, Short))
        Me._cmbBL06_BouAME_Tx_2.Location = New System.Drawing.Point(152, 35)
        Me._cmbBL06_BouAME_Tx_2.Name = "_cmbBL06_BouAME_Tx_2"
        Me._cmbBL06_BouAME_Tx_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Tx_2.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAME_Tx_2.TabIndex = 25
        Me._chkBL06_BouAIL_Num_2.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_Num_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_Num_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_Num_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_Num.SetIndex(Me._chkBL06_BouAIL_Num_2, CType(2, Short))
        Me._chkBL06_BouAIL_Num_2.Location = New System.Drawing.Point(124, 64)
        Me._chkBL06_BouAIL_Num_2.Name = "_chkBL06_BouAIL_Num_2"
        Me._chkBL06_BouAIL_Num_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_Num_2.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_Num_2.TabIndex = 24
        Me._chkBL06_BouAIL_Num_2.UseVisualStyleBackColor = False
        Me._chkBL06_BouAME_Num_2.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_Num_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_Num_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_Num_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_Num.SetIndex(Me._chkBL06_BouAME_Num_2, CType(2, Short))
        Me._chkBL06_BouAME_Num_2.Location = New System.Drawing.Point(124, 40)
        Me._chkBL06_BouAME_Num_2.Name = "_chkBL06_BouAME_Num_2"
        Me._chkBL06_BouAME_Num_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_Num_2.Size = New System.Drawing.Size(14, 13)
        Me._chkBL06_BouAME_Num_2.TabIndex = 23
        Me._chkBL06_BouAME_Num_2.UseVisualStyleBackColor = False
        Me._cmbBL06_BouAIL_Axe_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Axe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Axe_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Axe_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Axe_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Axe.SetIndex(Me._cmbBL06_BouAIL_Axe_2, CType(2, Short))
        Me._cmbBL06_BouAIL_Axe_2.Location = New System.Drawing.Point(48, 59)
        Me._cmbBL06_BouAIL_Axe_2.Name = "_cmbBL06_BouAIL_Axe_2"
        Me._cmbBL06_BouAIL_Axe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Axe_2.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAIL_Axe_2.TabIndex = 22
        Me._cmbBL06_BouAME_Axe_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Axe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Axe_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Axe_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Axe_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Axe.SetIndex(Me._cmbBL06_BouAME_Axe_2, CType(2, Short))
        Me._cmbBL06_BouAME_Axe_2.Location = New System.Drawing.Point(48, 35)
        Me._cmbBL06_BouAME_Axe_2.Name = "_cmbBL06_BouAME_Axe_2"
        Me._cmbBL06_BouAME_Axe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Axe_2.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAME_Axe_2.TabIndex = 21
        Me._chkBL06_BouAME_CDG_2.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_CDG_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_CDG_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_CDG_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_CDG.SetIndex(Me._chkBL06_BouAME_CDG_2, CType(2, Short))
        Me._chkBL06_BouAME_CDG_2.Location = New System.Drawing.Point(268, 40)
        Me._chkBL06_BouAME_CDG_2.Name = "_chkBL06_BouAME_CDG_2"
        Me._chkBL06_BouAME_CDG_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_CDG_2.Size = New System.Drawing.Size(14, 13)
        Me._chkBL06_BouAME_CDG_2.TabIndex = 20
        Me._chkBL06_BouAME_CDG_2.UseVisualStyleBackColor = False
        Me._chkBL06_BouAIL_CDG_2.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_CDG_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_CDG_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_CDG_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_CDG.SetIndex(Me._chkBL06_BouAIL_CDG_2, CType(2, Short))
        Me._chkBL06_BouAIL_CDG_2.Location = New System.Drawing.Point(268, 66)
        Me._chkBL06_BouAIL_CDG_2.Name = "_chkBL06_BouAIL_CDG_2"
        Me._chkBL06_BouAIL_CDG_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_CDG_2.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_CDG_2.TabIndex = 19
        Me._chkBL06_BouAIL_CDG_2.UseVisualStyleBackColor = False
        Me._Label22_2.AutoSize = True
        Me._Label22_2.BackColor = System.Drawing.Color.Transparent
        Me._Label22_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label22_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label22_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.SetIndex(Me._Label22_2, CType(2, Short))
        Me._Label22_2.Location = New System.Drawing.Point(422, 26)
        Me._Label22_2.Name = "_Label22_2"
        Me._Label22_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label22_2.Size = New System.Drawing.Size(13, 14)
        Me._Label22_2.TabIndex = 145
        Me._Label22_2.Text = "y"
        Me._Label21_2.AutoSize = True
        Me._Label21_2.BackColor = System.Drawing.Color.Transparent
        Me._Label21_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label21_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label21_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.SetIndex(Me._Label21_2, CType(2, Short))
        Me._Label21_2.Location = New System.Drawing.Point(398, 26)
        Me._Label21_2.Name = "_Label21_2"
        Me._Label21_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label21_2.Size = New System.Drawing.Size(13, 14)
        Me._Label21_2.TabIndex = 144
        Me._Label21_2.Text = "x"
        Me._Label18_2.AutoSize = True
        Me._Label18_2.BackColor = System.Drawing.Color.Transparent
        Me._Label18_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label18_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label18_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.SetIndex(Me._Label18_2, CType(2, Short))
        Me._Label18_2.Location = New System.Drawing.Point(349, 26)
        Me._Label18_2.Name = "_Label18_2"
        Me._Label18_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label18_2.Size = New System.Drawing.Size(13, 14)
        Me._Label18_2.TabIndex = 141
        Me._Label18_2.Text = "y"
        Me._Label17_2.AutoSize = True
        Me._Label17_2.BackColor = System.Drawing.Color.Transparent
        Me._Label17_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label17_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label17_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.SetIndex(Me._Label17_2, CType(2, Short))
        Me._Label17_2.Location = New System.Drawing.Point(325, 26)
        Me._Label17_2.Name = "_Label17_2"
        Me._Label17_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label17_2.Size = New System.Drawing.Size(13, 14)
        Me._Label17_2.TabIndex = 140
        Me._Label17_2.Text = "x"
        Me.lblBL06_Coupe_BouAil.AutoSize = True
        Me.lblBL06_Coupe_BouAil.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Coupe_BouAil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Coupe_BouAil.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Coupe_BouAil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Coupe_BouAil.Location = New System.Drawing.Point(9, 62)
        Me.lblBL06_Coupe_BouAil.Name = "lblBL06_Coupe_BouAil"
        Me.lblBL06_Coupe_BouAil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Coupe_BouAil.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Coupe_BouAil.TabIndex = 32
        Me.lblBL06_Coupe_BouAil.Text = "Ailes"
        Me.lblBL06_Coupe_BouAme.AutoSize = True
        Me.lblBL06_Coupe_BouAme.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Coupe_BouAme.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Coupe_BouAme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Coupe_BouAme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Coupe_BouAme.Location = New System.Drawing.Point(9, 38)
        Me.lblBL06_Coupe_BouAme.Name = "lblBL06_Coupe_BouAme"
        Me.lblBL06_Coupe_BouAme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Coupe_BouAme.Size = New System.Drawing.Size(29, 14)
        Me.lblBL06_Coupe_BouAme.TabIndex = 31
        Me.lblBL06_Coupe_BouAme.Text = "Ame"
        Me._lblBL06_Coupe_BouTx_0.AutoSize = True
        Me._lblBL06_Coupe_BouTx_0.BackColor = System.Drawing.Color.Transparent
        Me._lblBL06_Coupe_BouTx_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBL06_Coupe_BouTx_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBL06_Coupe_BouTx_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Coupe_BouTx.SetIndex(Me._lblBL06_Coupe_BouTx_0, CType(0, Short))
        Me._lblBL06_Coupe_BouTx_0.Location = New System.Drawing.Point(182, 13)
        Me._lblBL06_Coupe_BouTx_0.Name = "_lblBL06_Coupe_BouTx_0"
        Me._lblBL06_Coupe_BouTx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBL06_Coupe_BouTx_0.Size = New System.Drawing.Size(31, 14)
        Me._lblBL06_Coupe_BouTx_0.TabIndex = 30
        Me._lblBL06_Coupe_BouTx_0.Text = "Taux"
        Me.lblBL06_Coupe_BouNum.AutoSize = True
        Me.lblBL06_Coupe_BouNum.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Coupe_BouNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Coupe_BouNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Coupe_BouNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Coupe_BouNum.Location = New System.Drawing.Point(121, 12)
        Me.lblBL06_Coupe_BouNum.Name = "lblBL06_Coupe_BouNum"
        Me.lblBL06_Coupe_BouNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Coupe_BouNum.Size = New System.Drawing.Size(18, 14)
        Me.lblBL06_Coupe_BouNum.TabIndex = 29
        Me.lblBL06_Coupe_BouNum.Text = "N°"
        Me.lblBL06_Coupe_BouAxe.AutoSize = True
        Me.lblBL06_Coupe_BouAxe.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Coupe_BouAxe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Coupe_BouAxe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Coupe_BouAxe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Coupe_BouAxe.Location = New System.Drawing.Point(57, 12)
        Me.lblBL06_Coupe_BouAxe.Name = "lblBL06_Coupe_BouAxe"
        Me.lblBL06_Coupe_BouAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Coupe_BouAxe.Size = New System.Drawing.Size(33, 14)
        Me.lblBL06_Coupe_BouAxe.TabIndex = 28
        Me.lblBL06_Coupe_BouAxe.Text = "Axes"
        Me.lblBL06_Coupe_BouCDG.AutoSize = True
        Me.lblBL06_Coupe_BouCDG.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Coupe_BouCDG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Coupe_BouCDG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Coupe_BouCDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Coupe_BouCDG.Location = New System.Drawing.Point(265, 13)
        Me.lblBL06_Coupe_BouCDG.Name = "lblBL06_Coupe_BouCDG"
        Me.lblBL06_Coupe_BouCDG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Coupe_BouCDG.Size = New System.Drawing.Size(29, 14)
        Me.lblBL06_Coupe_BouCDG.TabIndex = 27
        Me.lblBL06_Coupe_BouCDG.Text = "CDG"
        Me.chkBL06_VueCoupe_DessinCongés.BackColor = System.Drawing.Color.Transparent
        Me.chkBL06_VueCoupe_DessinCongés.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL06_VueCoupe_DessinCongés.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL06_VueCoupe_DessinCongés.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_VueCoupe_DessinCongés.Location = New System.Drawing.Point(8, 16)
        Me.chkBL06_VueCoupe_DessinCongés.Name = "chkBL06_VueCoupe_DessinCongés"
        Me.chkBL06_VueCoupe_DessinCongés.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL06_VueCoupe_DessinCongés.Size = New System.Drawing.Size(225, 20)
        Me.chkBL06_VueCoupe_DessinCongés.TabIndex = 77
        Me.chkBL06_VueCoupe_DessinCongés.Text = "Dessiner les congés des profilés"
        Me.chkBL06_VueCoupe_DessinCongés.UseVisualStyleBackColor = False
        Me._chkBL06_TraitCoupe_2.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_TraitCoupe_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_TraitCoupe_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_TraitCoupe_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_TraitCoupe.SetIndex(Me._chkBL06_TraitCoupe_2, CType(2, Short))
        Me._chkBL06_TraitCoupe_2.Location = New System.Drawing.Point(8, 38)
        Me._chkBL06_TraitCoupe_2.Name = "_chkBL06_TraitCoupe_2"
        Me._chkBL06_TraitCoupe_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_TraitCoupe_2.Size = New System.Drawing.Size(201, 22)
        Me._chkBL06_TraitCoupe_2.TabIndex = 161
        Me._chkBL06_TraitCoupe_2.Text = "Traits de coupes de la poutre"
        Me._chkBL06_TraitCoupe_2.UseVisualStyleBackColor = False
        Me._chkBL06_TraitCoupe_2.Visible = False
        Me._SSTab4_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab4_TabPage3.Controls.Add(_chkBL06_TraitCoupe_3)
        Me._SSTab4_TabPage3.Controls.Add(BL6_Dessus_BOU)
        Me._SSTab4_TabPage3.Controls.Add(_frmMSK_3)
        Me._SSTab4_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab4_TabPage3.Name = "_SSTab4_TabPage3"
        Me._SSTab4_TabPage3.Size = New System.Drawing.Size(476, 230)
        Me._SSTab4_TabPage3.TabIndex = 3
        Me._SSTab4_TabPage3.Text = "Dessus"
        Me._SSTab4_TabPage3.UseVisualStyleBackColor = True
        Me._chkBL06_TraitCoupe_3.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_TraitCoupe_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_TraitCoupe_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_TraitCoupe_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_TraitCoupe.SetIndex(Me._chkBL06_TraitCoupe_3, CType(3, Short))
        Me._chkBL06_TraitCoupe_3.Location = New System.Drawing.Point(8, 33)
        Me._chkBL06_TraitCoupe_3.Name = "_chkBL06_TraitCoupe_3"
        Me._chkBL06_TraitCoupe_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_TraitCoupe_3.Size = New System.Drawing.Size(201, 29)
        Me._chkBL06_TraitCoupe_3.TabIndex = 1
        Me._chkBL06_TraitCoupe_3.Text = "Traits de coupes de la poutre"
        Me._chkBL06_TraitCoupe_3.UseVisualStyleBackColor = False
        Me.BL6_Dessus_BOU.BackColor = System.Drawing.Color.Transparent
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotY_BouAIL_PLe_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotY_BouAME_PLa_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotX_BouAIL_PLe_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotX_BouAME_PLa_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotY_BouAIL_pou_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotY_BouAME_pou_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotX_BouAIL_pou_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chk6_CotX_BouAME_pou_3)
        Me.BL6_Dessus_BOU.Controls.Add(_cmbBL06_BouAIL_Tx_3)
        Me.BL6_Dessus_BOU.Controls.Add(_cmbBL06_BouAME_Tx_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chkBL06_BouAIL_Num_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chkBL06_BouAME_Num_3)
        Me.BL6_Dessus_BOU.Controls.Add(_cmbBL06_BouAIL_Axe_3)
        Me.BL6_Dessus_BOU.Controls.Add(_cmbBL06_BouAME_Axe_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chkBL06_BouAME_CDG_3)
        Me.BL6_Dessus_BOU.Controls.Add(_chkBL06_BouAIL_CDG_3)
        Me.BL6_Dessus_BOU.Controls.Add(_Label22_3)
        Me.BL6_Dessus_BOU.Controls.Add(_Label21_3)
        Me.BL6_Dessus_BOU.Controls.Add(_Label20_3)
        Me.BL6_Dessus_BOU.Controls.Add(_Label19_3)
        Me.BL6_Dessus_BOU.Controls.Add(_Label18_3)
        Me.BL6_Dessus_BOU.Controls.Add(_Label17_3)
        Me.BL6_Dessus_BOU.Controls.Add(lblBL06_Dessus_BouAil)
        Me.BL6_Dessus_BOU.Controls.Add(_lblBL06_Dessus_BouAme_3)
        Me.BL6_Dessus_BOU.Controls.Add(lblBL06_Dessus_BouTx)
        Me.BL6_Dessus_BOU.Controls.Add(lblBL06_Dessus_BouNum)
        Me.BL6_Dessus_BOU.Controls.Add(lblBL06_Dessus_BouAxe)
        Me.BL6_Dessus_BOU.Controls.Add(lblBL06_Dessus_BouCDG)
        Me.BL6_Dessus_BOU.Controls.Add(ShapeContainer4)
        Me.BL6_Dessus_BOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BL6_Dessus_BOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BL6_Dessus_BOU.Location = New System.Drawing.Point(8, 108)
        Me.BL6_Dessus_BOU.Name = "BL6_Dessus_BOU"
        Me.BL6_Dessus_BOU.Padding = New System.Windows.Forms.Padding(0)
        Me.BL6_Dessus_BOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BL6_Dessus_BOU.Size = New System.Drawing.Size(446, 93)
        Me.BL6_Dessus_BOU.TabIndex = 3
        Me.BL6_Dessus_BOU.TabStop = False
        Me.BL6_Dessus_BOU.Text = "Boulons"
        Me._chk6_CotY_BouAIL_PLe_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_PLe_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_PLe_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_PLe_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_PLe.SetIndex(Me._chk6_CotY_BouAIL_PLe_3, CType(3, Short))
        Me._chk6_CotY_BouAIL_PLe_3.Location = New System.Drawing.Point(411, 65)
        Me._chk6_CotY_BouAIL_PLe_3.Name = "_chk6_CotY_BouAIL_PLe_3"
        Me._chk6_CotY_BouAIL_PLe_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_PLe_3.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAIL_PLe_3.TabIndex = 153
        Me._chk6_CotY_BouAIL_PLe_3.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAME_PLa_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_PLa_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_PLa_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_PLa_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_PLa.SetIndex(Me._chk6_CotY_BouAME_PLa_3, CType(3, Short))
        Me._chk6_CotY_BouAME_PLa_3.Location = New System.Drawing.Point(411, 37)
        Me._chk6_CotY_BouAME_PLa_3.Name = "_chk6_CotY_BouAME_PLa_3"
        Me._chk6_CotY_BouAME_PLa_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_PLa_3.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAME_PLa_3.TabIndex = 152
        Me._chk6_CotY_BouAME_PLa_3.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAME_PLa_3.Visible = False
        Me._chk6_CotX_BouAIL_PLe_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_PLe_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_PLe_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_PLe_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_PLe.SetIndex(Me._chk6_CotX_BouAIL_PLe_3, CType(3, Short))
        Me._chk6_CotX_BouAIL_PLe_3.Location = New System.Drawing.Point(387, 65)
        Me._chk6_CotX_BouAIL_PLe_3.Name = "_chk6_CotX_BouAIL_PLe_3"
        Me._chk6_CotX_BouAIL_PLe_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_PLe_3.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAIL_PLe_3.TabIndex = 151
        Me._chk6_CotX_BouAIL_PLe_3.UseVisualStyleBackColor = False
        Me._chk6_CotX_BouAME_PLa_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_PLa_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_PLa_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_PLa_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_PLa.SetIndex(Me._chk6_CotX_BouAME_PLa_3, CType(3, Short))
        Me._chk6_CotX_BouAME_PLa_3.Location = New System.Drawing.Point(387, 37)
        Me._chk6_CotX_BouAME_PLa_3.Name = "_chk6_CotX_BouAME_PLa_3"
        Me._chk6_CotX_BouAME_PLa_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_PLa_3.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_PLa_3.TabIndex = 150
        Me._chk6_CotX_BouAME_PLa_3.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAIL_pou_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_pou_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_pou_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_pou_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_pou.SetIndex(Me._chk6_CotY_BouAIL_pou_3, CType(3, Short))
        Me._chk6_CotY_BouAIL_pou_3.Location = New System.Drawing.Point(339, 66)
        Me._chk6_CotY_BouAIL_pou_3.Name = "_chk6_CotY_BouAIL_pou_3"
        Me._chk6_CotY_BouAIL_pou_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_pou_3.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAIL_pou_3.TabIndex = 149
        Me._chk6_CotY_BouAIL_pou_3.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAME_pou_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_pou_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_pou_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_pou_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_pou.SetIndex(Me._chk6_CotY_BouAME_pou_3, CType(3, Short))
        Me._chk6_CotY_BouAME_pou_3.Location = New System.Drawing.Point(336, 40)
        Me._chk6_CotY_BouAME_pou_3.Name = "_chk6_CotY_BouAME_pou_3"
        Me._chk6_CotY_BouAME_pou_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_pou_3.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAME_pou_3.TabIndex = 148
        Me._chk6_CotY_BouAME_pou_3.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAME_pou_3.Visible = False
        Me._chk6_CotX_BouAIL_pou_3.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_pou_3.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region
End Class
