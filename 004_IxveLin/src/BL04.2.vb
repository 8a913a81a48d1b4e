Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL04
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me._lblDIAG_JEU_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_JEU.SetIndex(Me._lblDIAG_JEU_0, CType(0, Short))
        Me._lblDIAG_JEU_0.Location = New System.Drawing.Point(5, 102)
        Me._lblDIAG_JEU_0.Name = "_lblDIAG_JEU_0"
        Me._lblDIAG_JEU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_JEU_0.Size = New System.Drawing.Size(24, 14)
        Me._lblDIAG_JEU_0.TabIndex = 7
        Me._lblDIAG_JEU_0.Text = "Jeu"
        Me.__SSDiag_0_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._txtNOMBRE_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._blblTrusq_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblSnBOU_optim_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblQualité_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblPince2_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblEcart_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblNombre_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblPince1_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._lblDIA_BOU_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._URTF_DIM_100)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._URTF_DIM_14)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._URTF_DIM_15)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._URTF_DIM_16)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._txtTRUSQ_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._cmbTRUSQ_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._cmbQUALITE_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._txtPINCE2_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._txtECART_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._txtPINCE1_0)
        Me.__SSDiag_0_TabPage1.Controls.Add(Me._cmbDIA_0)
        Me.__SSDiag_0_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_0_TabPage1.Name = "__SSDiag_0_TabPage1"
        Me.__SSDiag_0_TabPage1.Size = New System.Drawing.Size(454, 184)
        Me.__SSDiag_0_TabPage1.TabIndex = 1
        Me.__SSDiag_0_TabPage1.Text = "#-613#''bouS"
        Me.__SSDiag_0_TabPage1.UseVisualStyleBackColor = True
        Me._txtNOMBRE_0.Location = New System.Drawing.Point(97, 93)
        Me._txtNOMBRE_0.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._txtNOMBRE_0.Name = "_txtNOMBRE_0"
        Me._txtNOMBRE_0.Size = New System.Drawing.Size(41, 20)
        Me._txtNOMBRE_0.TabIndex = 173
        Me._blblTrusq_0.AutoSize = True
        Me._blblTrusq_0.BackColor = System.Drawing.Color.Transparent
        Me._blblTrusq_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._blblTrusq_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._blblTrusq_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blblTrusq.SetIndex(Me._blblTrusq_0, CType(0, Short))
        Me._blblTrusq_0.Location = New System.Drawing.Point(188, 10)
        Me._blblTrusq_0.Name = "_blblTrusq_0"
        Me._blblTrusq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._blblTrusq_0.Size = New System.Drawing.Size(67, 14)
        Me._blblTrusq_0.TabIndex = 78
        Me._blblTrusq_0.Text = "Trusquinage"
        Me._lblSnBOU_optim_0.AutoSize = True
        Me._lblSnBOU_optim_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSnBOU_optim_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSnBOU_optim_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSnBOU_optim_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSnBOU_optim.SetIndex(Me._lblSnBOU_optim_0, CType(0, Short))
        Me._lblSnBOU_optim_0.Location = New System.Drawing.Point(160, 96)
        Me._lblSnBOU_optim_0.Name = "_lblSnBOU_optim_0"
        Me._lblSnBOU_optim_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSnBOU_optim_0.Size = New System.Drawing.Size(46, 14)
        Me._lblSnBOU_optim_0.TabIndex = 79
        Me._lblSnBOU_optim_0.Text = "0=Optim"
        Me._lblQualité_0.AutoSize = True
        Me._lblQualité_0.BackColor = System.Drawing.Color.Transparent
        Me._lblQualité_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblQualité_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblQualité_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQualité.SetIndex(Me._lblQualité_0, CType(0, Short))
        Me._lblQualité_0.Location = New System.Drawing.Point(8, 34)
        Me._lblQualité_0.Name = "_lblQualité_0"
        Me._lblQualité_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblQualité_0.Size = New System.Drawing.Size(70, 14)
        Me._lblQualité_0.TabIndex = 80
        Me._lblQualité_0.Text = "#-615#''qualit"
        Me._lblPince2_0.AutoSize = True
        Me._lblPince2_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPince2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPince2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPince2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPince2.SetIndex(Me._lblPince2_0, CType(0, Short))
        Me._lblPince2_0.Location = New System.Drawing.Point(10, 142)
        Me._lblPince2_0.Name = "_lblPince2_0"
        Me._lblPince2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPince2_0.Size = New System.Drawing.Size(42, 14)
        Me._lblPince2_0.TabIndex = 81
        Me._lblPince2_0.Text = "Pince 2"
        Me._lblEcart_0.AutoSize = True
        Me._lblEcart_0.BackColor = System.Drawing.Color.Transparent
        Me._lblEcart_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEcart_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEcart_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEcart.SetIndex(Me._lblEcart_0, CType(0, Short))
        Me._lblEcart_0.Location = New System.Drawing.Point(8, 119)
        Me._lblEcart_0.Name = "_lblEcart_0"
        Me._lblEcart_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEcart_0.Size = New System.Drawing.Size(61, 14)
        Me._lblEcart_0.TabIndex = 82
        Me._lblEcart_0.Text = "Ecartement"
        Me._lblNombre_0.AutoSize = True
        Me._lblNombre_0.BackColor = System.Drawing.Color.Transparent
        Me._lblNombre_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNombre_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNombre_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNombre.SetIndex(Me._lblNombre_0, CType(0, Short))
        Me._lblNombre_0.Location = New System.Drawing.Point(10, 96)
        Me._lblNombre_0.Name = "_lblNombre_0"
        Me._lblNombre_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNombre_0.Size = New System.Drawing.Size(44, 14)
        Me._lblNombre_0.TabIndex = 83
        Me._lblNombre_0.Text = "Nombre"
        Me._lblPince1_0.AutoSize = True
        Me._lblPince1_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPince1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPince1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPince1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPince1.SetIndex(Me._lblPince1_0, CType(0, Short))
        Me._lblPince1_0.Location = New System.Drawing.Point(10, 73)
        Me._lblPince1_0.Name = "_lblPince1_0"
        Me._lblPince1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPince1_0.Size = New System.Drawing.Size(42, 14)
        Me._lblPince1_0.TabIndex = 84
        Me._lblPince1_0.Text = "Pince 1"
        Me._lblDIA_BOU_0.AutoSize = True
        Me._lblDIA_BOU_0.BackColor = System.Drawing.Color.Transparent
        Me._lblDIA_BOU_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIA_BOU_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIA_BOU_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIA_BOU.SetIndex(Me._lblDIA_BOU_0, CType(0, Short))
        Me._lblDIA_BOU_0.Location = New System.Drawing.Point(8, 10)
        Me._lblDIA_BOU_0.Name = "_lblDIA_BOU_0"
        Me._lblDIA_BOU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIA_BOU_0.Size = New System.Drawing.Size(87, 14)
        Me._lblDIA_BOU_0.TabIndex = 85
        Me._lblDIA_BOU_0.Text = "#-732#''Diamètre"
        Me._URTF_DIM_100.AutoSize = True
        Me._URTF_DIM_100.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_100.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_100.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_100, CType(100, Short))
        Me._URTF_DIM_100.Location = New System.Drawing.Point(400, 10)
        Me._URTF_DIM_100.Name = "_URTF_DIM_100"
        Me._URTF_DIM_100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_100.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_100.TabIndex = 142
        Me._URTF_DIM_100.Text = "udim3"
        Me._URTF_DIM_14.AutoSize = True
        Me._URTF_DIM_14.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_14, CType(14, Short))
        Me._URTF_DIM_14.Location = New System.Drawing.Point(160, 73)
        Me._URTF_DIM_14.Name = "_URTF_DIM_14"
        Me._URTF_DIM_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_14.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_14.TabIndex = 151
        Me._URTF_DIM_14.Text = "udim3"
        Me._URTF_DIM_15.AutoSize = True
        Me._URTF_DIM_15.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_15, CType(15, Short))
        Me._URTF_DIM_15.Location = New System.Drawing.Point(160, 119)
        Me._URTF_DIM_15.Name = "_URTF_DIM_15"
        Me._URTF_DIM_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_15.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_15.TabIndex = 152
        Me._URTF_DIM_15.Text = "udim3"
        Me._URTF_DIM_16.AutoSize = True
        Me._URTF_DIM_16.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_16, CType(16, Short))
        Me._URTF_DIM_16.Location = New System.Drawing.Point(160, 142)
        Me._URTF_DIM_16.Name = "_URTF_DIM_16"
        Me._URTF_DIM_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_16.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_16.TabIndex = 153
        Me._URTF_DIM_16.Text = "udim3"
        Me._txtTRUSQ_0.AcceptsReturn = True
        Me._txtTRUSQ_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtTRUSQ_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTRUSQ_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTRUSQ_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTRUSQ.SetIndex(Me._txtTRUSQ_0, CType(0, Short))
        Me._txtTRUSQ_0.Location = New System.Drawing.Point(353, 7)
        Me._txtTRUSQ_0.MaxLength = 0
        Me._txtTRUSQ_0.Name = "_txtTRUSQ_0"
        Me._txtTRUSQ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTRUSQ_0.Size = New System.Drawing.Size(41, 20)
        Me._txtTRUSQ_0.TabIndex = 70
        Me._cmbTRUSQ_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTRUSQ_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTRUSQ_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTRUSQ_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbTRUSQ_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTRUSQ.SetIndex(Me._cmbTRUSQ_0, CType(0, Short))
        Me._cmbTRUSQ_0.Location = New System.Drawing.Point(257, 7)
        Me._cmbTRUSQ_0.Name = "_cmbTRUSQ_0"
        Me._cmbTRUSQ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTRUSQ_0.Size = New System.Drawing.Size(89, 22)
        Me._cmbTRUSQ_0.TabIndex = 71
        Me._cmbQUALITE_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbQUALITE_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbQUALITE_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbQUALITE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbQUALITE_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbQUALITE.SetIndex(Me._cmbQUALITE_0, CType(0, Short))
        Me._cmbQUALITE_0.Location = New System.Drawing.Point(97, 31)
        Me._cmbQUALITE_0.Name = "_cmbQUALITE_0"
        Me._cmbQUALITE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbQUALITE_0.Size = New System.Drawing.Size(73, 22)
        Me._cmbQUALITE_0.TabIndex = 72
        Me._txtPINCE2_0.AcceptsReturn = True
        Me._txtPINCE2_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPINCE2_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPINCE2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPINCE2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPINCE2.SetIndex(Me._txtPINCE2_0, CType(0, Short))
        Me._txtPINCE2_0.Location = New System.Drawing.Point(97, 139)
        Me._txtPINCE2_0.MaxLength = 0
        Me._txtPINCE2_0.Name = "_txtPINCE2_0"
        Me._txtPINCE2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPINCE2_0.Size = New System.Drawing.Size(41, 20)
        Me._txtPINCE2_0.TabIndex = 73
        Me._txtECART_0.AcceptsReturn = True
        Me._txtECART_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtECART_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtECART_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtECART_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtECART.SetIndex(Me._txtECART_0, CType(0, Short))
        Me._txtECART_0.Location = New System.Drawing.Point(97, 116)
        Me._txtECART_0.MaxLength = 0
        Me._txtECART_0.Name = "_txtECART_0"
        Me._txtECART_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtECART_0.Size = New System.Drawing.Size(41, 20)
        Me._txtECART_0.TabIndex = 74
        Me._txtPINCE1_0.AcceptsReturn = True
        Me._txtPINCE1_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPINCE1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPINCE1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPINCE1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPINCE1.SetIndex(Me._txtPINCE1_0, CType(0, Short))
        Me._txtPINCE1_0.Location = New System.Drawing.Point(97, 70)
        Me._txtPINCE1_0.MaxLength = 0
        Me._txtPINCE1_0.Name = "_txtPINCE1_0"
        Me._txtPINCE1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPINCE1_0.Size = New System.Drawing.Size(41, 20)
        Me._txtPINCE1_0.TabIndex = 76
        Me._cmbDIA_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDIA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDIA_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDIA_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDIA_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDIA.SetIndex(Me._cmbDIA_0, CType(0, Short))
        Me._cmbDIA_0.Location = New System.Drawing.Point(97, 7)
        Me._cmbDIA_0.Name = "_cmbDIA_0"
        Me._cmbDIA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDIA_0.Size = New System.Drawing.Size(73, 22)
        Me._cmbDIA_0.TabIndex = 77
        Me._cmbDIA_0.Tag = "DIA"
        Me.__SSDiag_0_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_0_TabPage2.Controls.Add(Me._URTF_DIM_5)
        Me.__SSDiag_0_TabPage2.Controls.Add(Me._lblPGOU_Débord_0)
        Me.__SSDiag_0_TabPage2.Controls.Add(Me._txtPGOU_Débord_0)
        Me.__SSDiag_0_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_0_TabPage2.Name = "__SSDiag_0_TabPage2"
        Me.__SSDiag_0_TabPage2.Size = New System.Drawing.Size(454, 184)
        Me.__SSDiag_0_TabPage2.TabIndex = 2
        Me.__SSDiag_0_TabPage2.Text = "#-762#''Gousset"
        Me.__SSDiag_0_TabPage2.UseVisualStyleBackColor = True
        Me._URTF_DIM_5.AutoSize = True
        Me._URTF_DIM_5.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_5, CType(5, Short))
        Me._URTF_DIM_5.Location = New System.Drawing.Point(120, 17)
        Me._URTF_DIM_5.Name = "_URTF_DIM_5"
        Me._URTF_DIM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_5.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_5.TabIndex = 160
        Me._URTF_DIM_5.Text = "udim3"
        Me._lblPGOU_Débord_0.AutoSize = True
        Me._lblPGOU_Débord_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPGOU_Débord_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPGOU_Débord_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPGOU_Débord_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPGOU_Débord.SetIndex(Me._lblPGOU_Débord_0, CType(0, Short))
        Me._lblPGOU_Débord_0.Location = New System.Drawing.Point(10, 17)
        Me._lblPGOU_Débord_0.Name = "_lblPGOU_Débord_0"
        Me._lblPGOU_Débord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPGOU_Débord_0.Size = New System.Drawing.Size(86, 14)
        Me._lblPGOU_Débord_0.TabIndex = 161
        Me._lblPGOU_Débord_0.Text = "#-777#''Débords"
        Me._txtPGOU_Débord_0.AcceptsReturn = True
        Me._txtPGOU_Débord_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPGOU_Débord_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPGOU_Débord_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPGOU_Débord_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPGOU_Débord.SetIndex(Me._txtPGOU_Débord_0, CType(0, Short))
        Me._txtPGOU_Débord_0.Location = New System.Drawing.Point(57, 14)
        Me._txtPGOU_Débord_0.MaxLength = 0
        Me._txtPGOU_Débord_0.Name = "_txtPGOU_Débord_0"
        Me._txtPGOU_Débord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPGOU_Débord_0.Size = New System.Drawing.Size(57, 20)
        Me._txtPGOU_Débord_0.TabIndex = 159
        Me._txtPGOU_Débord_0.Text = "Text1"
        Me._chk_CopieDiag1_2.AutoSize = True
        Me._chk_CopieDiag1_2.BackColor = System.Drawing.Color.Transparent
        Me._chk_CopieDiag1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_CopieDiag1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_CopieDiag1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_CopieDiag1.SetIndex(Me._chk_CopieDiag1_2, CType(2, Short))
        Me._chk_CopieDiag1_2.Location = New System.Drawing.Point(175, 41)
        Me._chk_CopieDiag1_2.Name = "_chk_CopieDiag1_2"
        Me._chk_CopieDiag1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_CopieDiag1_2.Size = New System.Drawing.Size(101, 18)
        Me._chk_CopieDiag1_2.TabIndex = 12
        Me._chk_CopieDiag1_2.Text = "Copie Saisie->3"
        Me._chk_CopieDiag1_2.UseVisualStyleBackColor = False
        Me._chk_CopieDiag1_1.AutoSize = True
        Me._chk_CopieDiag1_1.BackColor = System.Drawing.Color.Transparent
        Me._chk_CopieDiag1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk_CopieDiag1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk_CopieDiag1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_CopieDiag1.SetIndex(Me._chk_CopieDiag1_1, CType(1, Short))
        Me._chk_CopieDiag1_1.Location = New System.Drawing.Point(175, 13)
        Me._chk_CopieDiag1_1.Name = "_chk_CopieDiag1_1"
        Me._chk_CopieDiag1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk_CopieDiag1_1.Size = New System.Drawing.Size(101, 18)
        Me._chk_CopieDiag1_1.TabIndex = 13
        Me._chk_CopieDiag1_1.Text = "Copie Saisie->2"
        Me._chk_CopieDiag1_1.UseVisualStyleBackColor = False
        Me._cmdCopierToutDiag_2.BackColor = System.Drawing.Color.Transparent
        Me._cmdCopierToutDiag_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCopierToutDiag_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCopierToutDiag_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopierToutDiag.SetIndex(Me._cmdCopierToutDiag_2, CType(2, Short))
        Me._cmdCopierToutDiag_2.Location = New System.Drawing.Point(283, 39)
        Me._cmdCopierToutDiag_2.Name = "_cmdCopierToutDiag_2"
        Me._cmdCopierToutDiag_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCopierToutDiag_2.Size = New System.Drawing.Size(108, 19)
        Me._cmdCopierToutDiag_2.TabIndex = 14
        Me._cmdCopierToutDiag_2.Text = "Copier tout->3"
        Me._cmdCopierToutDiag_2.UseVisualStyleBackColor = False
        Me._cmdCopierToutDiag_1.BackColor = System.Drawing.Color.Transparent
        Me._cmdCopierToutDiag_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCopierToutDiag_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdCopierToutDiag_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopierToutDiag.SetIndex(Me._cmdCopierToutDiag_1, CType(1, Short))
        Me._cmdCopierToutDiag_1.Location = New System.Drawing.Point(283, 11)
        Me._cmdCopierToutDiag_1.Name = "_cmdCopierToutDiag_1"
        Me._cmdCopierToutDiag_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCopierToutDiag_1.Size = New System.Drawing.Size(108, 22)
        Me._cmdCopierToutDiag_1.TabIndex = 15
        Me._cmdCopierToutDiag_1.Text = "Copier tout->2"
        Me._cmdCopierToutDiag_1.UseVisualStyleBackColor = False
        Me.cmbNbreDiag.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbreDiag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbreDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbreDiag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbreDiag.Location = New System.Drawing.Point(8, 24)
        Me.cmbNbreDiag.Name = "cmbNbreDiag"
        Me.cmbNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbreDiag.Size = New System.Drawing.Size(49, 22)
        Me.cmbNbreDiag.TabIndex = 16
        Me.cmbNbreDiag.Tag = "Nbre_Diag"
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me._SSDiag_1)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(464, 274)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-778# 2''sec"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        Me._SSDiag_1.Controls.Add(Me.__SSDiag_1_TabPage0)
        Me._SSDiag_1.Controls.Add(Me.__SSDiag_1_TabPage1)
        Me._SSDiag_1.Controls.Add(Me.__SSDiag_1_TabPage2)
        Me._SSDiag_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSDiag.SetIndex(Me._SSDiag_1, CType(1, Short))
        Me._SSDiag_1.ItemSize = New System.Drawing.Size(42, 18)
        Me._SSDiag_1.Location = New System.Drawing.Point(4, 56)
        Me._SSDiag_1.Name = "_SSDiag_1"
        Me._SSDiag_1.SelectedIndex = 0
        Me._SSDiag_1.Size = New System.Drawing.Size(457, 218)
        Me._SSDiag_1.TabIndex = 19
        Me.__SSDiag_1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._URTF_DIM_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._imgDSEC_Plus_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._imgDSEC_Moins_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._lblDIAG_SECTION_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._cmdD_SEC_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._lblDIAG_JEU_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._lblDIAG_ANGLE_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._Label1_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._chkTourne_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._cmbDIAG_POS_L_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._txtDIAG_ANGLE_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._txtDIAG_JEU_1)
        Me.__SSDiag_1_TabPage0.Controls.Add(Me._cmbD_MAT_1)
        Me.__SSDiag_1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_1_TabPage0.Name = "__SSDiag_1_TabPage0"
        Me.__SSDiag_1_TabPage0.Size = New System.Drawing.Size(449, 192)
        Me.__SSDiag_1_TabPage0.TabIndex = 0
        Me.__SSDiag_1_TabPage0.Text = "Barre"
        Me.__SSDiag_1_TabPage0.UseVisualStyleBackColor = True
        Me._URTF_DIM_1.AutoSize = True
        Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me._URTF_DIM_1.Location = New System.Drawing.Point(149, 115)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_1.Size = New System.Drawing.Size(30, 14)
        Me._URTF_DIM_1.TabIndex = 25
        Me._URTF_DIM_1.Text = "uDIM"
        Me._imgDSEC_Plus_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_1, CType(1, Short))
        Me._imgDSEC_Plus_1.Location = New System.Drawing.Point(321, 9)
        Me._imgDSEC_Plus_1.Name = "_imgDSEC_Plus_1"
        Me._imgDSEC_Plus_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Plus_1.TabIndex = 26
        Me._imgDSEC_Plus_1.TabStop = False
        Me._imgDSEC_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_1, CType(1, Short))
        Me._imgDSEC_Moins_1.Location = New System.Drawing.Point(300, 9)
        Me._imgDSEC_Moins_1.Name = "_imgDSEC_Moins_1"
        Me._imgDSEC_Moins_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Moins_1.TabIndex = 27
        Me._imgDSEC_Moins_1.TabStop = False
        Me._lblDIAG_SECTION_1.AutoSize = True
        Me._lblDIAG_SECTION_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_SECTION_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_SECTION_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_SECTION_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_SECTION.SetIndex(Me._lblDIAG_SECTION_1, CType(1, Short))
        Me._lblDIAG_SECTION_1.Location = New System.Drawing.Point(8, 10)
        Me._lblDIAG_SECTION_1.Name = "_lblDIAG_SECTION_1"
        Me._lblDIAG_SECTION_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_SECTION_1.Size = New System.Drawing.Size(63, 14)
        Me._lblDIAG_SECTION_1.TabIndex = 26
        Me._lblDIAG_SECTION_1.Text = "#-548#''sec"
        Me._cmdD_SEC_1.BackColor = System.Drawing.Color.Transparent
        Me._cmdD_SEC_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdD_SEC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdD_SEC_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdD_SEC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_1, CType(1, Short))
        Me._cmdD_SEC_1.Location = New System.Drawing.Point(70, 9)
        Me._cmdD_SEC_1.Name = "_cmdD_SEC_1"
        Me._cmdD_SEC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdD_SEC_1.Size = New System.Drawing.Size(225, 17)
        Me._cmdD_SEC_1.TabIndex = 27
        Me._cmdD_SEC_1.Tag = "DIAG_SECTION_1"
        Me._lblDIAG_JEU_1.AutoSize = True
        Me._lblDIAG_JEU_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_JEU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_JEU_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_JEU_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_JEU.SetIndex(Me._lblDIAG_JEU_1, CType(1, Short))
        Me._lblDIAG_JEU_1.Location = New System.Drawing.Point(9, 115)
        Me._lblDIAG_JEU_1.Name = "_lblDIAG_JEU_1"
        Me._lblDIAG_JEU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_JEU_1.Size = New System.Drawing.Size(24, 14)
        Me._lblDIAG_JEU_1.TabIndex = 28
        Me._lblDIAG_JEU_1.Text = "Jeu"
        Me._lblDIAG_ANGLE_1.AutoSize = True
        Me._lblDIAG_ANGLE_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_ANGLE.SetIndex(Me._lblDIAG_ANGLE_1, CType(1, Short))
        Me._lblDIAG_ANGLE_1.Location = New System.Drawing.Point(9, 91)
        Me._lblDIAG_ANGLE_1.Name = "_lblDIAG_ANGLE_1"
        Me._lblDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_ANGLE_1.Size = New System.Drawing.Size(35, 14)
        Me._lblDIAG_ANGLE_1.TabIndex = 39
        Me._lblDIAG_ANGLE_1.Text = "Angle"
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(149, 91)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(41, 14)
        Me._Label1_1.TabIndex = 40
        Me._Label1_1.Text = "degrés"
        Me._chkTourne_1.AutoSize = True
        Me._chkTourne_1.BackColor = System.Drawing.Color.Transparent
        Me._chkTourne_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkTourne_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkTourne_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTourne.SetIndex(Me._chkTourne_1, CType(1, Short))
        Me._chkTourne_1.Location = New System.Drawing.Point(190, 35)
        Me._chkTourne_1.Name = "_chkTourne_1"
        Me._chkTourne_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkTourne_1.Size = New System.Drawing.Size(61, 18)
        Me._chkTourne_1.TabIndex = 21
        Me._chkTourne_1.Text = "tourner"
        Me._chkTourne_1.UseVisualStyleBackColor = False
        Me._cmbDIAG_POS_L_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDIAG_POS_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDIAG_POS_L_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDIAG_POS_L_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDIAG_POS_L_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDIAG_POS_L.SetIndex(Me._cmbDIAG_POS_L_1, CType(1, Short))
        Me._cmbDIAG_POS_L_1.Items.AddRange(New Object() {"Devant", "Derrière"})
        Me._cmbDIAG_POS_L_1.Location = New System.Drawing.Point(70, 60)
        Me._cmbDIAG_POS_L_1.Name = "_cmbDIAG_POS_L_1"
        Me._cmbDIAG_POS_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDIAG_POS_L_1.Size = New System.Drawing.Size(105, 22)
        Me._cmbDIAG_POS_L_1.TabIndex = 22
        Me._txtDIAG_ANGLE_1.AcceptsReturn = True
        Me._txtDIAG_ANGLE_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_1, CType(1, Short))
        Me._txtDIAG_ANGLE_1.Location = New System.Drawing.Point(70, 88)
        Me._txtDIAG_ANGLE_1.MaxLength = 0
        Me._txtDIAG_ANGLE_1.Name = "_txtDIAG_ANGLE_1"
        Me._txtDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_ANGLE_1.Size = New System.Drawing.Size(73, 20)
        Me._txtDIAG_ANGLE_1.TabIndex = 23
        Me._txtDIAG_ANGLE_1.Tag = "DIAG_ANGLE_1"
        Me._txtDIAG_JEU_1.AcceptsReturn = True
        Me._txtDIAG_JEU_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_JEU_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_JEU_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_JEU_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_JEU.SetIndex(Me._txtDIAG_JEU_1, CType(1, Short))
        Me._txtDIAG_JEU_1.Location = New System.Drawing.Point(70, 112)
        Me._txtDIAG_JEU_1.MaxLength = 0
        Me._txtDIAG_JEU_1.Name = "_txtDIAG_JEU_1"
        Me._txtDIAG_JEU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_JEU_1.Size = New System.Drawing.Size(73, 20)
        Me._txtDIAG_JEU_1.TabIndex = 24
        Me._txtDIAG_JEU_1.Tag = "DIAG_JEU"
        Me._cmbD_MAT_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbD_MAT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbD_MAT_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbD_MAT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbD_MAT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_1, CType(1, Short))
        Me._cmbD_MAT_1.Location = New System.Drawing.Point(69, 32)
        Me._cmbD_MAT_1.Name = "_cmbD_MAT_1"
        Me._cmbD_MAT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbD_MAT_1.Size = New System.Drawing.Size(105, 22)
        Me._cmbD_MAT_1.TabIndex = 38
        Me.__SSDiag_1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._txtNOMBRE_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._cmbDIA_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._txtPINCE1_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._txtECART_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._txtPINCE2_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._cmbQUALITE_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._cmbTRUSQ_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._txtTRUSQ_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._URTF_DIM_13)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._URTF_DIM_12)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._URTF_DIM_11)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._URTF_DIM_101)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblDIA_BOU_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblPince1_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblNombre_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblEcart_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblPince2_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblQualité_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._lblSnBOU_optim_1)
        Me.__SSDiag_1_TabPage1.Controls.Add(Me._blblTrusq_1)
        Me.__SSDiag_1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.__SSDiag_1_TabPage1.Name = "__SSDiag_1_TabPage1"
        Me.__SSDiag_1_TabPage1.Size = New System.Drawing.Size(449, 192)
        Me.__SSDiag_1_TabPage1.TabIndex = 1
        Me.__SSDiag_1_TabPage1.Text = "#-613#''bouS"
        Me.__SSDiag_1_TabPage1.UseVisualStyleBackColor = True
        Me._txtNOMBRE_1.Location = New System.Drawing.Point(88, 86)
        Me._txtNOMBRE_1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me._txtNOMBRE_1.Name = "_txtNOMBRE_1"
        Me._txtNOMBRE_1.Size = New System.Drawing.Size(41, 20)
        Me._txtNOMBRE_1.TabIndex = 172
        Me._cmbDIA_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDIA_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDIA_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDIA_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDIA_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDIA.SetIndex(Me._cmbDIA_1, CType(1, Short))
        Me._cmbDIA_1.Location = New System.Drawing.Point(88, 5)
        Me._cmbDIA_1.Name = "_cmbDIA_1"
        Me._cmbDIA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDIA_1.Size = New System.Drawing.Size(73, 22)
        Me._cmbDIA_1.TabIndex = 93
        Me._cmbDIA_1.Tag = "DIA"
        Me._txtPINCE1_1.AcceptsReturn = True
        Me._txtPINCE1_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPINCE1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPINCE1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPINCE1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPINCE1.SetIndex(Me._txtPINCE1_1, CType(1, Short))
        Me._txtPINCE1_1.Location = New System.Drawing.Point(88, 67)
        Me._txtPINCE1_1.MaxLength = 0
        Me._txtPINCE1_1.Name = "_txtPINCE1_1"
        Me._txtPINCE1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPINCE1_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPINCE1_1.TabIndex = 92
        Me._txtECART_1.AcceptsReturn = True
        Me._txtECART_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtECART_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtECART_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtECART_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtECART.SetIndex(Me._txtECART_1, CType(1, Short))
        Me._txtECART_1.Location = New System.Drawing.Point(88, 105)
        Me._txtECART_1.MaxLength = 0
        Me._txtECART_1.Name = "_txtECART_1"
        Me._txtECART_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtECART_1.Size = New System.Drawing.Size(41, 20)
        Me._txtECART_1.TabIndex = 90
        Me._txtPINCE2_1.AcceptsReturn = True
        Me._txtPINCE2_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPINCE2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPINCE2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPINCE2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPINCE2.SetIndex(Me._txtPINCE2_1, CType(1, Short))
        Me._txtPINCE2_1.Location = New System.Drawing.Point(88, 121)
        Me._txtPINCE2_1.MaxLength = 0
        Me._txtPINCE2_1.Name = "_txtPINCE2_1"
        Me._txtPINCE2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPINCE2_1.Size = New System.Drawing.Size(41, 20)
        Me._txtPINCE2_1.TabIndex = 89
        Me._cmbQUALITE_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbQUALITE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbQUALITE_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbQUALITE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbQUALITE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbQUALITE.SetIndex(Me._cmbQUALITE_1, CType(1, Short))
        Me._cmbQUALITE_1.Location = New System.Drawing.Point(88, 29)
        Me._cmbQUALITE_1.Name = "_cmbQUALITE_1"
        Me._cmbQUALITE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbQUALITE_1.Size = New System.Drawing.Size(73, 22)
        Me._cmbQUALITE_1.TabIndex = 88
        Me._cmbTRUSQ_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTRUSQ_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTRUSQ_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTRUSQ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbTRUSQ_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTRUSQ.SetIndex(Me._cmbTRUSQ_1, CType(1, Short))
        Me._cmbTRUSQ_1.Location = New System.Drawing.Point(256, 5)
        Me._cmbTRUSQ_1.Name = "_cmbTRUSQ_1"
        Me._cmbTRUSQ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTRUSQ_1.Size = New System.Drawing.Size(65, 22)
        Me._cmbTRUSQ_1.TabIndex = 87
        Me._txtTRUSQ_1.AcceptsReturn = True
        Me._txtTRUSQ_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtTRUSQ_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTRUSQ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTRUSQ_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTRUSQ.SetIndex(Me._txtTRUSQ_1, CType(1, Short))
        Me._txtTRUSQ_1.Location = New System.Drawing.Point(325, 5)
        Me._txtTRUSQ_1.MaxLength = 0
        Me._txtTRUSQ_1.Name = "_txtTRUSQ_1"
        Me._txtTRUSQ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTRUSQ_1.Size = New System.Drawing.Size(41, 20)
        Me._txtTRUSQ_1.TabIndex = 86
        Me._URTF_DIM_13.AutoSize = True
        Me._URTF_DIM_13.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_13, CType(13, Short))
        Me._URTF_DIM_13.Location = New System.Drawing.Point(136, 124)
        Me._URTF_DIM_13.Name = "_URTF_DIM_13"
        Me._URTF_DIM_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_13.Size = New System.Drawing.Size(35, 14)
        Me._URTF_DIM_13.TabIndex = 150
        Me._URTF_DIM_13.Text = "udim3"
        Me._URTF_DIM_12.AutoSize = True
        Me._URTF_DIM_12.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_12, CType(12, Short))
        Me._URTF_DIM_12.Location = New System.Drawing.Point(135, 108)
    End Sub
End Class
