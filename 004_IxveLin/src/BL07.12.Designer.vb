Partial Friend Class BL07
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	
    <System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart8()
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.
		'Do not modify it using the code editor.
        Me.cmbRBE_mat.SetIndex(_cmbRBE_mat_1, CType(1, Short))
        Me._cmbRBE_mat_1.Location = New System.Drawing.Point(11, 100)
        Me._cmbRBE_mat_1.Name = "_cmbRBE_mat_1"
        Me._cmbRBE_mat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbRBE_mat_1.Size = New System.Drawing.Size(97, 22)
        Me._cmbRBE_mat_1.TabIndex = 154
        Me._txtRBE_lng_3.AcceptsReturn = True
        Me._txtRBE_lng_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtRBE_lng_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRBE_lng_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRBE_lng_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRBE_lng.SetIndex(_txtRBE_lng_3, CType(3, Short))
        Me._txtRBE_lng_3.Location = New System.Drawing.Point(11, 169)
        Me._txtRBE_lng_3.MaxLength = 0
        Me._txtRBE_lng_3.Name = "_txtRBE_lng_3"
        Me._txtRBE_lng_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRBE_lng_3.Size = New System.Drawing.Size(41, 20)
        Me._txtRBE_lng_3.TabIndex = 153
        Me._txtRBE_lng_3.Text = "Text1"
        Me._txtRBE_lng_1.AcceptsReturn = True
        Me._txtRBE_lng_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRBE_lng_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRBE_lng_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRBE_lng_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRBE_lng.SetIndex(_txtRBE_lng_1, CType(1, Short))
        Me._txtRBE_lng_1.Location = New System.Drawing.Point(11, 56)
        Me._txtRBE_lng_1.MaxLength = 0
        Me._txtRBE_lng_1.Name = "_txtRBE_lng_1"
        Me._txtRBE_lng_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRBE_lng_1.Size = New System.Drawing.Size(41, 20)
        Me._txtRBE_lng_1.TabIndex = 151
        Me._txtRBE_lng_1.Text = "Text1"
        Me.txtRBE_chan.AcceptsReturn = True
        Me.txtRBE_chan.BackColor = System.Drawing.SystemColors.Window
        Me.txtRBE_chan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRBE_chan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRBE_chan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRBE_chan.Location = New System.Drawing.Point(477, 36)
        Me.txtRBE_chan.MaxLength = 0
        Me.txtRBE_chan.Name = "txtRBE_chan"
        Me.txtRBE_chan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRBE_chan.Size = New System.Drawing.Size(41, 20)
        Me.txtRBE_chan.TabIndex = 166
        Me.txtRBE_chan.Text = "Text1"
        Me.chk_Sym_RBE.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Sym_RBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Sym_RBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Sym_RBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Sym_RBE.Location = New System.Drawing.Point(284, 6)
        Me.chk_Sym_RBE.Name = "chk_Sym_RBE"
        Me.chk_Sym_RBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Sym_RBE.Size = New System.Drawing.Size(105, 17)
        Me.chk_Sym_RBE.TabIndex = 168
        Me.chk_Sym_RBE.Text = "#-675#=#-676#"
        Me.chk_Sym_RBE.UseVisualStyleBackColor = False
        Me._SSTab_Renforts_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab_Renforts_TabPage2.Name = "_SSTab_Renforts_TabPage2"
        Me._SSTab_Renforts_TabPage2.Size = New System.Drawing.Size(570, 296)
        Me._SSTab_Renforts_TabPage2.TabIndex = 2
        Me._SSTab_Renforts_TabPage2.Text = " "
        Me._SSTab1_TabPage8.Controls.Add(Me.frmWLD_lib)
        Me._SSTab1_TabPage8.Controls.Add(Me._frmWLD_0)
        Me._SSTab1_TabPage8.Controls.Add(Me._frmWLD_1)
        Me._SSTab1_TabPage8.Controls.Add(Me.chk_Calcul_Wld)
        Me._SSTab1_TabPage8.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage8.Name = "_SSTab1_TabPage8"
        Me._SSTab1_TabPage8.Size = New System.Drawing.Size(601, 337)
        Me._SSTab1_TabPage8.TabIndex = 8
        Me._SSTab1_TabPage8.Text = "#-757#''soudures"
        Me.frmWLD_lib.BackColor = System.Drawing.SystemColors.Control
        Me.frmWLD_lib.Controls.Add(Me.lblWLD_Ame)
        Me.frmWLD_lib.Controls.Add(Me.lblWLD_Ailes)
        Me.frmWLD_lib.Controls.Add(Me.Label12)
        Me.frmWLD_lib.Controls.Add(Me.Label11)
        Me.frmWLD_lib.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmWLD_lib.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmWLD_lib.Location = New System.Drawing.Point(8, 13)
        Me.frmWLD_lib.Name = "frmWLD_lib"
        Me.frmWLD_lib.Padding = New System.Windows.Forms.Padding(0)
        Me.frmWLD_lib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmWLD_lib.Size = New System.Drawing.Size(121, 137)
        Me.frmWLD_lib.TabIndex = 273
        Me.frmWLD_lib.TabStop = False
        Me.lblWLD_Ame.AutoSize = True
        Me.lblWLD_Ame.BackColor = System.Drawing.SystemColors.Control
        Me.lblWLD_Ame.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWLD_Ame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWLD_Ame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWLD_Ame.Location = New System.Drawing.Point(8, 77)
        Me.lblWLD_Ame.Name = "lblWLD_Ame"
        Me.lblWLD_Ame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWLD_Ame.Size = New System.Drawing.Size(72, 14)
        Me.lblWLD_Ame.TabIndex = 279
        Me.lblWLD_Ame.Text = "- #-667#''ame"
        Me.lblWLD_Ailes.AutoSize = True
        Me.lblWLD_Ailes.BackColor = System.Drawing.SystemColors.Control
        Me.lblWLD_Ailes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWLD_Ailes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWLD_Ailes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWLD_Ailes.Location = New System.Drawing.Point(8, 51)
        Me.lblWLD_Ailes.Name = "lblWLD_Ailes"
        Me.lblWLD_Ailes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWLD_Ailes.Size = New System.Drawing.Size(76, 14)
        Me.lblWLD_Ailes.TabIndex = 278
        Me.lblWLD_Ailes.Text = "- #-666#''Ailes"
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(99, 14)
        Me.Label11.TabIndex = 276
        Me.Label11.Text = "#-670#''épaisseurs"
        Me._frmWLD_0.BackColor = System.Drawing.SystemColors.Control
        Me._frmWLD_0.Controls.Add(Me._cmbWLDmat_0)
        Me._frmWLD_0.Controls.Add(Me._txtWLDw_a_0)
        Me._frmWLD_0.Controls.Add(Me._txtWLDf_a_0)
        Me._frmWLD_0.Controls.Add(Me._urtf_dim_38)
        Me._frmWLD_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmWLD_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmWLD.SetIndex(_frmWLD_0, CType(0, Short))
        Me._frmWLD_0.Location = New System.Drawing.Point(128, 13)
        Me._frmWLD_0.Name = "_frmWLD_0"
        Me._frmWLD_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frmWLD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmWLD_0.Size = New System.Drawing.Size(113, 137)
        Me._frmWLD_0.TabIndex = 274
        Me._frmWLD_0.TabStop = False
        Me._frmWLD_0.Text = "#84#''pouD"
        Me._cmbWLDmat_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbWLDmat_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbWLDmat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbWLDmat_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbWLDmat_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbWLDmat.SetIndex(_cmbWLDmat_0, CType(0, Short))
        Me._cmbWLDmat_0.Location = New System.Drawing.Point(8, 100)
        Me._cmbWLDmat_0.Name = "_cmbWLDmat_0"
        Me._cmbWLDmat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbWLDmat_0.Size = New System.Drawing.Size(81, 22)
        Me._cmbWLDmat_0.TabIndex = 283
        Me._txtWLDw_a_0.AcceptsReturn = True
        Me._txtWLDw_a_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtWLDw_a_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWLDw_a_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWLDw_a_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWLDw_a.SetIndex(_txtWLDw_a_0, CType(0, Short))
        Me._txtWLDw_a_0.Location = New System.Drawing.Point(8, 74)
        Me._txtWLDw_a_0.MaxLength = 0
        Me._txtWLDw_a_0.Name = "_txtWLDw_a_0"
        Me._txtWLDw_a_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWLDw_a_0.Size = New System.Drawing.Size(41, 20)
        Me._txtWLDw_a_0.TabIndex = 281
        Me._txtWLDw_a_0.Text = "Text1"
        Me._txtWLDf_a_0.AcceptsReturn = True
        Me._txtWLDf_a_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtWLDf_a_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWLDf_a_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWLDf_a_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWLDf_a.SetIndex(_txtWLDf_a_0, CType(0, Short))
        Me._txtWLDf_a_0.Location = New System.Drawing.Point(8, 48)
        Me._txtWLDf_a_0.MaxLength = 0
        Me._txtWLDf_a_0.Name = "_txtWLDf_a_0"
        Me._txtWLDf_a_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWLDf_a_0.Size = New System.Drawing.Size(41, 20)
        Me._txtWLDf_a_0.TabIndex = 280
        Me._txtWLDf_a_0.Text = "Text1"
        Me._urtf_dim_38.AutoSize = True
        Me._urtf_dim_38.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(_urtf_dim_38, CType(38, Short))
        Me._urtf_dim_38.Location = New System.Drawing.Point(55, 51)
        Me._urtf_dim_38.Name = "_urtf_dim_38"
        Me._urtf_dim_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_38.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_38.TabIndex = 282
        Me._urtf_dim_38.Text = "udim38"
        Me._frmWLD_1.BackColor = System.Drawing.SystemColors.Control
        Me._frmWLD_1.Controls.Add(Me._cmbWLDmat_1)
        Me._frmWLD_1.Controls.Add(Me._txtWLDw_a_1)
        Me._frmWLD_1.Controls.Add(Me._txtWLDf_a_1)
        Me._frmWLD_1.Controls.Add(Me._urtf_dim_39)
        Me._frmWLD_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmWLD_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmWLD.SetIndex(_frmWLD_1, CType(1, Short))
        Me._frmWLD_1.Location = New System.Drawing.Point(240, 13)
        Me._frmWLD_1.Name = "_frmWLD_1"
        Me._frmWLD_1.Padding = New System.Windows.Forms.Padding(0)
        Me._frmWLD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmWLD_1.Size = New System.Drawing.Size(113, 137)
        Me._frmWLD_1.TabIndex = 275
        Me._frmWLD_1.TabStop = False
        Me._frmWLD_1.Text = "#85#''pouG"
        Me._cmbWLDmat_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbWLDmat_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbWLDmat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbWLDmat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbWLDmat_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbWLDmat.SetIndex(_cmbWLDmat_1, CType(1, Short))
        Me._cmbWLDmat_1.Location = New System.Drawing.Point(7, 100)
        Me._cmbWLDmat_1.Name = "_cmbWLDmat_1"
        Me._cmbWLDmat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbWLDmat_1.Size = New System.Drawing.Size(81, 22)
        Me._cmbWLDmat_1.TabIndex = 287
        Me._txtWLDw_a_1.AcceptsReturn = True
        Me._txtWLDw_a_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtWLDw_a_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWLDw_a_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWLDw_a_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWLDw_a.SetIndex(_txtWLDw_a_1, CType(1, Short))
        Me._txtWLDw_a_1.Location = New System.Drawing.Point(8, 74)
        Me._txtWLDw_a_1.MaxLength = 0
        Me._txtWLDw_a_1.Name = "_txtWLDw_a_1"
        Me._txtWLDw_a_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWLDw_a_1.Size = New System.Drawing.Size(41, 20)
        Me._txtWLDw_a_1.TabIndex = 285
        Me._txtWLDw_a_1.Text = "Text1"
        Me._txtWLDf_a_1.AcceptsReturn = True
        Me._txtWLDf_a_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtWLDf_a_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtWLDf_a_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtWLDf_a_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWLDf_a.SetIndex(_txtWLDf_a_1, CType(1, Short))
        Me._txtWLDf_a_1.Location = New System.Drawing.Point(8, 48)
        Me._txtWLDf_a_1.MaxLength = 0
        Me._txtWLDf_a_1.Name = "_txtWLDf_a_1"
        Me._txtWLDf_a_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtWLDf_a_1.Size = New System.Drawing.Size(41, 20)
        Me._txtWLDf_a_1.TabIndex = 284
        Me._txtWLDf_a_1.Text = "Text1"
        Me._urtf_dim_39.AutoSize = True
        Me._urtf_dim_39.BackColor = System.Drawing.SystemColors.Control
        Me._urtf_dim_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(_urtf_dim_39, CType(39, Short))
        Me._urtf_dim_39.Location = New System.Drawing.Point(55, 50)
        Me._urtf_dim_39.Name = "_urtf_dim_39"
        Me._urtf_dim_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_39.Size = New System.Drawing.Size(41, 14)
        Me._urtf_dim_39.TabIndex = 286
        Me._urtf_dim_39.Text = "udim39"
        Me.chk_Calcul_Wld.BackColor = System.Drawing.SystemColors.Control
        Me.chk_Calcul_Wld.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_Calcul_Wld.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Calcul_Wld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_Calcul_Wld.Location = New System.Drawing.Point(19, 165)
        Me.chk_Calcul_Wld.Name = "chk_Calcul_Wld"
        Me.chk_Calcul_Wld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_Calcul_Wld.Size = New System.Drawing.Size(161, 20)
        Me.chk_Calcul_Wld.TabIndex = 344
        Me.chk_Calcul_Wld.Text = "Vérification des soudures"
        Me.chk_Calcul_Wld.UseVisualStyleBackColor = False
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(347, 0)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
        Me.imgSAVE.TabIndex = 260
        Me.imgSAVE.TabStop = False
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(320, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 25)
        Me.imgAUTOCALCUL_OFF.TabIndex = 261
        Me.imgAUTOCALCUL_OFF.TabStop = False
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(296, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 25)
        Me.imgAUTOCALCUL_ON.TabIndex = 262
        Me.imgAUTOCALCUL_ON.TabStop = False
        Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVISION.Location = New System.Drawing.Point(144, 0)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Size = New System.Drawing.Size(25, 25)
        Me.imgVISION.TabIndex = 263
        Me.imgVISION.TabStop = False
        Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS.Location = New System.Drawing.Point(113, 1)
        Me.imgEFFORTS.Name = "imgEFFORTS"
        Me.imgEFFORTS.Size = New System.Drawing.Size(25, 25)
        Me.imgEFFORTS.TabIndex = 264
        Me.imgEFFORTS.TabStop = False
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(0, 0)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 265
        Me.imgQUIT.TabStop = False
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(44, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 266
        Me.imgVALIDER.TabStop = False
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(90, 0)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 267
        Me.imgAPPLIQUER.TabStop = False
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(224, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 268
        Me.imgAIDE.TabStop = False
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(248, 0)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 269
        Me.imgNOTE.TabStop = False
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDISP.Location = New System.Drawing.Point(200, 0)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Size = New System.Drawing.Size(25, 25)
        Me.imgDISP.TabIndex = 270
        Me.imgDISP.TabStop = False
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(176, 0)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(25, 25)
        Me.imgTRACER.TabIndex = 271
        Me.imgTRACER.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(611, 396)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbFicBLS)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgVISION)
        Me.Controls.Add(Me.imgEFFORTS)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgTRACER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL07"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "PROP"
        Me.Text = "MELODY #-389# - #-522#''enc poupou "
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me._frmPOU_0.ResumeLayout(False)
        Me._frmPOU_0.PerformLayout()
        Me._frmFinMode0_0.ResumeLayout(False)
        Me._frmFinMode0_0.PerformLayout()
        Me._frmFinMode2_0.ResumeLayout(False)
        Me._frmFinMode2_0.PerformLayout()
        Me._frmFinMode1_0.ResumeLayout(False)
        Me._frmFinMode1_0.PerformLayout()
        CType(Me._imgPouSec_PLUS_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgPouSec_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmPOU_1.ResumeLayout(False)
        Me._frmPOU_1.PerformLayout()
        CType(Me._imgPouSec_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmFinMode0_1.ResumeLayout(False)
        Me._frmFinMode0_1.PerformLayout()
        Me._frmFinMode2_1.ResumeLayout(False)
        Me._frmFinMode2_1.PerformLayout()
        Me._frmFinMode1_1.ResumeLayout(False)
        Me._frmFinMode1_1.PerformLayout()
        CType(Me._imgPouSec_PLUS_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPOU_lib.ResumeLayout(False)
        Me.frmPOU_lib.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._frmPla_0.ResumeLayout(False)
        Me._frmPla_0.PerformLayout()
        CType(Me.imgPREDIM_EPLA, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmPla_1.ResumeLayout(False)
        Me._frmPla_1.PerformLayout()
        Me.frmPla_lib.ResumeLayout(False)
        Me.frmPla_lib.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me.imgBoltWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBOU_nbBOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDown_BoltsDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_Supprimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_Ajouter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_Modifier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_Valider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_Quitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_PREC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBOU_SUIV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPREDIM_DIABOU, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._SSTab1_TabPage4.PerformLayout()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage5.PerformLayout()
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me.frmJAR_Lib.ResumeLayout(False)
        Me.frmJAR_Lib.PerformLayout()
        Me._frmJAR_0.ResumeLayout(False)
        Me._frmJARSUP_DIM_0.ResumeLayout(False)
        Me._frmJARSUP_DIM_0.PerformLayout()
        Me._frmJARSUP_SEC_0.ResumeLayout(False)
        CType(Me._imgJARSUP_SEC_Plus_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgJARSUP_SEC_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmJARINF_SEC_0.ResumeLayout(False)
        CType(Me._imgJARINF_SEC_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgJARINF_SEC_Plus_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmJARINF_DIM_0.ResumeLayout(False)
        Me._frmJARINF_DIM_0.PerformLayout()
        Me._frmJAR_1.ResumeLayout(False)
        Me._frmJARINF_SEC_1.ResumeLayout(False)
        CType(Me._imgJARINF_SEC_Plus_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgJARINF_SEC_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmJARSUP_SEC_1.ResumeLayout(False)
        CType(Me._imgJARSUP_SEC_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgJARSUP_SEC_Plus_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmJARSUP_DIM_1.ResumeLayout(False)
        Me._frmJARSUP_DIM_1.PerformLayout()
        Me._frmJARINF_DIM_1.ResumeLayout(False)
        Me._frmJARINF_DIM_1.PerformLayout()
        Me._SSTab1_TabPage7.ResumeLayout(False)
        Me.SSTab_Renforts.ResumeLayout(False)
        Me._SSTab_Renforts_TabPage0.ResumeLayout(False)
        Me._frmRenAile_1.ResumeLayout(False)
        Me._frmRenAile_1.PerformLayout()
        Me.frmRenAil_lib.ResumeLayout(False)
        Me.frmRenAil_lib.PerformLayout()
        Me._frmRenAile_0.ResumeLayout(False)
        Me._frmRenAile_0.PerformLayout()
        Me._SSTab_Renforts_TabPage1.ResumeLayout(False)
        Me._SSTab_Renforts_TabPage1.PerformLayout()
        Me.frmRBE_lib.ResumeLayout(False)
        Me.frmRBE_lib.PerformLayout()
        Me._frmRBE_0.ResumeLayout(False)
        Me._frmRBE_0.PerformLayout()
        Me._frmRBE_1.ResumeLayout(False)
        Me._frmRBE_1.PerformLayout()
        Me._SSTab1_TabPage8.ResumeLayout(False)
        Me.frmWLD_lib.ResumeLayout(False)
        Me.frmWLD_lib.PerformLayout()
        Me._frmWLD_0.ResumeLayout(False)
        Me._frmWLD_0.PerformLayout()
        Me._frmWLD_1.ResumeLayout(False)
        Me._frmWLD_1.PerformLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVISION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEC_JarINF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEC_JarSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJarretInf_TYP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJarretSup_TYP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPA_PosH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPA_PosV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPA_num, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPA_type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPLA_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPOUmat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPOUrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlaMat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPouTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRBE_e, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRBE_mat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRenAileInf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRenAileInf_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRenAileSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRenAileSup_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSecPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWLDmat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_RenAileInf_mat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_RenAileSup_mat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPOUsec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmFinMode0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmFinMode1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmFinMode2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmJAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmJARINF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmJARINF_SEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmJARSUP_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmJARSUP_SEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmPOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmPla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmRBE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmRenAile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmWLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJARINF_SEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJARINF_SEC_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJARSUP_SEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJARSUP_SEC_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPouSec_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPouSec_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFinAng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFinDx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFinDy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFinLng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFinX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFinY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPOUVAR_HA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPouD_Extrémité, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitAng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_bou_PA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFinDx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFinDy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFinX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFinY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJARINF_hDEB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJARINF_hFIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJARSUP_hDEB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJARSUP_hFIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJarretInf_Lng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJarretSup_Lng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPLA_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPLA_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOUVAR_HA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPla_P0dx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPla_P1dx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPouAng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPouLng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPouPente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRBE_e, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRBE_h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRBE_lng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRenAileInf_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRenAileInf_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRenAileInf_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRenAileSup_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRenAileSup_E, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRenAileSup_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSecDy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWLDf_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWLDw_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	
#End Region 
End Class
