Partial Class BL10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		Me._txtJEU_POT_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJEU_POT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJEU_POT_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJEU_POT.SetIndex(_txtJEU_POT_0, CType(0, Short))
		Me._txtJEU_POT_0.Location = New System.Drawing.Point(80, 72)
		Me._txtJEU_POT_0.MaxLength = 0
		Me._txtJEU_POT_0.Name = "_txtJEU_POT_0"
		Me._txtJEU_POT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJEU_POT_0.Size = New System.Drawing.Size(49, 20)
		Me._txtJEU_POT_0.TabIndex = 196
		Me._txtJEU_POT_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtGOU_E_0.AcceptsReturn = True
		Me._txtGOU_E_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_E_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_E_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_E.SetIndex(_txtGOU_E_0, CType(0, Short))
		Me._txtGOU_E_0.Location = New System.Drawing.Point(80, 6)
		Me._txtGOU_E_0.MaxLength = 0
		Me._txtGOU_E_0.Name = "_txtGOU_E_0"
		Me._txtGOU_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_E_0.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_E_0.TabIndex = 123
		Me._txtGOU_E_0.Text = "Text1"
		Me._txtGOU_E_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._chkGOU_PEN_0.BackColor = System.Drawing.Color.Transparent
		Me._chkGOU_PEN_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGOU_PEN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGOU_PEN_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGOU_PEN.SetIndex(_chkGOU_PEN_0, CType(0, Short))
		Me._chkGOU_PEN_0.Location = New System.Drawing.Point(8, 137)
		Me._chkGOU_PEN_0.Name = "_chkGOU_PEN_0"
		Me._chkGOU_PEN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGOU_PEN_0.Size = New System.Drawing.Size(121, 17)
		Me._chkGOU_PEN_0.TabIndex = 29
		Me._chkGOU_PEN_0.Text = "Gousset Pénétrant"
		Me._chkGOU_PEN_0.UseVisualStyleBackColor = False
		Me._LNG_PEN_0.AcceptsReturn = True
		Me._LNG_PEN_0.BackColor = System.Drawing.SystemColors.Window
		Me._LNG_PEN_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._LNG_PEN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LNG_PEN_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LNG_PEN.SetIndex(_LNG_PEN_0, CType(0, Short))
		Me._LNG_PEN_0.Location = New System.Drawing.Point(310, 134)
		Me._LNG_PEN_0.MaxLength = 0
		Me._LNG_PEN_0.Name = "_LNG_PEN_0"
		Me._LNG_PEN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LNG_PEN_0.Size = New System.Drawing.Size(41, 20)
		Me._LNG_PEN_0.TabIndex = 28
		Me._txtGOU_B_0.AcceptsReturn = True
		Me._txtGOU_B_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_B_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_B_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_B_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_B.SetIndex(_txtGOU_B_0, CType(0, Short))
		Me._txtGOU_B_0.Location = New System.Drawing.Point(80, 28)
		Me._txtGOU_B_0.MaxLength = 0
		Me._txtGOU_B_0.Name = "_txtGOU_B_0"
		Me._txtGOU_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_B_0.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_B_0.TabIndex = 27
		Me._txtGOU_B_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtGOU_H_0.AcceptsReturn = True
		Me._txtGOU_H_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_H_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_H_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_H_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_H.SetIndex(_txtGOU_H_0, CType(0, Short))
		Me._txtGOU_H_0.Location = New System.Drawing.Point(80, 50)
		Me._txtGOU_H_0.MaxLength = 0
		Me._txtGOU_H_0.Name = "_txtGOU_H_0"
		Me._txtGOU_H_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_H_0.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_H_0.TabIndex = 26
		Me._txtGOU_H_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbGOU_NB_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbGOU_NB_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbGOU_NB_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbGOU_NB_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbGOU_NB_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbGOU_NB.SetIndex(_cmbGOU_NB_0, CType(0, Short))
		Me._cmbGOU_NB_0.Location = New System.Drawing.Point(264, 30)
		Me._cmbGOU_NB_0.Name = "_cmbGOU_NB_0"
		Me._cmbGOU_NB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbGOU_NB_0.Size = New System.Drawing.Size(57, 22)
		Me._cmbGOU_NB_0.TabIndex = 25
		Me._cmbGOU_NB_0.Visible = False
		Me._cmbGOU_POS_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbGOU_POS_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbGOU_POS_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbGOU_POS_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbGOU_POS_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbGOU_POS.SetIndex(_cmbGOU_POS_0, CType(0, Short))
		Me._cmbGOU_POS_0.Location = New System.Drawing.Point(264, 54)
		Me._cmbGOU_POS_0.Name = "_cmbGOU_POS_0"
		Me._cmbGOU_POS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbGOU_POS_0.Size = New System.Drawing.Size(57, 22)
		Me._cmbGOU_POS_0.TabIndex = 24
		Me._cmbGOU_POS_0.Visible = False
		Me._txtGOU_COIN_0.AcceptsReturn = True
		Me._txtGOU_COIN_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtGOU_COIN_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGOU_COIN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGOU_COIN_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGOU_COIN.SetIndex(_txtGOU_COIN_0, CType(0, Short))
		Me._txtGOU_COIN_0.Location = New System.Drawing.Point(80, 94)
		Me._txtGOU_COIN_0.MaxLength = 0
		Me._txtGOU_COIN_0.Name = "_txtGOU_COIN_0"
		Me._txtGOU_COIN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGOU_COIN_0.Size = New System.Drawing.Size(49, 20)
		Me._txtGOU_COIN_0.TabIndex = 23
		Me._cmbDGOU_MAT_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbDGOU_MAT_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbDGOU_MAT_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbDGOU_MAT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbDGOU_MAT_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDGOU_MAT.SetIndex(_cmbDGOU_MAT_0, CType(0, Short))
		Me._cmbDGOU_MAT_0.Location = New System.Drawing.Point(264, 6)
		Me._cmbDGOU_MAT_0.Name = "_cmbDGOU_MAT_0"
		Me._cmbDGOU_MAT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbDGOU_MAT_0.Size = New System.Drawing.Size(81, 22)
		Me._cmbDGOU_MAT_0.TabIndex = 22
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 76)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(24, 14)
		Me.Label2.TabIndex = 197
		Me.Label2.Text = "Jeu"
		Me._URTF_DIM_11.AutoSize = True
		Me._URTF_DIM_11.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_11, CType(11, Short))
		Me._URTF_DIM_11.Location = New System.Drawing.Point(357, 137)
		Me._URTF_DIM_11.Name = "_URTF_DIM_11"
		Me._URTF_DIM_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_11.Size = New System.Drawing.Size(40, 14)
		Me._URTF_DIM_11.TabIndex = 132
		Me._URTF_DIM_11.Text = "udim11"
		Me._URTF_DIM_1.AutoSize = True
		Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_1, CType(1, Short))
		Me._URTF_DIM_1.Location = New System.Drawing.Point(135, 9)
		Me._URTF_DIM_1.Name = "_URTF_DIM_1"
		Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_1.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_1.TabIndex = 121
		Me._URTF_DIM_1.Text = "udim1"
		Me._lblGOU_POS_0.AutoSize = True
		Me._lblGOU_POS_0.BackColor = System.Drawing.Color.Transparent
		Me._lblGOU_POS_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGOU_POS_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGOU_POS_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_POS.SetIndex(_lblGOU_POS_0, CType(0, Short))
		Me._lblGOU_POS_0.Location = New System.Drawing.Point(200, 57)
		Me._lblGOU_POS_0.Name = "_lblGOU_POS_0"
		Me._lblGOU_POS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGOU_POS_0.Size = New System.Drawing.Size(44, 14)
		Me._lblGOU_POS_0.TabIndex = 118
		Me._lblGOU_POS_0.Text = "Position"
		Me._lblGOU_POS_0.Visible = False
		Me._Label1_5.AutoSize = True
		Me._Label1_5.BackColor = System.Drawing.Color.Transparent
		Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_5, CType(5, Short))
		Me._Label1_5.Location = New System.Drawing.Point(8, 53)
		Me._Label1_5.Name = "_Label1_5"
		Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_5.Size = New System.Drawing.Size(83, 14)
		Me._Label1_5.TabIndex = 117
		Me._Label1_5.Text = "#-715#''Largeur"
		Me._lblLNG_PEN_0.AutoSize = True
		Me._lblLNG_PEN_0.BackColor = System.Drawing.Color.Transparent
		Me._lblLNG_PEN_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLNG_PEN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLNG_PEN_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLNG_PEN.SetIndex(_lblLNG_PEN_0, CType(0, Short))
		Me._lblLNG_PEN_0.Location = New System.Drawing.Point(179, 137)
		Me._lblLNG_PEN_0.Name = "_lblLNG_PEN_0"
		Me._lblLNG_PEN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLNG_PEN_0.Size = New System.Drawing.Size(125, 14)
		Me._lblLNG_PEN_0.TabIndex = 51
		Me._lblLNG_PEN_0.Text = "Longueur de pénétration"
		Me._lblEpGoussetDiag_0.AutoSize = True
		Me._lblEpGoussetDiag_0.BackColor = System.Drawing.Color.Transparent
		Me._lblEpGoussetDiag_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblEpGoussetDiag_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblEpGoussetDiag_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEpGoussetDiag.SetIndex(_lblEpGoussetDiag_0, CType(0, Short))
		Me._lblEpGoussetDiag_0.Location = New System.Drawing.Point(8, 9)
		Me._lblEpGoussetDiag_0.Name = "_lblEpGoussetDiag_0"
		Me._lblEpGoussetDiag_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblEpGoussetDiag_0.Size = New System.Drawing.Size(93, 14)
		Me._lblEpGoussetDiag_0.TabIndex = 50
		Me._lblEpGoussetDiag_0.Text = "#-669#''Epaisseur"
		Me._lblGOU_NB_0.AutoSize = True
		Me._lblGOU_NB_0.BackColor = System.Drawing.Color.Transparent
		Me._lblGOU_NB_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGOU_NB_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGOU_NB_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_NB.SetIndex(_lblGOU_NB_0, CType(0, Short))
		Me._lblGOU_NB_0.Location = New System.Drawing.Point(200, 33)
		Me._lblGOU_NB_0.Name = "_lblGOU_NB_0"
		Me._lblGOU_NB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGOU_NB_0.Size = New System.Drawing.Size(44, 14)
		Me._lblGOU_NB_0.TabIndex = 49
		Me._lblGOU_NB_0.Text = "Nombre"
		Me._lblGOU_NB_0.Visible = False
		Me._Label3_0.AutoSize = True
		Me._Label3_0.BackColor = System.Drawing.Color.Transparent
		Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(_Label3_0, CType(0, Short))
		Me._Label3_0.Location = New System.Drawing.Point(8, 31)
		Me._Label3_0.Name = "_Label3_0"
		Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_0.Size = New System.Drawing.Size(91, 14)
		Me._Label3_0.TabIndex = 47
		Me._Label3_0.Text = "#-654#''Longueur"
		Me._lblGOU_COIN_0.AutoSize = True
		Me._lblGOU_COIN_0.BackColor = System.Drawing.Color.Transparent
		Me._lblGOU_COIN_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGOU_COIN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGOU_COIN_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGOU_COIN.SetIndex(_lblGOU_COIN_0, CType(0, Short))
		Me._lblGOU_COIN_0.Location = New System.Drawing.Point(8, 97)
		Me._lblGOU_COIN_0.Name = "_lblGOU_COIN_0"
		Me._lblGOU_COIN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGOU_COIN_0.Size = New System.Drawing.Size(60, 14)
		Me._lblGOU_COIN_0.TabIndex = 46
		Me._lblGOU_COIN_0.Text = "Chanfreins"
		Me._lblDGOU_MAT_0.AutoSize = True
		Me._lblDGOU_MAT_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDGOU_MAT_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDGOU_MAT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDGOU_MAT_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDGOU_MAT.SetIndex(_lblDGOU_MAT_0, CType(0, Short))
		Me._lblDGOU_MAT_0.Location = New System.Drawing.Point(200, 9)
		Me._lblDGOU_MAT_0.Name = "_lblDGOU_MAT_0"
		Me._lblDGOU_MAT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDGOU_MAT_0.Size = New System.Drawing.Size(62, 14)
		Me._lblDGOU_MAT_0.TabIndex = 45
		Me._lblDGOU_MAT_0.Text = "#-513#''mat"
		Me.__SSDiag_0_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_0_TabPage2.Controls.Add(Me.cmbQsoud)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtCHP_E_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtCHP_H_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtCHP_B_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtSoud_Gou_Chp_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtSoud_Chp_Tub_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtJEU_CHP_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me.lbl_SWLD_mat)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._URTF_DIM_7)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._URTF_DIM_4)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblChp_diag_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblEpGoussetDiag_2)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._Label1_1)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._Label3_1)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblSOUDURES_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblSoud_Gou_Chp_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblChp_Tub_0)
		Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblDistances_0)
		Me.__SSDiag_0_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_0_TabPage2.Name = "__SSDiag_0_TabPage2"
		Me.__SSDiag_0_TabPage2.Size = New System.Drawing.Size(461, 176)
		Me.__SSDiag_0_TabPage2.TabIndex = 2
		Me.__SSDiag_0_TabPage2.Text = "Divers"
		Me.__SSDiag_0_TabPage2.UseVisualStyleBackColor = True
		Me.cmbQsoud.BackColor = System.Drawing.SystemColors.Window
		Me.cmbQsoud.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbQsoud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbQsoud.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbQsoud.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbQsoud.Location = New System.Drawing.Point(333, 66)
		Me.cmbQsoud.Name = "cmbQsoud"
		Me.cmbQsoud.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbQsoud.Size = New System.Drawing.Size(73, 22)
		Me.cmbQsoud.TabIndex = 236
		Me._txtCHP_E_0.AcceptsReturn = True
		Me._txtCHP_E_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtCHP_E_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCHP_E_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCHP_E_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_E.SetIndex(_txtCHP_E_0, CType(0, Short))
		Me._txtCHP_E_0.Location = New System.Drawing.Point(117, 22)
		Me._txtCHP_E_0.MaxLength = 0
		Me._txtCHP_E_0.Name = "_txtCHP_E_0"
		Me._txtCHP_E_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCHP_E_0.Size = New System.Drawing.Size(49, 20)
		Me._txtCHP_E_0.TabIndex = 126
		Me._txtCHP_E_0.Text = "Text1"
		Me._txtCHP_E_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtCHP_H_0.AcceptsReturn = True
		Me._txtCHP_H_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtCHP_H_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCHP_H_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCHP_H_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_H.SetIndex(_txtCHP_H_0, CType(0, Short))
		Me._txtCHP_H_0.Location = New System.Drawing.Point(117, 66)
		Me._txtCHP_H_0.MaxLength = 0
		Me._txtCHP_H_0.Name = "_txtCHP_H_0"
		Me._txtCHP_H_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCHP_H_0.Size = New System.Drawing.Size(49, 20)
		Me._txtCHP_H_0.TabIndex = 21
		Me._txtCHP_H_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtCHP_B_0.AcceptsReturn = True
		Me._txtCHP_B_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtCHP_B_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCHP_B_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCHP_B_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCHP_B.SetIndex(_txtCHP_B_0, CType(0, Short))
		Me._txtCHP_B_0.Location = New System.Drawing.Point(117, 44)
		Me._txtCHP_B_0.MaxLength = 0
		Me._txtCHP_B_0.Name = "_txtCHP_B_0"
		Me._txtCHP_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCHP_B_0.Size = New System.Drawing.Size(49, 20)
		Me._txtCHP_B_0.TabIndex = 20
		Me._txtCHP_B_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtSoud_Gou_Chp_0.AcceptsReturn = True
		Me._txtSoud_Gou_Chp_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtSoud_Gou_Chp_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSoud_Gou_Chp_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSoud_Gou_Chp_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoud_Gou_Chp.SetIndex(_txtSoud_Gou_Chp_0, CType(0, Short))
		Me._txtSoud_Gou_Chp_0.Location = New System.Drawing.Point(333, 22)
		Me._txtSoud_Gou_Chp_0.MaxLength = 0
		Me._txtSoud_Gou_Chp_0.Name = "_txtSoud_Gou_Chp_0"
		Me._txtSoud_Gou_Chp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSoud_Gou_Chp_0.Size = New System.Drawing.Size(49, 20)
		Me._txtSoud_Gou_Chp_0.TabIndex = 19
		Me._txtSoud_Gou_Chp_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtSoud_Chp_Tub_0.AcceptsReturn = True
		Me._txtSoud_Chp_Tub_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtSoud_Chp_Tub_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSoud_Chp_Tub_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSoud_Chp_Tub_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoud_Chp_Tub.SetIndex(_txtSoud_Chp_Tub_0, CType(0, Short))
		Me._txtSoud_Chp_Tub_0.Location = New System.Drawing.Point(333, 44)
		Me._txtSoud_Chp_Tub_0.MaxLength = 0
		Me._txtSoud_Chp_Tub_0.Name = "_txtSoud_Chp_Tub_0"
		Me._txtSoud_Chp_Tub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSoud_Chp_Tub_0.Size = New System.Drawing.Size(49, 20)
		Me._txtSoud_Chp_Tub_0.TabIndex = 18
		Me._txtSoud_Chp_Tub_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtJEU_CHP_0.AcceptsReturn = True
		Me._txtJEU_CHP_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtJEU_CHP_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtJEU_CHP_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtJEU_CHP_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJEU_CHP.SetIndex(_txtJEU_CHP_0, CType(0, Short))
		Me._txtJEU_CHP_0.Location = New System.Drawing.Point(117, 88)
		Me._txtJEU_CHP_0.MaxLength = 0
		Me._txtJEU_CHP_0.Name = "_txtJEU_CHP_0"
		Me._txtJEU_CHP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtJEU_CHP_0.Size = New System.Drawing.Size(49, 20)
		Me._txtJEU_CHP_0.TabIndex = 17
		Me._txtJEU_CHP_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.lbl_SWLD_mat.AutoSize = True
		Me.lbl_SWLD_mat.BackColor = System.Drawing.Color.Transparent
		Me.lbl_SWLD_mat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_SWLD_mat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_SWLD_mat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_SWLD_mat.Location = New System.Drawing.Point(245, 69)
		Me.lbl_SWLD_mat.Name = "lbl_SWLD_mat"
		Me.lbl_SWLD_mat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_SWLD_mat.Size = New System.Drawing.Size(70, 14)
		Me.lbl_SWLD_mat.TabIndex = 235
		Me.lbl_SWLD_mat.Text = "#-615#''qualit"
		Me._URTF_DIM_7.AutoSize = True
		Me._URTF_DIM_7.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_7, CType(7, Short))
		Me._URTF_DIM_7.Location = New System.Drawing.Point(388, 25)
		Me._URTF_DIM_7.Name = "_URTF_DIM_7"
		Me._URTF_DIM_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_7.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_7.TabIndex = 129
		Me._URTF_DIM_7.Text = "udim7"
		Me._URTF_DIM_4.AutoSize = True
		Me._URTF_DIM_4.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_4, CType(4, Short))
		Me._URTF_DIM_4.Location = New System.Drawing.Point(172, 25)
		Me._URTF_DIM_4.Name = "_URTF_DIM_4"
		Me._URTF_DIM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_4.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_4.TabIndex = 125
		Me._URTF_DIM_4.Text = "udim4"
		Me._lblChp_diag_0.AutoSize = True
		Me._lblChp_diag_0.BackColor = System.Drawing.Color.Transparent
		Me._lblChp_diag_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblChp_diag_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblChp_diag_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChp_diag.SetIndex(_lblChp_diag_0, CType(0, Short))
		Me._lblChp_diag_0.Location = New System.Drawing.Point(13, 11)
		Me._lblChp_diag_0.Name = "_lblChp_diag_0"
		Me._lblChp_diag_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblChp_diag_0.Size = New System.Drawing.Size(38, 14)
		Me._lblChp_diag_0.TabIndex = 44
		Me._lblChp_diag_0.Text = "Chape"
		Me._lblEpGoussetDiag_2.AutoSize = True
		Me._lblEpGoussetDiag_2.BackColor = System.Drawing.Color.Transparent
		Me._lblEpGoussetDiag_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblEpGoussetDiag_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblEpGoussetDiag_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEpGoussetDiag.SetIndex(_lblEpGoussetDiag_2, CType(2, Short))
		Me._lblEpGoussetDiag_2.Location = New System.Drawing.Point(12, 25)
		Me._lblEpGoussetDiag_2.Name = "_lblEpGoussetDiag_2"
		Me._lblEpGoussetDiag_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblEpGoussetDiag_2.Size = New System.Drawing.Size(93, 14)
		Me._lblEpGoussetDiag_2.TabIndex = 43
		Me._lblEpGoussetDiag_2.Text = "#-669#''Epaisseur"
		Me._Label1_1.AutoSize = True
		Me._Label1_1.BackColor = System.Drawing.Color.Transparent
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(13, 46)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(83, 14)
		Me._Label1_1.TabIndex = 42
		Me._Label1_1.Text = "#-715#''Largeur"
		Me._Label3_1.AutoSize = True
		Me._Label3_1.BackColor = System.Drawing.Color.Transparent
		Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(_Label3_1, CType(1, Short))
		Me._Label3_1.Location = New System.Drawing.Point(13, 69)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_1.Size = New System.Drawing.Size(83, 14)
		Me._Label3_1.TabIndex = 41
		Me._Label3_1.Text = "#-671#''Hauteur"
		Me._lblSOUDURES_0.AutoSize = True
		Me._lblSOUDURES_0.BackColor = System.Drawing.Color.Transparent
		Me._lblSOUDURES_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSOUDURES_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSOUDURES_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSOUDURES.SetIndex(_lblSOUDURES_0, CType(0, Short))
		Me._lblSOUDURES_0.Location = New System.Drawing.Point(245, 11)
		Me._lblSOUDURES_0.Name = "_lblSOUDURES_0"
		Me._lblSOUDURES_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSOUDURES_0.Size = New System.Drawing.Size(92, 14)
		Me._lblSOUDURES_0.TabIndex = 40
		Me._lblSOUDURES_0.Text = "#-757#''Soudures"
		Me._lblSoud_Gou_Chp_0.AutoSize = True
		Me._lblSoud_Gou_Chp_0.BackColor = System.Drawing.Color.Transparent
		Me._lblSoud_Gou_Chp_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSoud_Gou_Chp_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSoud_Gou_Chp_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSoud_Gou_Chp.SetIndex(_lblSoud_Gou_Chp_0, CType(0, Short))
		Me._lblSoud_Gou_Chp_0.Location = New System.Drawing.Point(245, 28)
		Me._lblSoud_Gou_Chp_0.Name = "_lblSoud_Gou_Chp_0"
		Me._lblSoud_Gou_Chp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSoud_Gou_Chp_0.Size = New System.Drawing.Size(82, 14)
		Me._lblSoud_Gou_Chp_0.TabIndex = 39
		Me._lblSoud_Gou_Chp_0.Text = "Gousset/Chape"
		Me._lblChp_Tub_0.AutoSize = True
		Me._lblChp_Tub_0.BackColor = System.Drawing.Color.Transparent
		Me._lblChp_Tub_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblChp_Tub_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblChp_Tub_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChp_Tub.SetIndex(_lblChp_Tub_0, CType(0, Short))
		Me._lblChp_Tub_0.Location = New System.Drawing.Point(245, 47)
		Me._lblChp_Tub_0.Name = "_lblChp_Tub_0"
		Me._lblChp_Tub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblChp_Tub_0.Size = New System.Drawing.Size(65, 14)
		Me._lblChp_Tub_0.TabIndex = 38
		Me._lblChp_Tub_0.Text = "Chape/Tube"
		Me._lblDistances_0.AutoSize = True
		Me._lblDistances_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDistances_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDistances_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDistances_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDistances.SetIndex(_lblDistances_0, CType(0, Short))
		Me._lblDistances_0.Location = New System.Drawing.Point(13, 91)
		Me._lblDistances_0.Name = "_lblDistances_0"
		Me._lblDistances_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDistances_0.Size = New System.Drawing.Size(24, 14)
		Me._lblDistances_0.TabIndex = 37
		Me._lblDistances_0.Text = "Jeu"
		Me.__SSDiag_0_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._txtDIAG_ANGLE_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._cmbD_MAT_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._chkD_TOURNE_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._lblDIAG_ANGLE_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._lblDiag_Mat_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._URTF_ROT_1)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._imgDSEC_Plus_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._imgDSEC_Moins_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._cmdD_SEC_0)
		Me.__SSDiag_0_TabPage3.Controls.Add(Me._lblDIAG_SECTION_0)
		Me.__SSDiag_0_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_0_TabPage3.Name = "__SSDiag_0_TabPage3"
		Me.__SSDiag_0_TabPage3.Size = New System.Drawing.Size(461, 176)
		Me.__SSDiag_0_TabPage3.TabIndex = 3
		Me.__SSDiag_0_TabPage3.Text = "Barre"
		Me.__SSDiag_0_TabPage3.UseVisualStyleBackColor = True
		Me._txtDIAG_ANGLE_0.AcceptsReturn = True
		Me._txtDIAG_ANGLE_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtDIAG_ANGLE_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDIAG_ANGLE_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtDIAG_ANGLE_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDIAG_ANGLE.SetIndex(_txtDIAG_ANGLE_0, CType(0, Short))
		Me._txtDIAG_ANGLE_0.Location = New System.Drawing.Point(80, 49)
		Me._txtDIAG_ANGLE_0.MaxLength = 0
		Me._txtDIAG_ANGLE_0.Name = "_txtDIAG_ANGLE_0"
		Me._txtDIAG_ANGLE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDIAG_ANGLE_0.Size = New System.Drawing.Size(73, 20)
		Me._txtDIAG_ANGLE_0.TabIndex = 63
		Me._txtDIAG_ANGLE_0.Tag = "DIAG_ANGLE_1"
		Me._cmbD_MAT_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbD_MAT_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbD_MAT_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbD_MAT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbD_MAT_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbD_MAT.SetIndex(_cmbD_MAT_0, CType(0, Short))
		Me._cmbD_MAT_0.Location = New System.Drawing.Point(80, 73)
		Me._cmbD_MAT_0.Name = "_cmbD_MAT_0"
		Me._cmbD_MAT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbD_MAT_0.Size = New System.Drawing.Size(89, 22)
		Me._cmbD_MAT_0.TabIndex = 62
		Me._chkD_TOURNE_0.BackColor = System.Drawing.Color.Transparent
		Me._chkD_TOURNE_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkD_TOURNE_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkD_TOURNE_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkD_TOURNE.SetIndex(_chkD_TOURNE_0, CType(0, Short))
		Me._chkD_TOURNE_0.Location = New System.Drawing.Point(80, 32)
		Me._chkD_TOURNE_0.Name = "_chkD_TOURNE_0"
		Me._chkD_TOURNE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkD_TOURNE_0.Size = New System.Drawing.Size(169, 15)
		Me._chkD_TOURNE_0.TabIndex = 59
		Me._chkD_TOURNE_0.Tag = "D_TOURNE_1"
		Me._chkD_TOURNE_0.Text = "tourner"
		Me._chkD_TOURNE_0.UseVisualStyleBackColor = False
		Me._lblDIAG_ANGLE_0.AutoSize = True
		Me._lblDIAG_ANGLE_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_ANGLE_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_ANGLE_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_ANGLE_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_ANGLE.SetIndex(_lblDIAG_ANGLE_0, CType(0, Short))
		Me._lblDIAG_ANGLE_0.Location = New System.Drawing.Point(3, 52)
		Me._lblDIAG_ANGLE_0.Name = "_lblDIAG_ANGLE_0"
		Me._lblDIAG_ANGLE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_ANGLE_0.Size = New System.Drawing.Size(35, 14)
		Me._lblDIAG_ANGLE_0.TabIndex = 133
		Me._lblDIAG_ANGLE_0.Text = "Angle"
		Me._lblDiag_Mat_0.AutoSize = True
		Me._lblDiag_Mat_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDiag_Mat_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDiag_Mat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDiag_Mat_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDiag_Mat.SetIndex(_lblDiag_Mat_0, CType(0, Short))
		Me._lblDiag_Mat_0.Location = New System.Drawing.Point(3, 76)
		Me._lblDiag_Mat_0.Name = "_lblDiag_Mat_0"
		Me._lblDiag_Mat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDiag_Mat_0.Size = New System.Drawing.Size(62, 14)
		Me._lblDiag_Mat_0.TabIndex = 65
		Me._lblDiag_Mat_0.Text = "#-513#''mat"
		Me._URTF_ROT_1.AutoSize = True
		Me._URTF_ROT_1.BackColor = System.Drawing.Color.Transparent
		Me._URTF_ROT_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_ROT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_ROT_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_ROT.SetIndex(_URTF_ROT_1, CType(1, Short))
		Me._URTF_ROT_1.Location = New System.Drawing.Point(165, 52)
		Me._URTF_ROT_1.Name = "_URTF_ROT_1"
		Me._URTF_ROT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_ROT_1.Size = New System.Drawing.Size(60, 14)
		Me._URTF_ROT_1.TabIndex = 64
		Me._URTF_ROT_1.Text = "URTF_ROT"
		Me._imgDSEC_Plus_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDSEC_Plus.SetIndex(_imgDSEC_Plus_0, CType(0, Short))
		Me._imgDSEC_Plus_0.Location = New System.Drawing.Point(280, 12)
		Me._imgDSEC_Plus_0.Name = "_imgDSEC_Plus_0"
		Me._imgDSEC_Plus_0.Size = New System.Drawing.Size(17, 17)
		Me._imgDSEC_Plus_0.TabIndex = 134
		Me._imgDSEC_Plus_0.TabStop = False
		Me._imgDSEC_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgDSEC_Moins.SetIndex(_imgDSEC_Moins_0, CType(0, Short))
		Me._imgDSEC_Moins_0.Location = New System.Drawing.Point(264, 12)
		Me._imgDSEC_Moins_0.Name = "_imgDSEC_Moins_0"
		Me._imgDSEC_Moins_0.Size = New System.Drawing.Size(17, 17)
		Me._imgDSEC_Moins_0.TabIndex = 135
		Me._imgDSEC_Moins_0.TabStop = False
		Me._cmdD_SEC_0.BackColor = System.Drawing.Color.Transparent
		Me._cmdD_SEC_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._cmdD_SEC_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdD_SEC_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdD_SEC_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdD_SEC.SetIndex(_cmdD_SEC_0, CType(0, Short))
		Me._cmdD_SEC_0.Location = New System.Drawing.Point(80, 12)
		Me._cmdD_SEC_0.Name = "_cmdD_SEC_0"
		Me._cmdD_SEC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdD_SEC_0.Size = New System.Drawing.Size(185, 17)
		Me._cmdD_SEC_0.TabIndex = 61
		Me._cmdD_SEC_0.Tag = "D_SECTION_1"
		Me._lblDIAG_SECTION_0.AutoSize = True
		Me._lblDIAG_SECTION_0.BackColor = System.Drawing.Color.Transparent
		Me._lblDIAG_SECTION_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDIAG_SECTION_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblDIAG_SECTION_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIAG_SECTION.SetIndex(_lblDIAG_SECTION_0, CType(0, Short))
		Me._lblDIAG_SECTION_0.Location = New System.Drawing.Point(3, 13)
		Me._lblDIAG_SECTION_0.Name = "_lblDIAG_SECTION_0"
		Me._lblDIAG_SECTION_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDIAG_SECTION_0.Size = New System.Drawing.Size(63, 14)
		Me._lblDIAG_SECTION_0.TabIndex = 60
		Me._lblDIAG_SECTION_0.Text = "#-548#''sec"
		Me.__SSDiag_0_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me.__SSDiag_0_TabPage4.Controls.Add(Me._lblPGOU_Débord_0)
		Me.__SSDiag_0_TabPage4.Controls.Add(Me._URTF_DIM_17)
		Me.__SSDiag_0_TabPage4.Controls.Add(Me._txtPGOU_Débord_0)
		Me.__SSDiag_0_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me.__SSDiag_0_TabPage4.Name = "__SSDiag_0_TabPage4"
		Me.__SSDiag_0_TabPage4.Size = New System.Drawing.Size(461, 176)
		Me.__SSDiag_0_TabPage4.TabIndex = 4
		Me.__SSDiag_0_TabPage4.Text = "#-762#0''Gousset"
		Me.__SSDiag_0_TabPage4.UseVisualStyleBackColor = True
		Me._lblPGOU_Débord_0.AutoSize = True
		Me._lblPGOU_Débord_0.BackColor = System.Drawing.Color.Transparent
		Me._lblPGOU_Débord_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPGOU_Débord_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPGOU_Débord_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPGOU_Débord.SetIndex(_lblPGOU_Débord_0, CType(0, Short))
		Me._lblPGOU_Débord_0.Location = New System.Drawing.Point(8, 16)
		Me._lblPGOU_Débord_0.Name = "_lblPGOU_Débord_0"
		Me._lblPGOU_Débord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPGOU_Débord_0.Size = New System.Drawing.Size(86, 14)
		Me._lblPGOU_Débord_0.TabIndex = 241
		Me._lblPGOU_Débord_0.Text = "#-777#''Débords"
		Me._URTF_DIM_17.AutoSize = True
		Me._URTF_DIM_17.BackColor = System.Drawing.Color.Transparent
		Me._URTF_DIM_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIM_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIM_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIM.SetIndex(_URTF_DIM_17, CType(17, Short))
		Me._URTF_DIM_17.Location = New System.Drawing.Point(123, 16)
		Me._URTF_DIM_17.Name = "_URTF_DIM_17"
		Me._URTF_DIM_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIM_17.Size = New System.Drawing.Size(35, 14)
		Me._URTF_DIM_17.TabIndex = 242
		Me._URTF_DIM_17.Text = "udim3"
		Me._txtPGOU_Débord_0.AcceptsReturn = True
		Me._txtPGOU_Débord_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPGOU_Débord_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPGOU_Débord_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPGOU_Débord_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPGOU_Débord.SetIndex(_txtPGOU_Débord_0, CType(0, Short))
		Me._txtPGOU_Débord_0.Location = New System.Drawing.Point(60, 13)
		Me._txtPGOU_Débord_0.MaxLength = 0
		Me._txtPGOU_Débord_0.Name = "_txtPGOU_Débord_0"
		Me._txtPGOU_Débord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPGOU_Débord_0.Size = New System.Drawing.Size(57, 20)
		Me._txtPGOU_Débord_0.TabIndex = 240
		Me._txtPGOU_Débord_0.Text = "Text1"
		Me.lblNbreDiag.AutoSize = True
		Me.lblNbreDiag.BackColor = System.Drawing.Color.Transparent
		Me.lblNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNbreDiag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNbreDiag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNbreDiag.Location = New System.Drawing.Point(69, 22)
		Me.lblNbreDiag.Name = "lblNbreDiag"
		Me.lblNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNbreDiag.Size = New System.Drawing.Size(105, 14)
		Me.lblNbreDiag.TabIndex = 135
		Me.lblNbreDiag.Text = "#-779#''secondaires"
		Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage3.Controls.Add(Me._SSDiag_1)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(472, 259)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "#-778# 2''sec"
		Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
	End Sub
#End Region
End Class
