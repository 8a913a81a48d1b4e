Partial Friend Class BL07
	Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
		Me._cmbPA_PosV_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPA_PosV_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPA_PosV.SetIndex(Me._cmbPA_PosV_5, CType(5, Short))
		Me._cmbPA_PosV_5.Location = New System.Drawing.Point(304, 274)
		Me._cmbPA_PosV_5.Name = "_cmbPA_PosV_5"
		Me._cmbPA_PosV_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPA_PosV_5.Size = New System.Drawing.Size(65, 22)
		Me._cmbPA_PosV_5.TabIndex = 328
		Me._cmbPA_PosH_5.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPA_PosH_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPA_PosH_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPA_PosH_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPA_PosH_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPA_PosH.SetIndex(Me._cmbPA_PosH_5, CType(5, Short))
		Me._cmbPA_PosH_5.Location = New System.Drawing.Point(240, 274)
		Me._cmbPA_PosH_5.Name = "_cmbPA_PosH_5"
		Me._cmbPA_PosH_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPA_PosH_5.Size = New System.Drawing.Size(65, 22)
		Me._cmbPA_PosH_5.TabIndex = 329
		Me._cmbPA_type_5.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPA_type_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPA_type_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPA_type_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPA_type_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPA_type.SetIndex(Me._cmbPA_type_5, CType(5, Short))
		Me._cmbPA_type_5.Location = New System.Drawing.Point(120, 274)
		Me._cmbPA_type_5.Name = "_cmbPA_type_5"
		Me._cmbPA_type_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPA_type_5.Size = New System.Drawing.Size(73, 22)
		Me._cmbPA_type_5.TabIndex = 330
		Me._cmbPA_num_4.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPA_num_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPA_num_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPA_num_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPA_num_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPA_num.SetIndex(Me._cmbPA_num_4, CType(4, Short))
		Me._cmbPA_num_4.Location = New System.Drawing.Point(192, 250)
		Me._cmbPA_num_4.Name = "_cmbPA_num_4"
		Me._cmbPA_num_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPA_num_4.Size = New System.Drawing.Size(49, 22)
		Me._cmbPA_num_4.TabIndex = 336
		Me._lbl_bou_PA_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_bou_PA_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_bou_PA_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_bou_PA_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_bou_PA.SetIndex(Me._lbl_bou_PA_1, CType(1, Short))
		Me._lbl_bou_PA_1.Location = New System.Drawing.Point(237, 205)
		Me._lbl_bou_PA_1.Name = "_lbl_bou_PA_1"
		Me._lbl_bou_PA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_bou_PA_1.Size = New System.Drawing.Size(68, 42)
		Me._lbl_bou_PA_1.TabIndex = 339
		Me._lbl_bou_PA_1.Text = "#-470# #-431# /joint''position horizontal"
		Me._lbl_bou_PA_2.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_bou_PA_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_bou_PA_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_bou_PA_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_bou_PA.SetIndex(Me._lbl_bou_PA_2, CType(2, Short))
		Me._lbl_bou_PA_2.Location = New System.Drawing.Point(306, 205)
		Me._lbl_bou_PA_2.Name = "_lbl_bou_PA_2"
		Me._lbl_bou_PA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_bou_PA_2.Size = New System.Drawing.Size(60, 42)
		Me._lbl_bou_PA_2.TabIndex = 340
		Me._lbl_bou_PA_2.Text = "#-470# #-430# /objets''position vertical"
		Me._lbl_bou_PA_0.AutoSize = True
		Me._lbl_bou_PA_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_bou_PA_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_bou_PA_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_bou_PA_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_bou_PA.SetIndex(Me._lbl_bou_PA_0, CType(0, Short))
		Me._lbl_bou_PA_0.Location = New System.Drawing.Point(117, 233)
		Me._lbl_bou_PA_0.Name = "_lbl_bou_PA_0"
		Me._lbl_bou_PA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_bou_PA_0.Size = New System.Drawing.Size(38, 14)
		Me._lbl_bou_PA_0.TabIndex = 338
		Me._lbl_bou_PA_0.Text = "Objets"
		Me._SSTab1_TabPage4.Controls.Add(Me.cmbFROT)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblFROT)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblClasseAttHR)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblOPTCAL_BOUhr)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblOPTCAL_BOUordinaire)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblENC_GdHaut)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblLIM_GdHaut)
		Me._SSTab1_TabPage4.Controls.Add(Me.lblART91)
		Me._SSTab1_TabPage4.Controls.Add(Me.chk_AtmosAgressiv)
		Me._SSTab1_TabPage4.Controls.Add(Me.txtFROT)
		Me._SSTab1_TabPage4.Controls.Add(Me.cmbClasseAttHR)
		Me._SSTab1_TabPage4.Controls.Add(Me.chk_Filetage_NoCis)
		Me._SSTab1_TabPage4.Controls.Add(Me.cmbLIM_GdHaut)
		Me._SSTab1_TabPage4.Controls.Add(Me.cmbART91)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(601, 337)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "Calcul"
		Me.cmbFROT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFROT.FormattingEnabled = True
		Me.cmbFROT.Location = New System.Drawing.Point(152, 86)
		Me.cmbFROT.Name = "cmbFROT"
		Me.cmbFROT.Size = New System.Drawing.Size(102, 22)
		Me.cmbFROT.TabIndex = 200
		Me.lblFROT.AutoSize = True
		Me.lblFROT.BackColor = System.Drawing.SystemColors.Control
		Me.lblFROT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFROT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFROT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFROT.Location = New System.Drawing.Point(5, 89)
		Me.lblFROT.Name = "lblFROT"
		Me.lblFROT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFROT.Size = New System.Drawing.Size(71, 14)
		Me.lblFROT.TabIndex = 10
		Me.lblFROT.Text = "#-882#''coeff"
		Me.lblClasseAttHR.AutoSize = True
		Me.lblClasseAttHR.BackColor = System.Drawing.Color.Transparent
		Me.lblClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblClasseAttHR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblClasseAttHR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblClasseAttHR.Location = New System.Drawing.Point(5, 65)
		Me.lblClasseAttHR.Name = "lblClasseAttHR"
		Me.lblClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblClasseAttHR.Size = New System.Drawing.Size(45, 14)
		Me.lblClasseAttHR.TabIndex = 29
		Me.lblClasseAttHR.Text = "Attache"
		Me.lblOPTCAL_BOUhr.AutoSize = True
		Me.lblOPTCAL_BOUhr.BackColor = System.Drawing.SystemColors.Control
		Me.lblOPTCAL_BOUhr.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOPTCAL_BOUhr.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOPTCAL_BOUhr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOPTCAL_BOUhr.Location = New System.Drawing.Point(5, 46)
		Me.lblOPTCAL_BOUhr.Name = "lblOPTCAL_BOUhr"
		Me.lblOPTCAL_BOUhr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOPTCAL_BOUhr.Size = New System.Drawing.Size(130, 14)
		Me.lblOPTCAL_BOUhr.TabIndex = 61
		Me.lblOPTCAL_BOUhr.Text = "Boulons précontraints"
		Me.lblOPTCAL_BOUordinaire.AutoSize = True
		Me.lblOPTCAL_BOUordinaire.BackColor = System.Drawing.SystemColors.Control
		Me.lblOPTCAL_BOUordinaire.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOPTCAL_BOUordinaire.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOPTCAL_BOUordinaire.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOPTCAL_BOUordinaire.Location = New System.Drawing.Point(289, 46)
		Me.lblOPTCAL_BOUordinaire.Name = "lblOPTCAL_BOUordinaire"
		Me.lblOPTCAL_BOUordinaire.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOPTCAL_BOUordinaire.Size = New System.Drawing.Size(112, 14)
		Me.lblOPTCAL_BOUordinaire.TabIndex = 62
		Me.lblOPTCAL_BOUordinaire.Text = "Boulons ordinaires"
		Me.lblENC_GdHaut.AutoSize = True
		Me.lblENC_GdHaut.BackColor = System.Drawing.SystemColors.Control
		Me.lblENC_GdHaut.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblENC_GdHaut.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblENC_GdHaut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblENC_GdHaut.Location = New System.Drawing.Point(289, 121)
		Me.lblENC_GdHaut.Name = "lblENC_GdHaut"
		Me.lblENC_GdHaut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblENC_GdHaut.Size = New System.Drawing.Size(179, 14)
		Me.lblENC_GdHaut.TabIndex = 308
		Me.lblENC_GdHaut.Text = "Encastrements grande hauteur"
		Me.lblLIM_GdHaut.AutoSize = True
		Me.lblLIM_GdHaut.BackColor = System.Drawing.SystemColors.Control
		Me.lblLIM_GdHaut.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLIM_GdHaut.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLIM_GdHaut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLIM_GdHaut.Location = New System.Drawing.Point(289, 140)
		Me.lblLIM_GdHaut.Name = "lblLIM_GdHaut"
		Me.lblLIM_GdHaut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLIM_GdHaut.Size = New System.Drawing.Size(40, 14)
		Me.lblLIM_GdHaut.TabIndex = 310
		Me.lblLIM_GdHaut.Text = "Limites"
		Me.lblART91.AutoSize = True
		Me.lblART91.BackColor = System.Drawing.SystemColors.Control
		Me.lblART91.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblART91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblART91.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblART91.Location = New System.Drawing.Point(5, 184)
		Me.lblART91.Name = "lblART91"
		Me.lblART91.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblART91.Size = New System.Drawing.Size(249, 14)
		Me.lblART91.TabIndex = 312
		Me.lblART91.Text = "Vérification de l'article 9.1 de la norme NF P22-460"
		Me.txtFROT.AcceptsReturn = True
		Me.txtFROT.BackColor = System.Drawing.SystemColors.Window
		Me.txtFROT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFROT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFROT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFROT.Location = New System.Drawing.Point(97, 86)
		Me.txtFROT.MaxLength = 0
		Me.txtFROT.Name = "txtFROT"
		Me.txtFROT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFROT.Size = New System.Drawing.Size(49, 20)
		Me.txtFROT.TabIndex = 11
		Me.cmbClasseAttHR.BackColor = System.Drawing.SystemColors.Window
		Me.cmbClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbClasseAttHR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbClasseAttHR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbClasseAttHR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbClasseAttHR.Location = New System.Drawing.Point(96, 62)
		Me.cmbClasseAttHR.Name = "cmbClasseAttHR"
		Me.cmbClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbClasseAttHR.Size = New System.Drawing.Size(105, 22)
		Me.cmbClasseAttHR.TabIndex = 28
		Me.chk_Filetage_NoCis.BackColor = System.Drawing.SystemColors.Control
		Me.chk_Filetage_NoCis.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_Filetage_NoCis.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Filetage_NoCis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_Filetage_NoCis.Location = New System.Drawing.Point(292, 58)
		Me.chk_Filetage_NoCis.Name = "chk_Filetage_NoCis"
		Me.chk_Filetage_NoCis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Filetage_NoCis.Size = New System.Drawing.Size(137, 30)
		Me.chk_Filetage_NoCis.TabIndex = 30
		Me.chk_Filetage_NoCis.Text = "Filetages non cisaillés"
		Me.chk_Filetage_NoCis.UseVisualStyleBackColor = False
		Me.cmbLIM_GdHaut.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLIM_GdHaut.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLIM_GdHaut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLIM_GdHaut.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbLIM_GdHaut.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLIM_GdHaut.Location = New System.Drawing.Point(347, 137)
		Me.cmbLIM_GdHaut.Name = "cmbLIM_GdHaut"
		Me.cmbLIM_GdHaut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLIM_GdHaut.Size = New System.Drawing.Size(121, 22)
		Me.cmbLIM_GdHaut.TabIndex = 309
		Me.cmbART91.BackColor = System.Drawing.SystemColors.Window
		Me.cmbART91.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbART91.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbART91.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbART91.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbART91.Location = New System.Drawing.Point(8, 201)
		Me.cmbART91.Name = "cmbART91"
		Me.cmbART91.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbART91.Size = New System.Drawing.Size(246, 22)
		Me.cmbART91.TabIndex = 313
		Me._SSTab1_TabPage5.Controls.Add(Me.chk_Haunch_in_StandardFiles)
		Me._SSTab1_TabPage5.Controls.Add(Me.chk_MsgRappelDispoConstr)
		Me._SSTab1_TabPage5.Controls.Add(Me.chk_MsgDétailCollision)
		Me._SSTab1_TabPage5.Controls.Add(Me.txt_EpsBouCollision)
		Me._SSTab1_TabPage5.Controls.Add(Me.chk_SupprBouCollision)
		Me._SSTab1_TabPage5.Controls.Add(Me.cmbOptGenBou_tri)
		Me._SSTab1_TabPage5.Controls.Add(Me.lblMSG)
		Me._SSTab1_TabPage5.Controls.Add(Me.lbl_EpsBouCollision)
		Me._SSTab1_TabPage5.Controls.Add(Me._urtf_dim_20)
		Me._SSTab1_TabPage5.Controls.Add(Me.lblOptGenBou_tri)
		Me._SSTab1_TabPage5.Controls.Add(Me.lblOptGenBou)
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(601, 337)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "#-517#''Opt"
		Me.chk_Haunch_in_StandardFiles.AutoSize = True
		Me.chk_Haunch_in_StandardFiles.Location = New System.Drawing.Point(9, 213)
		Me.chk_Haunch_in_StandardFiles.Name = "chk_Haunch_in_StandardFiles"
		Me.chk_Haunch_in_StandardFiles.Size = New System.Drawing.Size(278, 18)
		Me.chk_Haunch_in_StandardFiles.TabIndex = 165
		Me.chk_Haunch_in_StandardFiles.Text = "Sauver && Lire les jarrets dans les fichiers standards"
		Me.chk_Haunch_in_StandardFiles.UseVisualStyleBackColor = True
		Me.chk_MsgRappelDispoConstr.BackColor = System.Drawing.SystemColors.Control
		Me.chk_MsgRappelDispoConstr.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_MsgRappelDispoConstr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_MsgRappelDispoConstr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_MsgRappelDispoConstr.Location = New System.Drawing.Point(8, 145)
		Me.chk_MsgRappelDispoConstr.Name = "chk_MsgRappelDispoConstr"
		Me.chk_MsgRappelDispoConstr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_MsgRappelDispoConstr.Size = New System.Drawing.Size(177, 17)
		Me.chk_MsgRappelDispoConstr.TabIndex = 164
		Me.chk_MsgRappelDispoConstr.Text = "afficher les rappels constructifs"
		Me.chk_MsgRappelDispoConstr.UseVisualStyleBackColor = False
		Me.chk_MsgDétailCollision.BackColor = System.Drawing.SystemColors.Control
		Me.chk_MsgDétailCollision.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_MsgDétailCollision.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_MsgDétailCollision.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_MsgDétailCollision.Location = New System.Drawing.Point(8, 120)
		Me.chk_MsgDétailCollision.Name = "chk_MsgDétailCollision"
		Me.chk_MsgDétailCollision.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_MsgDétailCollision.Size = New System.Drawing.Size(225, 22)
		Me.chk_MsgDétailCollision.TabIndex = 60
		Me.chk_MsgDétailCollision.Text = "détailler les collisions"
		Me.chk_MsgDétailCollision.UseVisualStyleBackColor = False
		Me.txt_EpsBouCollision.AcceptsReturn = True
		Me.txt_EpsBouCollision.BackColor = System.Drawing.SystemColors.Window
		Me.txt_EpsBouCollision.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_EpsBouCollision.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_EpsBouCollision.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_EpsBouCollision.Location = New System.Drawing.Point(196, 72)
		Me.txt_EpsBouCollision.MaxLength = 0
		Me.txt_EpsBouCollision.Name = "txt_EpsBouCollision"
		Me.txt_EpsBouCollision.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_EpsBouCollision.Size = New System.Drawing.Size(49, 20)
		Me.txt_EpsBouCollision.TabIndex = 51
		Me.txt_EpsBouCollision.Text = "Text1"
		Me.chk_SupprBouCollision.BackColor = System.Drawing.SystemColors.Control
		Me.chk_SupprBouCollision.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_SupprBouCollision.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_SupprBouCollision.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_SupprBouCollision.Location = New System.Drawing.Point(8, 53)
		Me.chk_SupprBouCollision.Name = "chk_SupprBouCollision"
		Me.chk_SupprBouCollision.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_SupprBouCollision.Size = New System.Drawing.Size(192, 19)
		Me.chk_SupprBouCollision.TabIndex = 50
		Me.chk_SupprBouCollision.Text = "Supprimer les boulons en collision"
		Me.chk_SupprBouCollision.UseVisualStyleBackColor = False
		Me.cmbOptGenBou_tri.BackColor = System.Drawing.SystemColors.Window
		Me.cmbOptGenBou_tri.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbOptGenBou_tri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbOptGenBou_tri.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbOptGenBou_tri.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbOptGenBou_tri.Location = New System.Drawing.Point(149, 29)
		Me.cmbOptGenBou_tri.Name = "cmbOptGenBou_tri"
		Me.cmbOptGenBou_tri.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbOptGenBou_tri.Size = New System.Drawing.Size(113, 22)
		Me.cmbOptGenBou_tri.TabIndex = 49
		Me.lblMSG.AutoSize = True
		Me.lblMSG.BackColor = System.Drawing.SystemColors.Control
		Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMSG.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMSG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMSG.Location = New System.Drawing.Point(5, 103)
		Me.lblMSG.Name = "lblMSG"
		Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMSG.Size = New System.Drawing.Size(65, 14)
		Me.lblMSG.TabIndex = 163
		Me.lblMSG.Text = "Messages"
		Me.lbl_EpsBouCollision.AutoSize = True
		Me.lbl_EpsBouCollision.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_EpsBouCollision.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_EpsBouCollision.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_EpsBouCollision.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_EpsBouCollision.Location = New System.Drawing.Point(5, 75)
		Me.lbl_EpsBouCollision.Name = "lbl_EpsBouCollision"
		Me.lbl_EpsBouCollision.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_EpsBouCollision.Size = New System.Drawing.Size(173, 14)
		Me.lbl_EpsBouCollision.TabIndex = 53
		Me.lbl_EpsBouCollision.Text = "Précision pour collision de boulons"
		Me._urtf_dim_20.AutoSize = True
		Me._urtf_dim_20.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_20, CType(20, Short))
		Me._urtf_dim_20.Location = New System.Drawing.Point(251, 75)
		Me._urtf_dim_20.Name = "_urtf_dim_20"
		Me._urtf_dim_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_20.Size = New System.Drawing.Size(49, 14)
		Me._urtf_dim_20.TabIndex = 52
		Me._urtf_dim_20.Text = "udim(20)"
		Me.lblOptGenBou_tri.AutoSize = True
		Me.lblOptGenBou_tri.BackColor = System.Drawing.SystemColors.Control
		Me.lblOptGenBou_tri.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOptGenBou_tri.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOptGenBou_tri.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOptGenBou_tri.Location = New System.Drawing.Point(5, 32)
		Me.lblOptGenBou_tri.Name = "lblOptGenBou_tri"
		Me.lblOptGenBou_tri.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOptGenBou_tri.Size = New System.Drawing.Size(135, 14)
		Me.lblOptGenBou_tri.TabIndex = 48
		Me.lblOptGenBou_tri.Text = "tri selon abscisses locales"
		Me.lblOptGenBou.AutoSize = True
		Me.lblOptGenBou.BackColor = System.Drawing.SystemColors.Control
		Me.lblOptGenBou.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOptGenBou.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOptGenBou.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOptGenBou.Location = New System.Drawing.Point(5, 9)
		Me.lblOptGenBou.Name = "lblOptGenBou"
		Me.lblOptGenBou.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOptGenBou.Size = New System.Drawing.Size(140, 14)
		Me.lblOptGenBou.TabIndex = 47
		Me.lblOptGenBou.Text = "Génération des boulons"
		Me._SSTab1_TabPage6.Controls.Add(Me.chk_sym_jar)
		Me._SSTab1_TabPage6.Controls.Add(Me.frmJAR_Lib)
		Me._SSTab1_TabPage6.Controls.Add(Me._frmJAR_0)
		Me._SSTab1_TabPage6.Controls.Add(Me._frmJAR_1)
		Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
		Me._SSTab1_TabPage6.Size = New System.Drawing.Size(601, 337)
		Me._SSTab1_TabPage6.TabIndex = 6
		Me._SSTab1_TabPage6.Text = "#-479#''Jar"
		Me.chk_sym_jar.BackColor = System.Drawing.SystemColors.Control
		Me.chk_sym_jar.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_sym_jar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_sym_jar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_sym_jar.Location = New System.Drawing.Point(372, 3)
		Me.chk_sym_jar.Name = "chk_sym_jar"
		Me.chk_sym_jar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_sym_jar.Size = New System.Drawing.Size(137, 24)
		Me.chk_sym_jar.TabIndex = 268
		Me.chk_sym_jar.Text = "#-675#=#-676#"
		Me.chk_sym_jar.UseVisualStyleBackColor = False
		Me.frmJAR_Lib.BackColor = System.Drawing.SystemColors.Control
		Me.frmJAR_Lib.Controls.Add(Me.lblJarretSupType)
		Me.frmJAR_Lib.Controls.Add(Me.lblJARSUP_Lng)
		Me.frmJAR_Lib.Controls.Add(Me.lblJarretInfType)
		Me.frmJAR_Lib.Controls.Add(Me.lblJARINF_Lng)
		Me.frmJAR_Lib.Controls.Add(Me.lblJARSUP_SEC)
		Me.frmJAR_Lib.Controls.Add(Me.lblJARINF_SEC)
		Me.frmJAR_Lib.Controls.Add(Me.lblJARSUP_h)
		Me.frmJAR_Lib.Controls.Add(Me.lblJARINF_h)
		Me.frmJAR_Lib.Controls.Add(Me.Label15)
		Me.frmJAR_Lib.Controls.Add(Me.Label16)
		Me.frmJAR_Lib.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmJAR_Lib.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJAR_Lib.Location = New System.Drawing.Point(208, 24)
		Me.frmJAR_Lib.Name = "frmJAR_Lib"
		Me.frmJAR_Lib.Padding = New System.Windows.Forms.Padding(0)
		Me.frmJAR_Lib.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmJAR_Lib.Size = New System.Drawing.Size(165, 288)
		Me.frmJAR_Lib.TabIndex = 95
		Me.frmJAR_Lib.TabStop = False
		Me.lblJarretSupType.AutoSize = True
		Me.lblJarretSupType.BackColor = System.Drawing.SystemColors.Control
		Me.lblJarretSupType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJarretSupType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJarretSupType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJarretSupType.Location = New System.Drawing.Point(45, 32)
		Me.lblJarretSupType.Name = "lblJarretSupType"
		Me.lblJarretSupType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJarretSupType.Size = New System.Drawing.Size(30, 14)
		Me.lblJarretSupType.TabIndex = 105
		Me.lblJarretSupType.Text = "Type"
		Me.lblJARSUP_Lng.AutoSize = True
		Me.lblJARSUP_Lng.BackColor = System.Drawing.SystemColors.Control
		Me.lblJARSUP_Lng.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJARSUP_Lng.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJARSUP_Lng.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJARSUP_Lng.Location = New System.Drawing.Point(45, 96)
		Me.lblJARSUP_Lng.Name = "lblJARSUP_Lng"
		Me.lblJARSUP_Lng.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJARSUP_Lng.Size = New System.Drawing.Size(69, 14)
		Me.lblJARSUP_Lng.TabIndex = 104
		Me.lblJARSUP_Lng.Text = "#-655#''Long"
		Me.lblJarretInfType.AutoSize = True
		Me.lblJarretInfType.BackColor = System.Drawing.SystemColors.Control
		Me.lblJarretInfType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJarretInfType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJarretInfType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJarretInfType.Location = New System.Drawing.Point(47, 167)
		Me.lblJarretInfType.Name = "lblJarretInfType"
		Me.lblJarretInfType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJarretInfType.Size = New System.Drawing.Size(30, 14)
		Me.lblJarretInfType.TabIndex = 103
		Me.lblJarretInfType.Text = "Type"
		Me.lblJARINF_Lng.AutoSize = True
		Me.lblJARINF_Lng.BackColor = System.Drawing.SystemColors.Control
		Me.lblJARINF_Lng.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJARINF_Lng.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJARINF_Lng.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJARINF_Lng.Location = New System.Drawing.Point(47, 228)
		Me.lblJARINF_Lng.Name = "lblJARINF_Lng"
		Me.lblJARINF_Lng.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJARINF_Lng.Size = New System.Drawing.Size(69, 14)
		Me.lblJARINF_Lng.TabIndex = 102
		Me.lblJARINF_Lng.Text = "#-655#''Long"
		Me.lblJARSUP_SEC.AutoSize = True
		Me.lblJARSUP_SEC.BackColor = System.Drawing.SystemColors.Control
		Me.lblJARSUP_SEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJARSUP_SEC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJARSUP_SEC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJARSUP_SEC.Location = New System.Drawing.Point(45, 62)
		Me.lblJARSUP_SEC.Name = "lblJARSUP_SEC"
		Me.lblJARSUP_SEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJARSUP_SEC.Size = New System.Drawing.Size(64, 14)
		Me.lblJARSUP_SEC.TabIndex = 101
		Me.lblJARSUP_SEC.Text = "#-468#''Sec"
		Me.lblJARINF_SEC.AutoSize = True
		Me.lblJARINF_SEC.BackColor = System.Drawing.SystemColors.Control
		Me.lblJARINF_SEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJARINF_SEC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJARINF_SEC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJARINF_SEC.Location = New System.Drawing.Point(47, 195)
		Me.lblJARINF_SEC.Name = "lblJARINF_SEC"
		Me.lblJARINF_SEC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJARINF_SEC.Size = New System.Drawing.Size(64, 14)
		Me.lblJARINF_SEC.TabIndex = 100
		Me.lblJARINF_SEC.Text = "#-468#''Sec"
		Me.lblJARSUP_h.AutoSize = True
		Me.lblJARSUP_h.BackColor = System.Drawing.SystemColors.Control
		Me.lblJARSUP_h.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJARSUP_h.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJARSUP_h.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJARSUP_h.Location = New System.Drawing.Point(45, 121)
		Me.lblJARSUP_h.Name = "lblJARSUP_h"
		Me.lblJARSUP_h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJARSUP_h.Size = New System.Drawing.Size(51, 14)
		Me.lblJARSUP_h.TabIndex = 99
		Me.lblJARSUP_h.Text = "Hauteurs"
		Me.lblJARINF_h.AutoSize = True
		Me.lblJARINF_h.BackColor = System.Drawing.SystemColors.Control
		Me.lblJARINF_h.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJARINF_h.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJARINF_h.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJARINF_h.Location = New System.Drawing.Point(47, 253)
		Me.lblJARINF_h.Name = "lblJARINF_h"
		Me.lblJARINF_h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJARINF_h.Size = New System.Drawing.Size(51, 14)
		Me.lblJARINF_h.TabIndex = 98
		Me.lblJARINF_h.Text = "Hauteurs"
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(7, 13)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(89, 14)
		Me.Label15.TabIndex = 97
		Me.Label15.Text = "#-663#''Dessus"
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(7, 148)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(96, 14)
		Me.Label16.TabIndex = 96
		Me.Label16.Text = "#-664#''dessous"
		Me._frmJAR_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmJAR_0.Controls.Add(Me._frmJARSUP_DIM_0)
		Me._frmJAR_0.Controls.Add(Me._frmJARSUP_SEC_0)
		Me._frmJAR_0.Controls.Add(Me._frmJARINF_SEC_0)
		Me._frmJAR_0.Controls.Add(Me._frmJARINF_DIM_0)
		Me._frmJAR_0.Controls.Add(Me._cmbJarretInf_TYP_0)
		Me._frmJAR_0.Controls.Add(Me._cmbJarretSup_TYP_0)
		Me._frmJAR_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJAR_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJAR.SetIndex(Me._frmJAR_0, CType(0, Short))
		Me._frmJAR_0.Location = New System.Drawing.Point(372, 24)
		Me._frmJAR_0.Name = "_frmJAR_0"
		Me._frmJAR_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJAR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJAR_0.Size = New System.Drawing.Size(201, 288)
		Me._frmJAR_0.TabIndex = 92
		Me._frmJAR_0.TabStop = False
		Me._frmJAR_0.Text = "#84#''pouD"
		Me._frmJARSUP_DIM_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARSUP_DIM_0.Controls.Add(Me._txtJarretSup_Lng_0)
		Me._frmJARSUP_DIM_0.Controls.Add(Me._txtJARSUP_hDEB_0)
		Me._frmJARSUP_DIM_0.Controls.Add(Me._txtJARSUP_hFIN_0)
		Me._frmJARSUP_DIM_0.Controls.Add(Me._urtf_dim_13)
		Me._frmJARSUP_DIM_0.Controls.Add(Me._urtf_dim_26)
		Me._frmJARSUP_DIM_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARSUP_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARSUP_DIM.SetIndex(Me._frmJARSUP_DIM_0, CType(0, Short))
		Me._frmJARSUP_DIM_0.Location = New System.Drawing.Point(3, 84)
		Me._frmJARSUP_DIM_0.Name = "_frmJARSUP_DIM_0"
		Me._frmJARSUP_DIM_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARSUP_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARSUP_DIM_0.Size = New System.Drawing.Size(153, 58)
		Me._frmJARSUP_DIM_0.TabIndex = 120
		Me._frmJARSUP_DIM_0.TabStop = False
		Me._txtJarretSup_Lng_0.AcceptsReturn = True
		Me._txtJarretSup_Lng_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJarretSup_Lng_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJarretSup_Lng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJarretSup_Lng_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJarretSup_Lng.SetIndex(Me._txtJarretSup_Lng_0, CType(0, Short))
		Me._txtJarretSup_Lng_0.Location = New System.Drawing.Point(8, 9)
		Me._txtJarretSup_Lng_0.MaxLength = 0
		Me._txtJarretSup_Lng_0.Name = "_txtJarretSup_Lng_0"
		Me._txtJarretSup_Lng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJarretSup_Lng_0.Size = New System.Drawing.Size(41, 20)
		Me._txtJarretSup_Lng_0.TabIndex = 123
		Me._txtJarretSup_Lng_0.Text = "Text1"
		Me._txtJARSUP_hDEB_0.AcceptsReturn = True
		Me._txtJARSUP_hDEB_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARSUP_hDEB_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARSUP_hDEB_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARSUP_hDEB_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARSUP_hDEB.SetIndex(Me._txtJARSUP_hDEB_0, CType(0, Short))
		Me._txtJARSUP_hDEB_0.Location = New System.Drawing.Point(8, 34)
		Me._txtJARSUP_hDEB_0.MaxLength = 0
		Me._txtJARSUP_hDEB_0.Name = "_txtJARSUP_hDEB_0"
		Me._txtJARSUP_hDEB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARSUP_hDEB_0.Size = New System.Drawing.Size(41, 20)
		Me._txtJARSUP_hDEB_0.TabIndex = 122
		Me._txtJARSUP_hDEB_0.Text = "Text1"
		Me._txtJARSUP_hFIN_0.AcceptsReturn = True
		Me._txtJARSUP_hFIN_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJARSUP_hFIN_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJARSUP_hFIN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJARSUP_hFIN_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJARSUP_hFIN.SetIndex(Me._txtJARSUP_hFIN_0, CType(0, Short))
		Me._txtJARSUP_hFIN_0.Location = New System.Drawing.Point(56, 34)
		Me._txtJARSUP_hFIN_0.MaxLength = 0
		Me._txtJARSUP_hFIN_0.Name = "_txtJARSUP_hFIN_0"
		Me._txtJARSUP_hFIN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJARSUP_hFIN_0.Size = New System.Drawing.Size(41, 20)
		Me._txtJARSUP_hFIN_0.TabIndex = 121
		Me._txtJARSUP_hFIN_0.Text = "Text1"
		Me._urtf_dim_13.AutoSize = True
		Me._urtf_dim_13.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_13, CType(13, Short))
		Me._urtf_dim_13.Location = New System.Drawing.Point(53, 12)
		Me._urtf_dim_13.Name = "_urtf_dim_13"
		Me._urtf_dim_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_13.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_13.TabIndex = 125
		Me._urtf_dim_13.Text = "udim13"
		Me._urtf_dim_26.AutoSize = True
		Me._urtf_dim_26.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_26, CType(26, Short))
		Me._urtf_dim_26.Location = New System.Drawing.Point(103, 37)
		Me._urtf_dim_26.Name = "_urtf_dim_26"
		Me._urtf_dim_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_26.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_26.TabIndex = 124
		Me._urtf_dim_26.Text = "udim26"
		Me._frmJARSUP_SEC_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARSUP_SEC_0.Controls.Add(Me._imgJARSUP_SEC_Plus_0)
		Me._frmJARSUP_SEC_0.Controls.Add(Me._imgJARSUP_SEC_Moins_0)
		Me._frmJARSUP_SEC_0.Controls.Add(Me._SEC_JarSup_0)
		Me._frmJARSUP_SEC_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARSUP_SEC_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARSUP_SEC.SetIndex(Me._frmJARSUP_SEC_0, CType(0, Short))
		Me._frmJARSUP_SEC_0.Location = New System.Drawing.Point(3, 51)
		Me._frmJARSUP_SEC_0.Name = "_frmJARSUP_SEC_0"
		Me._frmJARSUP_SEC_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARSUP_SEC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARSUP_SEC_0.Size = New System.Drawing.Size(153, 33)
		Me._frmJARSUP_SEC_0.TabIndex = 126
		Me._frmJARSUP_SEC_0.TabStop = False
		Me._imgJARSUP_SEC_Plus_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARSUP_SEC_Plus.SetIndex(Me._imgJARSUP_SEC_Plus_0, CType(0, Short))
		Me._imgJARSUP_SEC_Plus_0.Location = New System.Drawing.Point(128, 10)
		Me._imgJARSUP_SEC_Plus_0.Name = "_imgJARSUP_SEC_Plus_0"
		Me._imgJARSUP_SEC_Plus_0.Size = New System.Drawing.Size(17, 17)
		Me._imgJARSUP_SEC_Plus_0.TabIndex = 0
		Me._imgJARSUP_SEC_Plus_0.TabStop = False
		Me._imgJARSUP_SEC_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARSUP_SEC_Moins.SetIndex(Me._imgJARSUP_SEC_Moins_0, CType(0, Short))
		Me._imgJARSUP_SEC_Moins_0.Location = New System.Drawing.Point(112, 10)
		Me._imgJARSUP_SEC_Moins_0.Name = "_imgJARSUP_SEC_Moins_0"
		Me._imgJARSUP_SEC_Moins_0.Size = New System.Drawing.Size(17, 17)
		Me._imgJARSUP_SEC_Moins_0.TabIndex = 1
		Me._imgJARSUP_SEC_Moins_0.TabStop = False
		Me._SEC_JarSup_0.BackColor = System.Drawing.Color.White
		Me._SEC_JarSup_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._SEC_JarSup_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._SEC_JarSup_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._SEC_JarSup_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SEC_JarSup.SetIndex(Me._SEC_JarSup_0, CType(0, Short))
		Me._SEC_JarSup_0.Location = New System.Drawing.Point(8, 10)
		Me._SEC_JarSup_0.Name = "_SEC_JarSup_0"
		Me._SEC_JarSup_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._SEC_JarSup_0.Size = New System.Drawing.Size(105, 17)
		Me._SEC_JarSup_0.TabIndex = 127
		Me._frmJARINF_SEC_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmJARINF_SEC_0.Controls.Add(Me._imgJARINF_SEC_Moins_0)
		Me._frmJARINF_SEC_0.Controls.Add(Me._imgJARINF_SEC_Plus_0)
		Me._frmJARINF_SEC_0.Controls.Add(Me._SEC_JarINF_0)
		Me._frmJARINF_SEC_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmJARINF_SEC_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJARINF_SEC.SetIndex(Me._frmJARINF_SEC_0, CType(0, Short))
		Me._frmJARINF_SEC_0.Location = New System.Drawing.Point(3, 184)
		Me._frmJARINF_SEC_0.Name = "_frmJARINF_SEC_0"
		Me._frmJARINF_SEC_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmJARINF_SEC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmJARINF_SEC_0.Size = New System.Drawing.Size(153, 33)
		Me._frmJARINF_SEC_0.TabIndex = 118
		Me._frmJARINF_SEC_0.TabStop = False
		Me._imgJARINF_SEC_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgJARINF_SEC_Moins.SetIndex(Me._imgJARINF_SEC_Moins_0, CType(0, Short))
		Me._imgJARINF_SEC_Moins_0.Location = New System.Drawing.Point(112, 10)
		Me._imgJARINF_SEC_Moins_0.Name = "_imgJARINF_SEC_Moins_0"
		Me._imgJARINF_SEC_Moins_0.Size = New System.Drawing.Size(17, 17)
		Me._imgJARINF_SEC_Moins_0.TabIndex = 0
		Me._imgJARINF_SEC_Moins_0.TabStop = False
	End Sub
#End Region
End Class
