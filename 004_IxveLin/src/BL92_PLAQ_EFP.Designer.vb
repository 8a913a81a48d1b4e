<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL92_PLAQ_EFP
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
	Public WithEvents cmbCoefAdapt As System.Windows.Forms.ComboBox
	Public WithEvents cmbMAT As System.Windows.Forms.ComboBox
    Public WithEvents txtTF As System.Windows.Forms.TextBox
    Public WithEvents txtTP As System.Windows.Forms.TextBox
    Public WithEvents txtC As System.Windows.Forms.TextBox
    Public WithEvents txtB As System.Windows.Forms.TextBox
    Public WithEvents txt2A As System.Windows.Forms.TextBox
	Public WithEvents cmbABAQ As System.Windows.Forms.ComboBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents msg As System.Windows.Forms.Label
    Public WithEvents _URTF_EFP_1 As System.Windows.Forms.Label
    Public WithEvents txtPMAX As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents _URTF_EFP_0 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents txtSIGADM As System.Windows.Forms.Label
    Public WithEvents URTF_PRS As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblMAT As System.Windows.Forms.Label
    Public WithEvents txtM As System.Windows.Forms.Label
    Public WithEvents lblM As System.Windows.Forms.Label
    Public WithEvents txtABQNUM As System.Windows.Forms.Label
    Public WithEvents txtPM As System.Windows.Forms.Label
    Public WithEvents lblABQNUM As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_4 As System.Windows.Forms.Label
    Public WithEvents lblTF As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_3 As System.Windows.Forms.Label
    Public WithEvents lblTP As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_2 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_1 As System.Windows.Forms.Label
    Public WithEvents _URTF_DIM_0 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Line15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Line13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents Shape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Public WithEvents Line6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents URTF_DIM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents URTF_EFP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.lblM = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line15 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line14 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Shape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Line6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.cmbCoefAdapt = New System.Windows.Forms.ComboBox
        Me.cmbMAT = New System.Windows.Forms.ComboBox
        Me.txtTF = New System.Windows.Forms.TextBox
        Me.txtTP = New System.Windows.Forms.TextBox
        Me.txtC = New System.Windows.Forms.TextBox
        Me.txtB = New System.Windows.Forms.TextBox
        Me.txt2A = New System.Windows.Forms.TextBox
        Me.cmbABAQ = New System.Windows.Forms.ComboBox
        Me.msg = New System.Windows.Forms.Label
        Me._URTF_EFP_1 = New System.Windows.Forms.Label
        Me.txtPMAX = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me._URTF_EFP_0 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtSIGADM = New System.Windows.Forms.Label
        Me.URTF_PRS = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblMAT = New System.Windows.Forms.Label
        Me.txtM = New System.Windows.Forms.Label
        Me.txtABQNUM = New System.Windows.Forms.Label
        Me.txtPM = New System.Windows.Forms.Label
        Me.lblABQNUM = New System.Windows.Forms.Label
        Me._URTF_DIM_4 = New System.Windows.Forms.Label
        Me.lblTF = New System.Windows.Forms.Label
        Me._URTF_DIM_3 = New System.Windows.Forms.Label
        Me.lblTP = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me._URTF_DIM_2 = New System.Windows.Forms.Label
        Me._URTF_DIM_1 = New System.Windows.Forms.Label
        Me._URTF_DIM_0 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.URTF_EFP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_EFP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(40, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 22)
        Me.imgNOTE.TabIndex = 35
        Me.imgNOTE.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNOTE, "Notes: G=Editer, D=Imprimer")
        '
        'lblM
        '
        Me.lblM.AutoSize = True
        Me.lblM.BackColor = System.Drawing.Color.Transparent
        Me.lblM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblM.Location = New System.Drawing.Point(307, 95)
        Me.lblM.Name = "lblM"
        Me.lblM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblM.Size = New System.Drawing.Size(21, 14)
        Me.lblM.TabIndex = 26
        Me.lblM.Text = "m="
        Me.ToolTip1.SetToolTip(Me.lblM, "moment limite par unité de long de la plaque")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(167, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(19, 14)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "c="
        Me.ToolTip1.SetToolTip(Me.Label7, "doit être inférieur ou égal à b")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line15, Me.Line14, Me.Line13, Me.Line12, Me.Line11, Me.Line10, Me.Line9, Me.Line8, Me.Line7, Me.Shape1, Me.Line6, Me.Line5, Me.Line4, Me.Line3, Me.Line2, Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(476, 217)
        Me.ShapeContainer1.TabIndex = 41
        Me.ShapeContainer1.TabStop = False
        '
        'Line15
        '
        Me.Line15.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line15.Name = "Line15"
        Me.Line15.X1 = 32
        Me.Line15.X2 = 64
        Me.Line15.Y1 = 90
        Me.Line15.Y2 = 90
        '
        'Line14
        '
        Me.Line14.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line14.Name = "Line14"
        Me.Line14.X1 = 64
        Me.Line14.X2 = 64
        Me.Line14.Y1 = 98
        Me.Line14.Y2 = 82
        '
        'Line13
        '
        Me.Line13.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line13.Name = "Line13"
        Me.Line13.X1 = 8
        Me.Line13.X2 = 24
        Me.Line13.Y1 = 122
        Me.Line13.Y2 = 122
        '
        'Line12
        '
        Me.Line12.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line12.Name = "Line12"
        Me.Line12.X1 = 16
        Me.Line12.X2 = 16
        Me.Line12.Y1 = 178
        Me.Line12.Y2 = 66
        '
        'Line11
        '
        Me.Line11.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line11.Name = "Line11"
        Me.Line11.X1 = 8
        Me.Line11.X2 = 24
        Me.Line11.Y1 = 178
        Me.Line11.Y2 = 178
        '
        'Line10
        '
        Me.Line10.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line10.Name = "Line10"
        Me.Line10.X1 = 8
        Me.Line10.X2 = 24
        Me.Line10.Y1 = 66
        Me.Line10.Y2 = 66
        '
        'Line9
        '
        Me.Line9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line9.Name = "Line9"
        Me.Line9.X1 = 32
        Me.Line9.X2 = 120
        Me.Line9.Y1 = 50
        Me.Line9.Y2 = 50
        '
        'Line8
        '
        Me.Line8.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = 120
        Me.Line8.X2 = 120
        Me.Line8.Y1 = 58
        Me.Line8.Y2 = 42
        '
        'Line7
        '
        Me.Line7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line7.Name = "Line7"
        Me.Line7.X1 = 32
        Me.Line7.X2 = 32
        Me.Line7.Y1 = 58
        Me.Line7.Y2 = 42
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.SystemColors.Window
        Me.Shape1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Shape1.FillColor = System.Drawing.Color.Black
        Me.Shape1.Location = New System.Drawing.Point(56, 114)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(17, 17)
        '
        'Line6
        '
        Me.Line6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 120
        Me.Line6.X2 = 120
        Me.Line6.Y1 = 178
        Me.Line6.Y2 = 66
        '
        'Line5
        '
        Me.Line5.BorderColor = System.Drawing.Color.Blue
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 48
        Me.Line5.X2 = 80
        Me.Line5.Y1 = 122
        Me.Line5.Y2 = 122
        '
        'Line4
        '
        Me.Line4.BorderColor = System.Drawing.Color.Blue
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 64
        Me.Line4.X2 = 64
        Me.Line4.Y1 = 106
        Me.Line4.Y2 = 138
        '
        'Line3
        '
        Me.Line3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 120
        Me.Line3.X2 = 32
        Me.Line3.Y1 = 178
        Me.Line3.Y2 = 178
        '
        'Line2
        '
        Me.Line2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 32
        Me.Line2.X2 = 32
        Me.Line2.Y1 = 178
        Me.Line2.Y2 = 66
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 32
        Me.Line1.X2 = 120
        Me.Line1.Y1 = 66
        Me.Line1.Y2 = 66
        '
        'cmbCoefAdapt
        '
        Me.cmbCoefAdapt.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCoefAdapt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCoefAdapt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoefAdapt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoefAdapt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCoefAdapt.Location = New System.Drawing.Point(298, 175)
        Me.cmbCoefAdapt.Name = "cmbCoefAdapt"
        Me.cmbCoefAdapt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCoefAdapt.Size = New System.Drawing.Size(57, 22)
        Me.cmbCoefAdapt.TabIndex = 34
        '
        'cmbMAT
        '
        Me.cmbMAT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMAT.Location = New System.Drawing.Point(274, 151)
        Me.cmbMAT.Name = "cmbMAT"
        Me.cmbMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMAT.Size = New System.Drawing.Size(81, 22)
        Me.cmbMAT.TabIndex = 29
        '
        'txtTF
        '
        Me.txtTF.AcceptsReturn = True
        Me.txtTF.BackColor = System.Drawing.SystemColors.Window
        Me.txtTF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTF.Location = New System.Drawing.Point(191, 127)
        Me.txtTF.MaxLength = 0
        Me.txtTF.Name = "txtTF"
        Me.txtTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTF.Size = New System.Drawing.Size(49, 20)
        Me.txtTF.TabIndex = 21
        Me.txtTF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTP
        '
        Me.txtTP.AcceptsReturn = True
        Me.txtTP.BackColor = System.Drawing.SystemColors.Window
        Me.txtTP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTP.Location = New System.Drawing.Point(191, 111)
        Me.txtTP.MaxLength = 0
        Me.txtTP.Name = "txtTP"
        Me.txtTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTP.Size = New System.Drawing.Size(49, 20)
        Me.txtTP.TabIndex = 18
        Me.txtTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC
        '
        Me.txtC.AcceptsReturn = True
        Me.txtC.BackColor = System.Drawing.SystemColors.Window
        Me.txtC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtC.Location = New System.Drawing.Point(191, 95)
        Me.txtC.MaxLength = 0
        Me.txtC.Name = "txtC"
        Me.txtC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtC.Size = New System.Drawing.Size(49, 20)
        Me.txtC.TabIndex = 9
        Me.txtC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB
        '
        Me.txtB.AcceptsReturn = True
        Me.txtB.BackColor = System.Drawing.SystemColors.Window
        Me.txtB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtB.Location = New System.Drawing.Point(191, 79)
        Me.txtB.MaxLength = 0
        Me.txtB.Name = "txtB"
        Me.txtB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtB.Size = New System.Drawing.Size(49, 20)
        Me.txtB.TabIndex = 8
        Me.txtB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2A
        '
        Me.txt2A.AcceptsReturn = True
        Me.txt2A.BackColor = System.Drawing.SystemColors.Window
        Me.txt2A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt2A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt2A.Location = New System.Drawing.Point(191, 63)
        Me.txt2A.MaxLength = 0
        Me.txt2A.Name = "txt2A"
        Me.txt2A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt2A.Size = New System.Drawing.Size(49, 20)
        Me.txt2A.TabIndex = 5
        Me.txt2A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbABAQ
        '
        Me.cmbABAQ.BackColor = System.Drawing.SystemColors.Window
        Me.cmbABAQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbABAQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbABAQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbABAQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbABAQ.Location = New System.Drawing.Point(168, 8)
        Me.cmbABAQ.Name = "cmbABAQ"
        Me.cmbABAQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbABAQ.Size = New System.Drawing.Size(305, 22)
        Me.cmbABAQ.TabIndex = 0
        '
        'msg
        '
        Me.msg.AutoSize = True
        Me.msg.BackColor = System.Drawing.Color.Transparent
        Me.msg.Cursor = System.Windows.Forms.Cursors.Default
        Me.msg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.msg.Location = New System.Drawing.Point(312, 186)
        Me.msg.Name = "msg"
        Me.msg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.msg.Size = New System.Drawing.Size(0, 14)
        Me.msg.TabIndex = 39
        '
        '_URTF_EFP_1
        '
        Me._URTF_EFP_1.AutoSize = True
        Me._URTF_EFP_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_EFP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_EFP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_EFP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_EFP.SetIndex(Me._URTF_EFP_1, CType(1, Short))
        Me._URTF_EFP_1.Location = New System.Drawing.Point(424, 130)
        Me._URTF_EFP_1.Name = "_URTF_EFP_1"
        Me._URTF_EFP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_EFP_1.Size = New System.Drawing.Size(32, 14)
        Me._URTF_EFP_1.TabIndex = 38
        Me._URTF_EFP_1.Text = "UEFP"
        '
        'txtPMAX
        '
        Me.txtPMAX.BackColor = System.Drawing.Color.Transparent
        Me.txtPMAX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPMAX.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPMAX.Location = New System.Drawing.Point(360, 128)
        Me.txtPMAX.Name = "txtPMAX"
        Me.txtPMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPMAX.Size = New System.Drawing.Size(54, 21)
        Me.txtPMAX.TabIndex = 37
        Me.txtPMAX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(307, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(42, 14)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Fmax="
        '
        '_URTF_EFP_0
        '
        Me._URTF_EFP_0.AutoSize = True
        Me._URTF_EFP_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_EFP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_EFP_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_EFP_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_EFP.SetIndex(Me._URTF_EFP_0, CType(0, Short))
        Me._URTF_EFP_0.Location = New System.Drawing.Point(424, 95)
        Me._URTF_EFP_0.Name = "_URTF_EFP_0"
        Me._URTF_EFP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_EFP_0.Size = New System.Drawing.Size(32, 14)
        Me._URTF_EFP_0.TabIndex = 35
        Me._URTF_EFP_0.Text = "UEFP"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(167, 178)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(131, 14)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "#68#''adaptation plastique"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSIGADM
        '
        Me.txtSIGADM.BackColor = System.Drawing.Color.Transparent
        Me.txtSIGADM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSIGADM.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSIGADM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSIGADM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSIGADM.Location = New System.Drawing.Point(360, 111)
        Me.txtSIGADM.Name = "txtSIGADM"
        Me.txtSIGADM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSIGADM.Size = New System.Drawing.Size(57, 17)
        Me.txtSIGADM.TabIndex = 32
        Me.txtSIGADM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'URTF_PRS
        '
        Me.URTF_PRS.AutoSize = True
        Me.URTF_PRS.BackColor = System.Drawing.Color.Transparent
        Me.URTF_PRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF_PRS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF_PRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_PRS.Location = New System.Drawing.Point(424, 111)
        Me.URTF_PRS.Name = "URTF_PRS"
        Me.URTF_PRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF_PRS.Size = New System.Drawing.Size(34, 14)
        Me.URTF_PRS.TabIndex = 31
        Me.URTF_PRS.Text = "UPRS"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(307, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(47, 14)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Sig Adm"
        '
        'lblMAT
        '
        Me.lblMAT.AutoSize = True
        Me.lblMAT.BackColor = System.Drawing.Color.Transparent
        Me.lblMAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAT.Location = New System.Drawing.Point(167, 154)
        Me.lblMAT.Name = "lblMAT"
        Me.lblMAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAT.Size = New System.Drawing.Size(62, 14)
        Me.lblMAT.TabIndex = 28
        Me.lblMAT.Text = "#-513#''mat"
        '
        'txtM
        '
        Me.txtM.BackColor = System.Drawing.Color.Transparent
        Me.txtM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtM.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtM.Location = New System.Drawing.Point(360, 95)
        Me.txtM.Name = "txtM"
        Me.txtM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtM.Size = New System.Drawing.Size(57, 17)
        Me.txtM.TabIndex = 27
        Me.txtM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtABQNUM
        '
        Me.txtABQNUM.BackColor = System.Drawing.Color.Transparent
        Me.txtABQNUM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtABQNUM.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtABQNUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABQNUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtABQNUM.Location = New System.Drawing.Point(360, 63)
        Me.txtABQNUM.Name = "txtABQNUM"
        Me.txtABQNUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtABQNUM.Size = New System.Drawing.Size(57, 17)
        Me.txtABQNUM.TabIndex = 25
        '
        'txtPM
        '
        Me.txtPM.BackColor = System.Drawing.Color.Transparent
        Me.txtPM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPM.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPM.Location = New System.Drawing.Point(360, 79)
        Me.txtPM.Name = "txtPM"
        Me.txtPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPM.Size = New System.Drawing.Size(57, 17)
        Me.txtPM.TabIndex = 24
        Me.txtPM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblABQNUM
        '
        Me.lblABQNUM.AutoSize = True
        Me.lblABQNUM.BackColor = System.Drawing.Color.Transparent
        Me.lblABQNUM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblABQNUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblABQNUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblABQNUM.Location = New System.Drawing.Point(307, 63)
        Me.lblABQNUM.Name = "lblABQNUM"
        Me.lblABQNUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblABQNUM.Size = New System.Drawing.Size(51, 14)
        Me.lblABQNUM.TabIndex = 23
        Me.lblABQNUM.Text = "Abaques"
        '
        '_URTF_DIM_4
        '
        Me._URTF_DIM_4.AutoSize = True
        Me._URTF_DIM_4.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_4, CType(4, Short))
        Me._URTF_DIM_4.Location = New System.Drawing.Point(247, 127)
        Me._URTF_DIM_4.Name = "_URTF_DIM_4"
        Me._URTF_DIM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_4.Size = New System.Drawing.Size(31, 14)
        Me._URTF_DIM_4.TabIndex = 22
        Me._URTF_DIM_4.Text = "UDIM"
        '
        'lblTF
        '
        Me.lblTF.AutoSize = True
        Me.lblTF.BackColor = System.Drawing.Color.Transparent
        Me.lblTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTF.Location = New System.Drawing.Point(167, 127)
        Me.lblTF.Name = "lblTF"
        Me.lblTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTF.Size = New System.Drawing.Size(25, 14)
        Me.lblTF.TabIndex = 20
        Me.lblTF.Text = "es="
        '
        '_URTF_DIM_3
        '
        Me._URTF_DIM_3.AutoSize = True
        Me._URTF_DIM_3.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
        Me._URTF_DIM_3.Location = New System.Drawing.Point(247, 111)
        Me._URTF_DIM_3.Name = "_URTF_DIM_3"
        Me._URTF_DIM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_3.Size = New System.Drawing.Size(31, 14)
        Me._URTF_DIM_3.TabIndex = 19
        Me._URTF_DIM_3.Text = "UDIM"
        '
        'lblTP
        '
        Me.lblTP.AutoSize = True
        Me.lblTP.BackColor = System.Drawing.Color.Transparent
        Me.lblTP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTP.Location = New System.Drawing.Point(167, 111)
        Me.lblTP.Name = "lblTP"
        Me.lblTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTP.Size = New System.Drawing.Size(19, 14)
        Me.lblTP.TabIndex = 17
        Me.lblTP.Text = "e="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(307, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(30, 14)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "P/m="
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(304, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 14)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "#-519#''result"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(165, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(88, 14)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "#-518#''Données"
        '
        '_URTF_DIM_2
        '
        Me._URTF_DIM_2.AutoSize = True
        Me._URTF_DIM_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me._URTF_DIM_2.Location = New System.Drawing.Point(247, 95)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_2.Size = New System.Drawing.Size(31, 14)
        Me._URTF_DIM_2.TabIndex = 13
        Me._URTF_DIM_2.Text = "UDIM"
        '
        '_URTF_DIM_1
        '
        Me._URTF_DIM_1.AutoSize = True
        Me._URTF_DIM_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me._URTF_DIM_1.Location = New System.Drawing.Point(247, 79)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_1.Size = New System.Drawing.Size(31, 14)
        Me._URTF_DIM_1.TabIndex = 12
        Me._URTF_DIM_1.Text = "UDIM"
        '
        '_URTF_DIM_0
        '
        Me._URTF_DIM_0.AutoSize = True
        Me._URTF_DIM_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_DIM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_DIM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_DIM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me._URTF_DIM_0.Location = New System.Drawing.Point(247, 63)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_DIM_0.Size = New System.Drawing.Size(31, 14)
        Me._URTF_DIM_0.TabIndex = 11
        Me._URTF_DIM_0.Text = "UDIM"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(167, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(19, 14)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "b="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(167, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(25, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "2a="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(41, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(13, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "c"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(68, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(13, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "b"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(13, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "a"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(0, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(13, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "a"
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 22)
        Me.imgQUITTER.TabIndex = 40
        Me.imgQUITTER.TabStop = False
        '
        'BL92_PLAQ_EFP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(476, 217)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbCoefAdapt)
        Me.Controls.Add(Me.cmbMAT)
        Me.Controls.Add(Me.txtTF)
        Me.Controls.Add(Me.txtTP)
        Me.Controls.Add(Me.txtC)
        Me.Controls.Add(Me.txtB)
        Me.Controls.Add(Me.txt2A)
        Me.Controls.Add(Me.cmbABAQ)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me._URTF_EFP_1)
        Me.Controls.Add(Me.txtPMAX)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me._URTF_EFP_0)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtSIGADM)
        Me.Controls.Add(Me.URTF_PRS)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblMAT)
        Me.Controls.Add(Me.txtM)
        Me.Controls.Add(Me.lblM)
        Me.Controls.Add(Me.txtABQNUM)
        Me.Controls.Add(Me.txtPM)
        Me.Controls.Add(Me.lblABQNUM)
        Me.Controls.Add(Me._URTF_DIM_4)
        Me.Controls.Add(Me.lblTF)
        Me.Controls.Add(Me._URTF_DIM_3)
        Me.Controls.Add(Me.lblTP)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me._URTF_DIM_2)
        Me.Controls.Add(Me._URTF_DIM_1)
        Me.Controls.Add(Me._URTF_DIM_0)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL92_PLAQ_EFP"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "BL92_PLAQUE"
        Me.Text = "Plaque sur 3 bords et effort ponctuel"
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_DIM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_EFP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
