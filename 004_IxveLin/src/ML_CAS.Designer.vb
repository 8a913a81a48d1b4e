<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ML_CAS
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
	Public WithEvents cmdDonSismiq As System.Windows.Forms.Button
    Public WithEvents txt_PS92_CoefPHI As System.Windows.Forms.TextBox
	Public WithEvents cmbType As System.Windows.Forms.ComboBox
	Public WithEvents txtNom As System.Windows.Forms.TextBox
	Public WithEvents txtTitre As System.Windows.Forms.TextBox
    Public WithEvents lbl_PS92_coefPHI As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblNom As System.Windows.Forms.Label
	Public WithEvents lblTitre As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkACTIV As System.Windows.Forms.CheckBox
    Public WithEvents imgOK_NEXT As System.Windows.Forms.PictureBox
    Public WithEvents imgOK_PREVIOUS As System.Windows.Forms.PictureBox
    Public WithEvents imgMARQ As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDIR As System.Windows.Forms.ComboBox
    Friend WithEvents lblDir As System.Windows.Forms.Label
    Friend WithEvents Cmb_Qtype As System.Windows.Forms.ComboBox
    Friend WithEvents frmPSI As System.Windows.Forms.GroupBox
    Friend WithEvents txt_PSI2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PSI2 As System.Windows.Forms.Label
    Friend WithEvents lbl_PSI1 As System.Windows.Forms.Label
    Friend WithEvents txt_PSI1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_PSI0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PSI0 As System.Windows.Forms.Label
    Friend WithEvents cmb_OriginMode As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Origin As System.Windows.Forms.Label
    Friend WithEvents cmb_Origin_Loadcase As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Origin_Combination As System.Windows.Forms.ComboBox
    Friend WithEvents imgHELP As System.Windows.Forms.PictureBox
    Friend WithEvents chg_COLOR As System.Windows.Forms.Label
    Public WithEvents img_prevCOLOR As System.Windows.Forms.PictureBox
    Public WithEvents img_nextCOLOR As System.Windows.Forms.PictureBox
    Public WithEvents lbl_COLOR As System.Windows.Forms.Label
    Public WithEvents diaCOLORColor As System.Windows.Forms.ColorDialog
    Friend WithEvents imgVALID As System.Windows.Forms.PictureBox
    Friend WithEvents cmb_ClimaticAppendix As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_ClimaticCode As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ClimaticCode As System.Windows.Forms.Label
    Friend WithEvents lbl_ClimaticAppendix As System.Windows.Forms.Label
    Friend WithEvents lbl_TType As System.Windows.Forms.Label
    Friend WithEvents cmb_TType As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_PermType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_PermType As System.Windows.Forms.Label
    Friend WithEvents lbl_Qtype As System.Windows.Forms.Label
    Friend WithEvents cmb_EC8_coefPHI As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_EC8_coefPHI As System.Windows.Forms.Label
    Friend WithEvents txt_EC8_coefPHI As System.Windows.Forms.TextBox
    Friend WithEvents lbl_WindType As System.Windows.Forms.Label
    Friend WithEvents cmb_WindType As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_AccType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_AccType As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkACTIV = New System.Windows.Forms.CheckBox
        Me.lbl_EC8_coefPHI = New System.Windows.Forms.Label
        Me.lbl_PS92_coefPHI = New System.Windows.Forms.Label
        Me.lbl_Qtype = New System.Windows.Forms.Label
        Me.lbl_TType = New System.Windows.Forms.Label
        Me.cmb_TType = New System.Windows.Forms.ComboBox
        Me.Cmb_Qtype = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmb_AccType = New System.Windows.Forms.ComboBox
        Me.lbl_AccType = New System.Windows.Forms.Label
        Me.cmb_WindType = New System.Windows.Forms.ComboBox
        Me.lbl_WindType = New System.Windows.Forms.Label
        Me.txt_EC8_coefPHI = New System.Windows.Forms.TextBox
        Me.cmb_EC8_coefPHI = New System.Windows.Forms.ComboBox
        Me.cmb_PermType = New System.Windows.Forms.ComboBox
        Me.lbl_PermType = New System.Windows.Forms.Label
        Me.lbl_ClimaticAppendix = New System.Windows.Forms.Label
        Me.cmb_ClimaticAppendix = New System.Windows.Forms.ComboBox
        Me.cmb_ClimaticCode = New System.Windows.Forms.ComboBox
        Me.lbl_ClimaticCode = New System.Windows.Forms.Label
        Me.img_prevCOLOR = New System.Windows.Forms.PictureBox
        Me.img_nextCOLOR = New System.Windows.Forms.PictureBox
        Me.lbl_COLOR = New System.Windows.Forms.Label
        Me.chg_COLOR = New System.Windows.Forms.Label
        Me.cmb_Origin_Combination = New System.Windows.Forms.ComboBox
        Me.cmb_Origin_Loadcase = New System.Windows.Forms.ComboBox
        Me.cmb_OriginMode = New System.Windows.Forms.ComboBox
        Me.lbl_Origin = New System.Windows.Forms.Label
        Me.frmPSI = New System.Windows.Forms.GroupBox
        Me.txt_PSI2 = New System.Windows.Forms.TextBox
        Me.lbl_PSI2 = New System.Windows.Forms.Label
        Me.lbl_PSI1 = New System.Windows.Forms.Label
        Me.txt_PSI1 = New System.Windows.Forms.TextBox
        Me.txt_PSI0 = New System.Windows.Forms.TextBox
        Me.lbl_PSI0 = New System.Windows.Forms.Label
        Me.cmbDIR = New System.Windows.Forms.ComboBox
        Me.lblDir = New System.Windows.Forms.Label
        Me.cmdDonSismiq = New System.Windows.Forms.Button
        Me.txt_PS92_CoefPHI = New System.Windows.Forms.TextBox
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.txtNom = New System.Windows.Forms.TextBox
        Me.txtTitre = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.lblNom = New System.Windows.Forms.Label
        Me.lblTitre = New System.Windows.Forms.Label
        Me.imgOK_NEXT = New System.Windows.Forms.PictureBox
        Me.imgOK_PREVIOUS = New System.Windows.Forms.PictureBox
        Me.imgMARQ = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgHELP = New System.Windows.Forms.PictureBox
        Me.diaCOLORColor = New System.Windows.Forms.ColorDialog
        Me.imgVALID = New System.Windows.Forms.PictureBox
        Me.Frame1.SuspendLayout()
        CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPSI.SuspendLayout()
        CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMARQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkACTIV
        '
        Me.chkACTIV.AutoSize = True
        Me.chkACTIV.BackColor = System.Drawing.Color.Transparent
        Me.chkACTIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkACTIV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkACTIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkACTIV.Location = New System.Drawing.Point(193, 10)
        Me.chkACTIV.Name = "chkACTIV"
        Me.chkACTIV.Size = New System.Drawing.Size(100, 18)
        Me.chkACTIV.TabIndex = 3
        Me.chkACTIV.Tag = "ACTIV"
        Me.chkACTIV.Text = "afficher efforts"
        Me.ToolTip1.SetToolTip(Me.chkACTIV, "afficher les efforts de ce cas")
        Me.chkACTIV.UseVisualStyleBackColor = False
        '
        'lbl_EC8_coefPHI
        '
        Me.lbl_EC8_coefPHI.AutoSize = True
        Me.lbl_EC8_coefPHI.Location = New System.Drawing.Point(12, 436)
        Me.lbl_EC8_coefPHI.Name = "lbl_EC8_coefPHI"
        Me.lbl_EC8_coefPHI.Size = New System.Drawing.Size(68, 14)
        Me.lbl_EC8_coefPHI.TabIndex = 72
        Me.lbl_EC8_coefPHI.Text = "coef phi EC8"
        Me.ToolTip1.SetToolTip(Me.lbl_EC8_coefPHI, "coef masse partielle pour EC8")
        '
        'lbl_PS92_coefPHI
        '
        Me.lbl_PS92_coefPHI.AutoSize = True
        Me.lbl_PS92_coefPHI.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PS92_coefPHI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_PS92_coefPHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PS92_coefPHI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_PS92_coefPHI.Location = New System.Drawing.Point(12, 461)
        Me.lbl_PS92_coefPHI.Name = "lbl_PS92_coefPHI"
        Me.lbl_PS92_coefPHI.Size = New System.Drawing.Size(75, 14)
        Me.lbl_PS92_coefPHI.TabIndex = 11
        Me.lbl_PS92_coefPHI.Text = "coef PHI PS92"
        Me.ToolTip1.SetToolTip(Me.lbl_PS92_coefPHI, "coef masse partielle pour PS92")
        '
        'lbl_Qtype
        '
        Me.lbl_Qtype.AutoSize = True
        Me.lbl_Qtype.Location = New System.Drawing.Point(10, 380)
        Me.lbl_Qtype.Name = "lbl_Qtype"
        Me.lbl_Qtype.Size = New System.Drawing.Size(103, 14)
        Me.lbl_Qtype.TabIndex = 71
        Me.lbl_Qtype.Text = "EC Exploitation Type"
        Me.ToolTip1.SetToolTip(Me.lbl_Qtype, "pour les Eurocodes")
        '
        'lbl_TType
        '
        Me.lbl_TType.AutoSize = True
        Me.lbl_TType.Location = New System.Drawing.Point(9, 329)
        Me.lbl_TType.Name = "lbl_TType"
        Me.lbl_TType.Size = New System.Drawing.Size(109, 14)
        Me.lbl_TType.TabIndex = 68
        Me.lbl_TType.Text = "EC Temperature Type"
        Me.ToolTip1.SetToolTip(Me.lbl_TType, "en Eurocodes uniquement")
        '
        'cmb_TType
        '
        Me.cmb_TType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TType.FormattingEnabled = True
        Me.cmb_TType.Location = New System.Drawing.Point(133, 326)
        Me.cmb_TType.Name = "cmb_TType"
        Me.cmb_TType.Size = New System.Drawing.Size(138, 22)
        Me.cmb_TType.TabIndex = 67
        Me.cmb_TType.Tag = "TEMP_TYPE"
        Me.ToolTip1.SetToolTip(Me.cmb_TType, "en Eurocodes uniquement")
        '
        'Cmb_Qtype
        '
        Me.Cmb_Qtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Qtype.FormattingEnabled = True
        Me.Cmb_Qtype.Location = New System.Drawing.Point(133, 377)
        Me.Cmb_Qtype.Name = "Cmb_Qtype"
        Me.Cmb_Qtype.Size = New System.Drawing.Size(138, 22)
        Me.Cmb_Qtype.TabIndex = 16
        Me.Cmb_Qtype.Tag = "QTYPE"
        Me.ToolTip1.SetToolTip(Me.Cmb_Qtype, "pour les Eurocodes")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmb_AccType)
        Me.Frame1.Controls.Add(Me.lbl_AccType)
        Me.Frame1.Controls.Add(Me.cmb_WindType)
        Me.Frame1.Controls.Add(Me.lbl_WindType)
        Me.Frame1.Controls.Add(Me.txt_EC8_coefPHI)
        Me.Frame1.Controls.Add(Me.cmb_EC8_coefPHI)
        Me.Frame1.Controls.Add(Me.lbl_EC8_coefPHI)
        Me.Frame1.Controls.Add(Me.lbl_Qtype)
        Me.Frame1.Controls.Add(Me.cmb_PermType)
        Me.Frame1.Controls.Add(Me.lbl_PermType)
        Me.Frame1.Controls.Add(Me.lbl_TType)
        Me.Frame1.Controls.Add(Me.cmb_TType)
        Me.Frame1.Controls.Add(Me.lbl_ClimaticAppendix)
        Me.Frame1.Controls.Add(Me.cmb_ClimaticAppendix)
        Me.Frame1.Controls.Add(Me.cmb_ClimaticCode)
        Me.Frame1.Controls.Add(Me.lbl_ClimaticCode)
        Me.Frame1.Controls.Add(Me.img_prevCOLOR)
        Me.Frame1.Controls.Add(Me.img_nextCOLOR)
        Me.Frame1.Controls.Add(Me.lbl_COLOR)
        Me.Frame1.Controls.Add(Me.chg_COLOR)
        Me.Frame1.Controls.Add(Me.cmb_Origin_Combination)
        Me.Frame1.Controls.Add(Me.cmb_Origin_Loadcase)
        Me.Frame1.Controls.Add(Me.cmb_OriginMode)
        Me.Frame1.Controls.Add(Me.lbl_Origin)
        Me.Frame1.Controls.Add(Me.frmPSI)
        Me.Frame1.Controls.Add(Me.Cmb_Qtype)
        Me.Frame1.Controls.Add(Me.cmbDIR)
        Me.Frame1.Controls.Add(Me.lblDir)
        Me.Frame1.Controls.Add(Me.cmdDonSismiq)
        Me.Frame1.Controls.Add(Me.txt_PS92_CoefPHI)
        Me.Frame1.Controls.Add(Me.cmbType)
        Me.Frame1.Controls.Add(Me.txtNom)
        Me.Frame1.Controls.Add(Me.txtTitre)
        Me.Frame1.Controls.Add(Me.lbl_PS92_coefPHI)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.lblType)
        Me.Frame1.Controls.Add(Me.lblNom)
        Me.Frame1.Controls.Add(Me.lblTitre)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 35)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.Size = New System.Drawing.Size(281, 562)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'cmb_AccType
        '
        Me.cmb_AccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AccType.FormattingEnabled = True
        Me.cmb_AccType.Location = New System.Drawing.Point(133, 499)
        Me.cmb_AccType.Name = "cmb_AccType"
        Me.cmb_AccType.Size = New System.Drawing.Size(138, 22)
        Me.cmb_AccType.TabIndex = 78
        Me.cmb_AccType.Tag = "AccType"
        '
        'lbl_AccType
        '
        Me.lbl_AccType.AutoSize = True
        Me.lbl_AccType.Location = New System.Drawing.Point(10, 499)
        Me.lbl_AccType.Name = "lbl_AccType"
        Me.lbl_AccType.Size = New System.Drawing.Size(76, 14)
        Me.lbl_AccType.TabIndex = 77
        Me.lbl_AccType.Text = "Accident Type"
        '
        'cmb_WindType
        '
        Me.cmb_WindType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_WindType.FormattingEnabled = True
        Me.cmb_WindType.Location = New System.Drawing.Point(133, 404)
        Me.cmb_WindType.Name = "cmb_WindType"
        Me.cmb_WindType.Size = New System.Drawing.Size(138, 22)
        Me.cmb_WindType.TabIndex = 76
        Me.cmb_WindType.Tag = "WindType"
        '
        'lbl_WindType
        '
        Me.lbl_WindType.AutoSize = True
        Me.lbl_WindType.Location = New System.Drawing.Point(12, 407)
        Me.lbl_WindType.Name = "lbl_WindType"
        Me.lbl_WindType.Size = New System.Drawing.Size(53, 14)
        Me.lbl_WindType.TabIndex = 75
        Me.lbl_WindType.Text = "Vent type"
        '
        'txt_EC8_coefPHI
        '
        Me.txt_EC8_coefPHI.Location = New System.Drawing.Point(225, 433)
        Me.txt_EC8_coefPHI.Name = "txt_EC8_coefPHI"
        Me.txt_EC8_coefPHI.Size = New System.Drawing.Size(47, 20)
        Me.txt_EC8_coefPHI.TabIndex = 74
        Me.txt_EC8_coefPHI.Tag = "EC8_coefPHI_val"
        '
        'cmb_EC8_coefPHI
        '
        Me.cmb_EC8_coefPHI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_EC8_coefPHI.FormattingEnabled = True
        Me.cmb_EC8_coefPHI.Location = New System.Drawing.Point(133, 433)
        Me.cmb_EC8_coefPHI.Name = "cmb_EC8_coefPHI"
        Me.cmb_EC8_coefPHI.Size = New System.Drawing.Size(86, 22)
        Me.cmb_EC8_coefPHI.TabIndex = 73
        Me.cmb_EC8_coefPHI.Tag = "EC8_coefPHI"
        '
        'cmb_PermType
        '
        Me.cmb_PermType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_PermType.FormattingEnabled = True
        Me.cmb_PermType.Location = New System.Drawing.Point(133, 349)
        Me.cmb_PermType.Name = "cmb_PermType"
        Me.cmb_PermType.Size = New System.Drawing.Size(138, 22)
        Me.cmb_PermType.TabIndex = 70
        Me.cmb_PermType.Tag = "PERM_TYPE"
        '
        'lbl_PermType
        '
        Me.lbl_PermType.AutoSize = True
        Me.lbl_PermType.Location = New System.Drawing.Point(10, 352)
        Me.lbl_PermType.Name = "lbl_PermType"
        Me.lbl_PermType.Size = New System.Drawing.Size(84, 14)
        Me.lbl_PermType.TabIndex = 69
        Me.lbl_PermType.Text = "Permanent Type"
        '
        'lbl_ClimaticAppendix
        '
        Me.lbl_ClimaticAppendix.AutoSize = True
        Me.lbl_ClimaticAppendix.Location = New System.Drawing.Point(8, 303)
        Me.lbl_ClimaticAppendix.Name = "lbl_ClimaticAppendix"
        Me.lbl_ClimaticAppendix.Size = New System.Drawing.Size(91, 14)
        Me.lbl_ClimaticAppendix.TabIndex = 66
        Me.lbl_ClimaticAppendix.Text = "Climatic Appendix"
        '
        'cmb_ClimaticAppendix
        '
        Me.cmb_ClimaticAppendix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ClimaticAppendix.FormattingEnabled = True
        Me.cmb_ClimaticAppendix.Location = New System.Drawing.Point(133, 300)
        Me.cmb_ClimaticAppendix.Name = "cmb_ClimaticAppendix"
        Me.cmb_ClimaticAppendix.Size = New System.Drawing.Size(138, 22)
        Me.cmb_ClimaticAppendix.TabIndex = 65
        Me.cmb_ClimaticAppendix.Tag = "Climatic_Appendix"
        '
        'cmb_ClimaticCode
        '
        Me.cmb_ClimaticCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ClimaticCode.FormattingEnabled = True
        Me.cmb_ClimaticCode.Location = New System.Drawing.Point(133, 275)
        Me.cmb_ClimaticCode.Name = "cmb_ClimaticCode"
        Me.cmb_ClimaticCode.Size = New System.Drawing.Size(138, 22)
        Me.cmb_ClimaticCode.TabIndex = 64
        Me.cmb_ClimaticCode.Tag = "CLIMATIC_CODE"
        '
        'lbl_ClimaticCode
        '
        Me.lbl_ClimaticCode.AutoSize = True
        Me.lbl_ClimaticCode.Location = New System.Drawing.Point(8, 278)
        Me.lbl_ClimaticCode.Name = "lbl_ClimaticCode"
        Me.lbl_ClimaticCode.Size = New System.Drawing.Size(71, 14)
        Me.lbl_ClimaticCode.TabIndex = 63
        Me.lbl_ClimaticCode.Text = "Climatic Code"
        '
        'img_prevCOLOR
        '
        Me.img_prevCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_prevCOLOR.Location = New System.Drawing.Point(168, 229)
        Me.img_prevCOLOR.Name = "img_prevCOLOR"
        Me.img_prevCOLOR.Size = New System.Drawing.Size(10, 17)
        Me.img_prevCOLOR.TabIndex = 61
        Me.img_prevCOLOR.TabStop = False
        '
        'img_nextCOLOR
        '
        Me.img_nextCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_nextCOLOR.Location = New System.Drawing.Point(184, 229)
        Me.img_nextCOLOR.Name = "img_nextCOLOR"
        Me.img_nextCOLOR.Size = New System.Drawing.Size(10, 17)
        Me.img_nextCOLOR.TabIndex = 62
        Me.img_nextCOLOR.TabStop = False
        '
        'lbl_COLOR
        '
        Me.lbl_COLOR.BackColor = System.Drawing.Color.Transparent
        Me.lbl_COLOR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_COLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_COLOR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_COLOR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_COLOR.Location = New System.Drawing.Point(83, 229)
        Me.lbl_COLOR.Name = "lbl_COLOR"
        Me.lbl_COLOR.Size = New System.Drawing.Size(79, 17)
        Me.lbl_COLOR.TabIndex = 60
        '
        'chg_COLOR
        '
        Me.chg_COLOR.AutoSize = True
        Me.chg_COLOR.Location = New System.Drawing.Point(8, 232)
        Me.chg_COLOR.Name = "chg_COLOR"
        Me.chg_COLOR.Size = New System.Drawing.Size(76, 14)
        Me.chg_COLOR.TabIndex = 59
        Me.chg_COLOR.Text = "#-489#''Colors"
        '
        'cmb_Origin_Combination
        '
        Me.cmb_Origin_Combination.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Origin_Combination.FormattingEnabled = True
        Me.cmb_Origin_Combination.Location = New System.Drawing.Point(168, 191)
        Me.cmb_Origin_Combination.Name = "cmb_Origin_Combination"
        Me.cmb_Origin_Combination.Size = New System.Drawing.Size(102, 22)
        Me.cmb_Origin_Combination.TabIndex = 58
        Me.cmb_Origin_Combination.Tag = "ORIGIN_CMB"
        '
        'cmb_Origin_Loadcase
        '
        Me.cmb_Origin_Loadcase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Origin_Loadcase.FormattingEnabled = True
        Me.cmb_Origin_Loadcase.Location = New System.Drawing.Point(168, 191)
        Me.cmb_Origin_Loadcase.Name = "cmb_Origin_Loadcase"
        Me.cmb_Origin_Loadcase.Size = New System.Drawing.Size(103, 22)
        Me.cmb_Origin_Loadcase.TabIndex = 57
        Me.cmb_Origin_Loadcase.Tag = "ORIGIN_CASE"
        '
        'cmb_OriginMode
        '
        Me.cmb_OriginMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_OriginMode.FormattingEnabled = True
        Me.cmb_OriginMode.Location = New System.Drawing.Point(81, 191)
        Me.cmb_OriginMode.Name = "cmb_OriginMode"
        Me.cmb_OriginMode.Size = New System.Drawing.Size(80, 22)
        Me.cmb_OriginMode.TabIndex = 56
        Me.cmb_OriginMode.Tag = "ORIGIN_MODE"
        '
        'lbl_Origin
        '
        Me.lbl_Origin.AutoSize = True
        Me.lbl_Origin.Location = New System.Drawing.Point(8, 194)
        Me.lbl_Origin.Name = "lbl_Origin"
        Me.lbl_Origin.Size = New System.Drawing.Size(71, 14)
        Me.lbl_Origin.TabIndex = 55
        Me.lbl_Origin.Text = "#-505#''origin"
        '
        'frmPSI
        '
        Me.frmPSI.Controls.Add(Me.txt_PSI2)
        Me.frmPSI.Controls.Add(Me.lbl_PSI2)
        Me.frmPSI.Controls.Add(Me.lbl_PSI1)
        Me.frmPSI.Controls.Add(Me.txt_PSI1)
        Me.frmPSI.Controls.Add(Me.txt_PSI0)
        Me.frmPSI.Controls.Add(Me.lbl_PSI0)
        Me.frmPSI.Location = New System.Drawing.Point(185, 90)
        Me.frmPSI.Name = "frmPSI"
        Me.frmPSI.Size = New System.Drawing.Size(87, 90)
        Me.frmPSI.TabIndex = 54
        Me.frmPSI.TabStop = False
        Me.frmPSI.Text = "EuroCode0"
        '
        'txt_PSI2
        '
        Me.txt_PSI2.Location = New System.Drawing.Point(40, 63)
        Me.txt_PSI2.Name = "txt_PSI2"
        Me.txt_PSI2.Size = New System.Drawing.Size(41, 20)
        Me.txt_PSI2.TabIndex = 5
        Me.txt_PSI2.Tag = "PSI2"
        '
        'lbl_PSI2
        '
        Me.lbl_PSI2.AutoSize = True
        Me.lbl_PSI2.Location = New System.Drawing.Point(6, 63)
        Me.lbl_PSI2.Name = "lbl_PSI2"
        Me.lbl_PSI2.Size = New System.Drawing.Size(28, 14)
        Me.lbl_PSI2.TabIndex = 4
        Me.lbl_PSI2.Text = "PSI2"
        '
        'lbl_PSI1
        '
        Me.lbl_PSI1.AutoSize = True
        Me.lbl_PSI1.Location = New System.Drawing.Point(6, 41)
        Me.lbl_PSI1.Name = "lbl_PSI1"
        Me.lbl_PSI1.Size = New System.Drawing.Size(28, 14)
        Me.lbl_PSI1.TabIndex = 3
        Me.lbl_PSI1.Text = "PSI1"
        '
        'txt_PSI1
        '
        Me.txt_PSI1.Location = New System.Drawing.Point(40, 41)
        Me.txt_PSI1.Name = "txt_PSI1"
        Me.txt_PSI1.Size = New System.Drawing.Size(40, 20)
        Me.txt_PSI1.TabIndex = 2
        Me.txt_PSI1.Tag = "PSI1"
        '
        'txt_PSI0
        '
        Me.txt_PSI0.Location = New System.Drawing.Point(40, 18)
        Me.txt_PSI0.Name = "txt_PSI0"
        Me.txt_PSI0.Size = New System.Drawing.Size(40, 20)
        Me.txt_PSI0.TabIndex = 1
        Me.txt_PSI0.Tag = "PSI0"
        '
        'lbl_PSI0
        '
        Me.lbl_PSI0.AutoSize = True
        Me.lbl_PSI0.Location = New System.Drawing.Point(6, 20)
        Me.lbl_PSI0.Name = "lbl_PSI0"
        Me.lbl_PSI0.Size = New System.Drawing.Size(28, 14)
        Me.lbl_PSI0.TabIndex = 0
        Me.lbl_PSI0.Text = "PSI0"
        '
        'cmbDIR
        '
        Me.cmbDIR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIR.FormattingEnabled = True
        Me.cmbDIR.Location = New System.Drawing.Point(80, 140)
        Me.cmbDIR.Name = "cmbDIR"
        Me.cmbDIR.Size = New System.Drawing.Size(81, 22)
        Me.cmbDIR.TabIndex = 15
        Me.cmbDIR.Tag = "DIR"
        '
        'lblDir
        '
        Me.lblDir.AutoSize = True
        Me.lblDir.Location = New System.Drawing.Point(8, 143)
        Me.lblDir.Name = "lblDir"
        Me.lblDir.Size = New System.Drawing.Size(86, 14)
        Me.lblDir.TabIndex = 14
        Me.lblDir.Text = "#-445#''direction"
        '
        'cmdDonSismiq
        '
        Me.cmdDonSismiq.BackColor = System.Drawing.Color.Transparent
        Me.cmdDonSismiq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDonSismiq.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDonSismiq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDonSismiq.Location = New System.Drawing.Point(11, 116)
        Me.cmdDonSismiq.Name = "cmdDonSismiq"
        Me.cmdDonSismiq.Size = New System.Drawing.Size(150, 21)
        Me.cmdDonSismiq.TabIndex = 13
        Me.cmdDonSismiq.Text = "#-584#"
        Me.cmdDonSismiq.UseVisualStyleBackColor = False
        '
        'txt_PS92_CoefPHI
        '
        Me.txt_PS92_CoefPHI.AcceptsReturn = True
        Me.txt_PS92_CoefPHI.BackColor = System.Drawing.SystemColors.Window
        Me.txt_PS92_CoefPHI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_PS92_CoefPHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_PS92_CoefPHI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_PS92_CoefPHI.Location = New System.Drawing.Point(133, 461)
        Me.txt_PS92_CoefPHI.MaxLength = 0
        Me.txt_PS92_CoefPHI.Name = "txt_PS92_CoefPHI"
        Me.txt_PS92_CoefPHI.Size = New System.Drawing.Size(41, 20)
        Me.txt_PS92_CoefPHI.TabIndex = 12
        Me.txt_PS92_CoefPHI.Tag = "PS92_coefPHI_val"
        '
        'cmbType
        '
        Me.cmbType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbType.Location = New System.Drawing.Point(80, 64)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(81, 22)
        Me.cmbType.TabIndex = 0
        Me.cmbType.Tag = "NATURE"
        '
        'txtNom
        '
        Me.txtNom.AcceptsReturn = True
        Me.txtNom.BackColor = System.Drawing.SystemColors.Window
        Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNom.Location = New System.Drawing.Point(80, 40)
        Me.txtNom.MaxLength = 0
        Me.txtNom.Name = "txtNom"
        Me.txtNom.Size = New System.Drawing.Size(81, 20)
        Me.txtNom.TabIndex = 8
        Me.txtNom.Tag = "NOM"
        '
        'txtTitre
        '
        Me.txtTitre.AcceptsReturn = True
        Me.txtTitre.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre.Location = New System.Drawing.Point(80, 16)
        Me.txtTitre.MaxLength = 0
        Me.txtTitre.Name = "txtTitre"
        Me.txtTitre.Size = New System.Drawing.Size(193, 20)
        Me.txtTitre.TabIndex = 7
        Me.txtTitre.Tag = "TITRE"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(168, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(doit être unique)"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(8, 64)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(66, 14)
        Me.lblType.TabIndex = 2
        Me.lblType.Text = "#-632#''type"
        '
        'lblNom
        '
        Me.lblNom.AutoSize = True
        Me.lblNom.BackColor = System.Drawing.Color.Transparent
        Me.lblNom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNom.Location = New System.Drawing.Point(8, 40)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.Size = New System.Drawing.Size(65, 14)
        Me.lblNom.TabIndex = 6
        Me.lblNom.Text = "#-554#''nom"
        '
        'lblTitre
        '
        Me.lblTitre.AutoSize = True
        Me.lblTitre.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre.Location = New System.Drawing.Point(8, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(66, 14)
        Me.lblTitre.TabIndex = 5
        Me.lblTitre.Text = "#-848#''Titre"
        '
        'imgOK_NEXT
        '
        Me.imgOK_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK_NEXT.Location = New System.Drawing.Point(126, 14)
        Me.imgOK_NEXT.Name = "imgOK_NEXT"
        Me.imgOK_NEXT.Size = New System.Drawing.Size(22, 15)
        Me.imgOK_NEXT.TabIndex = 5
        Me.imgOK_NEXT.TabStop = False
        '
        'imgOK_PREVIOUS
        '
        Me.imgOK_PREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK_PREVIOUS.Location = New System.Drawing.Point(88, 16)
        Me.imgOK_PREVIOUS.Name = "imgOK_PREVIOUS"
        Me.imgOK_PREVIOUS.Size = New System.Drawing.Size(22, 15)
        Me.imgOK_PREVIOUS.TabIndex = 6
        Me.imgOK_PREVIOUS.TabStop = False
        '
        'imgMARQ
        '
        Me.imgMARQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMARQ.Location = New System.Drawing.Point(40, 3)
        Me.imgMARQ.Name = "imgMARQ"
        Me.imgMARQ.Size = New System.Drawing.Size(27, 27)
        Me.imgMARQ.TabIndex = 7
        Me.imgMARQ.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(27, 27)
        Me.imgQUIT.TabIndex = 8
        Me.imgQUIT.TabStop = False
        '
        'imgHELP
        '
        Me.imgHELP.Location = New System.Drawing.Point(110, 6)
        Me.imgHELP.Name = "imgHELP"
        Me.imgHELP.Size = New System.Drawing.Size(16, 22)
        Me.imgHELP.TabIndex = 9
        Me.imgHELP.TabStop = False
        '
        'imgVALID
        '
        Me.imgVALID.Location = New System.Drawing.Point(154, 4)
        Me.imgVALID.Name = "imgVALID"
        Me.imgVALID.Size = New System.Drawing.Size(16, 16)
        Me.imgVALID.TabIndex = 10
        Me.imgVALID.TabStop = False
        '
        'ML_CAS
        '
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(294, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.imgVALID)
        Me.Controls.Add(Me.imgHELP)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.chkACTIV)
        Me.Controls.Add(Me.imgOK_NEXT)
        Me.Controls.Add(Me.imgOK_PREVIOUS)
        Me.Controls.Add(Me.imgMARQ)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(324, 107)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ML_CAS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "GENCAS_6"
        Me.Text = "Form1"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPSI.ResumeLayout(False)
        Me.frmPSI.PerformLayout()
        CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMARQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
