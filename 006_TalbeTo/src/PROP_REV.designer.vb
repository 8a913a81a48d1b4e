<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PROP_REV
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txt_Cfr As System.Windows.Forms.TextBox
	Public WithEvents chg_cfr As System.Windows.Forms.CheckBox
	Public WithEvents txtPP As System.Windows.Forms.TextBox
	Public WithEvents chg_pp As System.Windows.Forms.CheckBox
	Public WithEvents txtEP As System.Windows.Forms.TextBox
	Public WithEvents chg_ep As System.Windows.Forms.CheckBox
	Public WithEvents txtPrix As System.Windows.Forms.TextBox
	Public WithEvents chg_Prix As System.Windows.Forms.CheckBox
	Public dlgCOLORColor As System.Windows.Forms.ColorDialog
	Public WithEvents chg_color As System.Windows.Forms.CheckBox
	Public WithEvents txtNom As System.Windows.Forms.TextBox
	Public WithEvents lbl_Cfr As System.Windows.Forms.Label
	Public WithEvents lblPP As System.Windows.Forms.Label
	Public WithEvents lblEp As System.Windows.Forms.Label
	Public WithEvents lblPrix As System.Windows.Forms.Label
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents lblCOULEUR As System.Windows.Forms.Label
	Public WithEvents prop_color As System.Windows.Forms.Label
	Public WithEvents lblMODE As System.Windows.Forms.Label
	Public WithEvents lblNom As System.Windows.Forms.Label
	Public WithEvents txtNum As System.Windows.Forms.Label
	Public WithEvents lblNumGam As System.Windows.Forms.Label
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Cfr = New System.Windows.Forms.TextBox
        Me.chg_cfr = New System.Windows.Forms.CheckBox
        Me.txtPP = New System.Windows.Forms.TextBox
        Me.chg_pp = New System.Windows.Forms.CheckBox
        Me.txtEP = New System.Windows.Forms.TextBox
        Me.chg_ep = New System.Windows.Forms.CheckBox
        Me.txtPrix = New System.Windows.Forms.TextBox
        Me.chg_Prix = New System.Windows.Forms.CheckBox
        Me.dlgCOLORColor = New System.Windows.Forms.ColorDialog
        Me.chg_color = New System.Windows.Forms.CheckBox
        Me.txtNom = New System.Windows.Forms.TextBox
        Me.lbl_Cfr = New System.Windows.Forms.Label
        Me.lblPP = New System.Windows.Forms.Label
        Me.lblEp = New System.Windows.Forms.Label
        Me.lblPrix = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.lblCOULEUR = New System.Windows.Forms.Label
        Me.prop_color = New System.Windows.Forms.Label
        Me.lblMODE = New System.Windows.Forms.Label
        Me.lblNom = New System.Windows.Forms.Label
        Me.txtNum = New System.Windows.Forms.Label
        Me.lblNumGam = New System.Windows.Forms.Label
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.img_prevCOLOR = New System.Windows.Forms.PictureBox
        Me.img_nextCOLOR = New System.Windows.Forms.PictureBox
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Cfr
        '
        Me.txt_Cfr.AcceptsReturn = True
        Me.txt_Cfr.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Cfr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Cfr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Cfr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Cfr.Location = New System.Drawing.Point(112, 208)
        Me.txt_Cfr.MaxLength = 0
        Me.txt_Cfr.Name = "txt_Cfr"
        Me.txt_Cfr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Cfr.Size = New System.Drawing.Size(81, 20)
        Me.txt_Cfr.TabIndex = 19
        Me.txt_Cfr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chg_cfr
        '
        Me.chg_cfr.BackColor = System.Drawing.Color.Transparent
        Me.chg_cfr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_cfr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_cfr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_cfr.Location = New System.Drawing.Point(8, 208)
        Me.chg_cfr.Name = "chg_cfr"
        Me.chg_cfr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_cfr.Size = New System.Drawing.Size(14, 13)
        Me.chg_cfr.TabIndex = 17
        Me.chg_cfr.UseVisualStyleBackColor = False
        '
        'txtPP
        '
        Me.txtPP.AcceptsReturn = True
        Me.txtPP.BackColor = System.Drawing.SystemColors.Window
        Me.txtPP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPP.Location = New System.Drawing.Point(112, 184)
        Me.txtPP.MaxLength = 0
        Me.txtPP.Name = "txtPP"
        Me.txtPP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPP.Size = New System.Drawing.Size(81, 20)
        Me.txtPP.TabIndex = 16
        Me.txtPP.Tag = "PP"
        Me.txtPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chg_pp
        '
        Me.chg_pp.BackColor = System.Drawing.Color.Transparent
        Me.chg_pp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_pp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_pp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_pp.Location = New System.Drawing.Point(8, 184)
        Me.chg_pp.Name = "chg_pp"
        Me.chg_pp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_pp.Size = New System.Drawing.Size(14, 17)
        Me.chg_pp.TabIndex = 14
        Me.chg_pp.UseVisualStyleBackColor = False
        '
        'txtEP
        '
        Me.txtEP.AcceptsReturn = True
        Me.txtEP.BackColor = System.Drawing.SystemColors.Window
        Me.txtEP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEP.Location = New System.Drawing.Point(112, 160)
        Me.txtEP.MaxLength = 0
        Me.txtEP.Name = "txtEP"
        Me.txtEP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEP.Size = New System.Drawing.Size(81, 20)
        Me.txtEP.TabIndex = 13
        Me.txtEP.Tag = "EP"
        Me.txtEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chg_ep
        '
        Me.chg_ep.BackColor = System.Drawing.Color.Transparent
        Me.chg_ep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_ep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_ep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_ep.Location = New System.Drawing.Point(8, 160)
        Me.chg_ep.Name = "chg_ep"
        Me.chg_ep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_ep.Size = New System.Drawing.Size(14, 13)
        Me.chg_ep.TabIndex = 11
        Me.chg_ep.Tag = "EP"
        Me.chg_ep.UseVisualStyleBackColor = False
        '
        'txtPrix
        '
        Me.txtPrix.AcceptsReturn = True
        Me.txtPrix.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrix.Location = New System.Drawing.Point(112, 136)
        Me.txtPrix.MaxLength = 0
        Me.txtPrix.Name = "txtPrix"
        Me.txtPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrix.Size = New System.Drawing.Size(81, 20)
        Me.txtPrix.TabIndex = 10
        Me.txtPrix.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chg_Prix
        '
        Me.chg_Prix.BackColor = System.Drawing.Color.Transparent
        Me.chg_Prix.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Prix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Prix.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Prix.Location = New System.Drawing.Point(8, 136)
        Me.chg_Prix.Name = "chg_Prix"
        Me.chg_Prix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Prix.Size = New System.Drawing.Size(17, 17)
        Me.chg_Prix.TabIndex = 8
        Me.chg_Prix.UseVisualStyleBackColor = False
        '
        'chg_color
        '
        Me.chg_color.BackColor = System.Drawing.Color.Transparent
        Me.chg_color.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_color.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_color.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_color.Location = New System.Drawing.Point(8, 112)
        Me.chg_color.Name = "chg_color"
        Me.chg_color.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_color.Size = New System.Drawing.Size(17, 13)
        Me.chg_color.TabIndex = 5
        Me.chg_color.UseVisualStyleBackColor = False
        '
        'txtNom
        '
        Me.txtNom.AcceptsReturn = True
        Me.txtNom.BackColor = System.Drawing.SystemColors.Window
        Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNom.Location = New System.Drawing.Point(72, 88)
        Me.txtNom.MaxLength = 0
        Me.txtNom.Name = "txtNom"
        Me.txtNom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNom.Size = New System.Drawing.Size(185, 20)
        Me.txtNom.TabIndex = 0
        Me.txtNom.Tag = "NOM_GAM"
        '
        'lbl_Cfr
        '
        Me.lbl_Cfr.AutoSize = True
        Me.lbl_Cfr.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Cfr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Cfr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Cfr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cfr.Location = New System.Drawing.Point(24, 208)
        Me.lbl_Cfr.Name = "lbl_Cfr"
        Me.lbl_Cfr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Cfr.Size = New System.Drawing.Size(82, 14)
        Me.lbl_Cfr.TabIndex = 18
        Me.lbl_Cfr.Text = "Coef frottement"
        '
        'lblPP
        '
        Me.lblPP.AutoSize = True
        Me.lblPP.BackColor = System.Drawing.Color.Transparent
        Me.lblPP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPP.Location = New System.Drawing.Point(24, 184)
        Me.lblPP.Name = "lblPP"
        Me.lblPP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPP.Size = New System.Drawing.Size(72, 14)
        Me.lblPP.TabIndex = 15
        Me.lblPP.Text = "Poids (kg/m2)"
        '
        'lblEp
        '
        Me.lblEp.AutoSize = True
        Me.lblEp.BackColor = System.Drawing.Color.Transparent
        Me.lblEp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEp.Location = New System.Drawing.Point(24, 160)
        Me.lblEp.Name = "lblEp"
        Me.lblEp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEp.Size = New System.Drawing.Size(82, 14)
        Me.lblEp.TabIndex = 12
        Me.lblEp.Text = "Epaisseur (mm)"
        '
        'lblPrix
        '
        Me.lblPrix.AutoSize = True
        Me.lblPrix.BackColor = System.Drawing.Color.Transparent
        Me.lblPrix.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrix.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrix.Location = New System.Drawing.Point(24, 136)
        Me.lblPrix.Name = "lblPrix"
        Me.lblPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrix.Size = New System.Drawing.Size(53, 14)
        Me.lblPrix.TabIndex = 9
        Me.lblPrix.Text = "Prix (/m2)"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(88, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(17, 25)
        Me.imgAIDE.TabIndex = 20
        Me.imgAIDE.TabStop = False
        '
        'lblCOULEUR
        '
        Me.lblCOULEUR.AutoSize = True
        Me.lblCOULEUR.BackColor = System.Drawing.Color.Transparent
        Me.lblCOULEUR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOULEUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOULEUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOULEUR.Location = New System.Drawing.Point(24, 112)
        Me.lblCOULEUR.Name = "lblCOULEUR"
        Me.lblCOULEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOULEUR.Size = New System.Drawing.Size(44, 14)
        Me.lblCOULEUR.TabIndex = 7
        Me.lblCOULEUR.Text = "Couleur"
        '
        'prop_color
        '
        Me.prop_color.BackColor = System.Drawing.Color.Transparent
        Me.prop_color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.prop_color.Cursor = System.Windows.Forms.Cursors.Default
        Me.prop_color.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prop_color.ForeColor = System.Drawing.SystemColors.ControlText
        Me.prop_color.Location = New System.Drawing.Point(112, 112)
        Me.prop_color.Name = "prop_color"
        Me.prop_color.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.prop_color.Size = New System.Drawing.Size(81, 17)
        Me.prop_color.TabIndex = 6
        '
        'lblMODE
        '
        Me.lblMODE.AutoSize = True
        Me.lblMODE.BackColor = System.Drawing.Color.Transparent
        Me.lblMODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMODE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMODE.Location = New System.Drawing.Point(8, 64)
        Me.lblMODE.Name = "lblMODE"
        Me.lblMODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMODE.Size = New System.Drawing.Size(48, 14)
        Me.lblMODE.TabIndex = 4
        Me.lblMODE.Text = "Changer"
        '
        'lblNom
        '
        Me.lblNom.AutoSize = True
        Me.lblNom.BackColor = System.Drawing.Color.Transparent
        Me.lblNom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNom.Location = New System.Drawing.Point(24, 88)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNom.Size = New System.Drawing.Size(28, 14)
        Me.lblNom.TabIndex = 3
        Me.lblNom.Text = "Nom"
        '
        'txtNum
        '
        Me.txtNum.BackColor = System.Drawing.Color.Transparent
        Me.txtNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNum.Location = New System.Drawing.Point(40, 32)
        Me.txtNum.Name = "txtNum"
        Me.txtNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNum.Size = New System.Drawing.Size(217, 25)
        Me.txtNum.TabIndex = 2
        '
        'lblNumGam
        '
        Me.lblNumGam.AutoSize = True
        Me.lblNumGam.BackColor = System.Drawing.Color.Transparent
        Me.lblNumGam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNumGam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumGam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumGam.Location = New System.Drawing.Point(8, 32)
        Me.lblNumGam.Name = "lblNumGam"
        Me.lblNumGam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNumGam.Size = New System.Drawing.Size(30, 14)
        Me.lblNumGam.TabIndex = 1
        Me.lblNumGam.Text = "Liste"
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(24, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(21, 17)
        Me.imgVALIDER.TabIndex = 21
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(21, 17)
        Me.imgQUITTER.TabIndex = 22
        Me.imgQUITTER.TabStop = False
        '
        'img_prevCOLOR
        '
        Me.img_prevCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_prevCOLOR.Location = New System.Drawing.Point(199, 112)
        Me.img_prevCOLOR.Name = "img_prevCOLOR"
        Me.img_prevCOLOR.Size = New System.Drawing.Size(10, 17)
        Me.img_prevCOLOR.TabIndex = 52
        Me.img_prevCOLOR.TabStop = False
        '
        'img_nextCOLOR
        '
        Me.img_nextCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_nextCOLOR.Location = New System.Drawing.Point(215, 112)
        Me.img_nextCOLOR.Name = "img_nextCOLOR"
        Me.img_nextCOLOR.Size = New System.Drawing.Size(10, 17)
        Me.img_nextCOLOR.TabIndex = 53
        Me.img_nextCOLOR.TabStop = False
        '
        'PROP_REV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(261, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.img_prevCOLOR)
        Me.Controls.Add(Me.img_nextCOLOR)
        Me.Controls.Add(Me.txt_Cfr)
        Me.Controls.Add(Me.chg_cfr)
        Me.Controls.Add(Me.txtPP)
        Me.Controls.Add(Me.chg_pp)
        Me.Controls.Add(Me.txtEP)
        Me.Controls.Add(Me.chg_ep)
        Me.Controls.Add(Me.txtPrix)
        Me.Controls.Add(Me.chg_Prix)
        Me.Controls.Add(Me.chg_color)
        Me.Controls.Add(Me.txtNom)
        Me.Controls.Add(Me.lbl_Cfr)
        Me.Controls.Add(Me.lblPP)
        Me.Controls.Add(Me.lblEp)
        Me.Controls.Add(Me.lblPrix)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.lblCOULEUR)
        Me.Controls.Add(Me.prop_color)
        Me.Controls.Add(Me.lblMODE)
        Me.Controls.Add(Me.lblNom)
        Me.Controls.Add(Me.txtNum)
        Me.Controls.Add(Me.lblNumGam)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimizeBox = False
        Me.Name = "PROP_REV"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "PROP_REV_1"
        Me.Text = "Propriétés des revêtements"
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents img_prevCOLOR As System.Windows.Forms.PictureBox
    Public WithEvents img_nextCOLOR As System.Windows.Forms.PictureBox
#End Region
End Class
