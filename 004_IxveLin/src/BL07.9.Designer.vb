Partial Class BL07
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'cmbPA_type_1
        '
        Me._cmbPA_type_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_type_1.Size = New System.Drawing.Size(73, 22)
        Me._cmbPA_type_1.TabIndex = 318
        '
        'cmbPA_PosV_1
        '
        Me._cmbPA_PosV_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosV_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosV_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_PosV_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_PosV_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_PosV.SetIndex(Me._cmbPA_PosV_1, CType(1, Short))
        Me._cmbPA_PosV_1.Location = New System.Drawing.Point(120, 120)
        Me._cmbPA_PosV_1.Name = "_cmbPA_PosV_1"
        Me._cmbPA_PosV_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_PosV_1.Size = New System.Drawing.Size(65, 22)
        Me._cmbPA_PosV_1.TabIndex = 316
        '
        'cmbPLA_E_1
        '
        Me._cmbPLA_E_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPLA_E_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPLA_E_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPLA_E_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPLA_E_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPLA_E.SetIndex(Me._cmbPLA_E_1, CType(1, Short))
        Me._cmbPLA_E_1.Location = New System.Drawing.Point(8, 22)
        Me._cmbPLA_E_1.Name = "_cmbPLA_E_1"
        Me._cmbPLA_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPLA_E_1.Size = New System.Drawing.Size(68, 22)
        Me._cmbPLA_E_1.TabIndex = 290
        Me._cmbPLA_E_1.TabStop = False
        '
        'txtPLA_B_1
        '
        Me._txtPLA_B_1.AcceptsReturn = True
        Me._txtPLA_B_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPLA_B_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPLA_B_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPLA_B_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLA_B.SetIndex(Me._txtPLA_B_1, CType(1, Short))
        Me._txtPLA_B_1.Location = New System.Drawing.Point(8, 48)
        Me._txtPLA_B_1.MaxLength = 0
        Me._txtPLA_B_1.Name = "_txtPLA_B_1"
        Me._txtPLA_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPLA_B_1.Size = New System.Drawing.Size(49, 20)
        Me._txtPLA_B_1.TabIndex = 272
        Me._txtPLA_B_1.Text = "Text1"
        '
        'txtPla_P1dx_1
        '
        Me._txtPla_P1dx_1.AcceptsReturn = True
        Me._txtPla_P1dx_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPla_P1dx_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPla_P1dx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPla_P1dx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPla_P1dx.SetIndex(Me._txtPla_P1dx_1, CType(1, Short))
        Me._txtPla_P1dx_1.Location = New System.Drawing.Point(8, 200)
        Me._txtPla_P1dx_1.MaxLength = 0
        Me._txtPla_P1dx_1.Name = "_txtPla_P1dx_1"
        Me._txtPla_P1dx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPla_P1dx_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPla_P1dx_1.TabIndex = 178
        Me._txtPla_P1dx_1.Text = "Text1"
        '
        'txtPla_P0dx_1
        '
        Me._txtPla_P0dx_1.AcceptsReturn = True
        Me._txtPla_P0dx_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPla_P0dx_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPla_P0dx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPla_P0dx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPla_P0dx.SetIndex(Me._txtPla_P0dx_1, CType(1, Short))
        Me._txtPla_P0dx_1.Location = New System.Drawing.Point(8, 144)
        Me._txtPla_P0dx_1.MaxLength = 0
        Me._txtPla_P0dx_1.Name = "_txtPla_P0dx_1"
        Me._txtPla_P0dx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPla_P0dx_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPla_P0dx_1.TabIndex = 177
        Me._txtPla_P0dx_1.Text = "Text1"
        '
        'cmbPlaMat_1
        '
        Me._cmbPlaMat_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPlaMat_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPlaMat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPlaMat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPlaMat_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPlaMat.SetIndex(Me._cmbPlaMat_1, CType(1, Short))
        Me._cmbPlaMat_1.Location = New System.Drawing.Point(8, 72)
        Me._cmbPlaMat_1.Name = "_cmbPlaMat_1"
        Me._cmbPlaMat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPlaMat_1.Size = New System.Drawing.Size(113, 22)
        Me._cmbPlaMat_1.TabIndex = 176
        '
        'frmPla_lib
        '
        Me.frmPla_lib.BackColor = System.Drawing.SystemColors.Control
        Me.frmPla_lib.Controls.Add(Me.Label10)
        Me.frmPla_lib.Controls.Add(Me.Label7)
        Me.frmPla_lib.Controls.Add(Me.Label5)
        Me.frmPla_lib.Controls.Add(Me.Label4)
        Me.frmPla_lib.Controls.Add(Me.lblPlaMat)
        Me.frmPla_lib.Controls.Add(Me.lblPla_P0dx)
        Me.frmPla_lib.Controls.Add(Me.lblPla_P1dx)
        Me.frmPla_lib.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPla_lib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPla_lib.Location = New System.Drawing.Point(208, 30)
        Me.frmPla_lib.Name = "frmPla_lib"
        Me.frmPla_lib.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPla_lib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPla_lib.Size = New System.Drawing.Size(166, 225)
        Me.frmPla_lib.TabIndex = 179
        Me.frmPla_lib.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(3, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(160, 14)
        Me.Label10.TabIndex = 270
        Me.Label10.Text = "#-670# (%U_DIM%)''épaisseurs"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(3, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(85, 14)
        Me.Label7.TabIndex = 269
        Me.Label7.Text = "#-716#''largeurs"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(3, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(89, 14)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "#-663#''Dessus"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(96, 14)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "#-664#''dessous"
        '
        'lblPla_P0dx
        '
        Me.lblPla_P0dx.AutoSize = True
        Me.lblPla_P0dx.BackColor = System.Drawing.SystemColors.Control
        Me.lblPla_P0dx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPla_P0dx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPla_P0dx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPla_P0dx.Location = New System.Drawing.Point(3, 134)
        Me.lblPla_P0dx.Name = "lblPla_P0dx"
        Me.lblPla_P0dx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPla_P0dx.Size = New System.Drawing.Size(119, 14)
        Me.lblPla_P0dx.TabIndex = 181
        Me.lblPla_P0dx.Text = "Décalages (%U_DIM%)"
        '
        'lblPla_P1dx
        '
        Me.lblPla_P1dx.AutoSize = True
        Me.lblPla_P1dx.BackColor = System.Drawing.SystemColors.Control
        Me.lblPla_P1dx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPla_P1dx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPla_P1dx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPla_P1dx.Location = New System.Drawing.Point(3, 190)
        Me.lblPla_P1dx.Name = "lblPla_P1dx"
        Me.lblPla_P1dx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPla_P1dx.Size = New System.Drawing.Size(119, 14)
        Me.lblPla_P1dx.TabIndex = 180
        Me.lblPla_P1dx.Text = "Décalages (%U_DIM%)"
        '
        'chk_Sym_Pla
        '
        Me.chk_Sym_Pla.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Sym_Pla.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Sym_Pla.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Sym_Pla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Sym_Pla.Location = New System.Drawing.Point(372, 7)
        Me.chk_Sym_Pla.Name = "chk_Sym_Pla"
        Me.chk_Sym_Pla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Sym_Pla.Size = New System.Drawing.Size(105, 21)
        Me.chk_Sym_Pla.TabIndex = 185
        Me.chk_Sym_Pla.Text = "#-675#=#-676#"
        Me.chk_Sym_Pla.UseVisualStyleBackColor = False
        '
        'chk_Verif_PLA_soudable
        '
        Me.chk_Verif_PLA_soudable.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Verif_PLA_soudable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Verif_PLA_soudable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Verif_PLA_soudable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Verif_PLA_soudable.Location = New System.Drawing.Point(244, 273)
        Me.chk_Verif_PLA_soudable.Name = "chk_Verif_PLA_soudable"
        Me.chk_Verif_PLA_soudable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Verif_PLA_soudable.Size = New System.Drawing.Size(193, 17)
        Me.chk_Verif_PLA_soudable.TabIndex = 343
        Me.chk_Verif_PLA_soudable.Text = "#-449# #116#''Vérifier soudabilité"
        Me.chk_Verif_PLA_soudable.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBoltWizard)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBOU_nbBOU)
        Me._SSTab1_TabPage3.Controls.Add(Me.upDown_BoltsDiameter)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouFic)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouCls)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouDia)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBouTolérances)
        Me._SSTab1_TabPage3.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblNbFilesV)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblFileV_DistInt)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblFileV_dIntExt)
        Me._SSTab1_TabPage3.Controls.Add(Me._urtf_dim_7)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_Supprimer)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_Ajouter)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBOU_RepartMode)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBOU_Origine)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBOU_P0)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBOU_P1)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblBOU_dx)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_Modifier)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_Valider)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_Quitter)
        Me._SSTab1_TabPage3.Controls.Add(Me._urtf_dim_15)
        Me._SSTab1_TabPage3.Controls.Add(Me._urtf_dim_17)
        Me._SSTab1_TabPage3.Controls.Add(Me._urtf_dim_19)
        Me._SSTab1_TabPage3.Controls.Add(Me._urtf_dim_21)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_PREC)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgBOU_SUIV)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblNUBOU)
        Me._SSTab1_TabPage3.Controls.Add(Me.imgPREDIM_DIABOU)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouFic)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouCls)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBouDia)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBouJeu)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbNbFilesV)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtFileV_DistInt)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtFileV_dIntExt)
        Me._SSTab1_TabPage3.Controls.Add(Me.lvwBOU)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBOU_RepartMode)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbBOU_Origine)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBOU_P0dx)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBOU_P1dx)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBOU_DistMax)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBOU_Dist)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtBOU_LST)
        Me._SSTab1_TabPage3.Controls.Add(Me.chk_BouSym)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_PosV_4)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_PosH_4)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_type_4)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_PosV_5)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_PosH_5)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_type_5)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_num_5)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbPA_num_4)
        Me._SSTab1_TabPage3.Controls.Add(Me._lbl_bou_PA_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._lbl_bou_PA_2)
        Me._SSTab1_TabPage3.Controls.Add(Me._lbl_bou_PA_0)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(601, 337)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-613#''bou"
        '
        'imgBoltWizard
        '
        Me.imgBoltWizard.Location = New System.Drawing.Point(286, 123)
        Me.imgBoltWizard.Name = "imgBoltWizard"
        Me.imgBoltWizard.Size = New System.Drawing.Size(24, 23)
        Me.imgBoltWizard.TabIndex = 343
        Me.imgBoltWizard.TabStop = False
        '
        'txtBOU_nbBOU
        '
        Me.txtBOU_nbBOU.Location = New System.Drawing.Point(209, 157)
        Me.txtBOU_nbBOU.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtBOU_nbBOU.Name = "txtBOU_nbBOU"
        Me.txtBOU_nbBOU.Size = New System.Drawing.Size(50, 20)
        Me.txtBOU_nbBOU.TabIndex = 342
        '
        'upDown_BoltsDiameter
        '
        Me.upDown_BoltsDiameter.Location = New System.Drawing.Point(158, 68)
        Me.upDown_BoltsDiameter.Name = "upDown_BoltsDiameter"
        Me.upDown_BoltsDiameter.Size = New System.Drawing.Size(17, 20)
        Me.upDown_BoltsDiameter.TabIndex = 341
        '
        'lblBouFic
        '
        Me.lblBouFic.AutoSize = True
        Me.lblBouFic.BackColor = System.Drawing.SystemColors.Control
        Me.lblBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouFic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouFic.Location = New System.Drawing.Point(8, 14)
        Me.lblBouFic.Name = "lblBouFic"
        Me.lblBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouFic.Size = New System.Drawing.Size(77, 14)
        Me.lblBouFic.TabIndex = 1
        Me.lblBouFic.Text = "#-695#''Fichier"
        '
        'lblBouCls
        '
        Me.lblBouCls.AutoSize = True
        Me.lblBouCls.BackColor = System.Drawing.SystemColors.Control
        Me.lblBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouCls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouCls.Location = New System.Drawing.Point(8, 42)
        Me.lblBouCls.Name = "lblBouCls"
        Me.lblBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouCls.Size = New System.Drawing.Size(70, 14)
        Me.lblBouCls.TabIndex = 3
        Me.lblBouCls.Text = "#-615#''qualit"
        '
        'lblBouDia
        '
        Me.lblBouDia.AutoSize = True
        Me.lblBouDia.BackColor = System.Drawing.SystemColors.Control
        Me.lblBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouDia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouDia.Location = New System.Drawing.Point(8, 70)
        Me.lblBouDia.Name = "lblBouDia"
        Me.lblBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouDia.Size = New System.Drawing.Size(86, 14)
        Me.lblBouDia.TabIndex = 5
        Me.lblBouDia.Text = "#-732#''diamètre"
        '
        'lblBouTolérances
        '
        Me.lblBouTolérances.AutoSize = True
        Me.lblBouTolérances.BackColor = System.Drawing.SystemColors.Control
        Me.lblBouTolérances.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouTolérances.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouTolérances.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouTolérances.Location = New System.Drawing.Point(7, 98)
        Me.lblBouTolérances.Name = "lblBouTolérances"
        Me.lblBouTolérances.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouTolérances.Size = New System.Drawing.Size(59, 14)
        Me.lblBouTolérances.TabIndex = 7
        Me.lblBouTolérances.Text = "#-826#''jeu"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(229, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(79, 14)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Files verticales"
        '
        'lblNbFilesV
        '
        Me.lblNbFilesV.AutoSize = True
        Me.lblNbFilesV.BackColor = System.Drawing.SystemColors.Control
        Me.lblNbFilesV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNbFilesV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbFilesV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbFilesV.Location = New System.Drawing.Point(229, 42)
        Me.lblNbFilesV.Name = "lblNbFilesV"
        Me.lblNbFilesV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNbFilesV.Size = New System.Drawing.Size(82, 14)
        Me.lblNbFilesV.TabIndex = 21
        Me.lblNbFilesV.Text = "#-473#''Nombre"
        '
        'lblFileV_dIntExt
        '
        Me.lblFileV_dIntExt.AutoSize = True
        Me.lblFileV_dIntExt.BackColor = System.Drawing.SystemColors.Control
        Me.lblFileV_dIntExt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileV_dIntExt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileV_dIntExt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileV_dIntExt.Location = New System.Drawing.Point(229, 98)
        Me.lblFileV_dIntExt.Name = "lblFileV_dIntExt"
        Me.lblFileV_dIntExt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileV_dIntExt.Size = New System.Drawing.Size(82, 14)
        Me.lblFileV_dIntExt.TabIndex = 25
        Me.lblFileV_dIntExt.Text = "Distance ext-int"
        '
        '_urtf_dim_7
        '
        Me._urtf_dim_7.AutoSize = True
        Me._urtf_dim_7.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_7, CType(7, Short))
        Me._urtf_dim_7.Location = New System.Drawing.Point(363, 70)
        Me._urtf_dim_7.Name = "_urtf_dim_7"
        Me._urtf_dim_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_7.Size = New System.Drawing.Size(35, 14)
        Me._urtf_dim_7.TabIndex = 27
        Me._urtf_dim_7.Text = "udim7"
        '
        'imgBOU_Supprimer
        '
        Me.imgBOU_Supprimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_Supprimer.Location = New System.Drawing.Point(32, 123)
        Me.imgBOU_Supprimer.Name = "imgBOU_Supprimer"
        Me.imgBOU_Supprimer.Size = New System.Drawing.Size(25, 25)
        Me.imgBOU_Supprimer.TabIndex = 28
        Me.imgBOU_Supprimer.TabStop = False
        '
        'imgBOU_Ajouter
        '
        Me.imgBOU_Ajouter.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_Ajouter.Location = New System.Drawing.Point(8, 123)
        Me.imgBOU_Ajouter.Name = "imgBOU_Ajouter"
        Me.imgBOU_Ajouter.Size = New System.Drawing.Size(25, 25)
        Me.imgBOU_Ajouter.TabIndex = 29
        Me.imgBOU_Ajouter.TabStop = False
        '
        'lblBOU_RepartMode
        '
        Me.lblBOU_RepartMode.AutoSize = True
        Me.lblBOU_RepartMode.BackColor = System.Drawing.SystemColors.Control
        Me.lblBOU_RepartMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_RepartMode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_RepartMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_RepartMode.Location = New System.Drawing.Point(75, 159)
        Me.lblBOU_RepartMode.Name = "lblBOU_RepartMode"
        Me.lblBOU_RepartMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_RepartMode.Size = New System.Drawing.Size(74, 14)
        Me.lblBOU_RepartMode.TabIndex = 32
        Me.lblBOU_RepartMode.Text = "#-685#''repart"
        '
        'lblBOU_Origine
        '
        Me.lblBOU_Origine.AutoSize = True
        Me.lblBOU_Origine.BackColor = System.Drawing.SystemColors.Control
        Me.lblBOU_Origine.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_Origine.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_Origine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_Origine.Location = New System.Drawing.Point(75, 184)
        Me.lblBOU_Origine.Name = "lblBOU_Origine"
        Me.lblBOU_Origine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_Origine.Size = New System.Drawing.Size(79, 14)
        Me.lblBOU_Origine.TabIndex = 35
        Me.lblBOU_Origine.Text = "#-505#''Origine"
        '
        'lblBOU_P0
        '
        Me.lblBOU_P0.AutoSize = True
        Me.lblBOU_P0.BackColor = System.Drawing.SystemColors.Control
        Me.lblBOU_P0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_P0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_P0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_P0.Location = New System.Drawing.Point(75, 253)
        Me.lblBOU_P0.Name = "lblBOU_P0"
        Me.lblBOU_P0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_P0.Size = New System.Drawing.Size(36, 14)
        Me.lblBOU_P0.TabIndex = 36
        Me.lblBOU_P0.Text = "Point1"
        '
        'lblBOU_P1
        '
        Me.lblBOU_P1.AutoSize = True
        Me.lblBOU_P1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBOU_P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_P1.Location = New System.Drawing.Point(75, 277)
        Me.lblBOU_P1.Name = "lblBOU_P1"
        Me.lblBOU_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_P1.Size = New System.Drawing.Size(36, 14)
        Me.lblBOU_P1.TabIndex = 37
        Me.lblBOU_P1.Text = "Point2"
        '
        'lblBOU_dx
        '
        Me.lblBOU_dx.AutoSize = True
        Me.lblBOU_dx.BackColor = System.Drawing.SystemColors.Control
        Me.lblBOU_dx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU_dx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU_dx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_dx.Location = New System.Drawing.Point(375, 219)
        Me.lblBOU_dx.Name = "lblBOU_dx"
        Me.lblBOU_dx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU_dx.Size = New System.Drawing.Size(58, 14)
        Me.lblBOU_dx.TabIndex = 38
        Me.lblBOU_dx.Text = "Décalages"
        '
        'imgBOU_Modifier
        '
        Me.imgBOU_Modifier.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_Modifier.Location = New System.Drawing.Point(56, 123)
        Me.imgBOU_Modifier.Name = "imgBOU_Modifier"
        Me.imgBOU_Modifier.Size = New System.Drawing.Size(25, 25)
        Me.imgBOU_Modifier.TabIndex = 39
        Me.imgBOU_Modifier.TabStop = False
        '
        'imgBOU_Valider
        '
        Me.imgBOU_Valider.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_Valider.Location = New System.Drawing.Point(81, 123)
        Me.imgBOU_Valider.Name = "imgBOU_Valider"
        Me.imgBOU_Valider.Size = New System.Drawing.Size(25, 25)
        Me.imgBOU_Valider.TabIndex = 40
        Me.imgBOU_Valider.TabStop = False
        '
        'imgBOU_Quitter
        '
        Me.imgBOU_Quitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_Quitter.Location = New System.Drawing.Point(106, 123)
        Me.imgBOU_Quitter.Name = "imgBOU_Quitter"
        Me.imgBOU_Quitter.Size = New System.Drawing.Size(25, 25)
        Me.imgBOU_Quitter.TabIndex = 41
        Me.imgBOU_Quitter.TabStop = False
        '
        '_urtf_dim_15
        '
        Me._urtf_dim_15.AutoSize = True
        Me._urtf_dim_15.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_15, CType(15, Short))
        Me._urtf_dim_15.Location = New System.Drawing.Point(375, 233)
        Me._urtf_dim_15.Name = "_urtf_dim_15"
        Me._urtf_dim_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_15.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_15.TabIndex = 42
        Me._urtf_dim_15.Text = "udim15"
        '
        '_urtf_dim_17
        '
        Me._urtf_dim_17.AutoSize = True
        Me._urtf_dim_17.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_17, CType(17, Short))
        Me._urtf_dim_17.Location = New System.Drawing.Point(321, 160)
        Me._urtf_dim_17.Name = "_urtf_dim_17"
        Me._urtf_dim_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_17.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_17.TabIndex = 43
        Me._urtf_dim_17.Text = "udim17"
        '
        '_urtf_dim_19
        '
        Me._urtf_dim_19.AutoSize = True
        Me._urtf_dim_19.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_19, CType(19, Short))
        Me._urtf_dim_19.Location = New System.Drawing.Point(148, 98)
        Me._urtf_dim_19.Name = "_urtf_dim_19"
        Me._urtf_dim_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_19.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_19.TabIndex = 46
        Me._urtf_dim_19.Text = "udim19"
        '
        '_urtf_dim_21
        '
        Me._urtf_dim_21.AutoSize = True
        Me._urtf_dim_21.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_21, CType(21, Short))
        Me._urtf_dim_21.Location = New System.Drawing.Point(424, 184)
        Me._urtf_dim_21.Name = "_urtf_dim_21"
        Me._urtf_dim_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_21.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_21.TabIndex = 55
        Me._urtf_dim_21.Text = "udim21"
        '
        'imgBOU_PREC
        '
        Me.imgBOU_PREC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_PREC.Location = New System.Drawing.Point(134, 123)
        Me.imgBOU_PREC.Name = "imgBOU_PREC"
        Me.imgBOU_PREC.Size = New System.Drawing.Size(22, 24)
        Me.imgBOU_PREC.TabIndex = 56
        Me.imgBOU_PREC.TabStop = False
        '
        'imgBOU_SUIV
        '
        Me.imgBOU_SUIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBOU_SUIV.Location = New System.Drawing.Point(244, 123)
        Me.imgBOU_SUIV.Name = "imgBOU_SUIV"
        Me.imgBOU_SUIV.Size = New System.Drawing.Size(22, 24)
        Me.imgBOU_SUIV.TabIndex = 57
        Me.imgBOU_SUIV.TabStop = False
        '
        'lblNUBOU
        '
        Me.lblNUBOU.BackColor = System.Drawing.SystemColors.Control
        Me.lblNUBOU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNUBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNUBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNUBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNUBOU.Location = New System.Drawing.Point(177, 123)
        Me.lblNUBOU.Name = "lblNUBOU"
        Me.lblNUBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNUBOU.Size = New System.Drawing.Size(57, 17)
        Me.lblNUBOU.TabIndex = 58
        Me.lblNUBOU.Text = "#-631#''grp"
        Me.lblNUBOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgPREDIM_DIABOU
        '
        Me.imgPREDIM_DIABOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPREDIM_DIABOU.Location = New System.Drawing.Point(176, 66)
        Me.imgPREDIM_DIABOU.Name = "imgPREDIM_DIABOU"
        Me.imgPREDIM_DIABOU.Size = New System.Drawing.Size(25, 25)
        Me.imgPREDIM_DIABOU.TabIndex = 59
        Me.imgPREDIM_DIABOU.TabStop = False
        '
        'cmbBouFic
        '
        Me.cmbBouFic.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouFic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouFic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouFic.Location = New System.Drawing.Point(102, 11)
        Me.cmbBouFic.Name = "cmbBouFic"
        Me.cmbBouFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouFic.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouFic.TabIndex = 2
        '
        'cmbBouCls
        '
        Me.cmbBouCls.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouCls.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouCls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouCls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouCls.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouCls.Location = New System.Drawing.Point(102, 39)
        Me.cmbBouCls.Name = "cmbBouCls"
        Me.cmbBouCls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouCls.Size = New System.Drawing.Size(89, 22)
        Me.cmbBouCls.TabIndex = 4
        '
        'cmbBouDia
        '
        Me.cmbBouDia.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBouDia.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBouDia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBouDia.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBouDia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBouDia.Location = New System.Drawing.Point(102, 68)
        Me.cmbBouDia.Name = "cmbBouDia"
        Me.cmbBouDia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBouDia.Size = New System.Drawing.Size(56, 22)
        Me.cmbBouDia.TabIndex = 6
        '
        'txtBouJeu
        '
        Me.txtBouJeu.AcceptsReturn = True
        Me.txtBouJeu.BackColor = System.Drawing.SystemColors.Window
        Me.txtBouJeu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBouJeu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBouJeu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBouJeu.Location = New System.Drawing.Point(102, 95)
        Me.txtBouJeu.MaxLength = 0
        Me.txtBouJeu.Name = "txtBouJeu"
        Me.txtBouJeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBouJeu.Size = New System.Drawing.Size(41, 20)
        Me.txtBouJeu.TabIndex = 8
        Me.txtBouJeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbNbFilesV
        '
        Me.cmbNbFilesV.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbFilesV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbFilesV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbFilesV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbFilesV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbFilesV.Location = New System.Drawing.Point(316, 39)
        Me.cmbNbFilesV.Name = "cmbNbFilesV"
        Me.cmbNbFilesV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbFilesV.Size = New System.Drawing.Size(41, 22)
        Me.cmbNbFilesV.TabIndex = 22
        '
        'txtFileV_DistInt
        '
        Me.txtFileV_DistInt.AcceptsReturn = True
        Me.txtFileV_DistInt.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileV_DistInt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFileV_DistInt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileV_DistInt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileV_DistInt.Location = New System.Drawing.Point(316, 68)
        Me.txtFileV_DistInt.MaxLength = 0
        Me.txtFileV_DistInt.Name = "txtFileV_DistInt"
        Me.txtFileV_DistInt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileV_DistInt.Size = New System.Drawing.Size(41, 20)
        Me.txtFileV_DistInt.TabIndex = 24
        Me.txtFileV_DistInt.Text = "Text1"
        '
        'txtFileV_dIntExt
        '
        Me.txtFileV_dIntExt.AcceptsReturn = True
        Me.txtFileV_dIntExt.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileV_dIntExt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFileV_dIntExt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileV_dIntExt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileV_dIntExt.Location = New System.Drawing.Point(316, 95)
        Me.txtFileV_dIntExt.MaxLength = 0
        Me.txtFileV_dIntExt.Name = "txtFileV_dIntExt"
        Me.txtFileV_dIntExt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileV_dIntExt.Size = New System.Drawing.Size(41, 20)
        Me.txtFileV_dIntExt.TabIndex = 26
        Me.txtFileV_dIntExt.Text = "Text1"
        '
        'lvwBOU
        '
        Me.lvwBOU.BackColor = System.Drawing.SystemColors.Window
        Me.lvwBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwBOU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwBOU.FullRowSelect = True
        Me.lvwBOU.Location = New System.Drawing.Point(10, 154)
        Me.lvwBOU.Name = "lvwBOU"
        Me.lvwBOU.Size = New System.Drawing.Size(59, 174)
        Me.lvwBOU.TabIndex = 31
        Me.lvwBOU.UseCompatibleStateImageBehavior = False
        '
        'cmbBOU_RepartMode
        '
        Me.cmbBOU_RepartMode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBOU_RepartMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBOU_RepartMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBOU_RepartMode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBOU_RepartMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBOU_RepartMode.Location = New System.Drawing.Point(140, 156)
        Me.cmbBOU_RepartMode.Name = "cmbBOU_RepartMode"
        Me.cmbBOU_RepartMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBOU_RepartMode.Size = New System.Drawing.Size(62, 22)
        Me.cmbBOU_RepartMode.TabIndex = 33
        '
        'cmbBOU_Origine
        '
        Me.cmbBOU_Origine.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBOU_Origine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBOU_Origine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBOU_Origine.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBOU_Origine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBOU_Origine.Location = New System.Drawing.Point(140, 180)
        Me.cmbBOU_Origine.Name = "cmbBOU_Origine"
        Me.cmbBOU_Origine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBOU_Origine.Size = New System.Drawing.Size(62, 22)
        Me.cmbBOU_Origine.TabIndex = 34
        '
        'txtBOU_P0dx
        '
        Me.txtBOU_P0dx.AcceptsReturn = True
        Me.txtBOU_P0dx.BackColor = System.Drawing.SystemColors.Window
        Me.txtBOU_P0dx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBOU_P0dx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOU_P0dx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_P0dx.Location = New System.Drawing.Point(376, 251)
        Me.txtBOU_P0dx.MaxLength = 0
        Me.txtBOU_P0dx.Name = "txtBOU_P0dx"
        Me.txtBOU_P0dx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBOU_P0dx.Size = New System.Drawing.Size(49, 20)
        Me.txtBOU_P0dx.TabIndex = 39
        Me.txtBOU_P0dx.Text = "Text1"
        '
        'txtBOU_P1dx
        '
        Me.txtBOU_P1dx.AcceptsReturn = True
        Me.txtBOU_P1dx.BackColor = System.Drawing.SystemColors.Window
        Me.txtBOU_P1dx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBOU_P1dx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOU_P1dx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_P1dx.Location = New System.Drawing.Point(376, 275)
        Me.txtBOU_P1dx.MaxLength = 0
        Me.txtBOU_P1dx.Name = "txtBOU_P1dx"
        Me.txtBOU_P1dx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBOU_P1dx.Size = New System.Drawing.Size(49, 20)
        Me.txtBOU_P1dx.TabIndex = 40
        Me.txtBOU_P1dx.Text = "Text1"
        '
        'txtBOU_LST
        '
        Me.txtBOU_LST.AcceptsReturn = True
        Me.txtBOU_LST.BackColor = System.Drawing.SystemColors.Window
        Me.txtBOU_LST.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBOU_LST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBOU_LST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_LST.Location = New System.Drawing.Point(209, 181)
        Me.txtBOU_LST.MaxLength = 0
        Me.txtBOU_LST.Name = "txtBOU_LST"
        Me.txtBOU_LST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBOU_LST.Size = New System.Drawing.Size(209, 20)
        Me.txtBOU_LST.TabIndex = 54
        '
        'chk_BouSym
        '
        Me.chk_BouSym.BackColor = System.Drawing.SystemColors.Control
        Me.chk_BouSym.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_BouSym.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_BouSym.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_BouSym.Location = New System.Drawing.Point(412, 41)
        Me.chk_BouSym.Name = "chk_BouSym"
        Me.chk_BouSym.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_BouSym.Size = New System.Drawing.Size(142, 19)
        Me.chk_BouSym.TabIndex = 288
        Me.chk_BouSym.Text = "symétrique / horizontale"
        Me.chk_BouSym.UseVisualStyleBackColor = False
        '
        '_cmbPA_PosV_4
        '
        Me._cmbPA_PosV_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosV_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosV_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_PosV_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_PosV_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_PosV.SetIndex(Me._cmbPA_PosV_4, CType(4, Short))
        Me._cmbPA_PosV_4.Location = New System.Drawing.Point(304, 250)
        Me._cmbPA_PosV_4.Name = "_cmbPA_PosV_4"
        Me._cmbPA_PosV_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_PosV_4.Size = New System.Drawing.Size(65, 22)
        Me._cmbPA_PosV_4.TabIndex = 325
        '
        '_cmbPA_PosH_4
        '
        Me._cmbPA_PosH_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosH_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosH_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_PosH_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_PosH_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_PosH.SetIndex(Me._cmbPA_PosH_4, CType(4, Short))
        Me._cmbPA_PosH_4.Location = New System.Drawing.Point(240, 250)
        Me._cmbPA_PosH_4.Name = "_cmbPA_PosH_4"
        Me._cmbPA_PosH_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_PosH_4.Size = New System.Drawing.Size(65, 22)
        Me._cmbPA_PosH_4.TabIndex = 326
        '
        '_cmbPA_type_4
        '
        Me._cmbPA_type_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_type_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_type_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbPA_type_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbPA_type_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPA_type.SetIndex(Me._cmbPA_type_4, CType(4, Short))
        Me._cmbPA_type_4.Location = New System.Drawing.Point(120, 250)
        Me._cmbPA_type_4.Name = "_cmbPA_type_4"
        Me._cmbPA_type_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbPA_type_4.Size = New System.Drawing.Size(73, 22)
        Me._cmbPA_type_4.TabIndex = 327
        '
        '_cmbPA_PosV_5
        '
        Me._cmbPA_PosV_5.BackColor = System.Drawing.SystemColors.Window
        Me._cmbPA_PosV_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbPA_PosV_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    End Sub
#End Region
End Class
