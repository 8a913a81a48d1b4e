Partial Class BL10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Me._SSDiag_1.Controls.Add(__SSDiag_1_TabPage0)
		Me._SSDiag_1.Controls.Add(__SSDiag_1_TabPage1)
		Me._SSDiag_1.Controls.Add(__SSDiag_1_TabPage2)
		Me._SSDiag_1.Controls.Add(__SSDiag_1_TabPage3)
		Me._SSDiag_1.Controls.Add(__SSDiag_1_TabPage4)
		Me._SSDiag_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSDiag.SetIndex(_SSDiag_1, CType(1, Short))
		Me._SSDiag_1.ItemSize = New System.Drawing.Size(42, 18)
		Me._SSDiag_1.Location = New System.Drawing.Point(3, 51)
		Me._SSDiag_1.Name = "_SSDiag_1"
		Me._SSDiag_1.SelectedIndex = 4
		Me._SSDiag_1.Size = New System.Drawing.Size(469, 205)
		Me._SSDiag_1.TabIndex = 66
		Me.__SSDiag_1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_1_TabPage0.Controls.Add(_txtBOU_DX_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_txtBOU_P2_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_txtBOU_P1_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_cmbBOU_NY_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_txtBOU_DY_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_cmbBOU_NX_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_cmbDiaBou_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_URTF_DIM_8)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblPINCE2_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblBOU_PINCE1_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblBOU_SUIVANT_Y_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblDispoBou_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblBOU_SUIVANT_X_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblBOU_DIST_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblBOU_NB_1)
		Me.__SSDiag_1_TabPage0.Controls.Add(_lblDia_bou_1)
		Me.__SSDiag_1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_1_TabPage0.Name = "__SSDiag_1_TabPage0"
		Me.__SSDiag_1_TabPage0.Size = New System.Drawing.Size(461, 179)
		Me.__SSDiag_1_TabPage0.TabIndex = 0
		Me.__SSDiag_1_TabPage0.Text = "#-613#''bouS"
		Me.__SSDiag_1_TabPage0.UseVisualStyleBackColor = True
		Me._txtBOU_DX_1.AcceptsReturn = True
		Me._txtBOU_DX_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_DX_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_DX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_DX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DX.SetIndex(_txtBOU_DX_1, CType(1, Short))
		Me._txtBOU_DX_1.Location = New System.Drawing.Point(173, 79)
		Me._txtBOU_DX_1.MaxLength = 0
		Me._txtBOU_DX_1.Name = "_txtBOU_DX_1"
		Me._txtBOU_DX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_DX_1.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_DX_1.TabIndex = 171
		Me._txtBOU_DX_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBOU_P2_1.AcceptsReturn = True
		Me._txtBOU_P2_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_P2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_P2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_P2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_P2.SetIndex(_txtBOU_P2_1, CType(1, Short))
		Me._txtBOU_P2_1.Location = New System.Drawing.Point(173, 123)
		Me._txtBOU_P2_1.MaxLength = 0
		Me._txtBOU_P2_1.Name = "_txtBOU_P2_1"
		Me._txtBOU_P2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_P2_1.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_P2_1.TabIndex = 85
		Me._txtBOU_P2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBOU_P1_1.AcceptsReturn = True
		Me._txtBOU_P1_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_P1_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_P1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_P1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_P1.SetIndex(_txtBOU_P1_1, CType(1, Short))
		Me._txtBOU_P1_1.Location = New System.Drawing.Point(173, 101)
		Me._txtBOU_P1_1.MaxLength = 0
		Me._txtBOU_P1_1.Name = "_txtBOU_P1_1"
		Me._txtBOU_P1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_P1_1.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_P1_1.TabIndex = 84
		Me._txtBOU_P1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBOU_NY_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBOU_NY_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBOU_NY_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBOU_NY_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBOU_NY_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBOU_NY.SetIndex(_cmbBOU_NY_1, CType(1, Short))
		Me._cmbBOU_NY_1.Location = New System.Drawing.Point(237, 55)
		Me._cmbBOU_NY_1.Name = "_cmbBOU_NY_1"
		Me._cmbBOU_NY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBOU_NY_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbBOU_NY_1.TabIndex = 83
		Me._txtBOU_DY_1.AcceptsReturn = True
		Me._txtBOU_DY_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBOU_DY_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBOU_DY_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBOU_DY_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBOU_DY.SetIndex(_txtBOU_DY_1, CType(1, Short))
		Me._txtBOU_DY_1.Location = New System.Drawing.Point(237, 79)
		Me._txtBOU_DY_1.MaxLength = 0
		Me._txtBOU_DY_1.Name = "_txtBOU_DY_1"
		Me._txtBOU_DY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBOU_DY_1.Size = New System.Drawing.Size(49, 20)
		Me._txtBOU_DY_1.TabIndex = 82
		Me._txtBOU_DY_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBOU_NX_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBOU_NX_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBOU_NX_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBOU_NX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBOU_NX_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBOU_NX.SetIndex(_cmbBOU_NX_1, CType(1, Short))
		Me._cmbBOU_NX_1.Location = New System.Drawing.Point(173, 55)
		Me._cmbBOU_NX_1.Name = "_cmbBOU_NX_1"
		Me._cmbBOU_NX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBOU_NX_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbBOU_NX_1.TabIndex = 81
		Me._cmbDiaBou_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDiaBou_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDiaBou_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDiaBou_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDiaBou_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDiaBou.SetIndex(_cmbDiaBou_1, CType(1, Short))
		Me._cmbDiaBou_1.Location = New System.Drawing.Point(173, 14)
		Me._cmbDiaBou_1.Name = "_cmbDiaBou_1"
		Me._cmbDiaBou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDiaBou_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbDiaBou_1.TabIndex = 67
		Me._URTF_DIM_8.AutoSize = True
		Me._URTF_DIM_8.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_8, CType(8, Short))
		Me._URTF_DIM_8.Location = New System.Drawing.Point(292, 82)
		Me._URTF_DIM_8.Name = "_URTF_DIM_8"
		Me._URTF_DIM_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_8.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_8.TabIndex = 205
		Me._URTF_DIM_8.Text = "udim1"
		Me._lblPINCE2_1.AutoSize = True
		Me._lblPINCE2_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPINCE2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPINCE2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPINCE2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPINCE2.SetIndex(_lblPINCE2_1, CType(1, Short))
		Me._lblPINCE2_1.Location = New System.Drawing.Point(13, 126)
		Me._lblPINCE2_1.Name = "_lblPINCE2_1"
		Me._lblPINCE2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPINCE2_1.Size = New System.Drawing.Size(113, 14)
		Me._lblPINCE2_1.TabIndex = 108
		Me._lblPINCE2_1.Text = "Pince Gousset Poteau"
		Me._lblBOU_PINCE1_1.AutoSize = True
		Me._lblBOU_PINCE1_1.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_PINCE1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_PINCE1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_PINCE1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_PINCE1.SetIndex(_lblBOU_PINCE1_1, CType(1, Short))
		Me._lblBOU_PINCE1_1.Location = New System.Drawing.Point(13, 104)
		Me._lblBOU_PINCE1_1.Name = "_lblBOU_PINCE1_1"
		Me._lblBOU_PINCE1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_PINCE1_1.Size = New System.Drawing.Size(101, 14)
		Me._lblBOU_PINCE1_1.TabIndex = 107
		Me._lblBOU_PINCE1_1.Text = "Pince Gousset Diag"
		Me._lblBOU_SUIVANT_Y_1.AutoSize = True
		Me._lblBOU_SUIVANT_Y_1.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_SUIVANT_Y_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_SUIVANT_Y_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_SUIVANT_Y_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_SUIVANT_Y.SetIndex(_lblBOU_SUIVANT_Y_1, CType(1, Short))
		Me._lblBOU_SUIVANT_Y_1.Location = New System.Drawing.Point(237, 39)
		Me._lblBOU_SUIVANT_Y_1.Name = "_lblBOU_SUIVANT_Y_1"
		Me._lblBOU_SUIVANT_Y_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_SUIVANT_Y_1.Size = New System.Drawing.Size(54, 14)
		Me._lblBOU_SUIVANT_Y_1.TabIndex = 106
		Me._lblBOU_SUIVANT_Y_1.Text = "Suivant Y"
		Me._lblDispoBou_1.AutoSize = True
		Me._lblDispoBou_1.BackColor = System.Drawing.Color.Transparent
		Me._lblDispoBou_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDispoBou_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDispoBou_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDispoBou.SetIndex(_lblDispoBou_1, CType(1, Short))
		Me._lblDispoBou_1.Location = New System.Drawing.Point(13, 39)
		Me._lblDispoBou_1.Name = "_lblDispoBou_1"
		Me._lblDispoBou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDispoBou_1.Size = New System.Drawing.Size(59, 14)
		Me._lblDispoBou_1.TabIndex = 105
		Me._lblDispoBou_1.Text = "Disposition"
		Me._lblBOU_SUIVANT_X_1.AutoSize = True
		Me._lblBOU_SUIVANT_X_1.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_SUIVANT_X_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_SUIVANT_X_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_SUIVANT_X_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_SUIVANT_X.SetIndex(_lblBOU_SUIVANT_X_1, CType(1, Short))
		Me._lblBOU_SUIVANT_X_1.Location = New System.Drawing.Point(173, 39)
		Me._lblBOU_SUIVANT_X_1.Name = "_lblBOU_SUIVANT_X_1"
		Me._lblBOU_SUIVANT_X_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_SUIVANT_X_1.Size = New System.Drawing.Size(56, 14)
		Me._lblBOU_SUIVANT_X_1.TabIndex = 104
		Me._lblBOU_SUIVANT_X_1.Text = "Suivant X "
		Me._lblBOU_DIST_1.AutoSize = True
		Me._lblBOU_DIST_1.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_DIST_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_DIST_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_DIST_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_DIST.SetIndex(_lblBOU_DIST_1, CType(1, Short))
		Me._lblBOU_DIST_1.Location = New System.Drawing.Point(13, 82)
		Me._lblBOU_DIST_1.Name = "_lblBOU_DIST_1"
		Me._lblBOU_DIST_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_DIST_1.Size = New System.Drawing.Size(49, 14)
		Me._lblBOU_DIST_1.TabIndex = 103
		Me._lblBOU_DIST_1.Text = "Distance"
		Me._lblBOU_NB_1.AutoSize = True
		Me._lblBOU_NB_1.BackColor = System.Drawing.Color.Transparent
		Me._lblBOU_NB_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblBOU_NB_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblBOU_NB_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBOU_NB.SetIndex(_lblBOU_NB_1, CType(1, Short))
		Me._lblBOU_NB_1.Location = New System.Drawing.Point(13, 58)
		Me._lblBOU_NB_1.Name = "_lblBOU_NB_1"
		Me._lblBOU_NB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblBOU_NB_1.Size = New System.Drawing.Size(44, 14)
		Me._lblBOU_NB_1.TabIndex = 102
		Me._lblBOU_NB_1.Text = "Nombre"
		Me._lblDia_bou_1.AutoSize = True
		Me._lblDia_bou_1.BackColor = System.Drawing.Color.Transparent
		Me._lblDia_bou_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDia_bou_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDia_bou_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDia_bou.SetIndex(_lblDia_bou_1, CType(1, Short))
		Me._lblDia_bou_1.Location = New System.Drawing.Point(13, 17)
		Me._lblDia_bou_1.Name = "_lblDia_bou_1"
		Me._lblDia_bou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDia_bou_1.Size = New System.Drawing.Size(86, 14)
		Me._lblDia_bou_1.TabIndex = 86
		Me._lblDia_bou_1.Text = "#-732#''diamètre"
		Me.__SSDiag_1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_1_TabPage1.Controls.Add(_txtJEU_POT_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_txtGOU_E_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_cmbDGOU_MAT_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_txtGOU_COIN_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_cmbGOU_POS_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_cmbGOU_NB_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_txtGOU_H_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_txtGOU_B_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_LNG_PEN_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_chkGOU_PEN_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(Label5)
		Me.__SSDiag_1_TabPage1.Controls.Add(_URTF_DIM_10)
		Me.__SSDiag_1_TabPage1.Controls.Add(_URTF_DIM_3)
		Me.__SSDiag_1_TabPage1.Controls.Add(_Label1_6)
		Me.__SSDiag_1_TabPage1.Controls.Add(_lblGOU_POS_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_lblDGOU_MAT_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_lblGOU_COIN_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_Label3_2)
		Me.__SSDiag_1_TabPage1.Controls.Add(_lblGOU_NB_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_lblEpGoussetDiag_1)
		Me.__SSDiag_1_TabPage1.Controls.Add(_lblLNG_PEN_1)
		Me.__SSDiag_1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_1_TabPage1.Name = "__SSDiag_1_TabPage1"
		Me.__SSDiag_1_TabPage1.Size = New System.Drawing.Size(461, 179)
		Me.__SSDiag_1_TabPage1.TabIndex = 1
		Me.__SSDiag_1_TabPage1.Text = "#-762#2''Gousset"
		Me.__SSDiag_1_TabPage1.UseVisualStyleBackColor = True
		Me._txtJEU_POT_1.AcceptsReturn = True
		Me._txtJEU_POT_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJEU_POT_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJEU_POT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJEU_POT_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJEU_POT.SetIndex(_txtJEU_POT_1, CType(1, Short))
		Me._txtJEU_POT_1.Location = New System.Drawing.Point(108, 79)
		Me._txtJEU_POT_1.MaxLength = 0
		Me._txtJEU_POT_1.Name = "_txtJEU_POT_1"
		Me._txtJEU_POT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJEU_POT_1.Size = New System.Drawing.Size(49, 20)
		Me._txtJEU_POT_1.TabIndex = 198
		Me._txtJEU_POT_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtGOU_E_1.AcceptsReturn = True
		Me._txtGOU_E_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_E_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_E_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_E_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_E.SetIndex(_txtGOU_E_1, CType(1, Short))
		Me._txtGOU_E_1.Location = New System.Drawing.Point(108, 13)
		Me._txtGOU_E_1.MaxLength = 0
		Me._txtGOU_E_1.Name = "_txtGOU_E_1"
		Me._txtGOU_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_E_1.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_E_1.TabIndex = 124
		Me._txtGOU_E_1.Text = "Text1"
		Me._txtGOU_E_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbDGOU_MAT_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDGOU_MAT_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDGOU_MAT_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDGOU_MAT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDGOU_MAT_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDGOU_MAT.SetIndex(_cmbDGOU_MAT_1, CType(1, Short))
		Me._cmbDGOU_MAT_1.Location = New System.Drawing.Point(300, 13)
		Me._cmbDGOU_MAT_1.Name = "_cmbDGOU_MAT_1"
		Me._cmbDGOU_MAT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDGOU_MAT_1.Size = New System.Drawing.Size(81, 22)
		Me._cmbDGOU_MAT_1.TabIndex = 80
		Me._txtGOU_COIN_1.AcceptsReturn = True
		Me._txtGOU_COIN_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_COIN_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_COIN_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_COIN_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_COIN.SetIndex(_txtGOU_COIN_1, CType(1, Short))
		Me._txtGOU_COIN_1.Location = New System.Drawing.Point(108, 101)
		Me._txtGOU_COIN_1.MaxLength = 0
		Me._txtGOU_COIN_1.Name = "_txtGOU_COIN_1"
		Me._txtGOU_COIN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_COIN_1.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_COIN_1.TabIndex = 79
		Me._cmbGOU_POS_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbGOU_POS_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbGOU_POS_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbGOU_POS_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbGOU_POS_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbGOU_POS.SetIndex(_cmbGOU_POS_1, CType(1, Short))
		Me._cmbGOU_POS_1.Location = New System.Drawing.Point(300, 61)
		Me._cmbGOU_POS_1.Name = "_cmbGOU_POS_1"
		Me._cmbGOU_POS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbGOU_POS_1.Size = New System.Drawing.Size(57, 22)
		Me._cmbGOU_POS_1.TabIndex = 78
		Me._cmbGOU_POS_1.Visible = False
		Me._cmbGOU_NB_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbGOU_NB_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbGOU_NB_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbGOU_NB_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbGOU_NB_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbGOU_NB.SetIndex(_cmbGOU_NB_1, CType(1, Short))
		Me._cmbGOU_NB_1.Location = New System.Drawing.Point(300, 37)
		Me._cmbGOU_NB_1.Name = "_cmbGOU_NB_1"
		Me._cmbGOU_NB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbGOU_NB_1.Size = New System.Drawing.Size(57, 22)
		Me._cmbGOU_NB_1.TabIndex = 77
		Me._cmbGOU_NB_1.Visible = False
		Me._txtGOU_H_1.AcceptsReturn = True
		Me._txtGOU_H_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_H_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_H_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_H_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_H.SetIndex(_txtGOU_H_1, CType(1, Short))
		Me._txtGOU_H_1.Location = New System.Drawing.Point(108, 57)
		Me._txtGOU_H_1.MaxLength = 0
		Me._txtGOU_H_1.Name = "_txtGOU_H_1"
		Me._txtGOU_H_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_H_1.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_H_1.TabIndex = 76
		Me._txtGOU_H_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtGOU_B_1.AcceptsReturn = True
		Me._txtGOU_B_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_B_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_B_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_B_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_B.SetIndex(_txtGOU_B_1, CType(1, Short))
		Me._txtGOU_B_1.Location = New System.Drawing.Point(108, 35)
		Me._txtGOU_B_1.MaxLength = 0
		Me._txtGOU_B_1.Name = "_txtGOU_B_1"
		Me._txtGOU_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_B_1.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_B_1.TabIndex = 75
		Me._txtGOU_B_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._LNG_PEN_1.AcceptsReturn = True
		Me._LNG_PEN_1.BackColor = System.Drawing.SystemColors.Window
		Me._LNG_PEN_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._LNG_PEN_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LNG_PEN_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LNG_PEN.SetIndex(_LNG_PEN_1, CType(1, Short))
		Me._LNG_PEN_1.Location = New System.Drawing.Point(296, 130)
		Me._LNG_PEN_1.MaxLength = 0
		Me._LNG_PEN_1.Name = "_LNG_PEN_1"
		Me._LNG_PEN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LNG_PEN_1.Size = New System.Drawing.Size(41, 20)
		Me._LNG_PEN_1.TabIndex = 74
		Me._chkGOU_PEN_1.BackColor = System.Drawing.Color.Transparent
		Me._chkGOU_PEN_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGOU_PEN_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGOU_PEN_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGOU_PEN.SetIndex(_chkGOU_PEN_1, CType(1, Short))
		Me._chkGOU_PEN_1.Location = New System.Drawing.Point(4, 133)
		Me._chkGOU_PEN_1.Name = "_chkGOU_PEN_1"
		Me._chkGOU_PEN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGOU_PEN_1.Size = New System.Drawing.Size(121, 17)
		Me._chkGOU_PEN_1.TabIndex = 73
		Me._chkGOU_PEN_1.Text = "Gousset Pénétrant"
		Me._chkGOU_PEN_1.UseVisualStyleBackColor = False
		Label5.AutoSize = True
		Label5.BackColor = System.Drawing.Color.Transparent
		Label5.Cursor = System.Windows.Forms.Cursors.Default
		Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Label5.Location = New System.Drawing.Point(9, 82)
		Label5.Name = "Label5"
		Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label5.Size = New System.Drawing.Size(24, 14)
		Label5.TabIndex = 199
		Label5.Text = "Jeu"
		Me._URTF_DIM_10.AutoSize = True
		Me._URTF_DIM_10.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_10, CType(10, Short))
		Me._URTF_DIM_10.Location = New System.Drawing.Point(354, 133)
		Me._URTF_DIM_10.Name = "_URTF_DIM_10"
		Me._URTF_DIM_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_10.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIM_10.TabIndex = 131
		Me._URTF_DIM_10.Text = "udim10"
		Me._URTF_DIM_3.AutoSize = True
		Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_3, CType(3, Short))
		Me._URTF_DIM_3.Location = New System.Drawing.Point(163, 16)
		Me._URTF_DIM_3.Name = "_URTF_DIM_3"
		Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_3.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_3.TabIndex = 122
		Me._URTF_DIM_3.Text = "udim2"
		Me._Label1_6.AutoSize = True
		Me._Label1_6.BackColor = System.Drawing.Color.Transparent
		Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_6, CType(6, Short))
		Me._Label1_6.Location = New System.Drawing.Point(9, 60)
		Me._Label1_6.Name = "_Label1_6"
		Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_6.Size = New System.Drawing.Size(83, 14)
		Me._Label1_6.TabIndex = 120
		Me._Label1_6.Text = "#-715#''Largeur"
		Me._lblGOU_POS_1.AutoSize = True
		Me._lblGOU_POS_1.BackColor = System.Drawing.Color.Transparent
		Me._lblGOU_POS_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGOU_POS_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGOU_POS_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_POS.SetIndex(_lblGOU_POS_1, CType(1, Short))
		Me._lblGOU_POS_1.Location = New System.Drawing.Point(237, 64)
		Me._lblGOU_POS_1.Name = "_lblGOU_POS_1"
		Me._lblGOU_POS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGOU_POS_1.Size = New System.Drawing.Size(44, 14)
		Me._lblGOU_POS_1.TabIndex = 119
		Me._lblGOU_POS_1.Text = "Position"
		Me._lblGOU_POS_1.Visible = False
		Me._lblDGOU_MAT_1.AutoSize = True
		Me._lblDGOU_MAT_1.BackColor = System.Drawing.Color.Transparent
		Me._lblDGOU_MAT_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDGOU_MAT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDGOU_MAT_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDGOU_MAT.SetIndex(_lblDGOU_MAT_1, CType(1, Short))
		Me._lblDGOU_MAT_1.Location = New System.Drawing.Point(237, 16)
		Me._lblDGOU_MAT_1.Name = "_lblDGOU_MAT_1"
		Me._lblDGOU_MAT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDGOU_MAT_1.Size = New System.Drawing.Size(62, 14)
		Me._lblDGOU_MAT_1.TabIndex = 101
		Me._lblDGOU_MAT_1.Text = "#-513#''mat"
		Me._lblGOU_COIN_1.AutoSize = True
		Me._lblGOU_COIN_1.BackColor = System.Drawing.Color.Transparent
		Me._lblGOU_COIN_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGOU_COIN_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGOU_COIN_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_COIN.SetIndex(_lblGOU_COIN_1, CType(1, Short))
		Me._lblGOU_COIN_1.Location = New System.Drawing.Point(9, 104)
		Me._lblGOU_COIN_1.Name = "_lblGOU_COIN_1"
		Me._lblGOU_COIN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGOU_COIN_1.Size = New System.Drawing.Size(60, 14)
		Me._lblGOU_COIN_1.TabIndex = 100
		Me._lblGOU_COIN_1.Text = "Chanfreins"
		Me._Label3_2.AutoSize = True
		Me._Label3_2.BackColor = System.Drawing.Color.Transparent
		Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(_Label3_2, CType(2, Short))
		Me._Label3_2.Location = New System.Drawing.Point(9, 38)
		Me._Label3_2.Name = "_Label3_2"
		Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_2.Size = New System.Drawing.Size(91, 14)
		Me._Label3_2.TabIndex = 99
		Me._Label3_2.Text = "#-654#''Longueur"
		Me._lblGOU_NB_1.AutoSize = True
		Me._lblGOU_NB_1.BackColor = System.Drawing.Color.Transparent
		Me._lblGOU_NB_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGOU_NB_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGOU_NB_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_NB.SetIndex(_lblGOU_NB_1, CType(1, Short))
		Me._lblGOU_NB_1.Location = New System.Drawing.Point(237, 40)
		Me._lblGOU_NB_1.Name = "_lblGOU_NB_1"
		Me._lblGOU_NB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGOU_NB_1.Size = New System.Drawing.Size(44, 14)
		Me._lblGOU_NB_1.TabIndex = 97
		Me._lblGOU_NB_1.Text = "Nombre"
		Me._lblGOU_NB_1.Visible = False
		Me._lblEpGoussetDiag_1.AutoSize = True
		Me._lblEpGoussetDiag_1.BackColor = System.Drawing.Color.Transparent
		Me._lblEpGoussetDiag_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblEpGoussetDiag_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblEpGoussetDiag_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEpGoussetDiag.SetIndex(_lblEpGoussetDiag_1, CType(1, Short))
		Me._lblEpGoussetDiag_1.Location = New System.Drawing.Point(9, 16)
		Me._lblEpGoussetDiag_1.Name = "_lblEpGoussetDiag_1"
		Me._lblEpGoussetDiag_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblEpGoussetDiag_1.Size = New System.Drawing.Size(93, 14)
		Me._lblEpGoussetDiag_1.TabIndex = 96
		Me._lblEpGoussetDiag_1.Text = "#-669#''Epaisseur"
		Me._lblLNG_PEN_1.AutoSize = True
		Me._lblLNG_PEN_1.BackColor = System.Drawing.Color.Transparent
		Me._lblLNG_PEN_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLNG_PEN_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLNG_PEN_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLNG_PEN.SetIndex(_lblLNG_PEN_1, CType(1, Short))
		Me._lblLNG_PEN_1.Location = New System.Drawing.Point(165, 133)
		Me._lblLNG_PEN_1.Name = "_lblLNG_PEN_1"
		Me._lblLNG_PEN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLNG_PEN_1.Size = New System.Drawing.Size(125, 14)
		Me._lblLNG_PEN_1.TabIndex = 95
		Me._lblLNG_PEN_1.Text = "Longueur de pénétration"
		Me.__SSDiag_1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtCHP_E_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtJEU_CHP_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtSoud_Chp_Tub_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtSoud_Gou_Chp_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtCHP_B_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_txtCHP_H_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_URTF_DIM_9)
		Me.__SSDiag_1_TabPage2.Controls.Add(_URTF_DIM_5)
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblDistances_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblChp_Tub_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblSoud_Gou_Chp_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblSOUDURES_1)
		Me.__SSDiag_1_TabPage2.Controls.Add(_Label3_3)
		Me.__SSDiag_1_TabPage2.Controls.Add(_Label1_3)
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblEpGoussetDiag_3)
		Me.__SSDiag_1_TabPage2.Controls.Add(_lblChp_diag_1)
		Me.__SSDiag_1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_1_TabPage2.Name = "__SSDiag_1_TabPage2"
		Me.__SSDiag_1_TabPage2.Size = New System.Drawing.Size(461, 179)
		Me.__SSDiag_1_TabPage2.TabIndex = 2
		Me.__SSDiag_1_TabPage2.Text = "Divers"
		Me.__SSDiag_1_TabPage2.UseVisualStyleBackColor = True
		Me._txtCHP_E_1.AcceptsReturn = True
		Me._txtCHP_E_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtCHP_E_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCHP_E_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCHP_E_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_E.SetIndex(_txtCHP_E_1, CType(1, Short))
		Me._txtCHP_E_1.Location = New System.Drawing.Point(109, 30)
		Me._txtCHP_E_1.MaxLength = 0
		Me._txtCHP_E_1.Name = "_txtCHP_E_1"
		Me._txtCHP_E_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCHP_E_1.Size = New System.Drawing.Size(49, 20)
		Me._txtCHP_E_1.TabIndex = 128
		Me._txtCHP_E_1.Text = "Text1"
		Me._txtCHP_E_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtJEU_CHP_1.AcceptsReturn = True
		Me._txtJEU_CHP_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtJEU_CHP_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJEU_CHP_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJEU_CHP_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJEU_CHP.SetIndex(_txtJEU_CHP_1, CType(1, Short))
		Me._txtJEU_CHP_1.Location = New System.Drawing.Point(109, 96)
		Me._txtJEU_CHP_1.MaxLength = 0
		Me._txtJEU_CHP_1.Name = "_txtJEU_CHP_1"
		Me._txtJEU_CHP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJEU_CHP_1.Size = New System.Drawing.Size(49, 20)
		Me._txtJEU_CHP_1.TabIndex = 72
		Me._txtJEU_CHP_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtSoud_Chp_Tub_1.AcceptsReturn = True
		Me._txtSoud_Chp_Tub_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtSoud_Chp_Tub_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSoud_Chp_Tub_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSoud_Chp_Tub_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoud_Chp_Tub.SetIndex(_txtSoud_Chp_Tub_1, CType(1, Short))
		Me._txtSoud_Chp_Tub_1.Location = New System.Drawing.Point(325, 52)
		Me._txtSoud_Chp_Tub_1.MaxLength = 0
		Me._txtSoud_Chp_Tub_1.Name = "_txtSoud_Chp_Tub_1"
		Me._txtSoud_Chp_Tub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSoud_Chp_Tub_1.Size = New System.Drawing.Size(49, 20)
		Me._txtSoud_Chp_Tub_1.TabIndex = 71
		Me._txtSoud_Chp_Tub_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtSoud_Gou_Chp_1.AcceptsReturn = True
		Me._txtSoud_Gou_Chp_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtSoud_Gou_Chp_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSoud_Gou_Chp_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSoud_Gou_Chp_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoud_Gou_Chp.SetIndex(_txtSoud_Gou_Chp_1, CType(1, Short))
		Me._txtSoud_Gou_Chp_1.Location = New System.Drawing.Point(325, 30)
		Me._txtSoud_Gou_Chp_1.MaxLength = 0
		Me._txtSoud_Gou_Chp_1.Name = "_txtSoud_Gou_Chp_1"
		Me._txtSoud_Gou_Chp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSoud_Gou_Chp_1.Size = New System.Drawing.Size(49, 20)
		Me._txtSoud_Gou_Chp_1.TabIndex = 70
		Me._txtSoud_Gou_Chp_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtCHP_B_1.AcceptsReturn = True
		Me._txtCHP_B_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtCHP_B_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCHP_B_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCHP_B_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_B.SetIndex(_txtCHP_B_1, CType(1, Short))
		Me._txtCHP_B_1.Location = New System.Drawing.Point(109, 52)
		Me._txtCHP_B_1.MaxLength = 0
		Me._txtCHP_B_1.Name = "_txtCHP_B_1"
		Me._txtCHP_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCHP_B_1.Size = New System.Drawing.Size(49, 20)
		Me._txtCHP_B_1.TabIndex = 69
		Me._txtCHP_B_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtCHP_H_1.AcceptsReturn = True
		Me._txtCHP_H_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtCHP_H_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCHP_H_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCHP_H_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_H.SetIndex(_txtCHP_H_1, CType(1, Short))
		Me._txtCHP_H_1.Location = New System.Drawing.Point(109, 74)
		Me._txtCHP_H_1.MaxLength = 0
		Me._txtCHP_H_1.Name = "_txtCHP_H_1"
		Me._txtCHP_H_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCHP_H_1.Size = New System.Drawing.Size(49, 20)
		Me._txtCHP_H_1.TabIndex = 68
		Me._txtCHP_H_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._URTF_DIM_9.AutoSize = True
		Me._URTF_DIM_9.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_9, CType(9, Short))
		Me._URTF_DIM_9.Location = New System.Drawing.Point(380, 33)
		Me._URTF_DIM_9.Name = "_URTF_DIM_9"
		Me._URTF_DIM_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_9.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_9.TabIndex = 130
		Me._URTF_DIM_9.Text = "udim9"
		Me._URTF_DIM_5.AutoSize = True
		Me._URTF_DIM_5.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_5, CType(5, Short))
		Me._URTF_DIM_5.Location = New System.Drawing.Point(165, 33)
		Me._URTF_DIM_5.Name = "_URTF_DIM_5"
		Me._URTF_DIM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_5.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_5.TabIndex = 127
		Me._URTF_DIM_5.Text = "udim5"
		Me._lblDistances_1.AutoSize = True
		Me._lblDistances_1.BackColor = System.Drawing.Color.Transparent
		Me._lblDistances_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDistances_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDistances_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDistances.SetIndex(_lblDistances_1, CType(1, Short))
		Me._lblDistances_1.Location = New System.Drawing.Point(13, 99)
		Me._lblDistances_1.Name = "_lblDistances_1"
		Me._lblDistances_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDistances_1.Size = New System.Drawing.Size(24, 14)
		Me._lblDistances_1.TabIndex = 94
		Me._lblDistances_1.Text = "Jeu"
		Me._lblChp_Tub_1.AutoSize = True
		Me._lblChp_Tub_1.BackColor = System.Drawing.Color.Transparent
		Me._lblChp_Tub_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblChp_Tub_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblChp_Tub_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChp_Tub.SetIndex(_lblChp_Tub_1, CType(1, Short))
		Me._lblChp_Tub_1.Location = New System.Drawing.Point(237, 55)
		Me._lblChp_Tub_1.Name = "_lblChp_Tub_1"
		Me._lblChp_Tub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblChp_Tub_1.Size = New System.Drawing.Size(65, 14)
		Me._lblChp_Tub_1.TabIndex = 93
		Me._lblChp_Tub_1.Text = "Chape/Tube"
		Me._lblSoud_Gou_Chp_1.AutoSize = True
		Me._lblSoud_Gou_Chp_1.BackColor = System.Drawing.Color.Transparent
		Me._lblSoud_Gou_Chp_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSoud_Gou_Chp_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSoud_Gou_Chp_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSoud_Gou_Chp.SetIndex(_lblSoud_Gou_Chp_1, CType(1, Short))
		Me._lblSoud_Gou_Chp_1.Location = New System.Drawing.Point(237, 33)
		Me._lblSoud_Gou_Chp_1.Name = "_lblSoud_Gou_Chp_1"
		Me._lblSoud_Gou_Chp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSoud_Gou_Chp_1.Size = New System.Drawing.Size(82, 14)
		Me._lblSoud_Gou_Chp_1.TabIndex = 92
		Me._lblSoud_Gou_Chp_1.Text = "Gousset/Chape"
		Me._lblSOUDURES_1.AutoSize = True
		Me._lblSOUDURES_1.BackColor = System.Drawing.Color.Transparent
		Me._lblSOUDURES_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSOUDURES_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSOUDURES_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSOUDURES.SetIndex(_lblSOUDURES_1, CType(1, Short))
		Me._lblSOUDURES_1.Location = New System.Drawing.Point(237, 14)
		Me._lblSOUDURES_1.Name = "_lblSOUDURES_1"
		Me._lblSOUDURES_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSOUDURES_1.Size = New System.Drawing.Size(92, 14)
		Me._lblSOUDURES_1.TabIndex = 91
		Me._lblSOUDURES_1.Text = "#-757#''Soudures"
		Me._Label3_3.AutoSize = True
		Me._Label3_3.BackColor = System.Drawing.Color.Transparent
	End Sub
#End Region
End Class
