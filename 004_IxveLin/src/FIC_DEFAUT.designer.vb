<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FIC_DEFAUT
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
	Public WithEvents _chkMenuEnc_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuEnc_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuEnc_2 As System.Windows.Forms.CheckBox
	Public WithEvents _lblFileEnc_0 As System.Windows.Forms.Label
	Public WithEvents _lblFileEnc_1 As System.Windows.Forms.Label
	Public WithEvents _lblFileEnc_2 As System.Windows.Forms.Label
	Public WithEvents _SSTab2_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _chkMenuPied_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuPied_1 As System.Windows.Forms.CheckBox
	Public WithEvents _lblFilePied_0 As System.Windows.Forms.Label
	Public WithEvents _lblFilePied_1 As System.Windows.Forms.Label
	Public WithEvents _SSTab2_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab2_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents _lblFileTube_6 As System.Windows.Forms.Label
	Public WithEvents _lblFileTube_5 As System.Windows.Forms.Label
	Public WithEvents _lblFileTube_4 As System.Windows.Forms.Label
	Public WithEvents _lblFileTube_3 As System.Windows.Forms.Label
	Public WithEvents _lblFileTube_2 As System.Windows.Forms.Label
	Public WithEvents _lblFileTube_1 As System.Windows.Forms.Label
	Public WithEvents _lblFileTube_0 As System.Windows.Forms.Label
	Public WithEvents _chkMenuTube_6 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuTube_5 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuTube_4 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuTube_3 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuTube_2 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuTube_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkMenuTube_0 As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab2_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab2_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents SSTab2 As System.Windows.Forms.TabControl
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public dlgOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents chkMenuEnc As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkMenuPied As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkMenuTube As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents lblFileEnc As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblFilePied As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblFileTube As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.SSTab2 = New System.Windows.Forms.TabControl
        Me._SSTab2_TabPage0 = New System.Windows.Forms.TabPage
        Me._chkMenuEnc_0 = New System.Windows.Forms.CheckBox
        Me._chkMenuEnc_1 = New System.Windows.Forms.CheckBox
        Me._chkMenuEnc_2 = New System.Windows.Forms.CheckBox
        Me._lblFileEnc_0 = New System.Windows.Forms.Label
        Me._lblFileEnc_1 = New System.Windows.Forms.Label
        Me._lblFileEnc_2 = New System.Windows.Forms.Label
        Me._SSTab2_TabPage1 = New System.Windows.Forms.TabPage
        Me._chkMenuPied_0 = New System.Windows.Forms.CheckBox
        Me._chkMenuPied_1 = New System.Windows.Forms.CheckBox
        Me._lblFilePied_0 = New System.Windows.Forms.Label
        Me._lblFilePied_1 = New System.Windows.Forms.Label
        Me._SSTab2_TabPage2 = New System.Windows.Forms.TabPage
        Me._SSTab2_TabPage3 = New System.Windows.Forms.TabPage
        Me._lblFileTube_6 = New System.Windows.Forms.Label
        Me._lblFileTube_5 = New System.Windows.Forms.Label
        Me._lblFileTube_4 = New System.Windows.Forms.Label
        Me._lblFileTube_3 = New System.Windows.Forms.Label
        Me._lblFileTube_2 = New System.Windows.Forms.Label
        Me._lblFileTube_1 = New System.Windows.Forms.Label
        Me._lblFileTube_0 = New System.Windows.Forms.Label
        Me._chkMenuTube_6 = New System.Windows.Forms.CheckBox
        Me._chkMenuTube_5 = New System.Windows.Forms.CheckBox
        Me._chkMenuTube_4 = New System.Windows.Forms.CheckBox
        Me._chkMenuTube_3 = New System.Windows.Forms.CheckBox
        Me._chkMenuTube_2 = New System.Windows.Forms.CheckBox
        Me._chkMenuTube_1 = New System.Windows.Forms.CheckBox
        Me._chkMenuTube_0 = New System.Windows.Forms.CheckBox
        Me._SSTab2_TabPage4 = New System.Windows.Forms.TabPage
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.chkMenuEnc = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkMenuPied = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkMenuTube = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.lblFileEnc = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblFilePied = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblFileTube = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab2.SuspendLayout()
        Me._SSTab2_TabPage0.SuspendLayout()
        Me._SSTab2_TabPage1.SuspendLayout()
        Me._SSTab2_TabPage3.SuspendLayout()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMenuEnc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMenuPied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMenuTube, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileEnc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFilePied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileTube, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage2)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage3)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage4)
        Me.SSTab2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab2.Location = New System.Drawing.Point(8, 40)
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 3
        Me.SSTab2.Size = New System.Drawing.Size(406, 348)
        Me.SSTab2.TabIndex = 0
        '
        '_SSTab2_TabPage0
        '
        Me._SSTab2_TabPage0.Controls.Add(Me._chkMenuEnc_0)
        Me._SSTab2_TabPage0.Controls.Add(Me._chkMenuEnc_1)
        Me._SSTab2_TabPage0.Controls.Add(Me._chkMenuEnc_2)
        Me._SSTab2_TabPage0.Controls.Add(Me._lblFileEnc_0)
        Me._SSTab2_TabPage0.Controls.Add(Me._lblFileEnc_1)
        Me._SSTab2_TabPage0.Controls.Add(Me._lblFileEnc_2)
        Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
        Me._SSTab2_TabPage0.Size = New System.Drawing.Size(398, 322)
        Me._SSTab2_TabPage0.TabIndex = 0
        Me._SSTab2_TabPage0.Text = "Encastrements"
        Me._SSTab2_TabPage0.UseVisualStyleBackColor = True
        '
        '_chkMenuEnc_0
        '
        Me._chkMenuEnc_0.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuEnc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuEnc_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuEnc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuEnc.SetIndex(Me._chkMenuEnc_0, CType(0, Short))
        Me._chkMenuEnc_0.Location = New System.Drawing.Point(3, 26)
        Me._chkMenuEnc_0.Name = "_chkMenuEnc_0"
        Me._chkMenuEnc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuEnc_0.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuEnc_0.TabIndex = 3
        Me._chkMenuEnc_0.UseVisualStyleBackColor = False
        '
        '_chkMenuEnc_1
        '
        Me._chkMenuEnc_1.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuEnc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuEnc_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuEnc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuEnc.SetIndex(Me._chkMenuEnc_1, CType(1, Short))
        Me._chkMenuEnc_1.Location = New System.Drawing.Point(3, 66)
        Me._chkMenuEnc_1.Name = "_chkMenuEnc_1"
        Me._chkMenuEnc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuEnc_1.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuEnc_1.TabIndex = 2
        Me._chkMenuEnc_1.UseVisualStyleBackColor = False
        '
        '_chkMenuEnc_2
        '
        Me._chkMenuEnc_2.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuEnc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuEnc_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuEnc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuEnc.SetIndex(Me._chkMenuEnc_2, CType(2, Short))
        Me._chkMenuEnc_2.Location = New System.Drawing.Point(3, 106)
        Me._chkMenuEnc_2.Name = "_chkMenuEnc_2"
        Me._chkMenuEnc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuEnc_2.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuEnc_2.TabIndex = 1
        Me._chkMenuEnc_2.UseVisualStyleBackColor = False
        '
        '_lblFileEnc_0
        '
        Me._lblFileEnc_0.BackColor = System.Drawing.Color.Transparent
        Me._lblFileEnc_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileEnc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileEnc_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileEnc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileEnc.SetIndex(Me._lblFileEnc_0, CType(0, Short))
        Me._lblFileEnc_0.Location = New System.Drawing.Point(24, 48)
        Me._lblFileEnc_0.Name = "_lblFileEnc_0"
        Me._lblFileEnc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileEnc_0.Size = New System.Drawing.Size(356, 17)
        Me._lblFileEnc_0.TabIndex = 15
        Me._lblFileEnc_0.Text = "Label1"
        '
        '_lblFileEnc_1
        '
        Me._lblFileEnc_1.BackColor = System.Drawing.Color.Transparent
        Me._lblFileEnc_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileEnc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileEnc_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileEnc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileEnc.SetIndex(Me._lblFileEnc_1, CType(1, Short))
        Me._lblFileEnc_1.Location = New System.Drawing.Point(24, 88)
        Me._lblFileEnc_1.Name = "_lblFileEnc_1"
        Me._lblFileEnc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileEnc_1.Size = New System.Drawing.Size(356, 17)
        Me._lblFileEnc_1.TabIndex = 14
        Me._lblFileEnc_1.Text = "Label1"
        '
        '_lblFileEnc_2
        '
        Me._lblFileEnc_2.BackColor = System.Drawing.Color.Transparent
        Me._lblFileEnc_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileEnc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileEnc_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileEnc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileEnc.SetIndex(Me._lblFileEnc_2, CType(2, Short))
        Me._lblFileEnc_2.Location = New System.Drawing.Point(24, 128)
        Me._lblFileEnc_2.Name = "_lblFileEnc_2"
        Me._lblFileEnc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileEnc_2.Size = New System.Drawing.Size(356, 17)
        Me._lblFileEnc_2.TabIndex = 13
        Me._lblFileEnc_2.Text = "Label1"
        '
        '_SSTab2_TabPage1
        '
        Me._SSTab2_TabPage1.Controls.Add(Me._chkMenuPied_0)
        Me._SSTab2_TabPage1.Controls.Add(Me._chkMenuPied_1)
        Me._SSTab2_TabPage1.Controls.Add(Me._lblFilePied_0)
        Me._SSTab2_TabPage1.Controls.Add(Me._lblFilePied_1)
        Me._SSTab2_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage1.Name = "_SSTab2_TabPage1"
        Me._SSTab2_TabPage1.Size = New System.Drawing.Size(398, 322)
        Me._SSTab2_TabPage1.TabIndex = 1
        Me._SSTab2_TabPage1.Text = "Pieds"
        Me._SSTab2_TabPage1.UseVisualStyleBackColor = True
        '
        '_chkMenuPied_0
        '
        Me._chkMenuPied_0.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuPied_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuPied_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuPied_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuPied.SetIndex(Me._chkMenuPied_0, CType(0, Short))
        Me._chkMenuPied_0.Location = New System.Drawing.Point(3, 26)
        Me._chkMenuPied_0.Name = "_chkMenuPied_0"
        Me._chkMenuPied_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuPied_0.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuPied_0.TabIndex = 5
        Me._chkMenuPied_0.UseVisualStyleBackColor = False
        '
        '_chkMenuPied_1
        '
        Me._chkMenuPied_1.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuPied_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuPied_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuPied_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuPied.SetIndex(Me._chkMenuPied_1, CType(1, Short))
        Me._chkMenuPied_1.Location = New System.Drawing.Point(3, 66)
        Me._chkMenuPied_1.Name = "_chkMenuPied_1"
        Me._chkMenuPied_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuPied_1.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuPied_1.TabIndex = 4
        Me._chkMenuPied_1.UseVisualStyleBackColor = False
        '
        '_lblFilePied_0
        '
        Me._lblFilePied_0.BackColor = System.Drawing.Color.Transparent
        Me._lblFilePied_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFilePied_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFilePied_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFilePied_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilePied.SetIndex(Me._lblFilePied_0, CType(0, Short))
        Me._lblFilePied_0.Location = New System.Drawing.Point(24, 48)
        Me._lblFilePied_0.Name = "_lblFilePied_0"
        Me._lblFilePied_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFilePied_0.Size = New System.Drawing.Size(356, 17)
        Me._lblFilePied_0.TabIndex = 17
        Me._lblFilePied_0.Text = "Label1"
        '
        '_lblFilePied_1
        '
        Me._lblFilePied_1.BackColor = System.Drawing.Color.Transparent
        Me._lblFilePied_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFilePied_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFilePied_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFilePied_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilePied.SetIndex(Me._lblFilePied_1, CType(1, Short))
        Me._lblFilePied_1.Location = New System.Drawing.Point(24, 88)
        Me._lblFilePied_1.Name = "_lblFilePied_1"
        Me._lblFilePied_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFilePied_1.Size = New System.Drawing.Size(356, 17)
        Me._lblFilePied_1.TabIndex = 16
        Me._lblFilePied_1.Text = "Label1"
        '
        '_SSTab2_TabPage2
        '
        Me._SSTab2_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage2.Name = "_SSTab2_TabPage2"
        Me._SSTab2_TabPage2.Size = New System.Drawing.Size(398, 322)
        Me._SSTab2_TabPage2.TabIndex = 2
        Me._SSTab2_TabPage2.Text = " "
        Me._SSTab2_TabPage2.UseVisualStyleBackColor = True
        '
        '_SSTab2_TabPage3
        '
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_6)
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_5)
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_4)
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_3)
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_2)
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_1)
        Me._SSTab2_TabPage3.Controls.Add(Me._lblFileTube_0)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_6)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_5)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_4)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_3)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_2)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_1)
        Me._SSTab2_TabPage3.Controls.Add(Me._chkMenuTube_0)
        Me._SSTab2_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage3.Name = "_SSTab2_TabPage3"
        Me._SSTab2_TabPage3.Size = New System.Drawing.Size(398, 322)
        Me._SSTab2_TabPage3.TabIndex = 3
        Me._SSTab2_TabPage3.Text = "Tubes"
        Me._SSTab2_TabPage3.UseVisualStyleBackColor = True
        '
        '_lblFileTube_6
        '
        Me._lblFileTube_6.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_6, CType(6, Short))
        Me._lblFileTube_6.Location = New System.Drawing.Point(24, 288)
        Me._lblFileTube_6.Name = "_lblFileTube_6"
        Me._lblFileTube_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_6.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_6.TabIndex = 18
        Me._lblFileTube_6.Text = "Label1"
        '
        '_lblFileTube_5
        '
        Me._lblFileTube_5.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_5, CType(5, Short))
        Me._lblFileTube_5.Location = New System.Drawing.Point(24, 248)
        Me._lblFileTube_5.Name = "_lblFileTube_5"
        Me._lblFileTube_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_5.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_5.TabIndex = 19
        Me._lblFileTube_5.Text = "Label1"
        '
        '_lblFileTube_4
        '
        Me._lblFileTube_4.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_4, CType(4, Short))
        Me._lblFileTube_4.Location = New System.Drawing.Point(24, 208)
        Me._lblFileTube_4.Name = "_lblFileTube_4"
        Me._lblFileTube_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_4.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_4.TabIndex = 20
        Me._lblFileTube_4.Text = "Label1"
        '
        '_lblFileTube_3
        '
        Me._lblFileTube_3.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_3, CType(3, Short))
        Me._lblFileTube_3.Location = New System.Drawing.Point(24, 168)
        Me._lblFileTube_3.Name = "_lblFileTube_3"
        Me._lblFileTube_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_3.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_3.TabIndex = 21
        Me._lblFileTube_3.Text = "Label1"
        '
        '_lblFileTube_2
        '
        Me._lblFileTube_2.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_2, CType(2, Short))
        Me._lblFileTube_2.Location = New System.Drawing.Point(24, 128)
        Me._lblFileTube_2.Name = "_lblFileTube_2"
        Me._lblFileTube_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_2.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_2.TabIndex = 22
        Me._lblFileTube_2.Text = "Label1"
        '
        '_lblFileTube_1
        '
        Me._lblFileTube_1.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_1, CType(1, Short))
        Me._lblFileTube_1.Location = New System.Drawing.Point(24, 88)
        Me._lblFileTube_1.Name = "_lblFileTube_1"
        Me._lblFileTube_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_1.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_1.TabIndex = 23
        Me._lblFileTube_1.Text = "Label1"
        '
        '_lblFileTube_0
        '
        Me._lblFileTube_0.BackColor = System.Drawing.Color.Transparent
        Me._lblFileTube_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblFileTube_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFileTube_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFileTube_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileTube.SetIndex(Me._lblFileTube_0, CType(0, Short))
        Me._lblFileTube_0.Location = New System.Drawing.Point(24, 48)
        Me._lblFileTube_0.Name = "_lblFileTube_0"
        Me._lblFileTube_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFileTube_0.Size = New System.Drawing.Size(356, 17)
        Me._lblFileTube_0.TabIndex = 24
        Me._lblFileTube_0.Text = "Label1"
        '
        '_chkMenuTube_6
        '
        Me._chkMenuTube_6.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_6, CType(6, Short))
        Me._chkMenuTube_6.Location = New System.Drawing.Point(3, 267)
        Me._chkMenuTube_6.Name = "_chkMenuTube_6"
        Me._chkMenuTube_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_6.Size = New System.Drawing.Size(360, 18)
        Me._chkMenuTube_6.TabIndex = 6
        Me._chkMenuTube_6.UseVisualStyleBackColor = False
        '
        '_chkMenuTube_5
        '
        Me._chkMenuTube_5.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_5, CType(5, Short))
        Me._chkMenuTube_5.Location = New System.Drawing.Point(3, 226)
        Me._chkMenuTube_5.Name = "_chkMenuTube_5"
        Me._chkMenuTube_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_5.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuTube_5.TabIndex = 7
        Me._chkMenuTube_5.UseVisualStyleBackColor = False
        '
        '_chkMenuTube_4
        '
        Me._chkMenuTube_4.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_4, CType(4, Short))
        Me._chkMenuTube_4.Location = New System.Drawing.Point(3, 186)
        Me._chkMenuTube_4.Name = "_chkMenuTube_4"
        Me._chkMenuTube_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_4.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuTube_4.TabIndex = 8
        Me._chkMenuTube_4.UseVisualStyleBackColor = False
        '
        '_chkMenuTube_3
        '
        Me._chkMenuTube_3.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_3, CType(3, Short))
        Me._chkMenuTube_3.Location = New System.Drawing.Point(3, 146)
        Me._chkMenuTube_3.Name = "_chkMenuTube_3"
        Me._chkMenuTube_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_3.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuTube_3.TabIndex = 9
        Me._chkMenuTube_3.UseVisualStyleBackColor = False
        '
        '_chkMenuTube_2
        '
        Me._chkMenuTube_2.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_2, CType(2, Short))
        Me._chkMenuTube_2.Location = New System.Drawing.Point(3, 106)
        Me._chkMenuTube_2.Name = "_chkMenuTube_2"
        Me._chkMenuTube_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_2.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuTube_2.TabIndex = 10
        Me._chkMenuTube_2.UseVisualStyleBackColor = False
        '
        '_chkMenuTube_1
        '
        Me._chkMenuTube_1.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_1, CType(1, Short))
        Me._chkMenuTube_1.Location = New System.Drawing.Point(3, 66)
        Me._chkMenuTube_1.Name = "_chkMenuTube_1"
        Me._chkMenuTube_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_1.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuTube_1.TabIndex = 11
        Me._chkMenuTube_1.UseVisualStyleBackColor = False
        '
        '_chkMenuTube_0
        '
        Me._chkMenuTube_0.BackColor = System.Drawing.Color.Transparent
        Me._chkMenuTube_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkMenuTube_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkMenuTube_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenuTube.SetIndex(Me._chkMenuTube_0, CType(0, Short))
        Me._chkMenuTube_0.Location = New System.Drawing.Point(3, 26)
        Me._chkMenuTube_0.Name = "_chkMenuTube_0"
        Me._chkMenuTube_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkMenuTube_0.Size = New System.Drawing.Size(360, 19)
        Me._chkMenuTube_0.TabIndex = 12
        Me._chkMenuTube_0.UseVisualStyleBackColor = False
        '
        '_SSTab2_TabPage4
        '
        Me._SSTab2_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab2_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab2_TabPage4.Name = "_SSTab2_TabPage4"
        Me._SSTab2_TabPage4.Size = New System.Drawing.Size(398, 322)
        Me._SSTab2_TabPage4.TabIndex = 4
        Me._SSTab2_TabPage4.Text = " "
        Me._SSTab2_TabPage4.UseVisualStyleBackColor = True
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(240, 8)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 1
        Me.imgMAXI.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(200, 8)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 2
        Me.imgMINI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(136, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 3
        Me.imgAIDE.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(80, 8)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 4
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(40, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 5
        Me.imgQUITTER.TabStop = False
        '
        'FIC_DEFAUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(426, 398)
        Me.Controls.Add(Me.SSTab2)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FIC_DEFAUT"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "FIC_DEFAUT"
        Me.Text = "Fichiers pour menu Fichier/Nouveau/..."
        Me.SSTab2.ResumeLayout(False)
        Me._SSTab2_TabPage0.ResumeLayout(False)
        Me._SSTab2_TabPage1.ResumeLayout(False)
        Me._SSTab2_TabPage3.ResumeLayout(False)
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMenuEnc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMenuPied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMenuTube, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileEnc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFilePied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileTube, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
