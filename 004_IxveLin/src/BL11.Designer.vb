<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL11
#Region "Windows Form Designer generated code "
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
	Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
	Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
	Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents lblOptEd As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
	Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
	Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
	Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
	Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
	Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lblNbreDiag As System.Windows.Forms.Label
	Public WithEvents lblBarP As System.Windows.Forms.Label
	Public WithEvents _URTF_ROT_0 As System.Windows.Forms.Label
	Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
	Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
	Public WithEvents lblP_Mat As System.Windows.Forms.Label
	Public WithEvents lblPrim_Angle As System.Windows.Forms.Label
	Public WithEvents cmdP_SEC As System.Windows.Forms.Label
	Public WithEvents lblPRIM_SECTION As System.Windows.Forms.Label
	Public WithEvents _cmdD_SEC_1 As System.Windows.Forms.Label
	Public WithEvents _imgDSEC_Plus_1 As System.Windows.Forms.PictureBox
	Public WithEvents _imgDSEC_Moins_1 As System.Windows.Forms.PictureBox
	Public WithEvents _lblBarS_1 As System.Windows.Forms.Label
	Public WithEvents lblEXC As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_0 As System.Windows.Forms.Label
    Public WithEvents _lblBarS_0 As System.Windows.Forms.Label
    Public WithEvents _imgDSEC_Plus_0 As System.Windows.Forms.PictureBox
	Public WithEvents _imgDSEC_Moins_0 As System.Windows.Forms.PictureBox
	Public WithEvents _cmdD_SEC_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents cmbNbDiag As System.Windows.Forms.ComboBox
	Public WithEvents chkP_tourne As System.Windows.Forms.CheckBox
	Public WithEvents cmbP_MAT As System.Windows.Forms.ComboBox
	Public WithEvents txtPRIM_ANGLE As System.Windows.Forms.TextBox
	Public WithEvents _txtDIAG_ANGLE_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbD_MAT_1 As System.Windows.Forms.ComboBox
	Public WithEvents _chkD_TOURNE_1 As System.Windows.Forms.CheckBox
	Public WithEvents txtEXC As System.Windows.Forms.TextBox
	Public WithEvents _txtDIAG_ANGLE_0 As System.Windows.Forms.TextBox
	Public WithEvents _cmbD_MAT_0 As System.Windows.Forms.ComboBox
	Public WithEvents _chkD_TOURNE_0 As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblRègles As System.Windows.Forms.Label
	Public WithEvents cmbRegle As System.Windows.Forms.ComboBox
	Public WithEvents chkNoVerif_SecBAR As System.Windows.Forms.CheckBox
	Public WithEvents chk_AngleJusqà20deg As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents imgEFF_P As System.Windows.Forms.PictureBox
	Public WithEvents imgEFF_S As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
	Public WithEvents imgDISP As System.Windows.Forms.PictureBox
	Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents URTF_ROT As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents chkD_TOURNE As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents cmbD_MAT As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmdD_SEC As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents imgDSEC_Moins As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents imgDSEC_Plus As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents lblBarS As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents urtf_dim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.cmdTAB_ATT = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtRepChapitr2 = New System.Windows.Forms.TextBox
        Me.txtRepChapitre = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblOptEd = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox
        Me.lblTitre_Etude = New System.Windows.Forms.Label
        Me.lblTitre_Structure = New System.Windows.Forms.Label
        Me.lblTitre_Attache = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.lblNbreDiag = New System.Windows.Forms.Label
        Me.lblBarP = New System.Windows.Forms.Label
        Me._URTF_ROT_0 = New System.Windows.Forms.Label
        Me.imgPSEC_PLUS = New System.Windows.Forms.PictureBox
        Me.imgPSEC_Moins = New System.Windows.Forms.PictureBox
        Me.lblP_Mat = New System.Windows.Forms.Label
        Me.lblPrim_Angle = New System.Windows.Forms.Label
        Me.cmdP_SEC = New System.Windows.Forms.Label
        Me.lblPRIM_SECTION = New System.Windows.Forms.Label
        Me._cmdD_SEC_1 = New System.Windows.Forms.Label
        Me._imgDSEC_Plus_1 = New System.Windows.Forms.PictureBox
        Me._imgDSEC_Moins_1 = New System.Windows.Forms.PictureBox
        Me._lblBarS_1 = New System.Windows.Forms.Label
        Me.lblEXC = New System.Windows.Forms.Label
        Me._urtf_dim_0 = New System.Windows.Forms.Label
        Me._lblBarS_0 = New System.Windows.Forms.Label
        Me._imgDSEC_Plus_0 = New System.Windows.Forms.PictureBox
        Me._imgDSEC_Moins_0 = New System.Windows.Forms.PictureBox
        Me._cmdD_SEC_0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbNbDiag = New System.Windows.Forms.ComboBox
        Me.chkP_tourne = New System.Windows.Forms.CheckBox
        Me.cmbP_MAT = New System.Windows.Forms.ComboBox
        Me.txtPRIM_ANGLE = New System.Windows.Forms.TextBox
        Me._txtDIAG_ANGLE_1 = New System.Windows.Forms.TextBox
        Me._cmbD_MAT_1 = New System.Windows.Forms.ComboBox
        Me._chkD_TOURNE_1 = New System.Windows.Forms.CheckBox
        Me.txtEXC = New System.Windows.Forms.TextBox
        Me._txtDIAG_ANGLE_0 = New System.Windows.Forms.TextBox
        Me._cmbD_MAT_0 = New System.Windows.Forms.ComboBox
        Me._chkD_TOURNE_0 = New System.Windows.Forms.CheckBox
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRègles = New System.Windows.Forms.Label
        Me.cmbRegle = New System.Windows.Forms.ComboBox
        Me.chkNoVerif_SecBAR = New System.Windows.Forms.CheckBox
        Me.chk_AngleJusqà20deg = New System.Windows.Forms.CheckBox
        Me.imgEFF_P = New System.Windows.Forms.PictureBox
        Me.imgEFF_S = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.imgDISP = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.URTF_ROT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.chkD_TOURNE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmbD_MAT = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdD_SEC = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.imgDSEC_Moins = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgDSEC_Plus = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.lblBarS = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtDIAG_ANGLE = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.urtf_dim = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage5.SuspendLayout()
        CType(Me.imgEFF_P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFF_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_ROT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkD_TOURNE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBarS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 40)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(477, 285)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "BAR_TUBE"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdTAB_ATT)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(469, 259)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-853#''Gén"
        '
        'cmdTAB_ATT
        '
        Me.cmdTAB_ATT.BackColor = System.Drawing.Color.Transparent
        Me.cmdTAB_ATT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTAB_ATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTAB_ATT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTAB_ATT.Location = New System.Drawing.Point(8, 130)
        Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
        Me.cmdTAB_ATT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTAB_ATT.Size = New System.Drawing.Size(193, 25)
        Me.cmdTAB_ATT.TabIndex = 18
        Me.cmdTAB_ATT.Text = "table des attaches du groupe"
        Me.cmdTAB_ATT.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me.txtRepChapitr2)
        Me.Frame4.Controls.Add(Me.txtRepChapitre)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.Controls.Add(Me.Label9)
        Me.Frame4.Controls.Add(Me.lblOptEd)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 172)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(425, 44)
        Me.Frame4.TabIndex = 12
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Pagination"
        '
        'txtRepChapitr2
        '
        Me.txtRepChapitr2.AcceptsReturn = True
        Me.txtRepChapitr2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitr2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitr2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitr2.Location = New System.Drawing.Point(168, 16)
        Me.txtRepChapitr2.MaxLength = 0
        Me.txtRepChapitr2.Name = "txtRepChapitr2"
        Me.txtRepChapitr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitr2.Size = New System.Drawing.Size(57, 20)
        Me.txtRepChapitr2.TabIndex = 14
        Me.txtRepChapitr2.Text = "Text1"
        '
        'txtRepChapitre
        '
        Me.txtRepChapitre.AcceptsReturn = True
        Me.txtRepChapitre.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitre.Location = New System.Drawing.Point(56, 16)
        Me.txtRepChapitre.MaxLength = 0
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitre.Size = New System.Drawing.Size(41, 20)
        Me.txtRepChapitre.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(112, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(41, 14)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "suffixe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 14)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "préfixe"
        '
        'lblOptEd
        '
        Me.lblOptEd.AutoSize = True
        Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
        Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptEd.Location = New System.Drawing.Point(326, 19)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptEd.Size = New System.Drawing.Size(39, 14)
        Me.lblOptEd.TabIndex = 15
        Me.lblOptEd.Text = "Label1"
        Me.lblOptEd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.txtTitre_Etude)
        Me.Frame1.Controls.Add(Me.txtTitre_Structure)
        Me.Frame1.Controls.Add(Me.txtTitre_Attache)
        Me.Frame1.Controls.Add(Me.lblTitre_Etude)
        Me.Frame1.Controls.Add(Me.lblTitre_Structure)
        Me.Frame1.Controls.Add(Me.lblTitre_Attache)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 13)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(425, 97)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "#-849#''Titres"
        '
        'txtTitre_Etude
        '
        Me.txtTitre_Etude.AcceptsReturn = True
        Me.txtTitre_Etude.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Etude.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Etude.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Etude.Location = New System.Drawing.Point(64, 14)
        Me.txtTitre_Etude.MaxLength = 0
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Etude.Size = New System.Drawing.Size(353, 20)
        Me.txtTitre_Etude.TabIndex = 8
        '
        'txtTitre_Structure
        '
        Me.txtTitre_Structure.AcceptsReturn = True
        Me.txtTitre_Structure.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Structure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Structure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Structure.Location = New System.Drawing.Point(64, 38)
        Me.txtTitre_Structure.MaxLength = 0
        Me.txtTitre_Structure.Name = "txtTitre_Structure"
        Me.txtTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Structure.Size = New System.Drawing.Size(353, 20)
        Me.txtTitre_Structure.TabIndex = 7
        '
        'txtTitre_Attache
        '
        Me.txtTitre_Attache.AcceptsReturn = True
        Me.txtTitre_Attache.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Attache.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Attache.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Attache.Location = New System.Drawing.Point(64, 62)
        Me.txtTitre_Attache.MaxLength = 0
        Me.txtTitre_Attache.Name = "txtTitre_Attache"
        Me.txtTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Attache.Size = New System.Drawing.Size(353, 20)
        Me.txtTitre_Attache.TabIndex = 6
        '
        'lblTitre_Etude
        '
        Me.lblTitre_Etude.AutoSize = True
        Me.lblTitre_Etude.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Etude.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Etude.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 17)
        Me.lblTitre_Etude.Name = "lblTitre_Etude"
        Me.lblTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Etude.Size = New System.Drawing.Size(72, 14)
        Me.lblTitre_Etude.TabIndex = 11
        Me.lblTitre_Etude.Text = "#-850#''étude"
        '
        'lblTitre_Structure
        '
        Me.lblTitre_Structure.AutoSize = True
        Me.lblTitre_Structure.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Structure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Structure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 41)
        Me.lblTitre_Structure.Name = "lblTitre_Structure"
        Me.lblTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Structure.Size = New System.Drawing.Size(89, 14)
        Me.lblTitre_Structure.TabIndex = 10
        Me.lblTitre_Structure.Text = "#-851#''structure"
        '
        'lblTitre_Attache
        '
        Me.lblTitre_Attache.AutoSize = True
        Me.lblTitre_Attache.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Attache.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Attache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 65)
        Me.lblTitre_Attache.Name = "lblTitre_Attache"
        Me.lblTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Attache.Size = New System.Drawing.Size(83, 14)
        Me.lblTitre_Attache.TabIndex = 9
        Me.lblTitre_Attache.Text = "#-388#''Attache"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.lblNbreDiag)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblBarP)
        Me._SSTab1_TabPage1.Controls.Add(Me._URTF_ROT_0)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_PLUS)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_Moins)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblP_Mat)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPrim_Angle)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdP_SEC)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPRIM_SECTION)
        Me._SSTab1_TabPage1.Controls.Add(Me._cmdD_SEC_1)
        Me._SSTab1_TabPage1.Controls.Add(Me._imgDSEC_Plus_1)
        Me._SSTab1_TabPage1.Controls.Add(Me._imgDSEC_Moins_1)
        Me._SSTab1_TabPage1.Controls.Add(Me._lblBarS_1)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblEXC)
        Me._SSTab1_TabPage1.Controls.Add(Me._urtf_dim_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._lblBarS_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._imgDSEC_Plus_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._imgDSEC_Moins_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._cmdD_SEC_0)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbNbDiag)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkP_tourne)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbP_MAT)
        Me._SSTab1_TabPage1.Controls.Add(Me.txtPRIM_ANGLE)
        Me._SSTab1_TabPage1.Controls.Add(Me._txtDIAG_ANGLE_1)
        Me._SSTab1_TabPage1.Controls.Add(Me._cmbD_MAT_1)
        Me._SSTab1_TabPage1.Controls.Add(Me._chkD_TOURNE_1)
        Me._SSTab1_TabPage1.Controls.Add(Me.txtEXC)
        Me._SSTab1_TabPage1.Controls.Add(Me._txtDIAG_ANGLE_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._cmbD_MAT_0)
        Me._SSTab1_TabPage1.Controls.Add(Me._chkD_TOURNE_0)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(469, 259)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Barres"
        '
        'lblNbreDiag
        '
        Me.lblNbreDiag.AutoSize = True
        Me.lblNbreDiag.BackColor = System.Drawing.Color.Transparent
        Me.lblNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNbreDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbreDiag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbreDiag.Location = New System.Drawing.Point(69, 69)
        Me.lblNbreDiag.Name = "lblNbreDiag"
        Me.lblNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNbreDiag.Size = New System.Drawing.Size(105, 14)
        Me.lblNbreDiag.TabIndex = 19
        Me.lblNbreDiag.Text = "#-779#''secondaires"
        '
        'lblBarP
        '
        Me.lblBarP.AutoSize = True
        Me.lblBarP.BackColor = System.Drawing.Color.Transparent
        Me.lblBarP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBarP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarP.Location = New System.Drawing.Point(8, 31)
        Me.lblBarP.Name = "lblBarP"
        Me.lblBarP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBarP.Size = New System.Drawing.Size(51, 14)
        Me.lblBarP.TabIndex = 20
        Me.lblBarP.Text = "&#-780#''P"
        '
        '_URTF_ROT_0
        '
        Me._URTF_ROT_0.AutoSize = True
        Me._URTF_ROT_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_ROT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_ROT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_ROT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_ROT.SetIndex(Me._URTF_ROT_0, CType(0, Short))
        Me._URTF_ROT_0.Location = New System.Drawing.Point(296, 54)
        Me._URTF_ROT_0.Name = "_URTF_ROT_0"
        Me._URTF_ROT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_ROT_0.Size = New System.Drawing.Size(40, 14)
        Me._URTF_ROT_0.TabIndex = 21
        Me._URTF_ROT_0.Text = "u_ROT"
        '
        'imgPSEC_PLUS
        '
        Me.imgPSEC_PLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_PLUS.Location = New System.Drawing.Point(240, 30)
        Me.imgPSEC_PLUS.Name = "imgPSEC_PLUS"
        Me.imgPSEC_PLUS.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_PLUS.TabIndex = 22
        Me.imgPSEC_PLUS.TabStop = False
        '
        'imgPSEC_Moins
        '
        Me.imgPSEC_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_Moins.Location = New System.Drawing.Point(224, 30)
        Me.imgPSEC_Moins.Name = "imgPSEC_Moins"
        Me.imgPSEC_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_Moins.TabIndex = 23
        Me.imgPSEC_Moins.TabStop = False
        '
        'lblP_Mat
        '
        Me.lblP_Mat.AutoSize = True
        Me.lblP_Mat.BackColor = System.Drawing.Color.Transparent
        Me.lblP_Mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblP_Mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP_Mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblP_Mat.Location = New System.Drawing.Point(377, 14)
        Me.lblP_Mat.Name = "lblP_Mat"
        Me.lblP_Mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblP_Mat.Size = New System.Drawing.Size(62, 14)
        Me.lblP_Mat.TabIndex = 22
        Me.lblP_Mat.Text = "#-513#''mat"
        Me.lblP_Mat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPrim_Angle
        '
        Me.lblPrim_Angle.AutoSize = True
        Me.lblPrim_Angle.BackColor = System.Drawing.Color.Transparent
        Me.lblPrim_Angle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrim_Angle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrim_Angle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrim_Angle.Location = New System.Drawing.Point(276, 14)
        Me.lblPrim_Angle.Name = "lblPrim_Angle"
        Me.lblPrim_Angle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrim_Angle.Size = New System.Drawing.Size(66, 14)
        Me.lblPrim_Angle.TabIndex = 23
        Me.lblPrim_Angle.Text = "Angle global"
        '
        'cmdP_SEC
        '
        Me.cmdP_SEC.BackColor = System.Drawing.Color.Transparent
        Me.cmdP_SEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdP_SEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdP_SEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP_SEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdP_SEC.Location = New System.Drawing.Point(72, 30)
        Me.cmdP_SEC.Name = "cmdP_SEC"
        Me.cmdP_SEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdP_SEC.Size = New System.Drawing.Size(153, 17)
        Me.cmdP_SEC.TabIndex = 24
        Me.cmdP_SEC.Tag = "PRIM_SECTION"
        '
        'lblPRIM_SECTION
        '
        Me.lblPRIM_SECTION.AutoSize = True
        Me.lblPRIM_SECTION.BackColor = System.Drawing.Color.Transparent
        Me.lblPRIM_SECTION.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPRIM_SECTION.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRIM_SECTION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPRIM_SECTION.Location = New System.Drawing.Point(134, 14)
        Me.lblPRIM_SECTION.Name = "lblPRIM_SECTION"
        Me.lblPRIM_SECTION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPRIM_SECTION.Size = New System.Drawing.Size(63, 14)
        Me.lblPRIM_SECTION.TabIndex = 25
        Me.lblPRIM_SECTION.Text = "#-548#''sec"
        '
        '_cmdD_SEC_1
        '
        Me._cmdD_SEC_1.BackColor = System.Drawing.Color.Transparent
        Me._cmdD_SEC_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdD_SEC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdD_SEC_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdD_SEC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_1, CType(1, Short))
        Me._cmdD_SEC_1.Location = New System.Drawing.Point(80, 135)
        Me._cmdD_SEC_1.Name = "_cmdD_SEC_1"
        Me._cmdD_SEC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdD_SEC_1.Size = New System.Drawing.Size(153, 17)
        Me._cmdD_SEC_1.TabIndex = 29
        Me._cmdD_SEC_1.Tag = "DIAG_SECTION_1"
        '
        '_imgDSEC_Plus_1
        '
        Me._imgDSEC_Plus_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_1, CType(1, Short))
        Me._imgDSEC_Plus_1.Location = New System.Drawing.Point(253, 135)
        Me._imgDSEC_Plus_1.Name = "_imgDSEC_Plus_1"
        Me._imgDSEC_Plus_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Plus_1.TabIndex = 30
        Me._imgDSEC_Plus_1.TabStop = False
        '
        '_imgDSEC_Moins_1
        '
        Me._imgDSEC_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_1, CType(1, Short))
        Me._imgDSEC_Moins_1.Location = New System.Drawing.Point(235, 135)
        Me._imgDSEC_Moins_1.Name = "_imgDSEC_Moins_1"
        Me._imgDSEC_Moins_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Moins_1.TabIndex = 31
        Me._imgDSEC_Moins_1.TabStop = False
        '
        '_lblBarS_1
        '
        Me._lblBarS_1.AutoSize = True
        Me._lblBarS_1.BackColor = System.Drawing.Color.Transparent
        Me._lblBarS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBarS_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBarS_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarS.SetIndex(Me._lblBarS_1, CType(1, Short))
        Me._lblBarS_1.Location = New System.Drawing.Point(7, 138)
        Me._lblBarS_1.Name = "_lblBarS_1"
        Me._lblBarS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBarS_1.Size = New System.Drawing.Size(72, 14)
        Me._lblBarS_1.TabIndex = 30
        Me._lblBarS_1.Text = "#-778# &2''sec"
        '
        'lblEXC
        '
        Me.lblEXC.AutoSize = True
        Me.lblEXC.BackColor = System.Drawing.Color.Transparent
        Me.lblEXC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEXC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEXC.Location = New System.Drawing.Point(8, 185)
        Me.lblEXC.Name = "lblEXC"
        Me.lblEXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEXC.Size = New System.Drawing.Size(73, 14)
        Me.lblEXC.TabIndex = 36
        Me.lblEXC.Text = "Excentrement"
        '
        '_urtf_dim_0
        '
        Me._urtf_dim_0.AutoSize = True
        Me._urtf_dim_0.BackColor = System.Drawing.Color.Transparent
        Me._urtf_dim_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._urtf_dim_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._urtf_dim_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.urtf_dim.SetIndex(Me._urtf_dim_0, CType(0, Short))
        Me._urtf_dim_0.Location = New System.Drawing.Point(141, 185)
        Me._urtf_dim_0.Name = "_urtf_dim_0"
        Me._urtf_dim_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._urtf_dim_0.Size = New System.Drawing.Size(35, 14)
        Me._urtf_dim_0.TabIndex = 38
        Me._urtf_dim_0.Text = "udim0"
        '
        '_lblBarS_0
        '
        Me._lblBarS_0.AutoSize = True
        Me._lblBarS_0.BackColor = System.Drawing.Color.Transparent
        Me._lblBarS_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblBarS_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblBarS_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarS.SetIndex(Me._lblBarS_0, CType(0, Short))
        Me._lblBarS_0.Location = New System.Drawing.Point(8, 96)
        Me._lblBarS_0.Name = "_lblBarS_0"
        Me._lblBarS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblBarS_0.Size = New System.Drawing.Size(72, 14)
        Me._lblBarS_0.TabIndex = 42
        Me._lblBarS_0.Text = "#-778# &1''sec"
        '
        '_imgDSEC_Plus_0
        '
        Me._imgDSEC_Plus_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_0, CType(0, Short))
        Me._imgDSEC_Plus_0.Location = New System.Drawing.Point(252, 94)
        Me._imgDSEC_Plus_0.Name = "_imgDSEC_Plus_0"
        Me._imgDSEC_Plus_0.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Plus_0.TabIndex = 43
        Me._imgDSEC_Plus_0.TabStop = False
        '
        '_imgDSEC_Moins_0
        '
        Me._imgDSEC_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_0, CType(0, Short))
        Me._imgDSEC_Moins_0.Location = New System.Drawing.Point(234, 94)
        Me._imgDSEC_Moins_0.Name = "_imgDSEC_Moins_0"
        Me._imgDSEC_Moins_0.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Moins_0.TabIndex = 44
        Me._imgDSEC_Moins_0.TabStop = False
        '
        '_cmdD_SEC_0
        '
        Me._cmdD_SEC_0.BackColor = System.Drawing.Color.Transparent
        Me._cmdD_SEC_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdD_SEC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdD_SEC_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdD_SEC_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_0, CType(0, Short))
        Me._cmdD_SEC_0.Location = New System.Drawing.Point(79, 94)
        Me._cmdD_SEC_0.Name = "_cmdD_SEC_0"
        Me._cmdD_SEC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdD_SEC_0.Size = New System.Drawing.Size(153, 17)
        Me._cmdD_SEC_0.TabIndex = 43
        Me._cmdD_SEC_0.Tag = "D_SECTION_1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(278, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(78, 14)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Angle/Principal"
        '
        'cmbNbDiag
        '
        Me.cmbNbDiag.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbDiag.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbDiag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbDiag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbDiag.Location = New System.Drawing.Point(11, 66)
        Me.cmbNbDiag.Name = "cmbNbDiag"
        Me.cmbNbDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbDiag.Size = New System.Drawing.Size(49, 22)
        Me.cmbNbDiag.TabIndex = 1
        Me.cmbNbDiag.Tag = "Nbre_Diag"
        '
        'chkP_tourne
        '
        Me.chkP_tourne.BackColor = System.Drawing.Color.Transparent
        Me.chkP_tourne.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkP_tourne.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkP_tourne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkP_tourne.Location = New System.Drawing.Point(72, 50)
        Me.chkP_tourne.Name = "chkP_tourne"
        Me.chkP_tourne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkP_tourne.Size = New System.Drawing.Size(145, 16)
        Me.chkP_tourne.TabIndex = 2
        Me.chkP_tourne.Tag = "P_TOURNE"
        Me.chkP_tourne.Text = "tourner"
        Me.chkP_tourne.UseVisualStyleBackColor = False
        '
        'cmbP_MAT
        '
        Me.cmbP_MAT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbP_MAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbP_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_MAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_MAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbP_MAT.Location = New System.Drawing.Point(364, 30)
        Me.cmbP_MAT.Name = "cmbP_MAT"
        Me.cmbP_MAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbP_MAT.Size = New System.Drawing.Size(89, 22)
        Me.cmbP_MAT.TabIndex = 3
        '
        'txtPRIM_ANGLE
        '
        Me.txtPRIM_ANGLE.AcceptsReturn = True
        Me.txtPRIM_ANGLE.BackColor = System.Drawing.SystemColors.Window
        Me.txtPRIM_ANGLE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPRIM_ANGLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPRIM_ANGLE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPRIM_ANGLE.Location = New System.Drawing.Point(277, 30)
        Me.txtPRIM_ANGLE.MaxLength = 0
        Me.txtPRIM_ANGLE.Name = "txtPRIM_ANGLE"
        Me.txtPRIM_ANGLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPRIM_ANGLE.Size = New System.Drawing.Size(65, 20)
        Me.txtPRIM_ANGLE.TabIndex = 4
        Me.txtPRIM_ANGLE.Tag = "PRIM_ANGLE"
        '
        '_txtDIAG_ANGLE_1
        '
        Me._txtDIAG_ANGLE_1.AcceptsReturn = True
        Me._txtDIAG_ANGLE_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_1, CType(1, Short))
        Me._txtDIAG_ANGLE_1.Location = New System.Drawing.Point(283, 132)
        Me._txtDIAG_ANGLE_1.MaxLength = 0
        Me._txtDIAG_ANGLE_1.Name = "_txtDIAG_ANGLE_1"
        Me._txtDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_ANGLE_1.Size = New System.Drawing.Size(65, 20)
        Me._txtDIAG_ANGLE_1.TabIndex = 26
        Me._txtDIAG_ANGLE_1.Tag = "DIAG_ANGLE_1"
        '
        '_cmbD_MAT_1
        '
        Me._cmbD_MAT_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbD_MAT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbD_MAT_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbD_MAT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbD_MAT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_1, CType(1, Short))
        Me._cmbD_MAT_1.Location = New System.Drawing.Point(368, 130)
        Me._cmbD_MAT_1.Name = "_cmbD_MAT_1"
        Me._cmbD_MAT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbD_MAT_1.Size = New System.Drawing.Size(89, 22)
        Me._cmbD_MAT_1.TabIndex = 27
        '
        '_chkD_TOURNE_1
        '
        Me._chkD_TOURNE_1.BackColor = System.Drawing.Color.Transparent
        Me._chkD_TOURNE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkD_TOURNE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkD_TOURNE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_TOURNE.SetIndex(Me._chkD_TOURNE_1, CType(1, Short))
        Me._chkD_TOURNE_1.Location = New System.Drawing.Point(76, 159)
        Me._chkD_TOURNE_1.Name = "_chkD_TOURNE_1"
        Me._chkD_TOURNE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkD_TOURNE_1.Size = New System.Drawing.Size(93, 16)
        Me._chkD_TOURNE_1.TabIndex = 28
        Me._chkD_TOURNE_1.Tag = "D_TOURNE_2"
        Me._chkD_TOURNE_1.Text = "tourner"
        Me._chkD_TOURNE_1.UseVisualStyleBackColor = False
        '
        'txtEXC
        '
        Me.txtEXC.AcceptsReturn = True
        Me.txtEXC.BackColor = System.Drawing.SystemColors.Window
        Me.txtEXC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEXC.Location = New System.Drawing.Point(85, 182)
        Me.txtEXC.MaxLength = 0
        Me.txtEXC.Name = "txtEXC"
        Me.txtEXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEXC.Size = New System.Drawing.Size(49, 20)
        Me.txtEXC.TabIndex = 37
        Me.txtEXC.Text = "Text1"
        '
        '_txtDIAG_ANGLE_0
        '
        Me._txtDIAG_ANGLE_0.AcceptsReturn = True
        Me._txtDIAG_ANGLE_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_ANGLE_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_ANGLE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_ANGLE_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_0, CType(0, Short))
        Me._txtDIAG_ANGLE_0.Location = New System.Drawing.Point(281, 91)
        Me._txtDIAG_ANGLE_0.MaxLength = 0
        Me._txtDIAG_ANGLE_0.Name = "_txtDIAG_ANGLE_0"
        Me._txtDIAG_ANGLE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_ANGLE_0.Size = New System.Drawing.Size(65, 20)
        Me._txtDIAG_ANGLE_0.TabIndex = 39
        Me._txtDIAG_ANGLE_0.Tag = "DIAG_ANGLE_1"
        '
        '_cmbD_MAT_0
        '
        Me._cmbD_MAT_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbD_MAT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbD_MAT_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbD_MAT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbD_MAT_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_0, CType(0, Short))
        Me._cmbD_MAT_0.Location = New System.Drawing.Point(364, 88)
        Me._cmbD_MAT_0.Name = "_cmbD_MAT_0"
        Me._cmbD_MAT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbD_MAT_0.Size = New System.Drawing.Size(89, 22)
        Me._cmbD_MAT_0.TabIndex = 40
        '
        '_chkD_TOURNE_0
        '
        Me._chkD_TOURNE_0.BackColor = System.Drawing.Color.Transparent
        Me._chkD_TOURNE_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkD_TOURNE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkD_TOURNE_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_TOURNE.SetIndex(Me._chkD_TOURNE_0, CType(0, Short))
        Me._chkD_TOURNE_0.Location = New System.Drawing.Point(76, 114)
        Me._chkD_TOURNE_0.Name = "_chkD_TOURNE_0"
        Me._chkD_TOURNE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkD_TOURNE_0.Size = New System.Drawing.Size(99, 18)
        Me._chkD_TOURNE_0.TabIndex = 41
        Me._chkD_TOURNE_0.Tag = "D_TOURNE_1"
        Me._chkD_TOURNE_0.Text = "tourner"
        Me._chkD_TOURNE_0.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage5.Controls.Add(Me.lblRègles)
        Me._SSTab1_TabPage5.Controls.Add(Me.cmbRegle)
        Me._SSTab1_TabPage5.Controls.Add(Me.chkNoVerif_SecBAR)
        Me._SSTab1_TabPage5.Controls.Add(Me.chk_AngleJusqà20deg)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage5.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(469, 259)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "Calcul"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(23, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(304, 14)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "(uniquement pour les noeuds avec membrures en tubes circ.)"
        '
        'lblRègles
        '
        Me.lblRègles.AutoSize = True
        Me.lblRègles.BackColor = System.Drawing.Color.Transparent
        Me.lblRègles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRègles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRègles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRègles.Location = New System.Drawing.Point(7, 17)
        Me.lblRègles.Name = "lblRègles"
        Me.lblRègles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRègles.Size = New System.Drawing.Size(40, 14)
        Me.lblRègles.TabIndex = 35
        Me.lblRègles.Text = "Régles"
        '
        'cmbRegle
        '
        Me.cmbRegle.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRegle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRegle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRegle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRegle.Location = New System.Drawing.Point(58, 14)
        Me.cmbRegle.Name = "cmbRegle"
        Me.cmbRegle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRegle.Size = New System.Drawing.Size(281, 22)
        Me.cmbRegle.TabIndex = 31
        '
        'chkNoVerif_SecBAR
        '
        Me.chkNoVerif_SecBAR.BackColor = System.Drawing.Color.Transparent
        Me.chkNoVerif_SecBAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNoVerif_SecBAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoVerif_SecBAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoVerif_SecBAR.Location = New System.Drawing.Point(10, 56)
        Me.chkNoVerif_SecBAR.Name = "chkNoVerif_SecBAR"
        Me.chkNoVerif_SecBAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNoVerif_SecBAR.Size = New System.Drawing.Size(267, 17)
        Me.chkNoVerif_SecBAR.TabIndex = 32
        Me.chkNoVerif_SecBAR.Text = "Ne pas vérifier les sections des barres"
        Me.chkNoVerif_SecBAR.UseVisualStyleBackColor = False
        '
        'chk_AngleJusqà20deg
        '
        Me.chk_AngleJusqà20deg.BackColor = System.Drawing.Color.Transparent
        Me.chk_AngleJusqà20deg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_AngleJusqà20deg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AngleJusqà20deg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_AngleJusqà20deg.Location = New System.Drawing.Point(10, 70)
        Me.chk_AngleJusqà20deg.Name = "chk_AngleJusqà20deg"
        Me.chk_AngleJusqà20deg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_AngleJusqà20deg.Size = New System.Drawing.Size(401, 39)
        Me.chk_AngleJusqà20deg.TabIndex = 33
        Me.chk_AngleJusqà20deg.Text = "Autoriser les angles d'accostage jusqu'à 20 degrés"
        Me.chk_AngleJusqà20deg.UseVisualStyleBackColor = False
        '
        'imgEFF_P
        '
        Me.imgEFF_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFF_P.Location = New System.Drawing.Point(384, 8)
        Me.imgEFF_P.Name = "imgEFF_P"
        Me.imgEFF_P.Size = New System.Drawing.Size(25, 17)
        Me.imgEFF_P.TabIndex = 1
        Me.imgEFF_P.TabStop = False
        '
        'imgEFF_S
        '
        Me.imgEFF_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFF_S.Location = New System.Drawing.Point(352, 8)
        Me.imgEFF_S.Name = "imgEFF_S"
        Me.imgEFF_S.Size = New System.Drawing.Size(25, 25)
        Me.imgEFF_S.TabIndex = 2
        Me.imgEFF_S.TabStop = False
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(96, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_ON.TabIndex = 3
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(120, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
        Me.imgAUTOCALCUL_OFF.TabIndex = 4
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(184, 8)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
        Me.imgTRACER.TabIndex = 5
        Me.imgTRACER.TabStop = False
        '
        'imgDISP
        '
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDISP.Location = New System.Drawing.Point(304, 8)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Size = New System.Drawing.Size(25, 25)
        Me.imgDISP.TabIndex = 6
        Me.imgDISP.TabStop = False
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(256, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 7
        Me.imgNOTE.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(216, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 8
        Me.imgAIDE.TabStop = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(160, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
        Me.imgSAVE.TabIndex = 9
        Me.imgSAVE.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(56, 8)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 10
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 16)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 11
        Me.imgVALIDER.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 8)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 12
        Me.imgQUIT.TabStop = False
        '
        'BL11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(478, 327)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgEFF_P)
        Me.Controls.Add(Me.imgEFF_S)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL11"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "PROP"
        Me.Text = "MELODY #-389# - #-754#''Att tubes soudés"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage5.PerformLayout()
        CType(Me.imgEFF_P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFF_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_ROT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkD_TOURNE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBarS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
