Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL07
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Me._cmbPA_num_5.Location = New System.Drawing.Point(192, 274)
		Me._cmbPA_num_5.Name = "_cmbPA_num_5"
		Me._cmbPA_num_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPA_num_5.Size = New System.Drawing.Size(49, 22)
		Me._cmbPA_num_5.TabIndex = 335
		Me.ToolTip1.SetToolTip(Me._cmbPA_num_5, "ailes classées par y décroissant")
		Me.chk_AtmosAgressiv.BackColor = System.Drawing.SystemColors.Control
		Me.chk_AtmosAgressiv.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_AtmosAgressiv.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_AtmosAgressiv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_AtmosAgressiv.Location = New System.Drawing.Point(8, 13)
		Me.chk_AtmosAgressiv.Name = "chk_AtmosAgressiv"
		Me.chk_AtmosAgressiv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_AtmosAgressiv.Size = New System.Drawing.Size(201, 29)
		Me.chk_AtmosAgressiv.TabIndex = 9
		Me.chk_AtmosAgressiv.Text = "#95#''Atmosphère protégée"
		Me.ToolTip1.SetToolTip(Me.chk_AtmosAgressiv, "distance maximum entre boulons 7dtr au lieu de 10dtr")
		Me.chk_AtmosAgressiv.UseVisualStyleBackColor = False
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(8, 103)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(62, 14)
		Me.Label12.TabIndex = 277
		Me.Label12.Text = "#-549#''mat"
		Me.ToolTip1.SetToolTip(Me.Label12, "clic=Copier la 1iere ligne")
		Me.cmbFicBLS.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFicBLS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFicBLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFicBLS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFicBLS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFicBLS.Location = New System.Drawing.Point(446, 4)
		Me.cmbFicBLS.Name = "cmbFicBLS"
		Me.cmbFicBLS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFicBLS.Size = New System.Drawing.Size(153, 22)
		Me.cmbFicBLS.TabIndex = 259
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage7)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage8)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(0, 32)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 3
		Me.SSTab1.Size = New System.Drawing.Size(609, 363)
		Me.SSTab1.TabIndex = 0
		Me._SSTab1_TabPage0.Controls.Add(Me.cmdTAB_ATT)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(601, 337)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "#-853#''Gén"
		Me.cmdTAB_ATT.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTAB_ATT.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTAB_ATT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTAB_ATT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTAB_ATT.Location = New System.Drawing.Point(8, 143)
		Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
		Me.cmdTAB_ATT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTAB_ATT.Size = New System.Drawing.Size(193, 33)
		Me.cmdTAB_ATT.TabIndex = 267
		Me.cmdTAB_ATT.Text = "table des attaches du groupe"
		Me.cmdTAB_ATT.UseVisualStyleBackColor = False
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtTitre_Etude)
		Me.Frame1.Controls.Add(Me.txtTitre_Structure)
		Me.Frame1.Controls.Add(Me.txtTitre_Attache)
		Me.Frame1.Controls.Add(Me.lblTitre_Etude)
		Me.Frame1.Controls.Add(Me.lblTitre_Structure)
		Me.Frame1.Controls.Add(Me.lblTitre_Attache)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(7, 13)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(588, 112)
		Me.Frame1.TabIndex = 12
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "#-849#''Titres"
		Me.txtTitre_Etude.AcceptsReturn = True
		Me.txtTitre_Etude.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitre_Etude.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitre_Etude.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTitre_Etude.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitre_Etude.Location = New System.Drawing.Point(78, 26)
		Me.txtTitre_Etude.MaxLength = 0
		Me.txtTitre_Etude.Name = "txtTitre_Etude"
		Me.txtTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitre_Etude.Size = New System.Drawing.Size(499, 20)
		Me.txtTitre_Etude.TabIndex = 15
		Me.txtTitre_Structure.AcceptsReturn = True
		Me.txtTitre_Structure.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitre_Structure.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitre_Structure.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTitre_Structure.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitre_Structure.Location = New System.Drawing.Point(78, 54)
		Me.txtTitre_Structure.MaxLength = 0
		Me.txtTitre_Structure.Name = "txtTitre_Structure"
		Me.txtTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitre_Structure.Size = New System.Drawing.Size(499, 20)
		Me.txtTitre_Structure.TabIndex = 14
		Me.txtTitre_Attache.AcceptsReturn = True
		Me.txtTitre_Attache.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitre_Attache.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitre_Attache.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTitre_Attache.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitre_Attache.Location = New System.Drawing.Point(78, 80)
		Me.txtTitre_Attache.MaxLength = 0
		Me.txtTitre_Attache.Name = "txtTitre_Attache"
		Me.txtTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitre_Attache.Size = New System.Drawing.Size(499, 20)
		Me.txtTitre_Attache.TabIndex = 13
		Me.lblTitre_Etude.AutoSize = True
		Me.lblTitre_Etude.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitre_Etude.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitre_Etude.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitre_Etude.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 29)
		Me.lblTitre_Etude.Name = "lblTitre_Etude"
		Me.lblTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitre_Etude.Size = New System.Drawing.Size(72, 14)
		Me.lblTitre_Etude.TabIndex = 18
		Me.lblTitre_Etude.Text = "#-850#''étude"
		Me.lblTitre_Structure.AutoSize = True
		Me.lblTitre_Structure.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitre_Structure.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitre_Structure.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitre_Structure.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 56)
		Me.lblTitre_Structure.Name = "lblTitre_Structure"
		Me.lblTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitre_Structure.Size = New System.Drawing.Size(89, 14)
		Me.lblTitre_Structure.TabIndex = 17
		Me.lblTitre_Structure.Text = "#-851#''structure"
		Me.lblTitre_Attache.AutoSize = True
		Me.lblTitre_Attache.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitre_Attache.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitre_Attache.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitre_Attache.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 82)
		Me.lblTitre_Attache.Name = "lblTitre_Attache"
		Me.lblTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitre_Attache.Size = New System.Drawing.Size(57, 14)
		Me.lblTitre_Attache.TabIndex = 16
		Me.lblTitre_Attache.Text = "#-388#''att"
		Me._SSTab1_TabPage1.Controls.Add(Me.chk_VerifSecRDM_WithExtStiffeners)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmbPouG)
		Me._SSTab1_TabPage1.Controls.Add(Me._frmPOU_0)
		Me._SSTab1_TabPage1.Controls.Add(Me._frmPOU_1)
		Me._SSTab1_TabPage1.Controls.Add(Me.frmPOU_lib)
		Me._SSTab1_TabPage1.Controls.Add(Me.chk_VerifSecRDM)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(601, 337)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "#-453#''pou"
		Me.chk_VerifSecRDM_WithExtStiffeners.AutoSize = True
		Me.chk_VerifSecRDM_WithExtStiffeners.Location = New System.Drawing.Point(31, 313)
		Me.chk_VerifSecRDM_WithExtStiffeners.Name = "chk_VerifSecRDM_WithExtStiffeners"
		Me.chk_VerifSecRDM_WithExtStiffeners.Size = New System.Drawing.Size(215, 18)
		Me.chk_VerifSecRDM_WithExtStiffeners.TabIndex = 338
		Me.chk_VerifSecRDM_WithExtStiffeners.Tag = "VerifSecRDM_WithExtStiffeners"
		Me.chk_VerifSecRDM_WithExtStiffeners.Text = "avec raidisseurs de boulons extérieurs"
		Me.chk_VerifSecRDM_WithExtStiffeners.UseVisualStyleBackColor = True
		Me.cmbPouG.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPouG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPouG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPouG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPouG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPouG.Location = New System.Drawing.Point(380, 3)
		Me.cmbPouG.Name = "cmbPouG"
		Me.cmbPouG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPouG.Size = New System.Drawing.Size(105, 22)
		Me.cmbPouG.TabIndex = 19
		Me._frmPOU_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmPOU_0.Controls.Add(Me._frmFinMode0_0)
		Me._frmPOU_0.Controls.Add(Me._frmFinMode2_0)
		Me._frmPOU_0.Controls.Add(Me._frmFinMode1_0)
		Me._frmPOU_0.Controls.Add(Me._cmbPOUmat_0)
		Me._frmPOU_0.Controls.Add(Me._cmbPOUrev_0)
		Me._frmPOU_0.Controls.Add(Me._cmbSecPos_0)
		Me._frmPOU_0.Controls.Add(Me._txtSecDy_0)
		Me._frmPOU_0.Controls.Add(Me._cmbPouTyp_0)
		Me._frmPOU_0.Controls.Add(Me._txtPOUVAR_HA_0)
		Me._frmPOU_0.Controls.Add(Me._lblPouD_Extrémité_3)
		Me._frmPOU_0.Controls.Add(Me._imgPouSec_PLUS_0)
		Me._frmPOU_0.Controls.Add(Me._imgPouSec_Moins_0)
		Me._frmPOU_0.Controls.Add(Me._cmdPOUsec_0)
		Me._frmPOU_0.Controls.Add(Me._urtf_dim_0)
		Me._frmPOU_0.Controls.Add(Me._lblPOUVAR_HA_0)
		Me._frmPOU_0.Controls.Add(Me._urtf_dim_22)
		Me._frmPOU_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmPOU_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmPOU.SetIndex(Me._frmPOU_0, CType(0, Short))
		Me._frmPOU_0.Location = New System.Drawing.Point(372, 30)
		Me._frmPOU_0.Name = "_frmPOU_0"
		Me._frmPOU_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmPOU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmPOU_0.Size = New System.Drawing.Size(216, 255)
		Me._frmPOU_0.TabIndex = 186
		Me._frmPOU_0.TabStop = False
		Me._frmPOU_0.Text = "#84#''pouD"
		Me._frmFinMode0_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmFinMode0_0.Controls.Add(Me._txtPouAng_0)
		Me._frmFinMode0_0.Controls.Add(Me._txtPouLng_0)
		Me._frmFinMode0_0.Controls.Add(Me._txtPouPente_0)
		Me._frmFinMode0_0.Controls.Add(Me._lblFinAng_0)
		Me._frmFinMode0_0.Controls.Add(Me._lblFinLng_0)
		Me._frmFinMode0_0.Controls.Add(Me._urtf_dim_30)
		Me._frmFinMode0_0.Controls.Add(Me._lblUnitAng_0)
		Me._frmFinMode0_0.Controls.Add(Me._lblUnitPente_0)
		Me._frmFinMode0_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmFinMode0_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFinMode0.SetIndex(Me._frmFinMode0_0, CType(0, Short))
		Me._frmFinMode0_0.Location = New System.Drawing.Point(8, 186)
		Me._frmFinMode0_0.Name = "_frmFinMode0_0"
		Me._frmFinMode0_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmFinMode0_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmFinMode0_0.Size = New System.Drawing.Size(186, 60)
		Me._frmFinMode0_0.TabIndex = 242
		Me._frmFinMode0_0.TabStop = False
		Me._txtPouAng_0.AcceptsReturn = True
		Me._txtPouAng_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPouAng_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPouAng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPouAng_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPouAng.SetIndex(Me._txtPouAng_0, CType(0, Short))
		Me._txtPouAng_0.Location = New System.Drawing.Point(47, 11)
		Me._txtPouAng_0.MaxLength = 0
		Me._txtPouAng_0.Name = "_txtPouAng_0"
		Me._txtPouAng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPouAng_0.Size = New System.Drawing.Size(41, 20)
		Me._txtPouAng_0.TabIndex = 245
		Me._txtPouAng_0.Text = "Text1"
		Me._txtPouLng_0.AcceptsReturn = True
		Me._txtPouLng_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPouLng_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPouLng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPouLng_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPouLng.SetIndex(Me._txtPouLng_0, CType(0, Short))
		Me._txtPouLng_0.Location = New System.Drawing.Point(47, 34)
		Me._txtPouLng_0.MaxLength = 0
		Me._txtPouLng_0.Name = "_txtPouLng_0"
		Me._txtPouLng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPouLng_0.Size = New System.Drawing.Size(41, 20)
		Me._txtPouLng_0.TabIndex = 244
		Me._txtPouLng_0.Text = "Text1"
		Me._txtPouPente_0.AcceptsReturn = True
		Me._txtPouPente_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPouPente_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPouPente_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPouPente_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPouPente.SetIndex(Me._txtPouPente_0, CType(0, Short))
		Me._txtPouPente_0.Location = New System.Drawing.Point(47, 11)
		Me._txtPouPente_0.MaxLength = 0
		Me._txtPouPente_0.Name = "_txtPouPente_0"
		Me._txtPouPente_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPouPente_0.Size = New System.Drawing.Size(41, 20)
		Me._txtPouPente_0.TabIndex = 243
		Me._txtPouPente_0.Text = "Text1"
		Me._lblFinAng_0.AutoSize = True
		Me._lblFinAng_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFinAng_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFinAng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFinAng_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFinAng.SetIndex(Me._lblFinAng_0, CType(0, Short))
		Me._lblFinAng_0.Location = New System.Drawing.Point(7, 14)
		Me._lblFinAng_0.Name = "_lblFinAng_0"
		Me._lblFinAng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFinAng_0.Size = New System.Drawing.Size(35, 14)
		Me._lblFinAng_0.TabIndex = 250
		Me._lblFinAng_0.Text = "Angle"
		Me._lblFinLng_0.AutoSize = True
		Me._lblFinLng_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFinLng_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFinLng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFinLng_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFinLng.SetIndex(Me._lblFinLng_0, CType(0, Short))
		Me._lblFinLng_0.Location = New System.Drawing.Point(7, 37)
		Me._lblFinLng_0.Name = "_lblFinLng_0"
		Me._lblFinLng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFinLng_0.Size = New System.Drawing.Size(31, 14)
		Me._lblFinLng_0.TabIndex = 249
		Me._lblFinLng_0.Text = "Long"
		Me._urtf_dim_30.AutoSize = True
		Me._urtf_dim_30.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_30, CType(30, Short))
		Me._urtf_dim_30.Location = New System.Drawing.Point(94, 37)
		Me._urtf_dim_30.Name = "_urtf_dim_30"
		Me._urtf_dim_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_30.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_30.TabIndex = 248
		Me._urtf_dim_30.Text = "udim30"
		Me._lblUnitAng_0.AutoSize = True
		Me._lblUnitAng_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblUnitAng_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUnitAng_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblUnitAng_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnitAng.SetIndex(Me._lblUnitAng_0, CType(0, Short))
		Me._lblUnitAng_0.Location = New System.Drawing.Point(94, 14)
		Me._lblUnitAng_0.Name = "_lblUnitAng_0"
		Me._lblUnitAng_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUnitAng_0.Size = New System.Drawing.Size(41, 14)
		Me._lblUnitAng_0.TabIndex = 247
		Me._lblUnitAng_0.Text = "degrés"
		Me._lblUnitPente_0.AutoSize = True
		Me._lblUnitPente_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblUnitPente_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblUnitPente_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblUnitPente_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnitPente.SetIndex(Me._lblUnitPente_0, CType(0, Short))
		Me._lblUnitPente_0.Location = New System.Drawing.Point(94, 11)
		Me._lblUnitPente_0.Name = "_lblUnitPente_0"
		Me._lblUnitPente_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblUnitPente_0.Size = New System.Drawing.Size(17, 14)
		Me._lblUnitPente_0.TabIndex = 246
		Me._lblUnitPente_0.Text = "%"
		Me._frmFinMode2_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmFinMode2_0.Controls.Add(Me._txtFinX_0)
		Me._frmFinMode2_0.Controls.Add(Me._txtFinY_0)
		Me._frmFinMode2_0.Controls.Add(Me._lblFinX_0)
		Me._frmFinMode2_0.Controls.Add(Me._lblFinY_0)
		Me._frmFinMode2_0.Controls.Add(Me._URTF_DIS_5)
		Me._frmFinMode2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmFinMode2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFinMode2.SetIndex(Me._frmFinMode2_0, CType(0, Short))
		Me._frmFinMode2_0.Location = New System.Drawing.Point(8, 186)
		Me._frmFinMode2_0.Name = "_frmFinMode2_0"
		Me._frmFinMode2_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmFinMode2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmFinMode2_0.Size = New System.Drawing.Size(186, 60)
		Me._frmFinMode2_0.TabIndex = 230
		Me._frmFinMode2_0.TabStop = False
		Me._txtFinX_0.AcceptsReturn = True
		Me._txtFinX_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtFinX_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFinX_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFinX_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinX.SetIndex(Me._txtFinX_0, CType(0, Short))
		Me._txtFinX_0.Location = New System.Drawing.Point(47, 11)
		Me._txtFinX_0.MaxLength = 0
		Me._txtFinX_0.Name = "_txtFinX_0"
		Me._txtFinX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFinX_0.Size = New System.Drawing.Size(41, 20)
		Me._txtFinX_0.TabIndex = 232
		Me._txtFinX_0.Text = "Text1"
		Me._txtFinY_0.AcceptsReturn = True
		Me._txtFinY_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtFinY_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFinY_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFinY_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinY.SetIndex(Me._txtFinY_0, CType(0, Short))
		Me._txtFinY_0.Location = New System.Drawing.Point(47, 34)
		Me._txtFinY_0.MaxLength = 0
		Me._txtFinY_0.Name = "_txtFinY_0"
		Me._txtFinY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFinY_0.Size = New System.Drawing.Size(41, 20)
		Me._txtFinY_0.TabIndex = 231
		Me._txtFinY_0.Text = "Text1"
		Me._lblFinX_0.AutoSize = True
		Me._lblFinX_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFinX_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFinX_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFinX_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFinX.SetIndex(Me._lblFinX_0, CType(0, Short))
		Me._lblFinX_0.Location = New System.Drawing.Point(9, 14)
		Me._lblFinX_0.Name = "_lblFinX_0"
		Me._lblFinX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFinX_0.Size = New System.Drawing.Size(14, 14)
		Me._lblFinX_0.TabIndex = 235
		Me._lblFinX_0.Text = "X"
		Me._lblFinY_0.AutoSize = True
		Me._lblFinY_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFinY_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFinY_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFinY_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFinY.SetIndex(Me._lblFinY_0, CType(0, Short))
		Me._lblFinY_0.Location = New System.Drawing.Point(9, 37)
		Me._lblFinY_0.Name = "_lblFinY_0"
		Me._lblFinY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFinY_0.Size = New System.Drawing.Size(15, 14)
		Me._lblFinY_0.TabIndex = 234
		Me._lblFinY_0.Text = "Y"
		Me._URTF_DIS_5.AutoSize = True
		Me._URTF_DIS_5.BackColor = System.Drawing.SystemColors.Control
		Me._URTF_DIS_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIS_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIS_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIS.SetIndex(Me._URTF_DIS_5, CType(5, Short))
		Me._URTF_DIS_5.Location = New System.Drawing.Point(94, 14)
		Me._URTF_DIS_5.Name = "_URTF_DIS_5"
		Me._URTF_DIS_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIS_5.Size = New System.Drawing.Size(33, 14)
		Me._URTF_DIS_5.TabIndex = 233
		Me._URTF_DIS_5.Text = "udis5"
		Me._frmFinMode1_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmFinMode1_0.Controls.Add(Me._txtFinDx_0)
		Me._frmFinMode1_0.Controls.Add(Me._txtFinDy_0)
		Me._frmFinMode1_0.Controls.Add(Me._lblFinDx_0)
		Me._frmFinMode1_0.Controls.Add(Me._lblFinDy_0)
		Me._frmFinMode1_0.Controls.Add(Me._URTF_DIS_40)
		Me._frmFinMode1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmFinMode1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFinMode1.SetIndex(Me._frmFinMode1_0, CType(0, Short))
		Me._frmFinMode1_0.Location = New System.Drawing.Point(8, 186)
		Me._frmFinMode1_0.Name = "_frmFinMode1_0"
		Me._frmFinMode1_0.Padding = New System.Windows.Forms.Padding(0)
		Me._frmFinMode1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmFinMode1_0.Size = New System.Drawing.Size(186, 60)
		Me._frmFinMode1_0.TabIndex = 236
		Me._frmFinMode1_0.TabStop = False
		Me._txtFinDx_0.AcceptsReturn = True
		Me._txtFinDx_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtFinDx_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFinDx_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFinDx_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinDx.SetIndex(Me._txtFinDx_0, CType(0, Short))
		Me._txtFinDx_0.Location = New System.Drawing.Point(47, 11)
		Me._txtFinDx_0.MaxLength = 0
		Me._txtFinDx_0.Name = "_txtFinDx_0"
		Me._txtFinDx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFinDx_0.Size = New System.Drawing.Size(41, 20)
		Me._txtFinDx_0.TabIndex = 238
		Me._txtFinDx_0.Text = "Text1"
		Me._txtFinDy_0.AcceptsReturn = True
		Me._txtFinDy_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtFinDy_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFinDy_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFinDy_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFinDy.SetIndex(Me._txtFinDy_0, CType(0, Short))
		Me._txtFinDy_0.Location = New System.Drawing.Point(47, 34)
		Me._txtFinDy_0.MaxLength = 0
		Me._txtFinDy_0.Name = "_txtFinDy_0"
		Me._txtFinDy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFinDy_0.Size = New System.Drawing.Size(41, 20)
		Me._txtFinDy_0.TabIndex = 237
		Me._txtFinDy_0.Text = "Text1"
		Me._lblFinDx_0.AutoSize = True
		Me._lblFinDx_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFinDx_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFinDx_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFinDx_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFinDx.SetIndex(Me._lblFinDx_0, CType(0, Short))
		Me._lblFinDx_0.Location = New System.Drawing.Point(8, 14)
		Me._lblFinDx_0.Name = "_lblFinDx_0"
		Me._lblFinDx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFinDx_0.Size = New System.Drawing.Size(20, 14)
		Me._lblFinDx_0.TabIndex = 241
		Me._lblFinDx_0.Text = "Dx"
		Me._lblFinDy_0.AutoSize = True
		Me._lblFinDy_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFinDy_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFinDy_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFinDy_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFinDy.SetIndex(Me._lblFinDy_0, CType(0, Short))
		Me._lblFinDy_0.Location = New System.Drawing.Point(8, 37)
		Me._lblFinDy_0.Name = "_lblFinDy_0"
		Me._lblFinDy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFinDy_0.Size = New System.Drawing.Size(20, 14)
		Me._lblFinDy_0.TabIndex = 240
		Me._lblFinDy_0.Text = "Dy"
		Me._URTF_DIS_40.AutoSize = True
		Me._URTF_DIS_40.BackColor = System.Drawing.SystemColors.Control
		Me._URTF_DIS_40.Cursor = System.Windows.Forms.Cursors.Default
		Me._URTF_DIS_40.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._URTF_DIS_40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.URTF_DIS.SetIndex(Me._URTF_DIS_40, CType(40, Short))
		Me._URTF_DIS_40.Location = New System.Drawing.Point(94, 14)
		Me._URTF_DIS_40.Name = "_URTF_DIS_40"
		Me._URTF_DIS_40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._URTF_DIS_40.Size = New System.Drawing.Size(41, 14)
		Me._URTF_DIS_40.TabIndex = 239
		Me._URTF_DIS_40.Text = "udim40"
		Me._cmbPOUmat_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPOUmat_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPOUmat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPOUmat_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPOUmat_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPOUmat.SetIndex(Me._cmbPOUmat_0, CType(0, Short))
		Me._cmbPOUmat_0.Location = New System.Drawing.Point(8, 112)
		Me._cmbPOUmat_0.Name = "_cmbPOUmat_0"
		Me._cmbPOUmat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPOUmat_0.Size = New System.Drawing.Size(133, 22)
		Me._cmbPOUmat_0.TabIndex = 193
		Me._cmbPOUrev_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPOUrev_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPOUrev_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPOUrev_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPOUrev_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPOUrev.SetIndex(Me._cmbPOUrev_0, CType(0, Short))
		Me._cmbPOUrev_0.Location = New System.Drawing.Point(8, 136)
		Me._cmbPOUrev_0.Name = "_cmbPOUrev_0"
		Me._cmbPOUrev_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPOUrev_0.Size = New System.Drawing.Size(133, 22)
		Me._cmbPOUrev_0.TabIndex = 192
		Me._cmbSecPos_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSecPos_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSecPos_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSecPos_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSecPos_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSecPos.SetIndex(Me._cmbSecPos_0, CType(0, Short))
		Me._cmbSecPos_0.Location = New System.Drawing.Point(8, 88)
		Me._cmbSecPos_0.Name = "_cmbSecPos_0"
		Me._cmbSecPos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSecPos_0.Size = New System.Drawing.Size(89, 22)
		Me._cmbSecPos_0.TabIndex = 191
		Me._txtSecDy_0.AcceptsReturn = True
		Me._txtSecDy_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtSecDy_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSecDy_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSecDy_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSecDy.SetIndex(Me._txtSecDy_0, CType(0, Short))
		Me._txtSecDy_0.Location = New System.Drawing.Point(100, 89)
		Me._txtSecDy_0.MaxLength = 0
		Me._txtSecDy_0.Name = "_txtSecDy_0"
		Me._txtSecDy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSecDy_0.Size = New System.Drawing.Size(41, 20)
		Me._txtSecDy_0.TabIndex = 190
		Me._txtSecDy_0.Text = "Text1"
		Me._cmbPouTyp_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPouTyp_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPouTyp_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPouTyp_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPouTyp_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPouTyp.SetIndex(Me._cmbPouTyp_0, CType(0, Short))
		Me._cmbPouTyp_0.Location = New System.Drawing.Point(8, 16)
		Me._cmbPouTyp_0.Name = "_cmbPouTyp_0"
		Me._cmbPouTyp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPouTyp_0.Size = New System.Drawing.Size(121, 22)
		Me._cmbPouTyp_0.TabIndex = 189
		Me._txtPOUVAR_HA_0.AcceptsReturn = True
		Me._txtPOUVAR_HA_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPOUVAR_HA_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPOUVAR_HA_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPOUVAR_HA_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPOUVAR_HA.SetIndex(Me._txtPOUVAR_HA_0, CType(0, Short))
		Me._txtPOUVAR_HA_0.Location = New System.Drawing.Point(100, 65)
		Me._txtPOUVAR_HA_0.MaxLength = 0
		Me._txtPOUVAR_HA_0.Name = "_txtPOUVAR_HA_0"
		Me._txtPOUVAR_HA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPOUVAR_HA_0.Size = New System.Drawing.Size(41, 20)
		Me._txtPOUVAR_HA_0.TabIndex = 188
		Me._txtPOUVAR_HA_0.Text = "Text1"
		Me._lblPouD_Extrémité_3.AutoSize = True
		Me._lblPouD_Extrémité_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblPouD_Extrémité_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPouD_Extrémité_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPouD_Extrémité_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPouD_Extrémité.SetIndex(Me._lblPouD_Extrémité_3, CType(3, Short))
		Me._lblPouD_Extrémité_3.Location = New System.Drawing.Point(8, 169)
		Me._lblPouD_Extrémité_3.Name = "_lblPouD_Extrémité_3"
		Me._lblPouD_Extrémité_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPouD_Extrémité_3.Size = New System.Drawing.Size(68, 14)
		Me._lblPouD_Extrémité_3.TabIndex = 251
		Me._lblPouD_Extrémité_3.Text = "Extrémité Fin"
		Me._imgPouSec_PLUS_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPouSec_PLUS.SetIndex(Me._imgPouSec_PLUS_0, CType(0, Short))
		Me._imgPouSec_PLUS_0.Location = New System.Drawing.Point(144, 40)
		Me._imgPouSec_PLUS_0.Name = "_imgPouSec_PLUS_0"
		Me._imgPouSec_PLUS_0.Size = New System.Drawing.Size(17, 17)
		Me._imgPouSec_PLUS_0.TabIndex = 252
		Me._imgPouSec_PLUS_0.TabStop = False
		Me._imgPouSec_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPouSec_Moins.SetIndex(Me._imgPouSec_Moins_0, CType(0, Short))
		Me._imgPouSec_Moins_0.Location = New System.Drawing.Point(128, 40)
		Me._imgPouSec_Moins_0.Name = "_imgPouSec_Moins_0"
		Me._imgPouSec_Moins_0.Size = New System.Drawing.Size(17, 17)
		Me._imgPouSec_Moins_0.TabIndex = 253
		Me._imgPouSec_Moins_0.TabStop = False
		Me._cmdPOUsec_0.BackColor = System.Drawing.Color.White
		Me._cmdPOUsec_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._cmdPOUsec_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdPOUsec_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdPOUsec_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPOUsec.SetIndex(Me._cmdPOUsec_0, CType(0, Short))
		Me._cmdPOUsec_0.Location = New System.Drawing.Point(8, 40)
		Me._cmdPOUsec_0.Name = "_cmdPOUsec_0"
		Me._cmdPOUsec_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdPOUsec_0.Size = New System.Drawing.Size(121, 17)
		Me._cmdPOUsec_0.TabIndex = 197
		Me._cmdPOUsec_0.Tag = "PRIM_SECTION"
		Me._urtf_dim_0.AutoSize = True
		Me._urtf_dim_0.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_0, CType(0, Short))
		Me._urtf_dim_0.Location = New System.Drawing.Point(147, 92)
		Me._urtf_dim_0.Name = "_urtf_dim_0"
		Me._urtf_dim_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_0.Size = New System.Drawing.Size(35, 14)
		Me._urtf_dim_0.TabIndex = 196
		Me._urtf_dim_0.Text = "udim0"
		Me._urtf_dim_22.AutoSize = True
		Me._urtf_dim_22.BackColor = System.Drawing.SystemColors.Control
		Me._urtf_dim_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_22, CType(22, Short))
		Me._urtf_dim_22.Location = New System.Drawing.Point(147, 68)
		Me._urtf_dim_22.Name = "_urtf_dim_22"
		Me._urtf_dim_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_22.Size = New System.Drawing.Size(41, 14)
		Me._urtf_dim_22.TabIndex = 194
		Me._urtf_dim_22.Text = "udim22"
		Me._frmPOU_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmPOU_1.Controls.Add(Me._imgPouSec_Moins_1)
		Me._frmPOU_1.Controls.Add(Me._cmbPOUrev_1)
		Me._frmPOU_1.Controls.Add(Me._cmbPOUmat_1)
		Me._frmPOU_1.Controls.Add(Me._cmbSecPos_1)
		Me._frmPOU_1.Controls.Add(Me._txtSecDy_1)
		Me._frmPOU_1.Controls.Add(Me._frmFinMode0_1)
		Me._frmPOU_1.Controls.Add(Me._frmFinMode2_1)
		Me._frmPOU_1.Controls.Add(Me._frmFinMode1_1)
		Me._frmPOU_1.Controls.Add(Me._cmbPouTyp_1)
		Me._frmPOU_1.Controls.Add(Me._txtPOUVAR_HA_1)
		Me._frmPOU_1.Controls.Add(Me.lblPouG_Extrémité)
		Me._frmPOU_1.Controls.Add(Me._cmdPOUsec_1)
		Me._frmPOU_1.Controls.Add(Me._imgPouSec_PLUS_1)
		Me._frmPOU_1.Controls.Add(Me._urtf_dim_1)
		Me._frmPOU_1.Controls.Add(Me._lblPOUVAR_HA_1)
		Me._frmPOU_1.Controls.Add(Me._urtf_dim_23)
		Me._frmPOU_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmPOU_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmPOU.SetIndex(Me._frmPOU_1, CType(1, Short))
		Me._frmPOU_1.Location = New System.Drawing.Point(8, 30)
		Me._frmPOU_1.Name = "_frmPOU_1"
		Me._frmPOU_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmPOU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmPOU_1.Size = New System.Drawing.Size(201, 255)
		Me._frmPOU_1.TabIndex = 187
		Me._frmPOU_1.TabStop = False
		Me._frmPOU_1.Text = "#85#''pouG"
		Me._imgPouSec_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPouSec_Moins.SetIndex(Me._imgPouSec_Moins_1, CType(1, Short))
		Me._imgPouSec_Moins_1.Location = New System.Drawing.Point(128, 40)
		Me._imgPouSec_Moins_1.Name = "_imgPouSec_Moins_1"
		Me._imgPouSec_Moins_1.Size = New System.Drawing.Size(17, 17)
		Me._imgPouSec_Moins_1.TabIndex = 230
		Me._imgPouSec_Moins_1.TabStop = False
		Me._cmbPOUrev_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPOUrev_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPOUrev_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPOUrev_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPOUrev_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPOUrev.SetIndex(Me._cmbPOUrev_1, CType(1, Short))
		Me._cmbPOUrev_1.Location = New System.Drawing.Point(8, 136)
		Me._cmbPOUrev_1.Name = "_cmbPOUrev_1"
		Me._cmbPOUrev_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPOUrev_1.Size = New System.Drawing.Size(133, 22)
		Me._cmbPOUrev_1.TabIndex = 203
		Me._cmbPOUmat_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbPOUmat_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbPOUmat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbPOUmat_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbPOUmat_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPOUmat.SetIndex(Me._cmbPOUmat_1, CType(1, Short))
		Me._cmbPOUmat_1.Location = New System.Drawing.Point(8, 112)
		Me._cmbPOUmat_1.Name = "_cmbPOUmat_1"
		Me._cmbPOUmat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbPOUmat_1.Size = New System.Drawing.Size(133, 22)
		Me._cmbPOUmat_1.TabIndex = 202
		Me._cmbSecPos_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbSecPos_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbSecPos_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbSecPos_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbSecPos_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSecPos.SetIndex(Me._cmbSecPos_1, CType(1, Short))
		Me._cmbSecPos_1.Location = New System.Drawing.Point(8, 88)
		Me._cmbSecPos_1.Name = "_cmbSecPos_1"
		Me._cmbSecPos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbSecPos_1.Size = New System.Drawing.Size(89, 22)
		Me._cmbSecPos_1.TabIndex = 201
		Me._txtSecDy_1.AcceptsReturn = True
		Me._txtSecDy_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtSecDy_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSecDy_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSecDy_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSecDy.SetIndex(Me._txtSecDy_1, CType(1, Short))
		Me._txtSecDy_1.Location = New System.Drawing.Point(100, 89)
		Me._txtSecDy_1.MaxLength = 0
		Me._txtSecDy_1.Name = "_txtSecDy_1"
		Me._txtSecDy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSecDy_1.Size = New System.Drawing.Size(41, 20)
	End Sub
#End Region 
End Class
