Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ML_PROP_CMB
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
    Public WithEvents cmb_CHG_TOUT As System.Windows.Forms.ComboBox
    Public WithEvents cmbDEPs As System.Windows.Forms.ComboBox
    Public WithEvents chg_DEPs As System.Windows.Forms.CheckBox
    Public WithEvents cmbDEPe As System.Windows.Forms.ComboBox
    Public WithEvents chg_DEPe As System.Windows.Forms.CheckBox
    Public WithEvents cmbBARcb As System.Windows.Forms.ComboBox
    Public WithEvents chg_BARcb As System.Windows.Forms.CheckBox
    Public WithEvents cmbBARba As System.Windows.Forms.ComboBox
    Public WithEvents chg_BARba As System.Windows.Forms.CheckBox
    Public WithEvents cmbDEPt As System.Windows.Forms.ComboBox
    Public WithEvents chg_DEPt As System.Windows.Forms.CheckBox
    Public WithEvents cmbDEPv As System.Windows.Forms.ComboBox
    Public WithEvents cmbBARcm As System.Windows.Forms.ComboBox
    Public WithEvents CHG_DEPv As System.Windows.Forms.CheckBox
    Public WithEvents chg_BARcm As System.Windows.Forms.CheckBox
    Public WithEvents CHG_NOM As System.Windows.Forms.CheckBox
    Public WithEvents txtNom As System.Windows.Forms.TextBox
    Public WithEvents txtLST As System.Windows.Forms.TextBox
	Public WithEvents _chg_COEF_0 As System.Windows.Forms.CheckBox
	Public WithEvents _txtCOEF_0 As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents imgUNDO As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents lblLST As System.Windows.Forms.Label
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents chg_COEF As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents txtCOEF As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmb_CHG_TOUT = New System.Windows.Forms.ComboBox
        Me.cmbDEPs = New System.Windows.Forms.ComboBox
        Me.chg_DEPs = New System.Windows.Forms.CheckBox
        Me.cmbDEPe = New System.Windows.Forms.ComboBox
        Me.chg_DEPe = New System.Windows.Forms.CheckBox
        Me.cmbBARcb = New System.Windows.Forms.ComboBox
        Me.chg_BARcb = New System.Windows.Forms.CheckBox
        Me.cmbBARba = New System.Windows.Forms.ComboBox
        Me.chg_BARba = New System.Windows.Forms.CheckBox
        Me.cmbDEPt = New System.Windows.Forms.ComboBox
        Me.chg_DEPt = New System.Windows.Forms.CheckBox
        Me.cmbDEPv = New System.Windows.Forms.ComboBox
        Me.cmbBARcm = New System.Windows.Forms.ComboBox
        Me.CHG_DEPv = New System.Windows.Forms.CheckBox
        Me.chg_BARcm = New System.Windows.Forms.CheckBox
        Me.CHG_NOM = New System.Windows.Forms.CheckBox
        Me.txtNom = New System.Windows.Forms.TextBox
        Me.txtLST = New System.Windows.Forms.TextBox
        Me._chg_COEF_0 = New System.Windows.Forms.CheckBox
        Me._txtCOEF_0 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgUNDO = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.lblLST = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.chg_COEF = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.txtCOEF = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.chk_ResetFlag_CopieFromAuto = New System.Windows.Forms.CheckBox
        Me.img_prevCOLOR = New System.Windows.Forms.PictureBox
        Me.img_nextCOLOR = New System.Windows.Forms.PictureBox
        Me.lbl_COLOR = New System.Windows.Forms.Label
        Me.chg_Color = New System.Windows.Forms.CheckBox
        CType(Me.imgUNDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chg_COEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCOEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb_CHG_TOUT
        '
        Me.cmb_CHG_TOUT.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_CHG_TOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_CHG_TOUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_CHG_TOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_CHG_TOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_CHG_TOUT.Location = New System.Drawing.Point(95, 66)
        Me.cmb_CHG_TOUT.Name = "cmb_CHG_TOUT"
        Me.cmb_CHG_TOUT.Size = New System.Drawing.Size(89, 22)
        Me.cmb_CHG_TOUT.TabIndex = 24
        Me.cmb_CHG_TOUT.Tag = "CHG_TOUT"
        '
        'cmbDEPs
        '
        Me.cmbDEPs.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDEPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDEPs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDEPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDEPs.Location = New System.Drawing.Point(192, 207)
        Me.cmbDEPs.Name = "cmbDEPs"
        Me.cmbDEPs.Size = New System.Drawing.Size(81, 22)
        Me.cmbDEPs.TabIndex = 23
        Me.cmbDEPs.Tag = "DEP_S"
        '
        'chg_DEPs
        '
        Me.chg_DEPs.BackColor = System.Drawing.Color.Transparent
        Me.chg_DEPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_DEPs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_DEPs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_DEPs.Location = New System.Drawing.Point(127, 207)
        Me.chg_DEPs.Name = "chg_DEPs"
        Me.chg_DEPs.Size = New System.Drawing.Size(65, 22)
        Me.chg_DEPs.TabIndex = 22
        Me.chg_DEPs.Tag = "DEP_S"
        Me.chg_DEPs.Text = "Séisme"
        Me.chg_DEPs.UseVisualStyleBackColor = False
        '
        'cmbDEPe
        '
        Me.cmbDEPe.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDEPe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDEPe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDEPe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDEPe.Location = New System.Drawing.Point(192, 186)
        Me.cmbDEPe.Name = "cmbDEPe"
        Me.cmbDEPe.Size = New System.Drawing.Size(81, 22)
        Me.cmbDEPe.TabIndex = 21
        Me.cmbDEPe.Tag = "DEP_E"
        '
        'chg_DEPe
        '
        Me.chg_DEPe.BackColor = System.Drawing.Color.Transparent
        Me.chg_DEPe.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_DEPe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_DEPe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_DEPe.Location = New System.Drawing.Point(127, 186)
        Me.chg_DEPe.Name = "chg_DEPe"
        Me.chg_DEPe.Size = New System.Drawing.Size(65, 22)
        Me.chg_DEPe.TabIndex = 20
        Me.chg_DEPe.Tag = "DEP_E"
        Me.chg_DEPe.Text = "Eau"
        Me.chg_DEPe.UseVisualStyleBackColor = False
        '
        'cmbBARcb
        '
        Me.cmbBARcb.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBARcb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBARcb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBARcb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBARcb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBARcb.Location = New System.Drawing.Point(192, 126)
        Me.cmbBARcb.Name = "cmbBARcb"
        Me.cmbBARcb.Size = New System.Drawing.Size(81, 22)
        Me.cmbBARcb.TabIndex = 17
        Me.cmbBARcb.Tag = "BAR_CB"
        '
        'chg_BARcb
        '
        Me.chg_BARcb.BackColor = System.Drawing.Color.Transparent
        Me.chg_BARcb.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_BARcb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_BARcb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_BARcb.Location = New System.Drawing.Point(127, 128)
        Me.chg_BARcb.Name = "chg_BARcb"
        Me.chg_BARcb.Size = New System.Drawing.Size(49, 18)
        Me.chg_BARcb.TabIndex = 16
        Me.chg_BARcb.Tag = "BAR_CB"
        Me.chg_BARcb.Text = "bois"
        Me.chg_BARcb.UseVisualStyleBackColor = False
        '
        'cmbBARba
        '
        Me.cmbBARba.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBARba.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBARba.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBARba.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBARba.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBARba.Location = New System.Drawing.Point(192, 107)
        Me.cmbBARba.Name = "cmbBARba"
        Me.cmbBARba.Size = New System.Drawing.Size(81, 22)
        Me.cmbBARba.TabIndex = 15
        Me.cmbBARba.Tag = "BAR_BA"
        '
        'chg_BARba
        '
        Me.chg_BARba.BackColor = System.Drawing.Color.Transparent
        Me.chg_BARba.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_BARba.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_BARba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_BARba.Location = New System.Drawing.Point(127, 110)
        Me.chg_BARba.Name = "chg_BARba"
        Me.chg_BARba.Size = New System.Drawing.Size(57, 17)
        Me.chg_BARba.TabIndex = 14
        Me.chg_BARba.Tag = "BAR_BA"
        Me.chg_BARba.Text = "béton"
        Me.chg_BARba.UseVisualStyleBackColor = False
        '
        'cmbDEPt
        '
        Me.cmbDEPt.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDEPt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDEPt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDEPt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDEPt.Location = New System.Drawing.Point(192, 167)
        Me.cmbDEPt.Name = "cmbDEPt"
        Me.cmbDEPt.Size = New System.Drawing.Size(81, 22)
        Me.cmbDEPt.TabIndex = 13
        Me.cmbDEPt.Tag = "DEP_T"
        '
        'chg_DEPt
        '
        Me.chg_DEPt.BackColor = System.Drawing.Color.Transparent
        Me.chg_DEPt.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_DEPt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_DEPt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_DEPt.Location = New System.Drawing.Point(127, 169)
        Me.chg_DEPt.Name = "chg_DEPt"
        Me.chg_DEPt.Size = New System.Drawing.Size(57, 18)
        Me.chg_DEPt.TabIndex = 12
        Me.chg_DEPt.Tag = "DEP_T"
        Me.chg_DEPt.Text = "totaux"
        Me.chg_DEPt.UseVisualStyleBackColor = False
        '
        'cmbDEPv
        '
        Me.cmbDEPv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDEPv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDEPv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDEPv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDEPv.Location = New System.Drawing.Point(192, 147)
        Me.cmbDEPv.Name = "cmbDEPv"
        Me.cmbDEPv.Size = New System.Drawing.Size(81, 22)
        Me.cmbDEPv.TabIndex = 10
        Me.cmbDEPv.Tag = "DEP_V"
        '
        'cmbBARcm
        '
        Me.cmbBARcm.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBARcm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBARcm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBARcm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBARcm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBARcm.Location = New System.Drawing.Point(192, 86)
        Me.cmbBARcm.Name = "cmbBARcm"
        Me.cmbBARcm.Size = New System.Drawing.Size(81, 22)
        Me.cmbBARcm.TabIndex = 9
        Me.cmbBARcm.Tag = "BAR_CM"
        '
        'CHG_DEPv
        '
        Me.CHG_DEPv.BackColor = System.Drawing.Color.Transparent
        Me.CHG_DEPv.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_DEPv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_DEPv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_DEPv.Location = New System.Drawing.Point(127, 146)
        Me.CHG_DEPv.Name = "CHG_DEPv"
        Me.CHG_DEPv.Size = New System.Drawing.Size(65, 24)
        Me.CHG_DEPv.TabIndex = 8
        Me.CHG_DEPv.Tag = "DEP_V"
        Me.CHG_DEPv.Text = "variables"
        Me.CHG_DEPv.UseVisualStyleBackColor = False
        '
        'chg_BARcm
        '
        Me.chg_BARcm.BackColor = System.Drawing.Color.Transparent
        Me.chg_BARcm.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_BARcm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_BARcm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_BARcm.Location = New System.Drawing.Point(127, 89)
        Me.chg_BARcm.Name = "chg_BARcm"
        Me.chg_BARcm.Size = New System.Drawing.Size(57, 17)
        Me.chg_BARcm.TabIndex = 6
        Me.chg_BARcm.Tag = "BAR_CM"
        Me.chg_BARcm.Text = "métal"
        Me.chg_BARcm.UseVisualStyleBackColor = False
        '
        'CHG_NOM
        '
        Me.CHG_NOM.BackColor = System.Drawing.Color.Transparent
        Me.CHG_NOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_NOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_NOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_NOM.Location = New System.Drawing.Point(8, 50)
        Me.CHG_NOM.Name = "CHG_NOM"
        Me.CHG_NOM.Size = New System.Drawing.Size(133, 15)
        Me.CHG_NOM.TabIndex = 5
        Me.CHG_NOM.Tag = "CHG_NOM"
        Me.CHG_NOM.Text = "nom (ou ré-indicer)"
        Me.CHG_NOM.UseVisualStyleBackColor = False
        '
        'txtNom
        '
        Me.txtNom.AcceptsReturn = True
        Me.txtNom.BackColor = System.Drawing.SystemColors.Window
        Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNom.Location = New System.Drawing.Point(192, 50)
        Me.txtNom.MaxLength = 0
        Me.txtNom.Name = "txtNom"
        Me.txtNom.Size = New System.Drawing.Size(83, 20)
        Me.txtNom.TabIndex = 4
        Me.txtNom.Tag = "NOM"
        '
        'txtLST
        '
        Me.txtLST.AcceptsReturn = True
        Me.txtLST.BackColor = System.Drawing.SystemColors.Window
        Me.txtLST.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLST.Location = New System.Drawing.Point(128, 28)
        Me.txtLST.MaxLength = 0
        Me.txtLST.Name = "txtLST"
        Me.txtLST.Size = New System.Drawing.Size(147, 20)
        Me.txtLST.TabIndex = 2
        Me.txtLST.Tag = "LST"
        '
        '_chg_COEF_0
        '
        Me._chg_COEF_0.AutoSize = True
        Me._chg_COEF_0.BackColor = System.Drawing.Color.Transparent
        Me._chg_COEF_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chg_COEF_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chg_COEF_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_COEF.SetIndex(Me._chg_COEF_0, CType(0, Short))
        Me._chg_COEF_0.Location = New System.Drawing.Point(11, 253)
        Me._chg_COEF_0.Name = "_chg_COEF_0"
        Me._chg_COEF_0.Size = New System.Drawing.Size(93, 18)
        Me._chg_COEF_0.TabIndex = 1
        Me._chg_COEF_0.Tag = "CHG_COEF_2"
        Me._chg_COEF_0.Text = "Changer Coef"
        Me._chg_COEF_0.UseVisualStyleBackColor = False
        '
        '_txtCOEF_0
        '
        Me._txtCOEF_0.AcceptsReturn = True
        Me._txtCOEF_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtCOEF_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCOEF_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCOEF_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOEF.SetIndex(Me._txtCOEF_0, CType(0, Short))
        Me._txtCOEF_0.Location = New System.Drawing.Point(128, 251)
        Me._txtCOEF_0.MaxLength = 0
        Me._txtCOEF_0.Name = "_txtCOEF_0"
        Me._txtCOEF_0.Size = New System.Drawing.Size(67, 20)
        Me._txtCOEF_0.TabIndex = 0
        Me._txtCOEF_0.Tag = "COEF_1"
        Me._txtCOEF_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 14)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Déplacements"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 14)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Barres et Attaches"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 14)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Coefficients"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 14)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Calcul auto"
        '
        'imgUNDO
        '
        Me.imgUNDO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNDO.Location = New System.Drawing.Point(248, 0)
        Me.imgUNDO.Name = "imgUNDO"
        Me.imgUNDO.Size = New System.Drawing.Size(25, 25)
        Me.imgUNDO.TabIndex = 25
        Me.imgUNDO.TabStop = False
        Me.imgUNDO.Tag = "UNDO"
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(216, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 26
        Me.imgQUITTER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 27
        Me.imgVALIDER.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(64, 0)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 28
        Me.imgAPPLIQUER.TabStop = False
        '
        'lblLST
        '
        Me.lblLST.AutoSize = True
        Me.lblLST.BackColor = System.Drawing.Color.Transparent
        Me.lblLST.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLST.Location = New System.Drawing.Point(8, 28)
        Me.lblLST.Name = "lblLST"
        Me.lblLST.Size = New System.Drawing.Size(102, 14)
        Me.lblLST.TabIndex = 3
        Me.lblLST.Text = "#-599#''cmbs perso"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(127, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 29
        Me.imgAIDE.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(184, 0)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 30
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(160, 0)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 31
        Me.imgMAXI.TabStop = False
        '
        'chk_ResetFlag_CopieFromAuto
        '
        Me.chk_ResetFlag_CopieFromAuto.Location = New System.Drawing.Point(10, 182)
        Me.chk_ResetFlag_CopieFromAuto.Name = "chk_ResetFlag_CopieFromAuto"
        Me.chk_ResetFlag_CopieFromAuto.Size = New System.Drawing.Size(100, 47)
        Me.chk_ResetFlag_CopieFromAuto.TabIndex = 32
        Me.chk_ResetFlag_CopieFromAuto.Text = "supprimer ""Origine=Auto"""
        Me.chk_ResetFlag_CopieFromAuto.UseVisualStyleBackColor = True
        '
        'img_prevCOLOR
        '
        Me.img_prevCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_prevCOLOR.Location = New System.Drawing.Point(246, 232)
        Me.img_prevCOLOR.Name = "img_prevCOLOR"
        Me.img_prevCOLOR.Size = New System.Drawing.Size(10, 17)
        Me.img_prevCOLOR.TabIndex = 58
        Me.img_prevCOLOR.TabStop = False
        '
        'img_nextCOLOR
        '
        Me.img_nextCOLOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_nextCOLOR.Location = New System.Drawing.Point(262, 232)
        Me.img_nextCOLOR.Name = "img_nextCOLOR"
        Me.img_nextCOLOR.Size = New System.Drawing.Size(10, 17)
        Me.img_nextCOLOR.TabIndex = 59
        Me.img_nextCOLOR.TabStop = False
        '
        'lbl_COLOR
        '
        Me.lbl_COLOR.BackColor = System.Drawing.Color.White
        Me.lbl_COLOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_COLOR.Location = New System.Drawing.Point(184, 235)
        Me.lbl_COLOR.Name = "lbl_COLOR"
        Me.lbl_COLOR.Size = New System.Drawing.Size(56, 14)
        Me.lbl_COLOR.TabIndex = 57
        '
        'chg_Color
        '
        Me.chg_Color.AutoSize = True
        Me.chg_Color.Location = New System.Drawing.Point(115, 235)
        Me.chg_Color.Name = "chg_Color"
        Me.chg_Color.Size = New System.Drawing.Size(89, 18)
        Me.chg_Color.TabIndex = 56
        Me.chg_Color.Tag = "COLOR"
        Me.chg_Color.Text = "#-489#''Color"
        Me.chg_Color.UseVisualStyleBackColor = True
        '
        'ML_PROP_CMB
        '
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(281, 397)
        Me.Controls.Add(Me.img_prevCOLOR)
        Me.Controls.Add(Me.img_nextCOLOR)
        Me.Controls.Add(Me.lbl_COLOR)
        Me.Controls.Add(Me.chg_Color)
        Me.Controls.Add(Me.chk_ResetFlag_CopieFromAuto)
        Me.Controls.Add(Me.cmb_CHG_TOUT)
        Me.Controls.Add(Me.cmbDEPs)
        Me.Controls.Add(Me.chg_DEPs)
        Me.Controls.Add(Me.cmbDEPe)
        Me.Controls.Add(Me.chg_DEPe)
        Me.Controls.Add(Me.cmbBARcb)
        Me.Controls.Add(Me.chg_BARcb)
        Me.Controls.Add(Me.cmbBARba)
        Me.Controls.Add(Me.chg_BARba)
        Me.Controls.Add(Me.cmbDEPt)
        Me.Controls.Add(Me.chg_DEPt)
        Me.Controls.Add(Me.cmbDEPv)
        Me.Controls.Add(Me.cmbBARcm)
        Me.Controls.Add(Me.CHG_DEPv)
        Me.Controls.Add(Me.chg_BARcm)
        Me.Controls.Add(Me.CHG_NOM)
        Me.Controls.Add(Me.txtNom)
        Me.Controls.Add(Me.txtLST)
        Me.Controls.Add(Me._chg_COEF_0)
        Me.Controls.Add(Me._txtCOEF_0)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgUNDO)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.lblLST)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ML_PROP_CMB"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Tag = "PROP_CMB"
        Me.Text = "Combinaisons perso"
        CType(Me.imgUNDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chg_COEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCOEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_ResetFlag_CopieFromAuto As System.Windows.Forms.CheckBox
    Public WithEvents img_prevCOLOR As System.Windows.Forms.PictureBox
    Public WithEvents img_nextCOLOR As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_COLOR As System.Windows.Forms.Label
    Friend WithEvents chg_Color As System.Windows.Forms.CheckBox
#End Region
End Class
