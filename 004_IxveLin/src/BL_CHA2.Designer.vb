<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL_CHA2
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
	Public WithEvents _txtEFF4_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdBAR_DERN As System.Windows.Forms.Button
	Public WithEvents cmdBAR_SUIV As System.Windows.Forms.Button
	Public WithEvents cmdBAR_PREC As System.Windows.Forms.Button
	Public WithEvents cmdBAR_PREM As System.Windows.Forms.Button
	Public WithEvents cmdATT_DERN As System.Windows.Forms.Button
	Public WithEvents cmdATT_SUIV As System.Windows.Forms.Button
	Public WithEvents cmdATT_PREM As System.Windows.Forms.Button
	Public WithEvents cmdATT_PREC As System.Windows.Forms.Button
	Public WithEvents _txtEFF3_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtEFF2_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtEFF1_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbNATURE_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtTITRE_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtNOM_1 As System.Windows.Forms.TextBox
	Public WithEvents URTF4 As System.Windows.Forms.Label
	Public WithEvents lblEFF4 As System.Windows.Forms.Label
	Public WithEvents lbl_SensEfforts As System.Windows.Forms.Label
	Public WithEvents lblNUBARGRP As System.Windows.Forms.Label
	Public WithEvents lbl_nubar As System.Windows.Forms.Label
	Public WithEvents lblBAR As System.Windows.Forms.Label
	Public WithEvents _lblATT_0 As System.Windows.Forms.Label
	Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
	Public WithEvents lbl_nuATT As System.Windows.Forms.Label
	Public WithEvents URTF3 As System.Windows.Forms.Label
	Public WithEvents URTF2 As System.Windows.Forms.Label
	Public WithEvents URTF1 As System.Windows.Forms.Label
	Public WithEvents imgTabCmb As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgVALI As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents lblEFF3 As System.Windows.Forms.Label
	Public WithEvents lblEFF2 As System.Windows.Forms.Label
	Public WithEvents lblEFF1 As System.Windows.Forms.Label
	Public WithEvents lblNATURE As System.Windows.Forms.Label
	Public WithEvents lblTITRE As System.Windows.Forms.Label
	Public WithEvents lblNOM As System.Windows.Forms.Label
	Public WithEvents cmbNATURE As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents lblATT As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtEFF1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtEFF2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtEFF3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtEFF4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtNOM As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtTITRE As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEFF4 = New System.Windows.Forms.Label
        Me.lblEFF3 = New System.Windows.Forms.Label
        Me.lblEFF2 = New System.Windows.Forms.Label
        Me.lblEFF1 = New System.Windows.Forms.Label
        Me._txtEFF4_1 = New System.Windows.Forms.TextBox
        Me.cmdBAR_DERN = New System.Windows.Forms.Button
        Me.cmdBAR_SUIV = New System.Windows.Forms.Button
        Me.cmdBAR_PREC = New System.Windows.Forms.Button
        Me.cmdBAR_PREM = New System.Windows.Forms.Button
        Me.cmdATT_DERN = New System.Windows.Forms.Button
        Me.cmdATT_SUIV = New System.Windows.Forms.Button
        Me.cmdATT_PREM = New System.Windows.Forms.Button
        Me.cmdATT_PREC = New System.Windows.Forms.Button
        Me._txtEFF3_1 = New System.Windows.Forms.TextBox
        Me._txtEFF2_1 = New System.Windows.Forms.TextBox
        Me._txtEFF1_1 = New System.Windows.Forms.TextBox
        Me._cmbNATURE_1 = New System.Windows.Forms.ComboBox
        Me._txtTITRE_1 = New System.Windows.Forms.TextBox
        Me._txtNOM_1 = New System.Windows.Forms.TextBox
        Me.URTF4 = New System.Windows.Forms.Label
        Me.lbl_SensEfforts = New System.Windows.Forms.Label
        Me.lblNUBARGRP = New System.Windows.Forms.Label
        Me.lbl_nubar = New System.Windows.Forms.Label
        Me.lblBAR = New System.Windows.Forms.Label
        Me._lblATT_0 = New System.Windows.Forms.Label
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.lbl_nuATT = New System.Windows.Forms.Label
        Me.URTF3 = New System.Windows.Forms.Label
        Me.URTF2 = New System.Windows.Forms.Label
        Me.URTF1 = New System.Windows.Forms.Label
        Me.imgTabCmb = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVALI = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.lblNATURE = New System.Windows.Forms.Label
        Me.lblTITRE = New System.Windows.Forms.Label
        Me.lblNOM = New System.Windows.Forms.Label
        Me.cmbNATURE = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblATT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtEFF1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtEFF2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtEFF3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtEFF4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtNOM = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtTITRE = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTabCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNATURE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblATT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFF3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEFF4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTITRE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEFF4
        '
        Me.lblEFF4.BackColor = System.Drawing.Color.Transparent
        Me.lblEFF4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEFF4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEFF4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEFF4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEFF4.Location = New System.Drawing.Point(536, 36)
        Me.lblEFF4.Name = "lblEFF4"
        Me.lblEFF4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEFF4.Size = New System.Drawing.Size(71, 17)
        Me.lblEFF4.TabIndex = 29
        Me.lblEFF4.Text = "Label1"
        Me.ToolTip1.SetToolTip(Me.lblEFF4, "#-608#=#-602#''DS1=Vider")
        '
        'lblEFF3
        '
        Me.lblEFF3.BackColor = System.Drawing.Color.Transparent
        Me.lblEFF3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEFF3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEFF3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEFF3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEFF3.Location = New System.Drawing.Point(464, 36)
        Me.lblEFF3.Name = "lblEFF3"
        Me.lblEFF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEFF3.Size = New System.Drawing.Size(73, 17)
        Me.lblEFF3.TabIndex = 5
        Me.lblEFF3.Text = "Mz"
        Me.lblEFF3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblEFF3, "#-608#=#-602#''DS1=Vider")
        '
        'lblEFF2
        '
        Me.lblEFF2.BackColor = System.Drawing.Color.Transparent
        Me.lblEFF2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEFF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEFF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEFF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEFF2.Location = New System.Drawing.Point(392, 36)
        Me.lblEFF2.Name = "lblEFF2"
        Me.lblEFF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEFF2.Size = New System.Drawing.Size(73, 17)
        Me.lblEFF2.TabIndex = 4
        Me.lblEFF2.Text = "Eff Tranch"
        Me.lblEFF2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblEFF2, "#-608#=#-602#''DS1=Vider")
        '
        'lblEFF1
        '
        Me.lblEFF1.BackColor = System.Drawing.Color.Transparent
        Me.lblEFF1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEFF1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEFF1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEFF1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEFF1.Location = New System.Drawing.Point(320, 36)
        Me.lblEFF1.Name = "lblEFF1"
        Me.lblEFF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEFF1.Size = New System.Drawing.Size(73, 17)
        Me.lblEFF1.TabIndex = 3
        Me.lblEFF1.Text = "Eff Normal"
        Me.lblEFF1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblEFF1, "#-608#=#-602#''DS1=Vider")
        '
        '_txtEFF4_1
        '
        Me._txtEFF4_1.AcceptsReturn = True
        Me._txtEFF4_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtEFF4_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEFF4_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEFF4_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEFF4.SetIndex(Me._txtEFF4_1, CType(1, Short))
        Me._txtEFF4_1.Location = New System.Drawing.Point(536, 70)
        Me._txtEFF4_1.MaxLength = 0
        Me._txtEFF4_1.Name = "_txtEFF4_1"
        Me._txtEFF4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEFF4_1.Size = New System.Drawing.Size(73, 20)
        Me._txtEFF4_1.TabIndex = 31
        Me._txtEFF4_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdBAR_DERN
        '
        Me.cmdBAR_DERN.BackColor = System.Drawing.Color.Transparent
        Me.cmdBAR_DERN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBAR_DERN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBAR_DERN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBAR_DERN.Location = New System.Drawing.Point(372, 16)
        Me.cmdBAR_DERN.Name = "cmdBAR_DERN"
        Me.cmdBAR_DERN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_DERN.Size = New System.Drawing.Size(28, 19)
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
        Me.cmdBAR_SUIV.Location = New System.Drawing.Point(344, 16)
        Me.cmdBAR_SUIV.Name = "cmdBAR_SUIV"
        Me.cmdBAR_SUIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_SUIV.Size = New System.Drawing.Size(29, 19)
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
        Me.cmdBAR_PREC.Location = New System.Drawing.Point(272, 17)
        Me.cmdBAR_PREC.Name = "cmdBAR_PREC"
        Me.cmdBAR_PREC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_PREC.Size = New System.Drawing.Size(25, 18)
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
        Me.cmdBAR_PREM.Location = New System.Drawing.Point(243, 17)
        Me.cmdBAR_PREM.Name = "cmdBAR_PREM"
        Me.cmdBAR_PREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBAR_PREM.Size = New System.Drawing.Size(30, 18)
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
        Me.cmdATT_DERN.Location = New System.Drawing.Point(372, -1)
        Me.cmdATT_DERN.Name = "cmdATT_DERN"
        Me.cmdATT_DERN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdATT_DERN.Size = New System.Drawing.Size(28, 19)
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
        Me.cmdATT_SUIV.Size = New System.Drawing.Size(29, 19)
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
        Me.cmdATT_PREM.Location = New System.Drawing.Point(243, 0)
        Me.cmdATT_PREM.Name = "cmdATT_PREM"
        Me.cmdATT_PREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdATT_PREM.Size = New System.Drawing.Size(30, 18)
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
        Me.cmdATT_PREC.Size = New System.Drawing.Size(25, 18)
        Me.cmdATT_PREC.TabIndex = 12
        Me.cmdATT_PREC.Text = "<"
        Me.cmdATT_PREC.UseVisualStyleBackColor = False
        '
        '_txtEFF3_1
        '
        Me._txtEFF3_1.AcceptsReturn = True
        Me._txtEFF3_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtEFF3_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEFF3_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEFF3_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEFF3.SetIndex(Me._txtEFF3_1, CType(1, Short))
        Me._txtEFF3_1.Location = New System.Drawing.Point(464, 70)
        Me._txtEFF3_1.MaxLength = 0
        Me._txtEFF3_1.Name = "_txtEFF3_1"
        Me._txtEFF3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEFF3_1.Size = New System.Drawing.Size(73, 20)
        Me._txtEFF3_1.TabIndex = 11
        Me._txtEFF3_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtEFF2_1
        '
        Me._txtEFF2_1.AcceptsReturn = True
        Me._txtEFF2_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtEFF2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEFF2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEFF2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEFF2.SetIndex(Me._txtEFF2_1, CType(1, Short))
        Me._txtEFF2_1.Location = New System.Drawing.Point(392, 70)
        Me._txtEFF2_1.MaxLength = 0
        Me._txtEFF2_1.Name = "_txtEFF2_1"
        Me._txtEFF2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEFF2_1.Size = New System.Drawing.Size(73, 20)
        Me._txtEFF2_1.TabIndex = 10
        Me._txtEFF2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtEFF1_1
        '
        Me._txtEFF1_1.AcceptsReturn = True
        Me._txtEFF1_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtEFF1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtEFF1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEFF1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEFF1.SetIndex(Me._txtEFF1_1, CType(1, Short))
        Me._txtEFF1_1.Location = New System.Drawing.Point(320, 70)
        Me._txtEFF1_1.MaxLength = 0
        Me._txtEFF1_1.Name = "_txtEFF1_1"
        Me._txtEFF1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEFF1_1.Size = New System.Drawing.Size(73, 20)
        Me._txtEFF1_1.TabIndex = 9
        Me._txtEFF1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmbNATURE_1
        '
        Me._cmbNATURE_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbNATURE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbNATURE_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbNATURE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbNATURE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNATURE.SetIndex(Me._cmbNATURE_1, CType(1, Short))
        Me._cmbNATURE_1.Location = New System.Drawing.Point(220, 68)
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
        'URTF4
        '
        Me.URTF4.BackColor = System.Drawing.Color.Transparent
        Me.URTF4.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF4.Location = New System.Drawing.Point(536, 56)
        Me.URTF4.Name = "URTF4"
        Me.URTF4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF4.Size = New System.Drawing.Size(73, 17)
        Me.URTF4.TabIndex = 30
        Me.URTF4.Text = "Label1"
        Me.URTF4.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblNUBARGRP.Location = New System.Drawing.Point(400, 16)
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
        Me.lbl_nubar.Location = New System.Drawing.Point(295, 16)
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
        Me.lblBAR.Location = New System.Drawing.Point(175, 18)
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
        Me._lblATT_0.Location = New System.Drawing.Point(177, 4)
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
        Me.imgNOUVEAU.Location = New System.Drawing.Point(8, 11)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 17)
        Me.imgNOUVEAU.TabIndex = 32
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
        'URTF3
        '
        Me.URTF3.BackColor = System.Drawing.Color.Transparent
        Me.URTF3.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF3.Location = New System.Drawing.Point(464, 56)
        Me.URTF3.Name = "URTF3"
        Me.URTF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF3.Size = New System.Drawing.Size(73, 15)
        Me.URTF3.TabIndex = 18
        Me.URTF3.Text = "Label1"
        Me.URTF3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'URTF2
        '
        Me.URTF2.BackColor = System.Drawing.Color.Transparent
        Me.URTF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF2.Location = New System.Drawing.Point(392, 56)
        Me.URTF2.Name = "URTF2"
        Me.URTF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF2.Size = New System.Drawing.Size(71, 13)
        Me.URTF2.TabIndex = 17
        Me.URTF2.Text = "Label1"
        Me.URTF2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'URTF1
        '
        Me.URTF1.BackColor = System.Drawing.Color.Transparent
        Me.URTF1.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF1.Location = New System.Drawing.Point(320, 56)
        Me.URTF1.Name = "URTF1"
        Me.URTF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF1.Size = New System.Drawing.Size(71, 13)
        Me.URTF1.TabIndex = 16
        Me.URTF1.Text = "Label1"
        Me.URTF1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgTabCmb
        '
        Me.imgTabCmb.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTabCmb.Location = New System.Drawing.Point(144, 7)
        Me.imgTabCmb.Name = "imgTabCmb"
        Me.imgTabCmb.Size = New System.Drawing.Size(25, 25)
        Me.imgTabCmb.TabIndex = 33
        Me.imgTabCmb.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(110, 7)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 34
        Me.imgAIDE.TabStop = False
        '
        'imgVALI
        '
        Me.imgVALI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALI.Location = New System.Drawing.Point(41, 7)
        Me.imgVALI.Name = "imgVALI"
        Me.imgVALI.Size = New System.Drawing.Size(25, 25)
        Me.imgVALI.TabIndex = 35
        Me.imgVALI.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(76, 7)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 36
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
        'BL_CHA2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(611, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me._txtEFF4_1)
        Me.Controls.Add(Me.cmdBAR_DERN)
        Me.Controls.Add(Me.cmdBAR_SUIV)
        Me.Controls.Add(Me.cmdBAR_PREC)
        Me.Controls.Add(Me.cmdBAR_PREM)
        Me.Controls.Add(Me.cmdATT_DERN)
        Me.Controls.Add(Me.cmdATT_SUIV)
        Me.Controls.Add(Me.cmdATT_PREM)
        Me.Controls.Add(Me.cmdATT_PREC)
        Me.Controls.Add(Me._txtEFF3_1)
        Me.Controls.Add(Me._txtEFF2_1)
        Me.Controls.Add(Me._txtEFF1_1)
        Me.Controls.Add(Me._cmbNATURE_1)
        Me.Controls.Add(Me._txtTITRE_1)
        Me.Controls.Add(Me._txtNOM_1)
        Me.Controls.Add(Me.URTF4)
        Me.Controls.Add(Me.lblEFF4)
        Me.Controls.Add(Me.lbl_SensEfforts)
        Me.Controls.Add(Me.lblNUBARGRP)
        Me.Controls.Add(Me.lbl_nubar)
        Me.Controls.Add(Me.lblBAR)
        Me.Controls.Add(Me._lblATT_0)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.lbl_nuATT)
        Me.Controls.Add(Me.URTF3)
        Me.Controls.Add(Me.URTF2)
        Me.Controls.Add(Me.URTF1)
        Me.Controls.Add(Me.imgTabCmb)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALI)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.lblEFF3)
        Me.Controls.Add(Me.lblEFF2)
        Me.Controls.Add(Me.lblEFF1)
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
        Me.Name = "BL_CHA2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "SAI_CHA_1"
        Me.Text = "charges"
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTabCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNATURE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblATT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFF2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFF3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEFF4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTITRE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
