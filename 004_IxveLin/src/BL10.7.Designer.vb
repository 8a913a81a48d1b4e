Partial Class BL10
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        '_Label3_3
        '
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_3, CType(3, Short))
        Me._Label3_3.Location = New System.Drawing.Point(13, 77)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(83, 14)
        Me._Label3_3.TabIndex = 90
        Me._Label3_3.Text = "#-671#''Hauteur"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(10, 55)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(83, 14)
        Me._Label1_3.TabIndex = 89
        Me._Label1_3.Text = "#-715#''Largeur"
        '
        '_lblEpGoussetDiag_3
        '
        Me._lblEpGoussetDiag_3.AutoSize = True
        Me._lblEpGoussetDiag_3.BackColor = System.Drawing.Color.Transparent
        Me._lblEpGoussetDiag_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEpGoussetDiag_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEpGoussetDiag_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEpGoussetDiag.SetIndex(Me._lblEpGoussetDiag_3, CType(3, Short))
        Me._lblEpGoussetDiag_3.Location = New System.Drawing.Point(10, 33)
        Me._lblEpGoussetDiag_3.Name = "_lblEpGoussetDiag_3"
        Me._lblEpGoussetDiag_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEpGoussetDiag_3.Size = New System.Drawing.Size(93, 14)
        Me._lblEpGoussetDiag_3.TabIndex = 88
        Me._lblEpGoussetDiag_3.Text = "#-669#''Epaisseur"
        '
        '_lblChp_diag_1
        '
        Me._lblChp_diag_1.AutoSize = True
        Me._lblChp_diag_1.BackColor = System.Drawing.Color.Transparent
        Me._lblChp_diag_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblChp_diag_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblChp_diag_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChp_diag.SetIndex(Me._lblChp_diag_1, CType(1, Short))
        Me._lblChp_diag_1.Location = New System.Drawing.Point(10, 14)
        Me._lblChp_diag_1.Name = "_lblChp_diag_1"
        Me._lblChp_diag_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblChp_diag_1.Size = New System.Drawing.Size(38, 14)
        Me._lblChp_diag_1.TabIndex = 87
        Me._lblChp_diag_1.Text = "Chape"
        '
        '__SSDiag_1_TabPage3
        '
        Me.__SSDiag_1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._txtDIAG_ANGLE_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._cmbD_MAT_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._chkD_TOURNE_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._cmdD_SEC_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._lblDIAG_SECTION_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._lblDIAG_ANGLE_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._lblDiag_Mat_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._imgDSEC_Plus_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._imgDSEC_Moins_1)
        Me.__SSDiag_1_TabPage3.Controls.Add(Me._URTF_ROT_2)
        Me.__SSDiag_1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_1_TabPage3.Name = "__SSDiag_1_TabPage3"
        Me.__SSDiag_1_TabPage3.Size = New System.Drawing.Size(461, 179)
        Me.__SSDiag_1_TabPage3.TabIndex = 3
        Me.__SSDiag_1_TabPage3.Text = "Barre"
        Me.__SSDiag_1_TabPage3.UseVisualStyleBackColor = True
        '
        '_txtDIAG_ANGLE_1
        '
        Me._txtDIAG_ANGLE_1.AcceptsReturn = True
        Me._txtDIAG_ANGLE_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_1, CType(1, Short))
        Me._txtDIAG_ANGLE_1.Location = New System.Drawing.Point(69, 52)
        Me._txtDIAG_ANGLE_1.MaxLength = 0
        Me._txtDIAG_ANGLE_1.Name = "_txtDIAG_ANGLE_1"
        Me._txtDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_ANGLE_1.Size = New System.Drawing.Size(73, 20)
        Me._txtDIAG_ANGLE_1.TabIndex = 111
        Me._txtDIAG_ANGLE_1.Tag = "DIAG_ANGLE_1"
        '
        '_cmbD_MAT_1
        '
        Me._cmbD_MAT_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbD_MAT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbD_MAT_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbD_MAT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbD_MAT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_1, CType(1, Short))
        Me._cmbD_MAT_1.Location = New System.Drawing.Point(69, 74)
        Me._cmbD_MAT_1.Name = "_cmbD_MAT_1"
        Me._cmbD_MAT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbD_MAT_1.Size = New System.Drawing.Size(89, 22)
        Me._cmbD_MAT_1.TabIndex = 110
        '
        '_chkD_TOURNE_1
        '
        Me._chkD_TOURNE_1.BackColor = System.Drawing.Color.Transparent
        Me._chkD_TOURNE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkD_TOURNE_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkD_TOURNE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_TOURNE.SetIndex(Me._chkD_TOURNE_1, CType(1, Short))
        Me._chkD_TOURNE_1.Location = New System.Drawing.Point(69, 34)
        Me._chkD_TOURNE_1.Name = "_chkD_TOURNE_1"
        Me._chkD_TOURNE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkD_TOURNE_1.Size = New System.Drawing.Size(65, 15)
        Me._chkD_TOURNE_1.TabIndex = 109
        Me._chkD_TOURNE_1.Tag = "D_TOURNE_2"
        Me._chkD_TOURNE_1.Text = "tourner"
        Me._chkD_TOURNE_1.UseVisualStyleBackColor = False
        '
        '_cmdD_SEC_1
        '
        Me._cmdD_SEC_1.BackColor = System.Drawing.Color.Transparent
        Me._cmdD_SEC_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdD_SEC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdD_SEC_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdD_SEC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_1, CType(1, Short))
        Me._cmdD_SEC_1.Location = New System.Drawing.Point(69, 12)
        Me._cmdD_SEC_1.Name = "_cmdD_SEC_1"
        Me._cmdD_SEC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdD_SEC_1.Size = New System.Drawing.Size(185, 17)
        Me._cmdD_SEC_1.TabIndex = 116
        Me._cmdD_SEC_1.Tag = "DIAG_SECTION_1"
        '
        '_lblDIAG_SECTION_1
        '
        Me._lblDIAG_SECTION_1.AutoSize = True
        Me._lblDIAG_SECTION_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_SECTION_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_SECTION_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_SECTION_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_SECTION.SetIndex(Me._lblDIAG_SECTION_1, CType(1, Short))
        Me._lblDIAG_SECTION_1.Location = New System.Drawing.Point(13, 12)
        Me._lblDIAG_SECTION_1.Name = "_lblDIAG_SECTION_1"
        Me._lblDIAG_SECTION_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_SECTION_1.Size = New System.Drawing.Size(63, 14)
        Me._lblDIAG_SECTION_1.TabIndex = 115
        Me._lblDIAG_SECTION_1.Text = "#-548#''sec"
        '
        '_lblDIAG_ANGLE_1
        '
        Me._lblDIAG_ANGLE_1.AutoSize = True
        Me._lblDIAG_ANGLE_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_ANGLE.SetIndex(Me._lblDIAG_ANGLE_1, CType(1, Short))
        Me._lblDIAG_ANGLE_1.Location = New System.Drawing.Point(13, 52)
        Me._lblDIAG_ANGLE_1.Name = "_lblDIAG_ANGLE_1"
        Me._lblDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_ANGLE_1.Size = New System.Drawing.Size(35, 14)
        Me._lblDIAG_ANGLE_1.TabIndex = 114
        Me._lblDIAG_ANGLE_1.Text = "Angle"
        '
        '_lblDiag_Mat_1
        '
        Me._lblDiag_Mat_1.AutoSize = True
        Me._lblDiag_Mat_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDiag_Mat_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDiag_Mat_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDiag_Mat_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiag_Mat.SetIndex(Me._lblDiag_Mat_1, CType(1, Short))
        Me._lblDiag_Mat_1.Location = New System.Drawing.Point(13, 77)
        Me._lblDiag_Mat_1.Name = "_lblDiag_Mat_1"
        Me._lblDiag_Mat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDiag_Mat_1.Size = New System.Drawing.Size(62, 14)
        Me._lblDiag_Mat_1.TabIndex = 113
        Me._lblDiag_Mat_1.Text = "#-513#''mat"
        '
        '_imgDSEC_Plus_1
        '
        Me._imgDSEC_Plus_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_1, CType(1, Short))
        Me._imgDSEC_Plus_1.Location = New System.Drawing.Point(269, 12)
        Me._imgDSEC_Plus_1.Name = "_imgDSEC_Plus_1"
        Me._imgDSEC_Plus_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Plus_1.TabIndex = 117
        Me._imgDSEC_Plus_1.TabStop = False
        '
        '_imgDSEC_Moins_1
        '
        Me._imgDSEC_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_1, CType(1, Short))
        Me._imgDSEC_Moins_1.Location = New System.Drawing.Point(253, 12)
        Me._imgDSEC_Moins_1.Name = "_imgDSEC_Moins_1"
        Me._imgDSEC_Moins_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Moins_1.TabIndex = 118
        Me._imgDSEC_Moins_1.TabStop = False
        '
        '_URTF_ROT_2
        '
        Me._URTF_ROT_2.AutoSize = True
        Me._URTF_ROT_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_ROT_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_ROT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_ROT_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_ROT.SetIndex(Me._URTF_ROT_2, CType(2, Short))
        Me._URTF_ROT_2.Location = New System.Drawing.Point(148, 55)
        Me._URTF_ROT_2.Name = "_URTF_ROT_2"
        Me._URTF_ROT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_ROT_2.Size = New System.Drawing.Size(60, 14)
        Me._URTF_ROT_2.TabIndex = 112
        Me._URTF_ROT_2.Text = "URTF_ROT"
        '
        '__SSDiag_1_TabPage4
        '
        Me.__SSDiag_1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_1_TabPage4.Controls.Add(Me._lblPGOU_Débord_1)
        Me.__SSDiag_1_TabPage4.Controls.Add(Me._URTF_DIM_18)
        Me.__SSDiag_1_TabPage4.Controls.Add(Me._txtPGOU_Débord_1)
        Me.__SSDiag_1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_1_TabPage4.Name = "__SSDiag_1_TabPage4"
        Me.__SSDiag_1_TabPage4.Size = New System.Drawing.Size(461, 179)
        Me.__SSDiag_1_TabPage4.TabIndex = 4
        Me.__SSDiag_1_TabPage4.Text = "#-762#0''Gousset"
        Me.__SSDiag_1_TabPage4.UseVisualStyleBackColor = True
        '
        '_lblPGOU_Débord_1
        '
        Me._lblPGOU_Débord_1.AutoSize = True
        Me._lblPGOU_Débord_1.BackColor = System.Drawing.Color.Transparent
        Me._lblPGOU_Débord_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPGOU_Débord_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPGOU_Débord_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPGOU_Débord.SetIndex(Me._lblPGOU_Débord_1, CType(1, Short))
        Me._lblPGOU_Débord_1.Location = New System.Drawing.Point(12, 16)
        Me._lblPGOU_Débord_1.Name = "_lblPGOU_Débord_1"
        Me._lblPGOU_Débord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPGOU_Débord_1.Size = New System.Drawing.Size(86, 14)
        Me._lblPGOU_Débord_1.TabIndex = 244
        Me._lblPGOU_Débord_1.Text = "#-777#''Débords"
        '
        '_URTF_DIM_18
        '
        Me._URTF_DIM_18.AutoSize = True
        Me._URTF_DIM_18.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_18, CType(18, Short))
        Me._URTF_DIM_18.Location = New System.Drawing.Point(125, 16)
        Me._URTF_DIM_18.Name = "_URTF_DIM_18"
        Me._URTF_DIM_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_18.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_18.TabIndex = 245
        Me._URTF_DIM_18.Text = "udim3"
        '
        '_txtPGOU_Débord_1
        '
        Me._txtPGOU_Débord_1.AcceptsReturn = True
        Me._txtPGOU_Débord_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPGOU_Débord_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPGOU_Débord_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPGOU_Débord_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPGOU_Débord.SetIndex(Me._txtPGOU_Débord_1, CType(1, Short))
        Me._txtPGOU_Débord_1.Location = New System.Drawing.Point(62, 13)
        Me._txtPGOU_Débord_1.MaxLength = 0
        Me._txtPGOU_Débord_1.Name = "_txtPGOU_Débord_1"
        Me._txtPGOU_Débord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPGOU_Débord_1.Size = New System.Drawing.Size(57, 20)
        Me._txtPGOU_Débord_1.TabIndex = 243
        Me._txtPGOU_Débord_1.Text = "Text1"
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(Me._SSDiag_2)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(472, 259)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "#-778# 3''sec"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        '_SSDiag_2
        '
        Me._SSDiag_2.Controls.Add(Me.__SSDiag_2_TabPage0)
        Me._SSDiag_2.Controls.Add(Me.__SSDiag_2_TabPage1)
        Me._SSDiag_2.Controls.Add(Me.__SSDiag_2_TabPage2)
        Me._SSDiag_2.Controls.Add(Me.__SSDiag_2_TabPage3)
        Me._SSDiag_2.Controls.Add(Me.__SSDiag_2_TabPage4)
        Me._SSDiag_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSDiag.SetIndex(Me._SSDiag_2, CType(2, Short))
        Me._SSDiag_2.ItemSize = New System.Drawing.Size(42, 18)
        Me._SSDiag_2.Location = New System.Drawing.Point(4, 49)
        Me._SSDiag_2.Name = "_SSDiag_2"
        Me._SSDiag_2.SelectedIndex = 4
        Me._SSDiag_2.Size = New System.Drawing.Size(465, 210)
        Me._SSDiag_2.TabIndex = 136
        '
        '__SSDiag_2_TabPage0
        '
        Me.__SSDiag_2_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._cmbDiaBou_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._cmbBOU_NX_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._txtBOU_DX_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._txtBOU_DY_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._cmbBOU_NY_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._txtBOU_P1_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._txtBOU_P2_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._URTF_DIM_15)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblDia_bou_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblBOU_NB_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblBOU_DIST_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblBOU_SUIVANT_X_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblDispoBou_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblBOU_SUIVANT_Y_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblBOU_PINCE1_2)
        Me.__SSDiag_2_TabPage0.Controls.Add(Me._lblPINCE2_2)
        Me.__SSDiag_2_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_2_TabPage0.Name = "__SSDiag_2_TabPage0"
        Me.__SSDiag_2_TabPage0.Size = New System.Drawing.Size(457, 184)
        Me.__SSDiag_2_TabPage0.TabIndex = 0
        Me.__SSDiag_2_TabPage0.Text = "#-613#''bouS"
        Me.__SSDiag_2_TabPage0.UseVisualStyleBackColor = True
        '
        '_cmbDiaBou_2
        '
        Me._cmbDiaBou_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDiaBou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDiaBou_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDiaBou_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDiaBou_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDiaBou.SetIndex(Me._cmbDiaBou_2, CType(2, Short))
        Me._cmbDiaBou_2.Location = New System.Drawing.Point(169, 14)
        Me._cmbDiaBou_2.Name = "_cmbDiaBou_2"
        Me._cmbDiaBou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDiaBou_2.Size = New System.Drawing.Size(49, 22)
        Me._cmbDiaBou_2.TabIndex = 143
        '
        '_cmbBOU_NX_2
        '
        Me._cmbBOU_NX_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBOU_NX_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBOU_NX_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBOU_NX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBOU_NX_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBOU_NX.SetIndex(Me._cmbBOU_NX_2, CType(2, Short))
        Me._cmbBOU_NX_2.Location = New System.Drawing.Point(169, 62)
        Me._cmbBOU_NX_2.Name = "_cmbBOU_NX_2"
        Me._cmbBOU_NX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBOU_NX_2.Size = New System.Drawing.Size(49, 22)
        Me._cmbBOU_NX_2.TabIndex = 142
        '
        '_txtBOU_DX_2
        '
        Me._txtBOU_DX_2.AcceptsReturn = True
        Me._txtBOU_DX_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtBOU_DX_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBOU_DX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBOU_DX_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_DX.SetIndex(Me._txtBOU_DX_2, CType(2, Short))
        Me._txtBOU_DX_2.Location = New System.Drawing.Point(169, 86)
        Me._txtBOU_DX_2.MaxLength = 0
        Me._txtBOU_DX_2.Name = "_txtBOU_DX_2"
        Me._txtBOU_DX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBOU_DX_2.Size = New System.Drawing.Size(49, 20)
        Me._txtBOU_DX_2.TabIndex = 141
        Me._txtBOU_DX_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtBOU_DY_2
        '
        Me._txtBOU_DY_2.AcceptsReturn = True
        Me._txtBOU_DY_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtBOU_DY_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBOU_DY_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBOU_DY_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_DY.SetIndex(Me._txtBOU_DY_2, CType(2, Short))
        Me._txtBOU_DY_2.Location = New System.Drawing.Point(247, 86)
        Me._txtBOU_DY_2.MaxLength = 0
        Me._txtBOU_DY_2.Name = "_txtBOU_DY_2"
        Me._txtBOU_DY_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBOU_DY_2.Size = New System.Drawing.Size(49, 20)
        Me._txtBOU_DY_2.TabIndex = 140
        Me._txtBOU_DY_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmbBOU_NY_2
        '
        Me._cmbBOU_NY_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBOU_NY_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBOU_NY_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBOU_NY_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBOU_NY_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBOU_NY.SetIndex(Me._cmbBOU_NY_2, CType(2, Short))
        Me._cmbBOU_NY_2.Location = New System.Drawing.Point(247, 62)
        Me._cmbBOU_NY_2.Name = "_cmbBOU_NY_2"
        Me._cmbBOU_NY_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBOU_NY_2.Size = New System.Drawing.Size(49, 22)
        Me._cmbBOU_NY_2.TabIndex = 139
        '
        '_txtBOU_P1_2
        '
        Me._txtBOU_P1_2.AcceptsReturn = True
        Me._txtBOU_P1_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtBOU_P1_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBOU_P1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBOU_P1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_P1.SetIndex(Me._txtBOU_P1_2, CType(2, Short))
        Me._txtBOU_P1_2.Location = New System.Drawing.Point(169, 108)
        Me._txtBOU_P1_2.MaxLength = 0
        Me._txtBOU_P1_2.Name = "_txtBOU_P1_2"
        Me._txtBOU_P1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBOU_P1_2.Size = New System.Drawing.Size(49, 20)
        Me._txtBOU_P1_2.TabIndex = 138
        Me._txtBOU_P1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtBOU_P2_2
        '
        Me._txtBOU_P2_2.AcceptsReturn = True
        Me._txtBOU_P2_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtBOU_P2_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBOU_P2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBOU_P2_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBOU_P2.SetIndex(Me._txtBOU_P2_2, CType(2, Short))
        Me._txtBOU_P2_2.Location = New System.Drawing.Point(169, 130)
        Me._txtBOU_P2_2.MaxLength = 0
        Me._txtBOU_P2_2.Name = "_txtBOU_P2_2"
        Me._txtBOU_P2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBOU_P2_2.Size = New System.Drawing.Size(49, 20)
        Me._txtBOU_P2_2.TabIndex = 137
        Me._txtBOU_P2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_URTF_DIM_15
        '
        Me._URTF_DIM_15.AutoSize = True
        Me._URTF_DIM_15.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_15, CType(15, Short))
        Me._URTF_DIM_15.Location = New System.Drawing.Point(302, 89)
        Me._URTF_DIM_15.Name = "_URTF_DIM_15"
        Me._URTF_DIM_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_15.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_15.TabIndex = 206
        Me._URTF_DIM_15.Text = "udim1"
        '
        '_lblDia_bou_2
        '
        Me._lblDia_bou_2.AutoSize = True
        Me._lblDia_bou_2.BackColor = System.Drawing.Color.Transparent
        Me._lblDia_bou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDia_bou_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDia_bou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_bou.SetIndex(Me._lblDia_bou_2, CType(2, Short))
        Me._lblDia_bou_2.Location = New System.Drawing.Point(9, 14)
        Me._lblDia_bou_2.Name = "_lblDia_bou_2"
        Me._lblDia_bou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDia_bou_2.Size = New System.Drawing.Size(86, 14)
        Me._lblDia_bou_2.TabIndex = 151
        Me._lblDia_bou_2.Text = "#-732#''diamètre"
        '
        '_lblBOU_NB_2
        '
        Me._lblBOU_NB_2.AutoSize = True
        Me._lblBOU_NB_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBOU_NB_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBOU_NB_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBOU_NB_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_NB.SetIndex(Me._lblBOU_NB_2, CType(2, Short))
        Me._lblBOU_NB_2.Location = New System.Drawing.Point(9, 65)
        Me._lblBOU_NB_2.Name = "_lblBOU_NB_2"
        Me._lblBOU_NB_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBOU_NB_2.Size = New System.Drawing.Size(44, 14)
        Me._lblBOU_NB_2.TabIndex = 150
        Me._lblBOU_NB_2.Text = "Nombre"
        '
        '_lblBOU_DIST_2
        '
        Me._lblBOU_DIST_2.AutoSize = True
        Me._lblBOU_DIST_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBOU_DIST_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBOU_DIST_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBOU_DIST_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_DIST.SetIndex(Me._lblBOU_DIST_2, CType(2, Short))
        Me._lblBOU_DIST_2.Location = New System.Drawing.Point(9, 86)
        Me._lblBOU_DIST_2.Name = "_lblBOU_DIST_2"
        Me._lblBOU_DIST_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBOU_DIST_2.Size = New System.Drawing.Size(49, 14)
        Me._lblBOU_DIST_2.TabIndex = 149
        Me._lblBOU_DIST_2.Text = "Distance"
        '
        '_lblBOU_SUIVANT_X_2
        '
        Me._lblBOU_SUIVANT_X_2.AutoSize = True
        Me._lblBOU_SUIVANT_X_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBOU_SUIVANT_X_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBOU_SUIVANT_X_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBOU_SUIVANT_X_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_SUIVANT_X.SetIndex(Me._lblBOU_SUIVANT_X_2, CType(2, Short))
        Me._lblBOU_SUIVANT_X_2.Location = New System.Drawing.Point(169, 46)
        Me._lblBOU_SUIVANT_X_2.Name = "_lblBOU_SUIVANT_X_2"
        Me._lblBOU_SUIVANT_X_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBOU_SUIVANT_X_2.Size = New System.Drawing.Size(56, 14)
        Me._lblBOU_SUIVANT_X_2.TabIndex = 148
        Me._lblBOU_SUIVANT_X_2.Text = "Suivant X "
        '
        '_lblDispoBou_2
        '
        Me._lblDispoBou_2.AutoSize = True
        Me._lblDispoBou_2.BackColor = System.Drawing.Color.Transparent
        Me._lblDispoBou_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDispoBou_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDispoBou_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDispoBou.SetIndex(Me._lblDispoBou_2, CType(2, Short))
        Me._lblDispoBou_2.Location = New System.Drawing.Point(9, 46)
        Me._lblDispoBou_2.Name = "_lblDispoBou_2"
        Me._lblDispoBou_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDispoBou_2.Size = New System.Drawing.Size(59, 14)
        Me._lblDispoBou_2.TabIndex = 147
        Me._lblDispoBou_2.Text = "Disposition"
        '
        '_lblBOU_SUIVANT_Y_2
        '
        Me._lblBOU_SUIVANT_Y_2.AutoSize = True
        Me._lblBOU_SUIVANT_Y_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBOU_SUIVANT_Y_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBOU_SUIVANT_Y_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBOU_SUIVANT_Y_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_SUIVANT_Y.SetIndex(Me._lblBOU_SUIVANT_Y_2, CType(2, Short))
        Me._lblBOU_SUIVANT_Y_2.Location = New System.Drawing.Point(247, 46)
        Me._lblBOU_SUIVANT_Y_2.Name = "_lblBOU_SUIVANT_Y_2"
        Me._lblBOU_SUIVANT_Y_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBOU_SUIVANT_Y_2.Size = New System.Drawing.Size(54, 14)
        Me._lblBOU_SUIVANT_Y_2.TabIndex = 146
        Me._lblBOU_SUIVANT_Y_2.Text = "Suivant Y"
        '
        '_lblBOU_PINCE1_2
        '
        Me._lblBOU_PINCE1_2.AutoSize = True
        Me._lblBOU_PINCE1_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBOU_PINCE1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBOU_PINCE1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBOU_PINCE1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU_PINCE1.SetIndex(Me._lblBOU_PINCE1_2, CType(2, Short))
        Me._lblBOU_PINCE1_2.Location = New System.Drawing.Point(9, 111)
        Me._lblBOU_PINCE1_2.Name = "_lblBOU_PINCE1_2"
        Me._lblBOU_PINCE1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBOU_PINCE1_2.Size = New System.Drawing.Size(101, 14)
        Me._lblBOU_PINCE1_2.TabIndex = 145
        Me._lblBOU_PINCE1_2.Text = "Pince Gousset Diag"
        '
        '_lblPINCE2_2
        '
        Me._lblPINCE2_2.AutoSize = True
        Me._lblPINCE2_2.BackColor = System.Drawing.Color.Transparent
        Me._lblPINCE2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPINCE2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPINCE2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPINCE2.SetIndex(Me._lblPINCE2_2, CType(2, Short))
        Me._lblPINCE2_2.Location = New System.Drawing.Point(9, 133)
        Me._lblPINCE2_2.Name = "_lblPINCE2_2"
        Me._lblPINCE2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPINCE2_2.Size = New System.Drawing.Size(113, 14)
        Me._lblPINCE2_2.TabIndex = 144
        Me._lblPINCE2_2.Text = "Pince Gousset Poteau"
        '
        '__SSDiag_2_TabPage1
        '
        Me.__SSDiag_2_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._txtJEU_POT_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._chkGOU_PEN_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._LNG_PEN_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._txtGOU_B_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._txtGOU_H_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._cmbGOU_NB_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._cmbGOU_POS_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._txtGOU_COIN_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._cmbDGOU_MAT_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._txtGOU_E_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me.Label7)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me.Label6)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._lblLNG_PEN_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._lblEpGoussetDiag_4)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._lblGOU_NB_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._Label3_4)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._lblGOU_COIN_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._lblDGOU_MAT_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._lblGOU_POS_2)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._Label1_7)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._URTF_DIM_13)
        Me.__SSDiag_2_TabPage1.Controls.Add(Me._URTF_DIM_12)
        Me.__SSDiag_2_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_2_TabPage1.Name = "__SSDiag_2_TabPage1"
        Me.__SSDiag_2_TabPage1.Size = New System.Drawing.Size(457, 184)
        Me.__SSDiag_2_TabPage1.TabIndex = 1
        Me.__SSDiag_2_TabPage1.Text = "#-762#3''Gousset"
        Me.__SSDiag_2_TabPage1.UseVisualStyleBackColor = True
        '
        '_txtJEU_POT_2
        '
        Me._txtJEU_POT_2.AcceptsReturn = True
        Me._txtJEU_POT_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtJEU_POT_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtJEU_POT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtJEU_POT_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJEU_POT.SetIndex(Me._txtJEU_POT_2, CType(2, Short))
        Me._txtJEU_POT_2.Location = New System.Drawing.Point(108, 81)
        Me._txtJEU_POT_2.MaxLength = 0
        Me._txtJEU_POT_2.Name = "_txtJEU_POT_2"
        Me._txtJEU_POT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtJEU_POT_2.Size = New System.Drawing.Size(49, 20)
        Me._txtJEU_POT_2.TabIndex = 200
        Me._txtJEU_POT_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_chkGOU_PEN_2
        '
        Me._chkGOU_PEN_2.BackColor = System.Drawing.Color.Transparent
        Me._chkGOU_PEN_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkGOU_PEN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkGOU_PEN_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGOU_PEN.SetIndex(Me._chkGOU_PEN_2, CType(2, Short))
        Me._chkGOU_PEN_2.Location = New System.Drawing.Point(8, 147)
        Me._chkGOU_PEN_2.Name = "_chkGOU_PEN_2"
        Me._chkGOU_PEN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkGOU_PEN_2.Size = New System.Drawing.Size(121, 17)
        Me._chkGOU_PEN_2.TabIndex = 160
        Me._chkGOU_PEN_2.Text = "Gousset Pénétrant"
        Me._chkGOU_PEN_2.UseVisualStyleBackColor = False
        '
        '_LNG_PEN_2
        '
        Me._LNG_PEN_2.AcceptsReturn = True
        Me._LNG_PEN_2.BackColor = System.Drawing.SystemColors.Window
        Me._LNG_PEN_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._LNG_PEN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LNG_PEN_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LNG_PEN.SetIndex(Me._LNG_PEN_2, CType(2, Short))
        Me._LNG_PEN_2.Location = New System.Drawing.Point(316, 147)
        Me._LNG_PEN_2.MaxLength = 0
        Me._LNG_PEN_2.Name = "_LNG_PEN_2"
        Me._LNG_PEN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LNG_PEN_2.Size = New System.Drawing.Size(41, 20)
        Me._LNG_PEN_2.TabIndex = 159
        '
        '_txtGOU_B_2
        '
        Me._txtGOU_B_2.AcceptsReturn = True
        Me._txtGOU_B_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtGOU_B_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtGOU_B_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtGOU_B_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGOU_B.SetIndex(Me._txtGOU_B_2, CType(2, Short))
        Me._txtGOU_B_2.Location = New System.Drawing.Point(108, 37)
        Me._txtGOU_B_2.MaxLength = 0
        Me._txtGOU_B_2.Name = "_txtGOU_B_2"
        Me._txtGOU_B_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtGOU_B_2.Size = New System.Drawing.Size(49, 20)
        Me._txtGOU_B_2.TabIndex = 158
        Me._txtGOU_B_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtGOU_H_2
        '
        Me._txtGOU_H_2.AcceptsReturn = True
        Me._txtGOU_H_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtGOU_H_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtGOU_H_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtGOU_H_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGOU_H.SetIndex(Me._txtGOU_H_2, CType(2, Short))
        Me._txtGOU_H_2.Location = New System.Drawing.Point(108, 59)
        Me._txtGOU_H_2.MaxLength = 0
        Me._txtGOU_H_2.Name = "_txtGOU_H_2"
        Me._txtGOU_H_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtGOU_H_2.Size = New System.Drawing.Size(49, 20)
        Me._txtGOU_H_2.TabIndex = 157
        Me._txtGOU_H_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmbGOU_NB_2
        '
        Me._cmbGOU_NB_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbGOU_NB_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbGOU_NB_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbGOU_NB_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbGOU_NB_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGOU_NB.SetIndex(Me._cmbGOU_NB_2, CType(2, Short))
        Me._cmbGOU_NB_2.Location = New System.Drawing.Point(300, 39)
        Me._cmbGOU_NB_2.Name = "_cmbGOU_NB_2"
        Me._cmbGOU_NB_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbGOU_NB_2.Size = New System.Drawing.Size(57, 22)
        Me._cmbGOU_NB_2.TabIndex = 156
        Me._cmbGOU_NB_2.Visible = False
        '
        '_cmbGOU_POS_2
        '
        Me._cmbGOU_POS_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbGOU_POS_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbGOU_POS_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbGOU_POS_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbGOU_POS_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGOU_POS.SetIndex(Me._cmbGOU_POS_2, CType(2, Short))
        Me._cmbGOU_POS_2.Location = New System.Drawing.Point(300, 63)
        Me._cmbGOU_POS_2.Name = "_cmbGOU_POS_2"
        Me._cmbGOU_POS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbGOU_POS_2.Size = New System.Drawing.Size(57, 22)
        Me._cmbGOU_POS_2.TabIndex = 155
        Me._cmbGOU_POS_2.Visible = False
        '
        '_txtGOU_COIN_2
        '
        Me._txtGOU_COIN_2.AcceptsReturn = True
        Me._txtGOU_COIN_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtGOU_COIN_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtGOU_COIN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtGOU_COIN_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGOU_COIN.SetIndex(Me._txtGOU_COIN_2, CType(2, Short))
        Me._txtGOU_COIN_2.Location = New System.Drawing.Point(108, 103)
        Me._txtGOU_COIN_2.MaxLength = 0
        Me._txtGOU_COIN_2.Name = "_txtGOU_COIN_2"
        Me._txtGOU_COIN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtGOU_COIN_2.Size = New System.Drawing.Size(49, 20)
        Me._txtGOU_COIN_2.TabIndex = 154
        '
        '_cmbDGOU_MAT_2
        '
        Me._cmbDGOU_MAT_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDGOU_MAT_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDGOU_MAT_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDGOU_MAT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDGOU_MAT_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDGOU_MAT.SetIndex(Me._cmbDGOU_MAT_2, CType(2, Short))
        Me._cmbDGOU_MAT_2.Location = New System.Drawing.Point(300, 15)
        Me._cmbDGOU_MAT_2.Name = "_cmbDGOU_MAT_2"
        Me._cmbDGOU_MAT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDGOU_MAT_2.Size = New System.Drawing.Size(81, 22)
        Me._cmbDGOU_MAT_2.TabIndex = 153
        '
        '_txtGOU_E_2
        '
        Me._txtGOU_E_2.AcceptsReturn = True
        Me._txtGOU_E_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtGOU_E_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtGOU_E_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtGOU_E_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGOU_E.SetIndex(Me._txtGOU_E_2, CType(2, Short))
        Me._txtGOU_E_2.Location = New System.Drawing.Point(108, 15)
        Me._txtGOU_E_2.MaxLength = 0
        Me._txtGOU_E_2.Name = "_txtGOU_E_2"
        Me._txtGOU_E_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtGOU_E_2.Size = New System.Drawing.Size(49, 20)
        Me._txtGOU_E_2.TabIndex = 152
        Me._txtGOU_E_2.Text = "Text1"
        Me._txtGOU_E_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(24, 14)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "Jeu"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(20, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 1)
        Me.Label6.TabIndex = 201
        Me.Label6.Text = "Label6"
        '
        '_lblLNG_PEN_2
        '
        Me._lblLNG_PEN_2.AutoSize = True
        Me._lblLNG_PEN_2.BackColor = System.Drawing.Color.Transparent
        Me._lblLNG_PEN_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLNG_PEN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLNG_PEN_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLNG_PEN.SetIndex(Me._lblLNG_PEN_2, CType(2, Short))
        Me._lblLNG_PEN_2.Location = New System.Drawing.Point(188, 147)
        Me._lblLNG_PEN_2.Name = "_lblLNG_PEN_2"
        Me._lblLNG_PEN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLNG_PEN_2.Size = New System.Drawing.Size(125, 14)
        Me._lblLNG_PEN_2.TabIndex = 170
        Me._lblLNG_PEN_2.Text = "Longueur de pénétration"
        '
        '_lblEpGoussetDiag_4
        '
        Me._lblEpGoussetDiag_4.AutoSize = True
        Me._lblEpGoussetDiag_4.BackColor = System.Drawing.Color.Transparent
        Me._lblEpGoussetDiag_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEpGoussetDiag_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEpGoussetDiag_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEpGoussetDiag.SetIndex(Me._lblEpGoussetDiag_4, CType(4, Short))
        Me._lblEpGoussetDiag_4.Location = New System.Drawing.Point(12, 18)
        Me._lblEpGoussetDiag_4.Name = "_lblEpGoussetDiag_4"
        Me._lblEpGoussetDiag_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEpGoussetDiag_4.Size = New System.Drawing.Size(93, 14)
        Me._lblEpGoussetDiag_4.TabIndex = 169
        Me._lblEpGoussetDiag_4.Text = "#-669#''Epaisseur"
        '
        '_lblGOU_NB_2
        '
        Me._lblGOU_NB_2.AutoSize = True
        Me._lblGOU_NB_2.BackColor = System.Drawing.Color.Transparent
        Me._lblGOU_NB_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGOU_NB_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGOU_NB_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGOU_NB.SetIndex(Me._lblGOU_NB_2, CType(2, Short))
        Me._lblGOU_NB_2.Location = New System.Drawing.Point(237, 42)
        Me._lblGOU_NB_2.Name = "_lblGOU_NB_2"
        Me._lblGOU_NB_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGOU_NB_2.Size = New System.Drawing.Size(44, 14)
        Me._lblGOU_NB_2.TabIndex = 168
        Me._lblGOU_NB_2.Text = "Nombre"
        Me._lblGOU_NB_2.Visible = False
        '
        '_Label3_4
        '
        Me._Label3_4.AutoSize = True
        Me._Label3_4.BackColor = System.Drawing.Color.Transparent
        Me._Label3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_4, CType(4, Short))
        Me._Label3_4.Location = New System.Drawing.Point(12, 39)
        Me._Label3_4.Name = "_Label3_4"
        Me._Label3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_4.Size = New System.Drawing.Size(91, 14)
        Me._Label3_4.TabIndex = 167
        Me._Label3_4.Text = "#-654#''Longueur"
        '
        '_lblGOU_COIN_2
        '
        Me._lblGOU_COIN_2.AutoSize = True
        Me._lblGOU_COIN_2.BackColor = System.Drawing.Color.Transparent
        Me._lblGOU_COIN_2.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region
End Class
