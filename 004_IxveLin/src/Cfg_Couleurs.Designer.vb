<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Cfg_Couleurs
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
		Dim i As Integer
		For i = 0 To pic.Count - 1
			initializeImage(pic(i))
		Next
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
	Public WithEvents _pic_12 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_6 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_0 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_3 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_6 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_6 As System.Windows.Forms.PictureBox
	Public WithEvents lblSEC As System.Windows.Forms.Label
	Public WithEvents _MOINS_12 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_12 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _PLUS_3 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_3 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_0 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_0 As System.Windows.Forms.PictureBox
	Public WithEvents lblBar As System.Windows.Forms.Label
	Public WithEvents lblBarAxe As System.Windows.Forms.Label
	Public WithEvents frmBARRE As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _pic_7 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_14 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_13 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_2 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_4 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_8 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_9 As System.Windows.Forms.PictureBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents lblCOT As System.Windows.Forms.Label
	Public WithEvents lblCOTTXT As System.Windows.Forms.Label
	Public WithEvents lblCOTLIN As System.Windows.Forms.Label
	Public WithEvents _PLUS_7 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_7 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_14 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_14 As System.Windows.Forms.PictureBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _PLUS_13 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_13 As System.Windows.Forms.PictureBox
	Public WithEvents lblLignesCach As System.Windows.Forms.Label
	Public WithEvents _MOINS_2 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_2 As System.Windows.Forms.PictureBox
	Public WithEvents lblTxtBar As System.Windows.Forms.Label
	Public WithEvents _MOINS_4 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_4 As System.Windows.Forms.PictureBox
	Public WithEvents lblEff As System.Windows.Forms.Label
	Public WithEvents _MOINS_8 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_8 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_9 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_9 As System.Windows.Forms.PictureBox
	Public WithEvents lblTitre As System.Windows.Forms.Label
	Public WithEvents frmDIV As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chkEpAxe_tj_1 As System.Windows.Forms.CheckBox
    Public WithEvents txtGrapTrait As System.Windows.Forms.TextBox
	Public WithEvents _pic_10 As System.Windows.Forms.PictureBox
    Public WithEvents cmbTRAIT As System.Windows.Forms.ComboBox
    Public WithEvents cmbIMPRCOLOR As System.Windows.Forms.ComboBox
	Public WithEvents _pic_11 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_11 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_11 As System.Windows.Forms.PictureBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents lblFond As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents _pic_5 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_1 As System.Windows.Forms.PictureBox
	Public WithEvents _pic_15 As System.Windows.Forms.PictureBox
	Public WithEvents lblBOU As System.Windows.Forms.Label
	Public WithEvents lblPLA As System.Windows.Forms.Label
	Public WithEvents _MOINS_1 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_1 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_5 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_5 As System.Windows.Forms.PictureBox
	Public WithEvents _MOINS_15 As System.Windows.Forms.PictureBox
	Public WithEvents _PLUS_15 As System.Windows.Forms.PictureBox
	Public WithEvents frmATT As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents MOINS As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents PLUS As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents pic As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	 'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	 'Elle peut être modifiée à l'aide du Concepteur Windows Form.  Ne la modifiez pas à l'aide de l'éditeur de code.
    Public dia1Color As System.Windows.Forms.ColorDialog
    Friend WithEvents imgTABFNT As System.Windows.Forms.PictureBox
    Friend WithEvents imgTABPEN As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._pic_12 = New System.Windows.Forms.PictureBox
        Me._pic_6 = New System.Windows.Forms.PictureBox
        Me._pic_0 = New System.Windows.Forms.PictureBox
        Me._pic_3 = New System.Windows.Forms.PictureBox
        Me._pic_7 = New System.Windows.Forms.PictureBox
        Me._pic_14 = New System.Windows.Forms.PictureBox
        Me._pic_13 = New System.Windows.Forms.PictureBox
        Me._pic_2 = New System.Windows.Forms.PictureBox
        Me._pic_4 = New System.Windows.Forms.PictureBox
        Me._pic_9 = New System.Windows.Forms.PictureBox
        Me._pic_10 = New System.Windows.Forms.PictureBox
        Me._pic_11 = New System.Windows.Forms.PictureBox
        Me._pic_5 = New System.Windows.Forms.PictureBox
        Me._pic_1 = New System.Windows.Forms.PictureBox
        Me._pic_15 = New System.Windows.Forms.PictureBox
        Me.dia1Color = New System.Windows.Forms.ColorDialog
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.frmBARRE = New System.Windows.Forms.GroupBox
        Me._PLUS_6 = New System.Windows.Forms.PictureBox
        Me._MOINS_6 = New System.Windows.Forms.PictureBox
        Me.lblSEC = New System.Windows.Forms.Label
        Me._MOINS_12 = New System.Windows.Forms.PictureBox
        Me._PLUS_12 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me._PLUS_3 = New System.Windows.Forms.PictureBox
        Me._MOINS_3 = New System.Windows.Forms.PictureBox
        Me._MOINS_0 = New System.Windows.Forms.PictureBox
        Me._PLUS_0 = New System.Windows.Forms.PictureBox
        Me.lblBar = New System.Windows.Forms.Label
        Me.lblBarAxe = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.frmDIV = New System.Windows.Forms.GroupBox
        Me._pic_8 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblCOT = New System.Windows.Forms.Label
        Me.lblCOTTXT = New System.Windows.Forms.Label
        Me.lblCOTLIN = New System.Windows.Forms.Label
        Me._PLUS_7 = New System.Windows.Forms.PictureBox
        Me._MOINS_7 = New System.Windows.Forms.PictureBox
        Me._PLUS_14 = New System.Windows.Forms.PictureBox
        Me._MOINS_14 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me._PLUS_13 = New System.Windows.Forms.PictureBox
        Me._MOINS_13 = New System.Windows.Forms.PictureBox
        Me.lblLignesCach = New System.Windows.Forms.Label
        Me._MOINS_2 = New System.Windows.Forms.PictureBox
        Me._PLUS_2 = New System.Windows.Forms.PictureBox
        Me.lblTxtBar = New System.Windows.Forms.Label
        Me._MOINS_4 = New System.Windows.Forms.PictureBox
        Me._PLUS_4 = New System.Windows.Forms.PictureBox
        Me.lblEff = New System.Windows.Forms.Label
        Me._MOINS_8 = New System.Windows.Forms.PictureBox
        Me._PLUS_8 = New System.Windows.Forms.PictureBox
        Me._MOINS_9 = New System.Windows.Forms.PictureBox
        Me._PLUS_9 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.UpDown1 = New System.Windows.Forms.NumericUpDown
        Me.chkEpAxe_tj_1 = New System.Windows.Forms.CheckBox
        Me.txtGrapTrait = New System.Windows.Forms.TextBox
        Me.cmbTRAIT = New System.Windows.Forms.ComboBox
        Me.cmbIMPRCOLOR = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._MOINS_11 = New System.Windows.Forms.PictureBox
        Me._PLUS_11 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblFond = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.frmATT = New System.Windows.Forms.GroupBox
        Me.lblBOU = New System.Windows.Forms.Label
        Me.lblPLA = New System.Windows.Forms.Label
        Me._MOINS_1 = New System.Windows.Forms.PictureBox
        Me._PLUS_1 = New System.Windows.Forms.PictureBox
        Me._PLUS_5 = New System.Windows.Forms.PictureBox
        Me._MOINS_5 = New System.Windows.Forms.PictureBox
        Me._MOINS_15 = New System.Windows.Forms.PictureBox
        Me._PLUS_15 = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.MOINS = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.PLUS = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.pic = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgTABFNT = New System.Windows.Forms.PictureBox
        Me.imgTABPEN = New System.Windows.Forms.PictureBox
        CType(Me._pic_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pic_15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.frmBARRE.SuspendLayout()
        CType(Me._PLUS_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.frmDIV.SuspendLayout()
        CType(Me._pic_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me._MOINS_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.frmATT.SuspendLayout()
        CType(Me._MOINS_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._MOINS_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._PLUS_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MOINS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTABFNT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTABPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_pic_12
        '
        Me._pic_12.BackColor = System.Drawing.SystemColors.Control
        Me._pic_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_12, CType(12, Short))
        Me._pic_12.Location = New System.Drawing.Point(112, 40)
        Me._pic_12.Name = "_pic_12"
        Me._pic_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_12.Size = New System.Drawing.Size(105, 17)
        Me._pic_12.TabIndex = 25
        Me._pic_12.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_12, "Changer Couleur Trait")
        '
        '_pic_6
        '
        Me._pic_6.BackColor = System.Drawing.SystemColors.Control
        Me._pic_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_6, CType(6, Short))
        Me._pic_6.Location = New System.Drawing.Point(112, 88)
        Me._pic_6.Name = "_pic_6"
        Me._pic_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_6.Size = New System.Drawing.Size(105, 17)
        Me._pic_6.TabIndex = 21
        Me._pic_6.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_6, "Changer Couleur Trait")
        '
        '_pic_0
        '
        Me._pic_0.BackColor = System.Drawing.SystemColors.Control
        Me._pic_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_0, CType(0, Short))
        Me._pic_0.Location = New System.Drawing.Point(112, 16)
        Me._pic_0.Name = "_pic_0"
        Me._pic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_0.Size = New System.Drawing.Size(105, 17)
        Me._pic_0.TabIndex = 18
        Me._pic_0.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_0, "Changer Couleur Trait")
        '
        '_pic_3
        '
        Me._pic_3.BackColor = System.Drawing.SystemColors.Control
        Me._pic_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_3, CType(3, Short))
        Me._pic_3.Location = New System.Drawing.Point(112, 64)
        Me._pic_3.Name = "_pic_3"
        Me._pic_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_3.Size = New System.Drawing.Size(105, 17)
        Me._pic_3.TabIndex = 17
        Me._pic_3.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_3, "Changer Couleur Trait")
        '
        '_pic_7
        '
        Me._pic_7.BackColor = System.Drawing.SystemColors.Control
        Me._pic_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_7, CType(7, Short))
        Me._pic_7.Location = New System.Drawing.Point(112, 56)
        Me._pic_7.Name = "_pic_7"
        Me._pic_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_7.Size = New System.Drawing.Size(105, 17)
        Me._pic_7.TabIndex = 30
        Me._pic_7.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_7, "Changer Couleur Trait")
        '
        '_pic_14
        '
        Me._pic_14.BackColor = System.Drawing.SystemColors.Control
        Me._pic_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_14, CType(14, Short))
        Me._pic_14.Location = New System.Drawing.Point(112, 72)
        Me._pic_14.Name = "_pic_14"
        Me._pic_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_14.Size = New System.Drawing.Size(105, 17)
        Me._pic_14.TabIndex = 29
        Me._pic_14.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_14, "Changer Couleur Trait")
        '
        '_pic_13
        '
        Me._pic_13.BackColor = System.Drawing.SystemColors.Control
        Me._pic_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_13, CType(13, Short))
        Me._pic_13.Location = New System.Drawing.Point(112, 136)
        Me._pic_13.Name = "_pic_13"
        Me._pic_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_13.Size = New System.Drawing.Size(105, 17)
        Me._pic_13.TabIndex = 27
        Me._pic_13.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_13, "Changer Couleur Trait")
        '
        '_pic_2
        '
        Me._pic_2.BackColor = System.Drawing.SystemColors.Control
        Me._pic_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_2, CType(2, Short))
        Me._pic_2.Location = New System.Drawing.Point(112, 176)
        Me._pic_2.Name = "_pic_2"
        Me._pic_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_2.Size = New System.Drawing.Size(105, 17)
        Me._pic_2.TabIndex = 23
        Me._pic_2.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_2, "Changer Couleur Trait")
        '
        '_pic_4
        '
        Me._pic_4.BackColor = System.Drawing.SystemColors.Control
        Me._pic_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_4, CType(4, Short))
        Me._pic_4.Location = New System.Drawing.Point(112, 16)
        Me._pic_4.Name = "_pic_4"
        Me._pic_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_4.Size = New System.Drawing.Size(105, 17)
        Me._pic_4.TabIndex = 14
        Me._pic_4.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_4, "Changer Couleur Trait")
        '
        '_pic_9
        '
        Me._pic_9.BackColor = System.Drawing.SystemColors.Control
        Me._pic_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_9, CType(9, Short))
        Me._pic_9.Location = New System.Drawing.Point(112, 120)
        Me._pic_9.Name = "_pic_9"
        Me._pic_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_9.Size = New System.Drawing.Size(105, 17)
        Me._pic_9.TabIndex = 2
        Me._pic_9.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_9, "Changer Couleur Trait")
        '
        '_pic_10
        '
        Me._pic_10.BackColor = System.Drawing.SystemColors.Control
        Me._pic_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_10, CType(10, Short))
        Me._pic_10.Location = New System.Drawing.Point(115, 135)
        Me._pic_10.Name = "_pic_10"
        Me._pic_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_10.Size = New System.Drawing.Size(145, 14)
        Me._pic_10.TabIndex = 12
        Me._pic_10.TabStop = False
        Me._pic_10.Tag = "FOND"
        Me.ToolTip1.SetToolTip(Me._pic_10, "Changer Couleur Fond")
        '
        '_pic_11
        '
        Me._pic_11.BackColor = System.Drawing.SystemColors.Control
        Me._pic_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_11, CType(11, Short))
        Me._pic_11.Location = New System.Drawing.Point(112, 16)
        Me._pic_11.Name = "_pic_11"
        Me._pic_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_11.Size = New System.Drawing.Size(105, 17)
        Me._pic_11.TabIndex = 7
        Me._pic_11.TabStop = False
        Me._pic_11.Tag = "TOUT"
        Me.ToolTip1.SetToolTip(Me._pic_11, "Changer Couleur Tous les Traits")
        '
        '_pic_5
        '
        Me._pic_5.BackColor = System.Drawing.SystemColors.Control
        Me._pic_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_5, CType(5, Short))
        Me._pic_5.Location = New System.Drawing.Point(112, 40)
        Me._pic_5.Name = "_pic_5"
        Me._pic_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_5.Size = New System.Drawing.Size(105, 17)
        Me._pic_5.TabIndex = 42
        Me._pic_5.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_5, "Changer Couleur Trait")
        '
        '_pic_1
        '
        Me._pic_1.BackColor = System.Drawing.SystemColors.Control
        Me._pic_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_1, CType(1, Short))
        Me._pic_1.Location = New System.Drawing.Point(112, 16)
        Me._pic_1.Name = "_pic_1"
        Me._pic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_1.Size = New System.Drawing.Size(105, 17)
        Me._pic_1.TabIndex = 41
        Me._pic_1.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_1, "Changer Couleur Trait")
        '
        '_pic_15
        '
        Me._pic_15.BackColor = System.Drawing.SystemColors.Control
        Me._pic_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_15, CType(15, Short))
        Me._pic_15.Location = New System.Drawing.Point(112, 80)
        Me._pic_15.Name = "_pic_15"
        Me._pic_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_15.Size = New System.Drawing.Size(105, 17)
        Me._pic_15.TabIndex = 40
        Me._pic_15.TabStop = False
        Me.ToolTip1.SetToolTip(Me._pic_15, "Changer Couleur Trait")
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(3, 34)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(274, 270)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "OPT_AFF_COL"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.frmBARRE)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(266, 244)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Barres"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'frmBARRE
        '
        Me.frmBARRE.BackColor = System.Drawing.Color.Transparent
        Me.frmBARRE.Controls.Add(Me._pic_12)
        Me.frmBARRE.Controls.Add(Me._pic_6)
        Me.frmBARRE.Controls.Add(Me._pic_0)
        Me.frmBARRE.Controls.Add(Me._pic_3)
        Me.frmBARRE.Controls.Add(Me._PLUS_6)
        Me.frmBARRE.Controls.Add(Me._MOINS_6)
        Me.frmBARRE.Controls.Add(Me.lblSEC)
        Me.frmBARRE.Controls.Add(Me._MOINS_12)
        Me.frmBARRE.Controls.Add(Me._PLUS_12)
        Me.frmBARRE.Controls.Add(Me.Label1)
        Me.frmBARRE.Controls.Add(Me._PLUS_3)
        Me.frmBARRE.Controls.Add(Me._MOINS_3)
        Me.frmBARRE.Controls.Add(Me._MOINS_0)
        Me.frmBARRE.Controls.Add(Me._PLUS_0)
        Me.frmBARRE.Controls.Add(Me.lblBar)
        Me.frmBARRE.Controls.Add(Me.lblBarAxe)
        Me.frmBARRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBARRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmBARRE.Location = New System.Drawing.Point(3, 6)
        Me.frmBARRE.Name = "frmBARRE"
        Me.frmBARRE.Padding = New System.Windows.Forms.Padding(0)
        Me.frmBARRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBARRE.Size = New System.Drawing.Size(257, 235)
        Me.frmBARRE.TabIndex = 16
        Me.frmBARRE.TabStop = False
        '
        '_PLUS_6
        '
        Me._PLUS_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_6, CType(6, Short))
        Me._PLUS_6.Location = New System.Drawing.Point(232, 88)
        Me._PLUS_6.Name = "_PLUS_6"
        Me._PLUS_6.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_6.TabIndex = 26
        Me._PLUS_6.TabStop = False
        '
        '_MOINS_6
        '
        Me._MOINS_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_6, CType(6, Short))
        Me._MOINS_6.Location = New System.Drawing.Point(216, 88)
        Me._MOINS_6.Name = "_MOINS_6"
        Me._MOINS_6.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_6.TabIndex = 27
        Me._MOINS_6.TabStop = False
        '
        'lblSEC
        '
        Me.lblSEC.AutoSize = True
        Me.lblSEC.BackColor = System.Drawing.Color.Transparent
        Me.lblSEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSEC.Location = New System.Drawing.Point(8, 40)
        Me.lblSEC.Name = "lblSEC"
        Me.lblSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSEC.Size = New System.Drawing.Size(48, 14)
        Me.lblSEC.TabIndex = 26
        Me.lblSEC.Text = "sections"
        '
        '_MOINS_12
        '
        Me._MOINS_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_12, CType(12, Short))
        Me._MOINS_12.Location = New System.Drawing.Point(216, 40)
        Me._MOINS_12.Name = "_MOINS_12"
        Me._MOINS_12.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_12.TabIndex = 28
        Me._MOINS_12.TabStop = False
        '
        '_PLUS_12
        '
        Me._PLUS_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_12, CType(12, Short))
        Me._PLUS_12.Location = New System.Drawing.Point(232, 40)
        Me._PLUS_12.Name = "_PLUS_12"
        Me._PLUS_12.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_12.TabIndex = 29
        Me._PLUS_12.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(34, 14)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Ruine"
        '
        '_PLUS_3
        '
        Me._PLUS_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_3, CType(3, Short))
        Me._PLUS_3.Location = New System.Drawing.Point(232, 64)
        Me._PLUS_3.Name = "_PLUS_3"
        Me._PLUS_3.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_3.TabIndex = 30
        Me._PLUS_3.TabStop = False
        '
        '_MOINS_3
        '
        Me._MOINS_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_3, CType(3, Short))
        Me._MOINS_3.Location = New System.Drawing.Point(216, 64)
        Me._MOINS_3.Name = "_MOINS_3"
        Me._MOINS_3.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_3.TabIndex = 31
        Me._MOINS_3.TabStop = False
        '
        '_MOINS_0
        '
        Me._MOINS_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_0, CType(0, Short))
        Me._MOINS_0.Location = New System.Drawing.Point(216, 16)
        Me._MOINS_0.Name = "_MOINS_0"
        Me._MOINS_0.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_0.TabIndex = 32
        Me._MOINS_0.TabStop = False
        '
        '_PLUS_0
        '
        Me._PLUS_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_0, CType(0, Short))
        Me._PLUS_0.Location = New System.Drawing.Point(232, 16)
        Me._PLUS_0.Name = "_PLUS_0"
        Me._PLUS_0.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_0.TabIndex = 33
        Me._PLUS_0.TabStop = False
        '
        'lblBar
        '
        Me.lblBar.AutoSize = True
        Me.lblBar.BackColor = System.Drawing.Color.Transparent
        Me.lblBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBar.Location = New System.Drawing.Point(8, 16)
        Me.lblBar.Name = "lblBar"
        Me.lblBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBar.Size = New System.Drawing.Size(56, 14)
        Me.lblBar.TabIndex = 20
        Me.lblBar.Text = "élévations"
        '
        'lblBarAxe
        '
        Me.lblBarAxe.AutoSize = True
        Me.lblBarAxe.BackColor = System.Drawing.Color.Transparent
        Me.lblBarAxe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBarAxe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarAxe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarAxe.Location = New System.Drawing.Point(8, 64)
        Me.lblBarAxe.Name = "lblBarAxe"
        Me.lblBarAxe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBarAxe.Size = New System.Drawing.Size(33, 14)
        Me.lblBarAxe.TabIndex = 19
        Me.lblBarAxe.Text = "Axes"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.frmDIV)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(266, 244)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Divers"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'frmDIV
        '
        Me.frmDIV.BackColor = System.Drawing.Color.Transparent
        Me.frmDIV.Controls.Add(Me._pic_7)
        Me.frmDIV.Controls.Add(Me._pic_14)
        Me.frmDIV.Controls.Add(Me._pic_13)
        Me.frmDIV.Controls.Add(Me._pic_2)
        Me.frmDIV.Controls.Add(Me._pic_4)
        Me.frmDIV.Controls.Add(Me._pic_8)
        Me.frmDIV.Controls.Add(Me._pic_9)
        Me.frmDIV.Controls.Add(Me.Label10)
        Me.frmDIV.Controls.Add(Me.lblCOT)
        Me.frmDIV.Controls.Add(Me.lblCOTTXT)
        Me.frmDIV.Controls.Add(Me.lblCOTLIN)
        Me.frmDIV.Controls.Add(Me._PLUS_7)
        Me.frmDIV.Controls.Add(Me._MOINS_7)
        Me.frmDIV.Controls.Add(Me._PLUS_14)
        Me.frmDIV.Controls.Add(Me._MOINS_14)
        Me.frmDIV.Controls.Add(Me.Label3)
        Me.frmDIV.Controls.Add(Me._PLUS_13)
        Me.frmDIV.Controls.Add(Me._MOINS_13)
        Me.frmDIV.Controls.Add(Me.lblLignesCach)
        Me.frmDIV.Controls.Add(Me._MOINS_2)
        Me.frmDIV.Controls.Add(Me._PLUS_2)
        Me.frmDIV.Controls.Add(Me.lblTxtBar)
        Me.frmDIV.Controls.Add(Me._MOINS_4)
        Me.frmDIV.Controls.Add(Me._PLUS_4)
        Me.frmDIV.Controls.Add(Me.lblEff)
        Me.frmDIV.Controls.Add(Me._MOINS_8)
        Me.frmDIV.Controls.Add(Me._PLUS_8)
        Me.frmDIV.Controls.Add(Me._MOINS_9)
        Me.frmDIV.Controls.Add(Me._PLUS_9)
        Me.frmDIV.Controls.Add(Me.lblTitre)
        Me.frmDIV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmDIV.Location = New System.Drawing.Point(3, 3)
        Me.frmDIV.Name = "frmDIV"
        Me.frmDIV.Padding = New System.Windows.Forms.Padding(0)
        Me.frmDIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDIV.Size = New System.Drawing.Size(257, 236)
        Me.frmDIV.TabIndex = 1
        Me.frmDIV.TabStop = False
        '
        '_pic_8
        '
        Me._pic_8.BackColor = System.Drawing.SystemColors.Control
        Me._pic_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._pic_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._pic_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._pic_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pic.SetIndex(Me._pic_8, CType(8, Short))
        Me._pic_8.Location = New System.Drawing.Point(112, 192)
        Me._pic_8.Name = "_pic_8"
        Me._pic_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pic_8.Size = New System.Drawing.Size(105, 17)
        Me._pic_8.TabIndex = 3
        Me._pic_8.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(100, 14)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "#-636#''cartouches"
        '
        'lblCOT
        '
        Me.lblCOT.AutoSize = True
        Me.lblCOT.BackColor = System.Drawing.Color.Transparent
        Me.lblCOT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOT.Location = New System.Drawing.Point(8, 40)
        Me.lblCOT.Name = "lblCOT"
        Me.lblCOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOT.Size = New System.Drawing.Size(89, 14)
        Me.lblCOT.TabIndex = 33
        Me.lblCOT.Text = "#-447#''cotations"
        '
        'lblCOTTXT
        '
        Me.lblCOTTXT.AutoSize = True
        Me.lblCOTTXT.BackColor = System.Drawing.Color.Transparent
        Me.lblCOTTXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOTTXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOTTXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOTTXT.Location = New System.Drawing.Point(48, 56)
        Me.lblCOTTXT.Name = "lblCOTTXT"
        Me.lblCOTTXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOTTXT.Size = New System.Drawing.Size(40, 14)
        Me.lblCOTTXT.TabIndex = 32
        Me.lblCOTTXT.Text = "Textes"
        '
        'lblCOTLIN
        '
        Me.lblCOTLIN.AutoSize = True
        Me.lblCOTLIN.BackColor = System.Drawing.Color.Transparent
        Me.lblCOTLIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOTLIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOTLIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOTLIN.Location = New System.Drawing.Point(48, 72)
        Me.lblCOTLIN.Name = "lblCOTLIN"
        Me.lblCOTLIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOTLIN.Size = New System.Drawing.Size(34, 14)
        Me.lblCOTLIN.TabIndex = 31
        Me.lblCOTLIN.Text = "Traits"
        '
        '_PLUS_7
        '
        Me._PLUS_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_7, CType(7, Short))
        Me._PLUS_7.Location = New System.Drawing.Point(232, 56)
        Me._PLUS_7.Name = "_PLUS_7"
        Me._PLUS_7.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_7.TabIndex = 48
        Me._PLUS_7.TabStop = False
        '
        '_MOINS_7
        '
        Me._MOINS_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_7, CType(7, Short))
        Me._MOINS_7.Location = New System.Drawing.Point(216, 56)
        Me._MOINS_7.Name = "_MOINS_7"
        Me._MOINS_7.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_7.TabIndex = 49
        Me._MOINS_7.TabStop = False
        '
        '_PLUS_14
        '
        Me._PLUS_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_14, CType(14, Short))
        Me._PLUS_14.Location = New System.Drawing.Point(232, 72)
        Me._PLUS_14.Name = "_PLUS_14"
        Me._PLUS_14.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_14.TabIndex = 50
        Me._PLUS_14.TabStop = False
        '
        '_MOINS_14
        '
        Me._MOINS_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_14, CType(14, Short))
        Me._MOINS_14.Location = New System.Drawing.Point(216, 72)
        Me._MOINS_14.Name = "_MOINS_14"
        Me._MOINS_14.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_14.TabIndex = 51
        Me._MOINS_14.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(48, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(36, 14)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Cadre"
        '
        '_PLUS_13
        '
        Me._PLUS_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_13, CType(13, Short))
        Me._PLUS_13.Location = New System.Drawing.Point(232, 136)
        Me._PLUS_13.Name = "_PLUS_13"
        Me._PLUS_13.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_13.TabIndex = 52
        Me._PLUS_13.TabStop = False
        '
        '_MOINS_13
        '
        Me._MOINS_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_13, CType(13, Short))
        Me._MOINS_13.Location = New System.Drawing.Point(216, 136)
        Me._MOINS_13.Name = "_MOINS_13"
        Me._MOINS_13.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_13.TabIndex = 53
        Me._MOINS_13.TabStop = False
        '
        'lblLignesCach
        '
        Me.lblLignesCach.AutoSize = True
        Me.lblLignesCach.BackColor = System.Drawing.Color.Transparent
        Me.lblLignesCach.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLignesCach.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLignesCach.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLignesCach.Location = New System.Drawing.Point(8, 176)
        Me.lblLignesCach.Name = "lblLignesCach"
        Me.lblLignesCach.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLignesCach.Size = New System.Drawing.Size(84, 14)
        Me.lblLignesCach.TabIndex = 24
        Me.lblLignesCach.Text = "Lignes cachées"
        '
        '_MOINS_2
        '
        Me._MOINS_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_2, CType(2, Short))
        Me._MOINS_2.Location = New System.Drawing.Point(216, 176)
        Me._MOINS_2.Name = "_MOINS_2"
        Me._MOINS_2.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_2.TabIndex = 54
        Me._MOINS_2.TabStop = False
        '
        '_PLUS_2
        '
        Me._PLUS_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_2, CType(2, Short))
        Me._PLUS_2.Location = New System.Drawing.Point(232, 176)
        Me._PLUS_2.Name = "_PLUS_2"
        Me._PLUS_2.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_2.TabIndex = 55
        Me._PLUS_2.TabStop = False
        '
        'lblTxtBar
        '
        Me.lblTxtBar.AutoSize = True
        Me.lblTxtBar.BackColor = System.Drawing.Color.Transparent
        Me.lblTxtBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTxtBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxtBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTxtBar.Location = New System.Drawing.Point(8, 16)
        Me.lblTxtBar.Name = "lblTxtBar"
        Me.lblTxtBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTxtBar.Size = New System.Drawing.Size(40, 14)
        Me.lblTxtBar.TabIndex = 15
        Me.lblTxtBar.Text = "Textes"
        '
        '_MOINS_4
        '
        Me._MOINS_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_4, CType(4, Short))
        Me._MOINS_4.Location = New System.Drawing.Point(216, 16)
        Me._MOINS_4.Name = "_MOINS_4"
        Me._MOINS_4.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_4.TabIndex = 56
        Me._MOINS_4.TabStop = False
        '
        '_PLUS_4
        '
        Me._PLUS_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_4, CType(4, Short))
        Me._PLUS_4.Location = New System.Drawing.Point(232, 16)
        Me._PLUS_4.Name = "_PLUS_4"
        Me._PLUS_4.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_4.TabIndex = 57
        Me._PLUS_4.TabStop = False
        '
        'lblEff
        '
        Me.lblEff.AutoSize = True
        Me.lblEff.BackColor = System.Drawing.Color.Transparent
        Me.lblEff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEff.Location = New System.Drawing.Point(8, 192)
        Me.lblEff.Name = "lblEff"
        Me.lblEff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEff.Size = New System.Drawing.Size(40, 14)
        Me.lblEff.TabIndex = 5
        Me.lblEff.Text = "Efforts"
        '
        '_MOINS_8
        '
        Me._MOINS_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_8, CType(8, Short))
        Me._MOINS_8.Location = New System.Drawing.Point(216, 192)
        Me._MOINS_8.Name = "_MOINS_8"
        Me._MOINS_8.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_8.TabIndex = 58
        Me._MOINS_8.TabStop = False
        '
        '_PLUS_8
        '
        Me._PLUS_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_8, CType(8, Short))
        Me._PLUS_8.Location = New System.Drawing.Point(232, 192)
        Me._PLUS_8.Name = "_PLUS_8"
        Me._PLUS_8.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_8.TabIndex = 59
        Me._PLUS_8.TabStop = False
        '
        '_MOINS_9
        '
        Me._MOINS_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_9, CType(9, Short))
        Me._MOINS_9.Location = New System.Drawing.Point(216, 120)
        Me._MOINS_9.Name = "_MOINS_9"
        Me._MOINS_9.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_9.TabIndex = 60
        Me._MOINS_9.TabStop = False
        '
        '_PLUS_9
        '
        Me._PLUS_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_9, CType(9, Short))
        Me._PLUS_9.Location = New System.Drawing.Point(232, 120)
        Me._PLUS_9.Name = "_PLUS_9"
        Me._PLUS_9.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_9.TabIndex = 61
        Me._PLUS_9.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.AutoSize = True
        Me.lblTitre.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre.Location = New System.Drawing.Point(48, 120)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre.Size = New System.Drawing.Size(28, 14)
        Me.lblTitre.TabIndex = 4
        Me.lblTitre.Text = "Titre"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.UpDown1)
        Me._SSTab1_TabPage2.Controls.Add(Me.chkEpAxe_tj_1)
        Me._SSTab1_TabPage2.Controls.Add(Me.txtGrapTrait)
        Me._SSTab1_TabPage2.Controls.Add(Me._pic_10)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbTRAIT)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbIMPRCOLOR)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label9)
        Me._SSTab1_TabPage2.Controls.Add(Me.lblFond)
        Me._SSTab1_TabPage2.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(266, 244)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Tout"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'UpDown1
        '
        Me.UpDown1.Location = New System.Drawing.Point(143, 165)
        Me.UpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDown1.Name = "UpDown1"
        Me.UpDown1.Size = New System.Drawing.Size(17, 20)
        Me.UpDown1.TabIndex = 34
        Me.UpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkEpAxe_tj_1
        '
        Me.chkEpAxe_tj_1.BackColor = System.Drawing.Color.Transparent
        Me.chkEpAxe_tj_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEpAxe_tj_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEpAxe_tj_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEpAxe_tj_1.Location = New System.Drawing.Point(6, 206)
        Me.chkEpAxe_tj_1.Name = "chkEpAxe_tj_1"
        Me.chkEpAxe_tj_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEpAxe_tj_1.Size = New System.Drawing.Size(209, 21)
        Me.chkEpAxe_tj_1.TabIndex = 38
        Me.chkEpAxe_tj_1.Text = "Epaisseur des axes toujours=1"
        Me.chkEpAxe_tj_1.UseVisualStyleBackColor = False
        '
        'txtGrapTrait
        '
        Me.txtGrapTrait.AcceptsReturn = True
        Me.txtGrapTrait.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrapTrait.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGrapTrait.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrapTrait.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGrapTrait.Location = New System.Drawing.Point(115, 165)
        Me.txtGrapTrait.MaxLength = 0
        Me.txtGrapTrait.Name = "txtGrapTrait"
        Me.txtGrapTrait.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGrapTrait.Size = New System.Drawing.Size(28, 20)
        Me.txtGrapTrait.TabIndex = 35
        '
        'cmbTRAIT
        '
        Me.cmbTRAIT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTRAIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTRAIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTRAIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTRAIT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTRAIT.Location = New System.Drawing.Point(75, 102)
        Me.cmbTRAIT.Name = "cmbTRAIT"
        Me.cmbTRAIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTRAIT.Size = New System.Drawing.Size(185, 22)
        Me.cmbTRAIT.TabIndex = 10
        '
        'cmbIMPRCOLOR
        '
        Me.cmbIMPRCOLOR.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIMPRCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbIMPRCOLOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIMPRCOLOR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIMPRCOLOR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbIMPRCOLOR.Location = New System.Drawing.Point(3, 60)
        Me.cmbIMPRCOLOR.Name = "cmbIMPRCOLOR"
        Me.cmbIMPRCOLOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIMPRCOLOR.Size = New System.Drawing.Size(257, 22)
        Me.cmbIMPRCOLOR.TabIndex = 9
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me._pic_11)
        Me.Frame1.Controls.Add(Me._MOINS_11)
        Me.Frame1.Controls.Add(Me._PLUS_11)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(257, 41)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        '
        '_MOINS_11
        '
        Me._MOINS_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_11, CType(11, Short))
        Me._MOINS_11.Location = New System.Drawing.Point(216, 16)
        Me._MOINS_11.Name = "_MOINS_11"
        Me._MOINS_11.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_11.TabIndex = 8
        Me._MOINS_11.TabStop = False
        Me._MOINS_11.Tag = "TOUT"
        '
        '_PLUS_11
        '
        Me._PLUS_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_11, CType(11, Short))
        Me._PLUS_11.Location = New System.Drawing.Point(232, 16)
        Me._PLUS_11.Name = "_PLUS_11"
        Me._PLUS_11.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_11.TabIndex = 9
        Me._PLUS_11.TabStop = False
        Me._PLUS_11.Tag = "TOUT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(75, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Tous les traits"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(3, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(100, 14)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Traits imprimantes="
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(163, 165)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(71, 14)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "x traits écran"
        '
        'lblFond
        '
        Me.lblFond.AutoSize = True
        Me.lblFond.BackColor = System.Drawing.Color.Transparent
        Me.lblFond.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFond.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFond.Location = New System.Drawing.Point(3, 135)
        Me.lblFond.Name = "lblFond"
        Me.lblFond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFond.Size = New System.Drawing.Size(31, 14)
        Me.lblFond.TabIndex = 13
        Me.lblFond.Text = "Fond"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(3, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "config traits"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me.frmATT)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(266, 244)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-389#''attaches"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'frmATT
        '
        Me.frmATT.BackColor = System.Drawing.Color.Transparent
        Me.frmATT.Controls.Add(Me._pic_5)
        Me.frmATT.Controls.Add(Me._pic_1)
        Me.frmATT.Controls.Add(Me._pic_15)
        Me.frmATT.Controls.Add(Me.lblBOU)
        Me.frmATT.Controls.Add(Me.lblPLA)
        Me.frmATT.Controls.Add(Me._MOINS_1)
        Me.frmATT.Controls.Add(Me._PLUS_1)
        Me.frmATT.Controls.Add(Me._PLUS_5)
        Me.frmATT.Controls.Add(Me._MOINS_5)
        Me.frmATT.Controls.Add(Me._MOINS_15)
        Me.frmATT.Controls.Add(Me._PLUS_15)
        Me.frmATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmATT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmATT.Location = New System.Drawing.Point(3, 3)
        Me.frmATT.Name = "frmATT"
        Me.frmATT.Padding = New System.Windows.Forms.Padding(0)
        Me.frmATT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmATT.Size = New System.Drawing.Size(260, 236)
        Me.frmATT.TabIndex = 39
        Me.frmATT.TabStop = False
        '
        'lblBOU
        '
        Me.lblBOU.AutoSize = True
        Me.lblBOU.BackColor = System.Drawing.Color.Transparent
        Me.lblBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBOU.Location = New System.Drawing.Point(8, 40)
        Me.lblBOU.Name = "lblBOU"
        Me.lblBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBOU.Size = New System.Drawing.Size(70, 14)
        Me.lblBOU.TabIndex = 45
        Me.lblBOU.Text = "#-613#''bouS"
        '
        'lblPLA
        '
        Me.lblPLA.AutoSize = True
        Me.lblPLA.BackColor = System.Drawing.Color.Transparent
        Me.lblPLA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLA.Location = New System.Drawing.Point(8, 16)
        Me.lblPLA.Name = "lblPLA"
        Me.lblPLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLA.Size = New System.Drawing.Size(107, 14)
        Me.lblPLA.TabIndex = 44
        Me.lblPLA.Text = "#-840#''Connecteurs"
        '
        '_MOINS_1
        '
        Me._MOINS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_1, CType(1, Short))
        Me._MOINS_1.Location = New System.Drawing.Point(216, 16)
        Me._MOINS_1.Name = "_MOINS_1"
        Me._MOINS_1.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_1.TabIndex = 47
        Me._MOINS_1.TabStop = False
        '
        '_PLUS_1
        '
        Me._PLUS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_1, CType(1, Short))
        Me._PLUS_1.Location = New System.Drawing.Point(232, 16)
        Me._PLUS_1.Name = "_PLUS_1"
        Me._PLUS_1.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_1.TabIndex = 48
        Me._PLUS_1.TabStop = False
        '
        '_PLUS_5
        '
        Me._PLUS_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_5, CType(5, Short))
        Me._PLUS_5.Location = New System.Drawing.Point(232, 40)
        Me._PLUS_5.Name = "_PLUS_5"
        Me._PLUS_5.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_5.TabIndex = 49
        Me._PLUS_5.TabStop = False
        '
        '_MOINS_5
        '
        Me._MOINS_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_5, CType(5, Short))
        Me._MOINS_5.Location = New System.Drawing.Point(216, 40)
        Me._MOINS_5.Name = "_MOINS_5"
        Me._MOINS_5.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_5.TabIndex = 50
        Me._MOINS_5.TabStop = False
        '
        '_MOINS_15
        '
        Me._MOINS_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.MOINS.SetIndex(Me._MOINS_15, CType(15, Short))
        Me._MOINS_15.Location = New System.Drawing.Point(216, 80)
        Me._MOINS_15.Name = "_MOINS_15"
        Me._MOINS_15.Size = New System.Drawing.Size(17, 17)
        Me._MOINS_15.TabIndex = 51
        Me._MOINS_15.TabStop = False
        '
        '_PLUS_15
        '
        Me._PLUS_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.PLUS.SetIndex(Me._PLUS_15, CType(15, Short))
        Me._PLUS_15.Location = New System.Drawing.Point(232, 80)
        Me._PLUS_15.Name = "_PLUS_15"
        Me._PLUS_15.Size = New System.Drawing.Size(17, 17)
        Me._PLUS_15.TabIndex = 52
        Me._PLUS_15.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(160, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 1
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(136, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 2
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(77, 3)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 3
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(7, 3)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 4
        Me.imgQUITTER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(42, 3)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 5
        Me.imgVALIDER.TabStop = False
        '
        'imgTABFNT
        '
        Me.imgTABFNT.Location = New System.Drawing.Point(233, 23)
        Me.imgTABFNT.Name = "imgTABFNT"
        Me.imgTABFNT.Size = New System.Drawing.Size(26, 26)
        Me.imgTABFNT.TabIndex = 20
        Me.imgTABFNT.TabStop = False
        '
        'imgTABPEN
        '
        Me.imgTABPEN.Location = New System.Drawing.Point(242, -1)
        Me.imgTABPEN.Name = "imgTABPEN"
        Me.imgTABPEN.Size = New System.Drawing.Size(18, 23)
        Me.imgTABPEN.TabIndex = 19
        Me.imgTABPEN.TabStop = False
        '
        'Cfg_Couleurs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(279, 305)
        Me.Controls.Add(Me.imgTABFNT)
        Me.Controls.Add(Me.imgTABPEN)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(682, 166)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cfg_Couleurs"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "BL_COULEURS_1"
        Me.Text = "Options/#-501#/Traits''options/affchage/traits"
        CType(Me._pic_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pic_15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.frmBARRE.ResumeLayout(False)
        Me.frmBARRE.PerformLayout()
        CType(Me._PLUS_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.frmDIV.ResumeLayout(False)
        Me.frmDIV.PerformLayout()
        CType(Me._pic_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me._MOINS_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.frmATT.ResumeLayout(False)
        Me.frmATT.PerformLayout()
        CType(Me._MOINS_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._MOINS_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._PLUS_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MOINS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTABFNT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTABPEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
    Public WithEvents UpDown1 As System.Windows.Forms.NumericUpDown
    End Class
