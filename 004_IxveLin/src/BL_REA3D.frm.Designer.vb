Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class BL_REA3D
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
	Public WithEvents _txtMZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtMY_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtMX_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdBAR_DERN As System.Windows.Forms.Button
	Public WithEvents cmdBAR_SUIV As System.Windows.Forms.Button
	Public WithEvents cmdBAR_PREC As System.Windows.Forms.Button
	Public WithEvents cmdBAR_PREM As System.Windows.Forms.Button
	Public WithEvents cmdATT_DERN As System.Windows.Forms.Button
	Public WithEvents cmdATT_SUIV As System.Windows.Forms.Button
	Public WithEvents cmdATT_PREM As System.Windows.Forms.Button
	Public WithEvents cmdATT_PREC As System.Windows.Forms.Button
	Public WithEvents _txtRZ_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtRY_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtRX_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbNATURE_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtTITRE_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNOM_1 As System.Windows.Forms.TextBox
	Public WithEvents lblMZ As System.Windows.Forms.Label
	Public WithEvents _URTF_MOM_3 As System.Windows.Forms.Label
	Public WithEvents lblMY As System.Windows.Forms.Label
	Public WithEvents _URTF_MOM_2 As System.Windows.Forms.Label
	Public WithEvents _URTF_MOM_1 As System.Windows.Forms.Label
	Public WithEvents lblMX As System.Windows.Forms.Label
	Public WithEvents lbl_SensEfforts As System.Windows.Forms.Label
	Public WithEvents lblNUBARGRP As System.Windows.Forms.Label
	Public WithEvents lbl_nubar As System.Windows.Forms.Label
	Public WithEvents lblBAR As System.Windows.Forms.Label
	Public WithEvents _lblATT_0 As System.Windows.Forms.Label
	Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
	Public WithEvents lbl_nuATT As System.Windows.Forms.Label
	Public WithEvents _URTF_EFP_3 As System.Windows.Forms.Label
	Public WithEvents _URTF_EFP_2 As System.Windows.Forms.Label
	Public WithEvents _URTF_EFP_1 As System.Windows.Forms.Label
	Public WithEvents imgTabCmb As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgVALI As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents lblRZ As System.Windows.Forms.Label
	Public WithEvents lblRY As System.Windows.Forms.Label
	Public WithEvents lblRX As System.Windows.Forms.Label
	Public WithEvents lblNATURE As System.Windows.Forms.Label
	Public WithEvents lblTITRE As System.Windows.Forms.Label
	Public WithEvents lblNOM As System.Windows.Forms.Label
	Public WithEvents URTF_EFP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents URTF_MOM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents cmbNATURE As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents lblATT As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtMX As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtMY As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtMZ As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtNOM As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtRX As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtRY As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtRZ As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtTITRE As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMZ = New System.Windows.Forms.Label
        Me.lblMY = New System.Windows.Forms.Label
        Me.lblMX = New System.Windows.Forms.Label
        Me.lblRZ = New System.Windows.Forms.Label
        Me.lblRY = New System.Windows.Forms.Label
        Me.lblRX = New System.Windows.Forms.Label
        Me._txtMZ_1 = New System.Windows.Forms.TextBox
        Me._txtMY_1 = New System.Windows.Forms.TextBox
        Me._txtMX_1 = New System.Windows.Forms.TextBox
        Me.cmdBAR_DERN = New System.Windows.Forms.Button
        Me.cmdBAR_SUIV = New System.Windows.Forms.Button
        Me.cmdBAR_PREC = New System.Windows.Forms.Button
        Me.cmdBAR_PREM = New System.Windows.Forms.Button
        Me.cmdATT_DERN = New System.Windows.Forms.Button
        Me.cmdATT_SUIV = New System.Windows.Forms.Button
        Me.cmdATT_PREM = New System.Windows.Forms.Button
        Me.cmdATT_PREC = New System.Windows.Forms.Button
        Me._txtRZ_1 = New System.Windows.Forms.TextBox
        Me._txtRY_1 = New System.Windows.Forms.TextBox
        Me._txtRX_1 = New System.Windows.Forms.TextBox
        Me._cmbNATURE_1 = New System.Windows.Forms.ComboBox
        Me._txtTITRE_1 = New System.Windows.Forms.TextBox
        Me._txtNOM_1 = New System.Windows.Forms.TextBox
        Me._URTF_MOM_3 = New System.Windows.Forms.Label
        Me._URTF_MOM_2 = New System.Windows.Forms.Label
        Me._URTF_MOM_1 = New System.Windows.Forms.Label
        Me.lbl_SensEfforts = New System.Windows.Forms.Label
        Me.lblNUBARGRP = New System.Windows.Forms.Label
        Me.lbl_nubar = New System.Windows.Forms.Label
        Me.lblBAR = New System.Windows.Forms.Label
        Me._lblATT_0 = New System.Windows.Forms.Label
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.lbl_nuATT = New System.Windows.Forms.Label
        Me._URTF_EFP_3 = New System.Windows.Forms.Label
        Me._URTF_EFP_2 = New System.Windows.Forms.Label
        Me._URTF_EFP_1 = New System.Windows.Forms.Label
        Me.imgTabCmb = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVALI = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.lblNATURE = New System.Windows.Forms.Label
        Me.lblTITRE = New System.Windows.Forms.Label
        Me.lblNOM = New System.Windows.Forms.Label
        Me.URTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.URTF_MOM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmbNATURE = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblATT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtMX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtMY = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtMZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtNOM = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtRX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtRY = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtRZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtTITRE = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTabCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_EFP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_MOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNATURE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblATT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTITRE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMZ
        '
        Me.lblMZ.BackColor = System.Drawing.Color.Transparent
        Me.lblMZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMZ.Location = New System.Drawing.Point(680, 36)
        Me.lblMZ.Name = "lblMZ"
        Me.lblMZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMZ.Size = New System.Drawing.Size(71, 17)
        Me.lblMZ.TabIndex = 37
        Me.lblMZ.Text = "MZ"
        Me.lblMZ.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblMZ, "#-608#=#-602#''DS1=Vider")
        '
        'lblMY
        '
        Me.lblMY.BackColor = System.Drawing.Color.Transparent
        Me.lblMY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMY.Location = New System.Drawing.Point(608, 36)
        Me.lblMY.Name = "lblMY"
        Me.lblMY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMY.Size = New System.Drawing.Size(71, 17)
        Me.lblMY.TabIndex = 34
        Me.lblMY.Text = "My"
        Me.lblMY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblMY, "#-608#=#-602#''DS1=Vider")
        '
        'lblMX
        '
        Me.lblMX.BackColor = System.Drawing.Color.Transparent
        Me.lblMX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMX.Location = New System.Drawing.Point(536, 36)
        Me.lblMX.Name = "lblMX"
        Me.lblMX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMX.Size = New System.Drawing.Size(71, 17)
        Me.lblMX.TabIndex = 29
        Me.lblMX.Text = "Mx"
        Me.lblMX.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblMX, "#-608#=#-602#''DS1=Vider")
        '
        'lblRZ
        '
        Me.lblRZ.BackColor = System.Drawing.Color.Transparent
        Me.lblRZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRZ.Location = New System.Drawing.Point(464, 36)
        Me.lblRZ.Name = "lblRZ"
        Me.lblRZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRZ.Size = New System.Drawing.Size(73, 17)
        Me.lblRZ.TabIndex = 5
        Me.lblRZ.Text = "Rz"
        Me.lblRZ.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblRZ, "#-608#=#-602#''DS1=Vider")
        '
        'lblRY
        '
        Me.lblRY.BackColor = System.Drawing.Color.Transparent
        Me.lblRY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRY.Location = New System.Drawing.Point(392, 36)
        Me.lblRY.Name = "lblRY"
        Me.lblRY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRY.Size = New System.Drawing.Size(73, 17)
        Me.lblRY.TabIndex = 4
        Me.lblRY.Text = "RY"
        Me.lblRY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblRY, "#-608#=#-602#''DS1=Vider")
        '
        'lblRX
        '
        Me.lblRX.BackColor = System.Drawing.Color.Transparent
        Me.lblRX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRX.Location = New System.Drawing.Point(320, 36)
        Me.lblRX.Name = "lblRX"
        Me.lblRX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRX.Size = New System.Drawing.Size(73, 17)
        Me.lblRX.TabIndex = 3
        Me.lblRX.Text = "RX"
        Me.lblRX.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblRX, "#-608#=#-602#''DS1=Vider")
        '
        '_txtMZ_1
        '
        Me._txtMZ_1.AcceptsReturn = True
        Me._txtMZ_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtMZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMZ_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMZ.SetIndex(Me._txtMZ_1, CType(1, Short))
        Me._txtMZ_1.Location = New System.Drawing.Point(680, 70)
        Me._txtMZ_1.MaxLength = 0
        Me._txtMZ_1.Name = "_txtMZ_1"
        Me._txtMZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMZ_1.Size = New System.Drawing.Size(73, 20)
        Me._txtMZ_1.TabIndex = 35
        Me._txtMZ_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtMY_1
        '
        Me._txtMY_1.AcceptsReturn = True
        Me._txtMY_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtMY_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMY_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMY_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMY.SetIndex(Me._txtMY_1, CType(1, Short))
        Me._txtMY_1.Location = New System.Drawing.Point(608, 70)
        Me._txtMY_1.MaxLength = 0
        Me._txtMY_1.Name = "_txtMY_1"
        Me._txtMY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMY_1.Size = New System.Drawing.Size(73, 20)
        Me._txtMY_1.TabIndex = 32
        Me._txtMY_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtMX_1
        '
        Me._txtMX_1.AcceptsReturn = True
        Me._txtMX_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtMX_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMX_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMX.SetIndex(Me._txtMX_1, CType(1, Short))
        Me._txtMX_1.Location = New System.Drawing.Point(536, 70)
        Me._txtMX_1.MaxLength = 0
        Me._txtMX_1.Name = "_txtMX_1"
        Me._txtMX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMX_1.Size = New System.Drawing.Size(73, 20)
        Me._txtMX_1.TabIndex = 31
        Me._txtMX_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdBAR_DERN
        '
        Me.cmdBAR_DERN.BackColor = System.Drawing.Color.Transparent
        Me.cmdBAR_DERN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBAR_DERN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBAR_DERN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBAR_DERN.Location = New System.Drawing.Point(368, 15)
        Me.cmdBAR_DERN.Name = "cmdBAR_DERN"
        Me.cmdBAR_DERN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_DERN.Size = New System.Drawing.Size(35, 19)
        Me.cmdBAR_DERN.TabIndex = 25
        Me.cmdBAR_DERN.Text = ">>"
        Me.cmdBAR_DERN.UseVisualStyleBackColor = False
        '
        'cmdBAR_SUIV
        '
        Me.cmdBAR_SUIV.BackColor = System.Drawing.Color.Transparent
        Me.cmdBAR_SUIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBAR_SUIV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBAR_SUIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBAR_SUIV.Location = New System.Drawing.Point(344, 15)
        Me.cmdBAR_SUIV.Name = "cmdBAR_SUIV"
        Me.cmdBAR_SUIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_SUIV.Size = New System.Drawing.Size(25, 19)
        Me.cmdBAR_SUIV.TabIndex = 24
        Me.cmdBAR_SUIV.Text = ">"
        Me.cmdBAR_SUIV.UseVisualStyleBackColor = False
        '
        'cmdBAR_PREC
        '
        Me.cmdBAR_PREC.BackColor = System.Drawing.Color.Transparent
        Me.cmdBAR_PREC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBAR_PREC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBAR_PREC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBAR_PREC.Location = New System.Drawing.Point(272, 16)
        Me.cmdBAR_PREC.Name = "cmdBAR_PREC"
        Me.cmdBAR_PREC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_PREC.Size = New System.Drawing.Size(25, 19)
        Me.cmdBAR_PREC.TabIndex = 23
        Me.cmdBAR_PREC.Text = "<"
        Me.cmdBAR_PREC.UseVisualStyleBackColor = False
        '
        'cmdBAR_PREM
        '
        Me.cmdBAR_PREM.BackColor = System.Drawing.Color.Transparent
        Me.cmdBAR_PREM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBAR_PREM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBAR_PREM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBAR_PREM.Location = New System.Drawing.Point(238, 16)
        Me.cmdBAR_PREM.Name = "cmdBAR_PREM"
        Me.cmdBAR_PREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_PREM.Size = New System.Drawing.Size(35, 19)
        Me.cmdBAR_PREM.TabIndex = 22
        Me.cmdBAR_PREM.Text = "<<"
        Me.cmdBAR_PREM.UseVisualStyleBackColor = False
        '
        'cmdATT_DERN
        '
        Me.cmdATT_DERN.BackColor = System.Drawing.Color.Transparent
        Me.cmdATT_DERN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdATT_DERN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdATT_DERN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdATT_DERN.Location = New System.Drawing.Point(368, -1)
        Me.cmdATT_DERN.Name = "cmdATT_DERN"
        Me.cmdATT_DERN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdATT_DERN.Size = New System.Drawing.Size(35, 19)
        Me.cmdATT_DERN.TabIndex = 15
        Me.cmdATT_DERN.Text = ">>"
        Me.cmdATT_DERN.UseVisualStyleBackColor = False
        '
        'cmdATT_SUIV
        '
        Me.cmdATT_SUIV.BackColor = System.Drawing.Color.Transparent
        Me.cmdATT_SUIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdATT_SUIV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdATT_SUIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdATT_SUIV.Location = New System.Drawing.Point(344, -1)
        Me.cmdATT_SUIV.Name = "cmdATT_SUIV"
        Me.cmdATT_SUIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdATT_SUIV.Size = New System.Drawing.Size(25, 18)
        Me.cmdATT_SUIV.TabIndex = 14
        Me.cmdATT_SUIV.Text = ">"
        Me.cmdATT_SUIV.UseVisualStyleBackColor = False
        '
        'cmdATT_PREM
        '
        Me.cmdATT_PREM.BackColor = System.Drawing.Color.Transparent
        Me.cmdATT_PREM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdATT_PREM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdATT_PREM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdATT_PREM.Location = New System.Drawing.Point(238, -1)
        Me.cmdATT_PREM.Name = "cmdATT_PREM"
        Me.cmdATT_PREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdATT_PREM.Size = New System.Drawing.Size(35, 19)
        Me.cmdATT_PREM.TabIndex = 13
        Me.cmdATT_PREM.Text = "<<"
        Me.cmdATT_PREM.UseVisualStyleBackColor = False
        '
        'cmdATT_PREC
        '
        Me.cmdATT_PREC.BackColor = System.Drawing.Color.Transparent
        Me.cmdATT_PREC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdATT_PREC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdATT_PREC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdATT_PREC.Location = New System.Drawing.Point(272, 0)
        Me.cmdATT_PREC.Name = "cmdATT_PREC"
        Me.cmdATT_PREC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdATT_PREC.Size = New System.Drawing.Size(25, 19)
        Me.cmdATT_PREC.TabIndex = 12
        Me.cmdATT_PREC.Text = "<"
        Me.cmdATT_PREC.UseVisualStyleBackColor = False
        '
        '_txtRZ_1
        '
        Me._txtRZ_1.AcceptsReturn = True
        Me._txtRZ_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRZ_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRZ_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRZ.SetIndex(Me._txtRZ_1, CType(1, Short))
        Me._txtRZ_1.Location = New System.Drawing.Point(464, 70)
        Me._txtRZ_1.MaxLength = 0
        Me._txtRZ_1.Name = "_txtRZ_1"
        Me._txtRZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRZ_1.Size = New System.Drawing.Size(73, 20)
        Me._txtRZ_1.TabIndex = 11
        Me._txtRZ_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtRY_1
        '
        Me._txtRY_1.AcceptsReturn = True
        Me._txtRY_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRY_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRY_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRY_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRY.SetIndex(Me._txtRY_1, CType(1, Short))
        Me._txtRY_1.Location = New System.Drawing.Point(392, 70)
        Me._txtRY_1.MaxLength = 0
        Me._txtRY_1.Name = "_txtRY_1"
        Me._txtRY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRY_1.Size = New System.Drawing.Size(73, 20)
        Me._txtRY_1.TabIndex = 10
        Me._txtRY_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtRX_1
        '
        Me._txtRX_1.AcceptsReturn = True
        Me._txtRX_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRX_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRX_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRX_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRX.SetIndex(Me._txtRX_1, CType(1, Short))
        Me._txtRX_1.Location = New System.Drawing.Point(320, 70)
        Me._txtRX_1.MaxLength = 0
        Me._txtRX_1.Name = "_txtRX_1"
        Me._txtRX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRX_1.Size = New System.Drawing.Size(73, 20)
        Me._txtRX_1.TabIndex = 9
        Me._txtRX_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmbNATURE_1
        '
        Me._cmbNATURE_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbNATURE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbNATURE_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbNATURE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbNATURE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNATURE.SetIndex(Me._cmbNATURE_1, CType(1, Short))
        Me._cmbNATURE_1.Location = New System.Drawing.Point(220, 70)
        Me._cmbNATURE_1.Name = "_cmbNATURE_1"
        Me._cmbNATURE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbNATURE_1.Size = New System.Drawing.Size(97, 22)
        Me._cmbNATURE_1.TabIndex = 8
        '
        '_txtTITRE_1
        '
        Me._txtTITRE_1.AcceptsReturn = True
        Me._txtTITRE_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtTITRE_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTITRE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTITRE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.SetIndex(Me._txtTITRE_1, CType(1, Short))
        Me._txtTITRE_1.Location = New System.Drawing.Point(56, 70)
        Me._txtTITRE_1.MaxLength = 0
        Me._txtTITRE_1.Name = "_txtTITRE_1"
        Me._txtTITRE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTITRE_1.Size = New System.Drawing.Size(161, 20)
        Me._txtTITRE_1.TabIndex = 7
        '
        '_txtNOM_1
        '
        Me._txtNOM_1.AcceptsReturn = True
        Me._txtNOM_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtNOM_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNOM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNOM_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNOM.SetIndex(Me._txtNOM_1, CType(1, Short))
        Me._txtNOM_1.Location = New System.Drawing.Point(8, 70)
        Me._txtNOM_1.MaxLength = 0
        Me._txtNOM_1.Name = "_txtNOM_1"
        Me._txtNOM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNOM_1.Size = New System.Drawing.Size(49, 20)
        Me._txtNOM_1.TabIndex = 6
        '
        '_URTF_MOM_3
        '
        Me._URTF_MOM_3.BackColor = System.Drawing.Color.Transparent
        Me._URTF_MOM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_MOM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_MOM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_MOM.SetIndex(Me._URTF_MOM_3, CType(3, Short))
        Me._URTF_MOM_3.Location = New System.Drawing.Point(680, 56)
        Me._URTF_MOM_3.Name = "_URTF_MOM_3"
        Me._URTF_MOM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_MOM_3.Size = New System.Drawing.Size(73, 17)
        Me._URTF_MOM_3.TabIndex = 36
        Me._URTF_MOM_3.Text = "u_MOM"
        Me._URTF_MOM_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_URTF_MOM_2
        '
        Me._URTF_MOM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_MOM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_MOM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_MOM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_MOM.SetIndex(Me._URTF_MOM_2, CType(2, Short))
        Me._URTF_MOM_2.Location = New System.Drawing.Point(608, 56)
        Me._URTF_MOM_2.Name = "_URTF_MOM_2"
        Me._URTF_MOM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_MOM_2.Size = New System.Drawing.Size(73, 17)
        Me._URTF_MOM_2.TabIndex = 33
        Me._URTF_MOM_2.Text = "u_MOM"
        Me._URTF_MOM_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_URTF_MOM_1
        '
        Me._URTF_MOM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_MOM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_MOM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_MOM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_MOM.SetIndex(Me._URTF_MOM_1, CType(1, Short))
        Me._URTF_MOM_1.Location = New System.Drawing.Point(536, 56)
        Me._URTF_MOM_1.Name = "_URTF_MOM_1"
        Me._URTF_MOM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_MOM_1.Size = New System.Drawing.Size(73, 17)
        Me._URTF_MOM_1.TabIndex = 30
        Me._URTF_MOM_1.Text = "u_MOM"
        Me._URTF_MOM_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_SensEfforts
        '
        Me.lbl_SensEfforts.AutoSize = True
        Me.lbl_SensEfforts.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SensEfforts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_SensEfforts.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SensEfforts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_SensEfforts.Location = New System.Drawing.Point(8, 96)
        Me.lbl_SensEfforts.Name = "lbl_SensEfforts"
        Me.lbl_SensEfforts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_SensEfforts.Size = New System.Drawing.Size(0, 14)
        Me.lbl_SensEfforts.TabIndex = 28
        '
        'lblNUBARGRP
        '
        Me.lblNUBARGRP.AutoSize = True
        Me.lblNUBARGRP.BackColor = System.Drawing.Color.Transparent
        Me.lblNUBARGRP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNUBARGRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNUBARGRP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNUBARGRP.Location = New System.Drawing.Point(409, 17)
        Me.lblNUBARGRP.Name = "lblNUBARGRP"
        Me.lblNUBARGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNUBARGRP.Size = New System.Drawing.Size(39, 14)
        Me.lblNUBARGRP.TabIndex = 27
        Me.lblNUBARGRP.Text = "Label1"
        '
        'lbl_nubar
        '
        Me.lbl_nubar.BackColor = System.Drawing.Color.Transparent
        Me.lbl_nubar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_nubar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_nubar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nubar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_nubar.Location = New System.Drawing.Point(296, 18)
        Me.lbl_nubar.Name = "lbl_nubar"
        Me.lbl_nubar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_nubar.Size = New System.Drawing.Size(49, 17)
        Me.lbl_nubar.TabIndex = 26
        Me.lbl_nubar.Text = "Label1"
        Me.lbl_nubar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBAR
        '
        Me.lblBAR.AutoSize = True
        Me.lblBAR.BackColor = System.Drawing.Color.Transparent
        Me.lblBAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBAR.Location = New System.Drawing.Point(176, 18)
        Me.lblBAR.Name = "lblBAR"
        Me.lblBAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBAR.Size = New System.Drawing.Size(61, 14)
        Me.lblBAR.TabIndex = 21
        Me.lblBAR.Text = "#-601#''bar"
        Me.lblBAR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblATT_0
        '
        Me._lblATT_0.AutoSize = True
        Me._lblATT_0.BackColor = System.Drawing.Color.Transparent
        Me._lblATT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblATT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblATT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblATT.SetIndex(Me._lblATT_0, CType(0, Short))
        Me._lblATT_0.Location = New System.Drawing.Point(176, 2)
        Me._lblATT_0.Name = "_lblATT_0"
        Me._lblATT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblATT_0.Size = New System.Drawing.Size(57, 14)
        Me._lblATT_0.TabIndex = 20
        Me._lblATT_0.Text = "#-388#''att"
        Me._lblATT_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(8, 4)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 38
        Me.imgNOUVEAU.TabStop = False
        '
        'lbl_nuATT
        '
        Me.lbl_nuATT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_nuATT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_nuATT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_nuATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nuATT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_nuATT.Location = New System.Drawing.Point(296, 0)
        Me.lbl_nuATT.Name = "lbl_nuATT"
        Me.lbl_nuATT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_nuATT.Size = New System.Drawing.Size(49, 17)
        Me.lbl_nuATT.TabIndex = 19
        Me.lbl_nuATT.Text = "Label1"
        Me.lbl_nuATT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_URTF_EFP_3
        '
        Me._URTF_EFP_3.BackColor = System.Drawing.Color.Transparent
        Me._URTF_EFP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_EFP_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_EFP_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_EFP.SetIndex(Me._URTF_EFP_3, CType(3, Short))
        Me._URTF_EFP_3.Location = New System.Drawing.Point(464, 56)
        Me._URTF_EFP_3.Name = "_URTF_EFP_3"
        Me._URTF_EFP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_EFP_3.Size = New System.Drawing.Size(73, 15)
        Me._URTF_EFP_3.TabIndex = 18
        Me._URTF_EFP_3.Text = "u_EFP"
        Me._URTF_EFP_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_URTF_EFP_2
        '
        Me._URTF_EFP_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_EFP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_EFP_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_EFP_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_EFP.SetIndex(Me._URTF_EFP_2, CType(2, Short))
        Me._URTF_EFP_2.Location = New System.Drawing.Point(392, 56)
        Me._URTF_EFP_2.Name = "_URTF_EFP_2"
        Me._URTF_EFP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_EFP_2.Size = New System.Drawing.Size(71, 13)
        Me._URTF_EFP_2.TabIndex = 17
        Me._URTF_EFP_2.Text = "u_EFP"
        Me._URTF_EFP_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_URTF_EFP_1
        '
        Me._URTF_EFP_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_EFP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_EFP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_EFP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_EFP.SetIndex(Me._URTF_EFP_1, CType(1, Short))
        Me._URTF_EFP_1.Location = New System.Drawing.Point(328, 56)
        Me._URTF_EFP_1.Name = "_URTF_EFP_1"
        Me._URTF_EFP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_EFP_1.Size = New System.Drawing.Size(63, 13)
        Me._URTF_EFP_1.TabIndex = 16
        Me._URTF_EFP_1.Text = "u_EFP"
        Me._URTF_EFP_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgTabCmb
        '
        Me.imgTabCmb.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTabCmb.Location = New System.Drawing.Point(144, 4)
        Me.imgTabCmb.Name = "imgTabCmb"
        Me.imgTabCmb.Size = New System.Drawing.Size(25, 25)
        Me.imgTabCmb.TabIndex = 39
        Me.imgTabCmb.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(112, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 40
        Me.imgAIDE.TabStop = False
        '
        'imgVALI
        '
        Me.imgVALI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALI.Location = New System.Drawing.Point(40, 4)
        Me.imgVALI.Name = "imgVALI"
        Me.imgVALI.Size = New System.Drawing.Size(25, 25)
        Me.imgVALI.TabIndex = 41
        Me.imgVALI.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(72, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 42
        Me.imgQUIT.TabStop = False
        '
        'lblNATURE
        '
        Me.lblNATURE.BackColor = System.Drawing.Color.Transparent
        Me.lblNATURE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNATURE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNATURE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNATURE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNATURE.Location = New System.Drawing.Point(220, 36)
        Me.lblNATURE.Name = "lblNATURE"
        Me.lblNATURE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNATURE.Size = New System.Drawing.Size(97, 17)
        Me.lblNATURE.TabIndex = 2
        Me.lblNATURE.Text = "#-774#''types"
        '
        'lblTITRE
        '
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(56, 36)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(161, 17)
        Me.lblTITRE.TabIndex = 1
        Me.lblTITRE.Text = "Titre  cas"
        '
        'lblNOM
        '
        Me.lblNOM.BackColor = System.Drawing.Color.Transparent
        Me.lblNOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNOM.Location = New System.Drawing.Point(8, 36)
        Me.lblNOM.Name = "lblNOM"
        Me.lblNOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNOM.Size = New System.Drawing.Size(49, 17)
        Me.lblNOM.TabIndex = 0
        Me.lblNOM.Text = "Nom"
        '
        'BL_REA3D
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(762, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me._txtMZ_1)
        Me.Controls.Add(Me._txtMY_1)
        Me.Controls.Add(Me._txtMX_1)
        Me.Controls.Add(Me.cmdBAR_DERN)
        Me.Controls.Add(Me.cmdBAR_SUIV)
        Me.Controls.Add(Me.cmdBAR_PREC)
        Me.Controls.Add(Me.cmdBAR_PREM)
        Me.Controls.Add(Me.cmdATT_DERN)
        Me.Controls.Add(Me.cmdATT_SUIV)
        Me.Controls.Add(Me.cmdATT_PREM)
        Me.Controls.Add(Me.cmdATT_PREC)
        Me.Controls.Add(Me._txtRZ_1)
        Me.Controls.Add(Me._txtRY_1)
        Me.Controls.Add(Me._txtRX_1)
        Me.Controls.Add(Me._cmbNATURE_1)
        Me.Controls.Add(Me._txtTITRE_1)
        Me.Controls.Add(Me._txtNOM_1)
        Me.Controls.Add(Me.lblMZ)
        Me.Controls.Add(Me._URTF_MOM_3)
        Me.Controls.Add(Me.lblMY)
        Me.Controls.Add(Me._URTF_MOM_2)
        Me.Controls.Add(Me._URTF_MOM_1)
        Me.Controls.Add(Me.lblMX)
        Me.Controls.Add(Me.lbl_SensEfforts)
        Me.Controls.Add(Me.lblNUBARGRP)
        Me.Controls.Add(Me.lbl_nubar)
        Me.Controls.Add(Me.lblBAR)
        Me.Controls.Add(Me._lblATT_0)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.lbl_nuATT)
        Me.Controls.Add(Me._URTF_EFP_3)
        Me.Controls.Add(Me._URTF_EFP_2)
        Me.Controls.Add(Me._URTF_EFP_1)
        Me.Controls.Add(Me.imgTabCmb)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALI)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.lblRZ)
        Me.Controls.Add(Me.lblRY)
        Me.Controls.Add(Me.lblRX)
        Me.Controls.Add(Me.lblNATURE)
        Me.Controls.Add(Me.lblTITRE)
        Me.Controls.Add(Me.lblNOM)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(101, 154)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL_REA3D"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "REA3D"
        Me.Text = "charges"
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTabCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_EFP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_MOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNATURE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblATT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTITRE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
