<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PROP_TAB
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
	Public WithEvents imgDEFAUT As System.Windows.Forms.PictureBox
	Public WithEvents cmbAlignment As AxMSComctlLib.AxImageCombo
	Public WithEvents txtNbCar As System.Windows.Forms.TextBox
	Public WithEvents chg_NbCar As System.Windows.Forms.CheckBox
	Public WithEvents txtLargeur As System.Windows.Forms.TextBox
	Public WithEvents chg_Largeur As System.Windows.Forms.CheckBox
	Public WithEvents cmbFormat As System.Windows.Forms.ComboBox
	Public WithEvents CHG_Format As System.Windows.Forms.CheckBox
	Public WithEvents CHG_Alignment As System.Windows.Forms.CheckBox
	Public WithEvents CHG_NOM As System.Windows.Forms.CheckBox
	Public WithEvents txtNom As System.Windows.Forms.TextBox
	Public WithEvents CHG_MASQUER As System.Windows.Forms.CheckBox
	Public WithEvents cmbMASQUER As System.Windows.Forms.ComboBox
	Public WithEvents chg_Coef As System.Windows.Forms.CheckBox
	Public WithEvents txtCoef As System.Windows.Forms.TextBox
	Public WithEvents chg_Num As System.Windows.Forms.CheckBox
	Public WithEvents txtNum As System.Windows.Forms.TextBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmbSom As System.Windows.Forms.ComboBox
	Public WithEvents chg_Som As System.Windows.Forms.CheckBox
	Public WithEvents chg_Nbr As System.Windows.Forms.CheckBox
	Public WithEvents cmbNbr As System.Windows.Forms.ComboBox
	Public WithEvents chg_NbrNul As System.Windows.Forms.CheckBox
	Public WithEvents cmbNbrNul As System.Windows.Forms.ComboBox
	Public WithEvents chg_NbrNonNul As System.Windows.Forms.CheckBox
	Public WithEvents cmbNbrNonNul As System.Windows.Forms.ComboBox
	Public WithEvents chg_NbrTxt As System.Windows.Forms.CheckBox
	Public WithEvents cmbNbrTxt As System.Windows.Forms.ComboBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents cmbNumMaxAbs As System.Windows.Forms.ComboBox
	Public WithEvents chg_NumMaxAbs As System.Windows.Forms.CheckBox
	Public WithEvents cmbNumMin As System.Windows.Forms.ComboBox
	Public WithEvents chg_NumMin As System.Windows.Forms.CheckBox
	Public WithEvents cmbNumMax As System.Windows.Forms.ComboBox
	Public WithEvents chg_NumMax As System.Windows.Forms.CheckBox
	Public WithEvents chg_Max As System.Windows.Forms.CheckBox
	Public WithEvents cmbMax As System.Windows.Forms.ComboBox
	Public WithEvents chg_Min As System.Windows.Forms.CheckBox
	Public WithEvents cmbMin As System.Windows.Forms.ComboBox
	Public WithEvents chg_MaxAbs As System.Windows.Forms.CheckBox
	Public WithEvents cmbMaxAbs As System.Windows.Forms.ComboBox
	Public WithEvents cmbMinNonNul As System.Windows.Forms.ComboBox
	Public WithEvents chg_MinNonNul As System.Windows.Forms.CheckBox
	Public WithEvents chg_NumMinNonNul As System.Windows.Forms.CheckBox
	Public WithEvents cmbNumMinNonNul As System.Windows.Forms.ComboBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents cmbCOMPA As System.Windows.Forms.ComboBox
	Public WithEvents txtCOMPA As System.Windows.Forms.TextBox
	Public WithEvents cmbFTR_Aff As System.Windows.Forms.ComboBox
	Public WithEvents CHG_FTR_Aff As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblListCol As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PROP_TAB))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.imgDEFAUT = New System.Windows.Forms.PictureBox
        Me.cmbAlignment = New AxMSComctlLib.AxImageCombo
        Me.txtNbCar = New System.Windows.Forms.TextBox
        Me.chg_NbCar = New System.Windows.Forms.CheckBox
        Me.txtLargeur = New System.Windows.Forms.TextBox
        Me.chg_Largeur = New System.Windows.Forms.CheckBox
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.CHG_Format = New System.Windows.Forms.CheckBox
        Me.CHG_Alignment = New System.Windows.Forms.CheckBox
        Me.CHG_NOM = New System.Windows.Forms.CheckBox
        Me.txtNom = New System.Windows.Forms.TextBox
        Me.CHG_MASQUER = New System.Windows.Forms.CheckBox
        Me.cmbMASQUER = New System.Windows.Forms.ComboBox
        Me.chg_Coef = New System.Windows.Forms.CheckBox
        Me.txtCoef = New System.Windows.Forms.TextBox
        Me.chg_Num = New System.Windows.Forms.CheckBox
        Me.txtNum = New System.Windows.Forms.TextBox
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.cmbSom = New System.Windows.Forms.ComboBox
        Me.chg_Som = New System.Windows.Forms.CheckBox
        Me.chg_Nbr = New System.Windows.Forms.CheckBox
        Me.cmbNbr = New System.Windows.Forms.ComboBox
        Me.chg_NbrNul = New System.Windows.Forms.CheckBox
        Me.cmbNbrNul = New System.Windows.Forms.ComboBox
        Me.chg_NbrNonNul = New System.Windows.Forms.CheckBox
        Me.cmbNbrNonNul = New System.Windows.Forms.ComboBox
        Me.chg_NbrTxt = New System.Windows.Forms.CheckBox
        Me.cmbNbrTxt = New System.Windows.Forms.ComboBox
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.cmbNumMaxAbs = New System.Windows.Forms.ComboBox
        Me.chg_NumMaxAbs = New System.Windows.Forms.CheckBox
        Me.cmbNumMin = New System.Windows.Forms.ComboBox
        Me.chg_NumMin = New System.Windows.Forms.CheckBox
        Me.cmbNumMax = New System.Windows.Forms.ComboBox
        Me.chg_NumMax = New System.Windows.Forms.CheckBox
        Me.chg_Max = New System.Windows.Forms.CheckBox
        Me.cmbMax = New System.Windows.Forms.ComboBox
        Me.chg_Min = New System.Windows.Forms.CheckBox
        Me.cmbMin = New System.Windows.Forms.ComboBox
        Me.chg_MaxAbs = New System.Windows.Forms.CheckBox
        Me.cmbMaxAbs = New System.Windows.Forms.ComboBox
        Me.cmbMinNonNul = New System.Windows.Forms.ComboBox
        Me.chg_MinNonNul = New System.Windows.Forms.CheckBox
        Me.chg_NumMinNonNul = New System.Windows.Forms.CheckBox
        Me.cmbNumMinNonNul = New System.Windows.Forms.ComboBox
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.cmbCOMPA = New System.Windows.Forms.ComboBox
        Me.txtCOMPA = New System.Windows.Forms.TextBox
        Me.cmbFTR_Aff = New System.Windows.Forms.ComboBox
        Me.CHG_FTR_Aff = New System.Windows.Forms.CheckBox
        Me.lblListCol = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.imgDEFAUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAlignment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(3, 56)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(305, 286)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.imgDEFAUT)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbAlignment)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtNbCar)
        Me._SSTab1_TabPage0.Controls.Add(Me.chg_NbCar)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtLargeur)
        Me._SSTab1_TabPage0.Controls.Add(Me.chg_Largeur)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbFormat)
        Me._SSTab1_TabPage0.Controls.Add(Me.CHG_Format)
        Me._SSTab1_TabPage0.Controls.Add(Me.CHG_Alignment)
        Me._SSTab1_TabPage0.Controls.Add(Me.CHG_NOM)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtNom)
        Me._SSTab1_TabPage0.Controls.Add(Me.CHG_MASQUER)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbMASQUER)
        Me._SSTab1_TabPage0.Controls.Add(Me.chg_Coef)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtCoef)
        Me._SSTab1_TabPage0.Controls.Add(Me.chg_Num)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtNum)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(297, 260)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-365#''Aff"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'imgDEFAUT
        '
        Me.imgDEFAUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDEFAUT.Location = New System.Drawing.Point(263, 122)
        Me.imgDEFAUT.Name = "imgDEFAUT"
        Me.imgDEFAUT.Size = New System.Drawing.Size(25, 25)
        Me.imgDEFAUT.TabIndex = 0
        Me.imgDEFAUT.TabStop = False
        '
        'cmbAlignment
        '
        Me.cmbAlignment.Location = New System.Drawing.Point(151, 34)
        Me.cmbAlignment.Name = "cmbAlignment"
        Me.cmbAlignment.OcxState = CType(resources.GetObject("cmbAlignment.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cmbAlignment.Size = New System.Drawing.Size(121, 23)
        Me.cmbAlignment.TabIndex = 12
        '
        'txtNbCar
        '
        Me.txtNbCar.AcceptsReturn = True
        Me.txtNbCar.BackColor = System.Drawing.SystemColors.Window
        Me.txtNbCar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNbCar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbCar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNbCar.Location = New System.Drawing.Point(151, 132)
        Me.txtNbCar.MaxLength = 0
        Me.txtNbCar.Name = "txtNbCar"
        Me.txtNbCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNbCar.Size = New System.Drawing.Size(105, 20)
        Me.txtNbCar.TabIndex = 1
        '
        'chg_NbCar
        '
        Me.chg_NbCar.AutoSize = True
        Me.chg_NbCar.BackColor = System.Drawing.Color.Transparent
        Me.chg_NbCar.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NbCar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NbCar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NbCar.Location = New System.Drawing.Point(7, 135)
        Me.chg_NbCar.Name = "chg_NbCar"
        Me.chg_NbCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NbCar.Size = New System.Drawing.Size(134, 18)
        Me.chg_NbCar.TabIndex = 2
        Me.chg_NbCar.Text = "Nombre de caractères"
        Me.chg_NbCar.UseVisualStyleBackColor = False
        '
        'txtLargeur
        '
        Me.txtLargeur.AcceptsReturn = True
        Me.txtLargeur.BackColor = System.Drawing.SystemColors.Window
        Me.txtLargeur.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLargeur.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLargeur.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLargeur.Location = New System.Drawing.Point(151, 110)
        Me.txtLargeur.MaxLength = 0
        Me.txtLargeur.Name = "txtLargeur"
        Me.txtLargeur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLargeur.Size = New System.Drawing.Size(105, 20)
        Me.txtLargeur.TabIndex = 3
        '
        'chg_Largeur
        '
        Me.chg_Largeur.AutoSize = True
        Me.chg_Largeur.BackColor = System.Drawing.Color.Transparent
        Me.chg_Largeur.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Largeur.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Largeur.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Largeur.Location = New System.Drawing.Point(7, 112)
        Me.chg_Largeur.Name = "chg_Largeur"
        Me.chg_Largeur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Largeur.Size = New System.Drawing.Size(134, 18)
        Me.chg_Largeur.TabIndex = 4
        Me.chg_Largeur.Text = "#-715# (twip)''Largeur"
        Me.chg_Largeur.UseVisualStyleBackColor = False
        '
        'cmbFormat
        '
        Me.cmbFormat.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFormat.Location = New System.Drawing.Point(151, 86)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFormat.Size = New System.Drawing.Size(121, 22)
        Me.cmbFormat.TabIndex = 5
        '
        'CHG_Format
        '
        Me.CHG_Format.AutoSize = True
        Me.CHG_Format.BackColor = System.Drawing.Color.Transparent
        Me.CHG_Format.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_Format.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_Format.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_Format.Location = New System.Drawing.Point(7, 88)
        Me.CHG_Format.Name = "CHG_Format"
        Me.CHG_Format.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHG_Format.Size = New System.Drawing.Size(116, 18)
        Me.CHG_Format.TabIndex = 6
        Me.CHG_Format.Text = "Format d'affichage"
        Me.CHG_Format.UseVisualStyleBackColor = False
        '
        'CHG_Alignment
        '
        Me.CHG_Alignment.AutoSize = True
        Me.CHG_Alignment.BackColor = System.Drawing.Color.Transparent
        Me.CHG_Alignment.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_Alignment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_Alignment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_Alignment.Location = New System.Drawing.Point(7, 35)
        Me.CHG_Alignment.Name = "CHG_Alignment"
        Me.CHG_Alignment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHG_Alignment.Size = New System.Drawing.Size(79, 18)
        Me.CHG_Alignment.TabIndex = 7
        Me.CHG_Alignment.Text = "Alignement"
        Me.CHG_Alignment.UseVisualStyleBackColor = False
        '
        'CHG_NOM
        '
        Me.CHG_NOM.AutoSize = True
        Me.CHG_NOM.BackColor = System.Drawing.Color.Transparent
        Me.CHG_NOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_NOM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_NOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_NOM.Location = New System.Drawing.Point(7, 66)
        Me.CHG_NOM.Name = "CHG_NOM"
        Me.CHG_NOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHG_NOM.Size = New System.Drawing.Size(85, 18)
        Me.CHG_NOM.TabIndex = 8
        Me.CHG_NOM.Text = "#-848#''Titre"
        Me.CHG_NOM.UseVisualStyleBackColor = False
        '
        'txtNom
        '
        Me.txtNom.AcceptsReturn = True
        Me.txtNom.BackColor = System.Drawing.SystemColors.Window
        Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNom.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNom.Location = New System.Drawing.Point(111, 63)
        Me.txtNom.MaxLength = 0
        Me.txtNom.Name = "txtNom"
        Me.txtNom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNom.Size = New System.Drawing.Size(177, 20)
        Me.txtNom.TabIndex = 9
        '
        'CHG_MASQUER
        '
        Me.CHG_MASQUER.AutoSize = True
        Me.CHG_MASQUER.BackColor = System.Drawing.Color.Transparent
        Me.CHG_MASQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_MASQUER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_MASQUER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_MASQUER.Location = New System.Drawing.Point(7, 12)
        Me.CHG_MASQUER.Name = "CHG_MASQUER"
        Me.CHG_MASQUER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHG_MASQUER.Size = New System.Drawing.Size(106, 18)
        Me.CHG_MASQUER.TabIndex = 10
        Me.CHG_MASQUER.Tag = "CHG_MASQUER"
        Me.CHG_MASQUER.Text = "#-435#''Masquer"
        Me.CHG_MASQUER.UseVisualStyleBackColor = False
        '
        'cmbMASQUER
        '
        Me.cmbMASQUER.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMASQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMASQUER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMASQUER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMASQUER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMASQUER.Location = New System.Drawing.Point(151, 10)
        Me.cmbMASQUER.Name = "cmbMASQUER"
        Me.cmbMASQUER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMASQUER.Size = New System.Drawing.Size(121, 22)
        Me.cmbMASQUER.TabIndex = 11
        Me.cmbMASQUER.Tag = "MASQUER"
        '
        'chg_Coef
        '
        Me.chg_Coef.AutoSize = True
        Me.chg_Coef.BackColor = System.Drawing.Color.Transparent
        Me.chg_Coef.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Coef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Coef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Coef.Location = New System.Drawing.Point(7, 157)
        Me.chg_Coef.Name = "chg_Coef"
        Me.chg_Coef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Coef.Size = New System.Drawing.Size(156, 18)
        Me.chg_Coef.TabIndex = 15
        Me.chg_Coef.Text = "#-827# (unités)''Coefficient"
        Me.chg_Coef.UseVisualStyleBackColor = False
        '
        'txtCoef
        '
        Me.txtCoef.AcceptsReturn = True
        Me.txtCoef.BackColor = System.Drawing.SystemColors.Window
        Me.txtCoef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCoef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCoef.Location = New System.Drawing.Point(151, 154)
        Me.txtCoef.MaxLength = 0
        Me.txtCoef.Name = "txtCoef"
        Me.txtCoef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCoef.Size = New System.Drawing.Size(105, 20)
        Me.txtCoef.TabIndex = 16
        '
        'chg_Num
        '
        Me.chg_Num.AutoSize = True
        Me.chg_Num.BackColor = System.Drawing.Color.Transparent
        Me.chg_Num.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Num.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Num.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Num.Location = New System.Drawing.Point(7, 179)
        Me.chg_Num.Name = "chg_Num"
        Me.chg_Num.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Num.Size = New System.Drawing.Size(62, 18)
        Me.chg_Num.TabIndex = 43
        Me.chg_Num.Text = "Check1"
        Me.chg_Num.UseVisualStyleBackColor = False
        '
        'txtNum
        '
        Me.txtNum.AcceptsReturn = True
        Me.txtNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNum.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNum.Location = New System.Drawing.Point(151, 176)
        Me.txtNum.MaxLength = 0
        Me.txtNum.Name = "txtNum"
        Me.txtNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNum.Size = New System.Drawing.Size(105, 20)
        Me.txtNum.TabIndex = 44
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbSom)
        Me._SSTab1_TabPage1.Controls.Add(Me.chg_Som)
        Me._SSTab1_TabPage1.Controls.Add(Me.chg_Nbr)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbNbr)
        Me._SSTab1_TabPage1.Controls.Add(Me.chg_NbrNul)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbNbrNul)
        Me._SSTab1_TabPage1.Controls.Add(Me.chg_NbrNonNul)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbNbrNonNul)
        Me._SSTab1_TabPage1.Controls.Add(Me.chg_NbrTxt)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbNbrTxt)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(297, 260)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Comptage"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'cmbSom
        '
        Me.cmbSom.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSom.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSom.Location = New System.Drawing.Point(149, 106)
        Me.cmbSom.Name = "cmbSom"
        Me.cmbSom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSom.Size = New System.Drawing.Size(121, 22)
        Me.cmbSom.TabIndex = 26
        '
        'chg_Som
        '
        Me.chg_Som.AutoSize = True
        Me.chg_Som.BackColor = System.Drawing.Color.Transparent
        Me.chg_Som.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Som.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Som.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Som.Location = New System.Drawing.Point(13, 109)
        Me.chg_Som.Name = "chg_Som"
        Me.chg_Som.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Som.Size = New System.Drawing.Size(61, 18)
        Me.chg_Som.TabIndex = 25
        Me.chg_Som.Text = "Somme"
        Me.chg_Som.UseVisualStyleBackColor = False
        '
        'chg_Nbr
        '
        Me.chg_Nbr.AutoSize = True
        Me.chg_Nbr.BackColor = System.Drawing.Color.Transparent
        Me.chg_Nbr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Nbr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Nbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Nbr.Location = New System.Drawing.Point(13, 13)
        Me.chg_Nbr.Name = "chg_Nbr"
        Me.chg_Nbr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Nbr.Size = New System.Drawing.Size(63, 18)
        Me.chg_Nbr.TabIndex = 24
        Me.chg_Nbr.Text = "Nombre"
        Me.chg_Nbr.UseVisualStyleBackColor = False
        '
        'cmbNbr
        '
        Me.cmbNbr.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbr.Location = New System.Drawing.Point(149, 10)
        Me.cmbNbr.Name = "cmbNbr"
        Me.cmbNbr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbr.Size = New System.Drawing.Size(121, 22)
        Me.cmbNbr.TabIndex = 23
        '
        'chg_NbrNul
        '
        Me.chg_NbrNul.AutoSize = True
        Me.chg_NbrNul.BackColor = System.Drawing.Color.Transparent
        Me.chg_NbrNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NbrNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NbrNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NbrNul.Location = New System.Drawing.Point(13, 33)
        Me.chg_NbrNul.Name = "chg_NbrNul"
        Me.chg_NbrNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NbrNul.Size = New System.Drawing.Size(87, 18)
        Me.chg_NbrNul.TabIndex = 22
        Me.chg_NbrNul.Text = "Nombre Nuls"
        Me.chg_NbrNul.UseVisualStyleBackColor = False
        '
        'cmbNbrNul
        '
        Me.cmbNbrNul.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbrNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbrNul.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbrNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbrNul.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbrNul.Location = New System.Drawing.Point(149, 34)
        Me.cmbNbrNul.Name = "cmbNbrNul"
        Me.cmbNbrNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbrNul.Size = New System.Drawing.Size(121, 22)
        Me.cmbNbrNul.TabIndex = 21
        '
        'chg_NbrNonNul
        '
        Me.chg_NbrNonNul.AutoSize = True
        Me.chg_NbrNonNul.BackColor = System.Drawing.Color.Transparent
        Me.chg_NbrNonNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NbrNonNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NbrNonNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NbrNonNul.Location = New System.Drawing.Point(13, 61)
        Me.chg_NbrNonNul.Name = "chg_NbrNonNul"
        Me.chg_NbrNonNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NbrNonNul.Size = New System.Drawing.Size(109, 18)
        Me.chg_NbrNonNul.TabIndex = 20
        Me.chg_NbrNonNul.Text = "Nombre Non Nuls"
        Me.chg_NbrNonNul.UseVisualStyleBackColor = False
        '
        'cmbNbrNonNul
        '
        Me.cmbNbrNonNul.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbrNonNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbrNonNul.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbrNonNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbrNonNul.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbrNonNul.Location = New System.Drawing.Point(149, 58)
        Me.cmbNbrNonNul.Name = "cmbNbrNonNul"
        Me.cmbNbrNonNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbrNonNul.Size = New System.Drawing.Size(121, 22)
        Me.cmbNbrNonNul.TabIndex = 19
        '
        'chg_NbrTxt
        '
        Me.chg_NbrTxt.AutoSize = True
        Me.chg_NbrTxt.BackColor = System.Drawing.Color.Transparent
        Me.chg_NbrTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NbrTxt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NbrTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NbrTxt.Location = New System.Drawing.Point(13, 85)
        Me.chg_NbrTxt.Name = "chg_NbrTxt"
        Me.chg_NbrTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NbrTxt.Size = New System.Drawing.Size(98, 18)
        Me.chg_NbrTxt.TabIndex = 18
        Me.chg_NbrTxt.Text = "Nombre Textes"
        Me.chg_NbrTxt.UseVisualStyleBackColor = False
        '
        'cmbNbrTxt
        '
        Me.cmbNbrTxt.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbrTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbrTxt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbrTxt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbrTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbrTxt.Location = New System.Drawing.Point(149, 82)
        Me.cmbNbrTxt.Name = "cmbNbrTxt"
        Me.cmbNbrTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbrTxt.Size = New System.Drawing.Size(121, 22)
        Me.cmbNbrTxt.TabIndex = 17
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbNumMaxAbs)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_NumMaxAbs)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbNumMin)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_NumMin)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbNumMax)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_NumMax)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_Max)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbMax)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_Min)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbMin)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_MaxAbs)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbMaxAbs)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbMinNonNul)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_MinNonNul)
        Me._SSTab1_TabPage2.Controls.Add(Me.chg_NumMinNonNul)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbNumMinNonNul)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(297, 260)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Recherche"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'cmbNumMaxAbs
        '
        Me.cmbNumMaxAbs.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumMaxAbs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumMaxAbs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumMaxAbs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumMaxAbs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumMaxAbs.Location = New System.Drawing.Point(162, 132)
        Me.cmbNumMaxAbs.Name = "cmbNumMaxAbs"
        Me.cmbNumMaxAbs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumMaxAbs.Size = New System.Drawing.Size(121, 22)
        Me.cmbNumMaxAbs.TabIndex = 42
        '
        'chg_NumMaxAbs
        '
        Me.chg_NumMaxAbs.AutoSize = True
        Me.chg_NumMaxAbs.BackColor = System.Drawing.Color.Transparent
        Me.chg_NumMaxAbs.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NumMaxAbs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NumMaxAbs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NumMaxAbs.Location = New System.Drawing.Point(10, 132)
        Me.chg_NumMaxAbs.Name = "chg_NumMaxAbs"
        Me.chg_NumMaxAbs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NumMaxAbs.Size = New System.Drawing.Size(130, 18)
        Me.chg_NumMaxAbs.TabIndex = 41
        Me.chg_NumMaxAbs.Text = "Num Maximum Absolu"
        Me.chg_NumMaxAbs.UseVisualStyleBackColor = False
        '
        'cmbNumMin
        '
        Me.cmbNumMin.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumMin.Location = New System.Drawing.Point(162, 84)
        Me.cmbNumMin.Name = "cmbNumMin"
        Me.cmbNumMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumMin.Size = New System.Drawing.Size(121, 22)
        Me.cmbNumMin.TabIndex = 40
        '
        'chg_NumMin
        '
        Me.chg_NumMin.AutoSize = True
        Me.chg_NumMin.BackColor = System.Drawing.Color.Transparent
        Me.chg_NumMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NumMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NumMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NumMin.Location = New System.Drawing.Point(10, 84)
        Me.chg_NumMin.Name = "chg_NumMin"
        Me.chg_NumMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NumMin.Size = New System.Drawing.Size(90, 18)
        Me.chg_NumMin.TabIndex = 39
        Me.chg_NumMin.Text = "Num Minimum"
        Me.chg_NumMin.UseVisualStyleBackColor = False
        '
        'cmbNumMax
        '
        Me.cmbNumMax.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumMax.Location = New System.Drawing.Point(162, 36)
        Me.cmbNumMax.Name = "cmbNumMax"
        Me.cmbNumMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumMax.Size = New System.Drawing.Size(121, 22)
        Me.cmbNumMax.TabIndex = 38
        '
        'chg_NumMax
        '
        Me.chg_NumMax.AutoSize = True
        Me.chg_NumMax.BackColor = System.Drawing.Color.Transparent
        Me.chg_NumMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NumMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NumMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NumMax.Location = New System.Drawing.Point(10, 36)
        Me.chg_NumMax.Name = "chg_NumMax"
        Me.chg_NumMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NumMax.Size = New System.Drawing.Size(94, 18)
        Me.chg_NumMax.TabIndex = 37
        Me.chg_NumMax.Text = "Num Maximum"
        Me.chg_NumMax.UseVisualStyleBackColor = False
        '
        'chg_Max
        '
        Me.chg_Max.AutoSize = True
        Me.chg_Max.BackColor = System.Drawing.Color.Transparent
        Me.chg_Max.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Max.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Max.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Max.Location = New System.Drawing.Point(10, 12)
        Me.chg_Max.Name = "chg_Max"
        Me.chg_Max.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Max.Size = New System.Drawing.Size(70, 18)
        Me.chg_Max.TabIndex = 36
        Me.chg_Max.Text = "Maximum"
        Me.chg_Max.UseVisualStyleBackColor = False
        '
        'cmbMax
        '
        Me.cmbMax.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMax.Location = New System.Drawing.Point(162, 12)
        Me.cmbMax.Name = "cmbMax"
        Me.cmbMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMax.Size = New System.Drawing.Size(121, 22)
        Me.cmbMax.TabIndex = 35
        '
        'chg_Min
        '
        Me.chg_Min.AutoSize = True
        Me.chg_Min.BackColor = System.Drawing.Color.Transparent
        Me.chg_Min.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Min.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Min.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Min.Location = New System.Drawing.Point(10, 60)
        Me.chg_Min.Name = "chg_Min"
        Me.chg_Min.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Min.Size = New System.Drawing.Size(66, 18)
        Me.chg_Min.TabIndex = 34
        Me.chg_Min.Text = "Minimum"
        Me.chg_Min.UseVisualStyleBackColor = False
        '
        'cmbMin
        '
        Me.cmbMin.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMin.Location = New System.Drawing.Point(162, 60)
        Me.cmbMin.Name = "cmbMin"
        Me.cmbMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMin.Size = New System.Drawing.Size(121, 22)
        Me.cmbMin.TabIndex = 33
        '
        'chg_MaxAbs
        '
        Me.chg_MaxAbs.AutoSize = True
        Me.chg_MaxAbs.BackColor = System.Drawing.Color.Transparent
        Me.chg_MaxAbs.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_MaxAbs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_MaxAbs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_MaxAbs.Location = New System.Drawing.Point(10, 108)
        Me.chg_MaxAbs.Name = "chg_MaxAbs"
        Me.chg_MaxAbs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_MaxAbs.Size = New System.Drawing.Size(105, 18)
        Me.chg_MaxAbs.TabIndex = 32
        Me.chg_MaxAbs.Text = "Maximum absolu"
        Me.chg_MaxAbs.UseVisualStyleBackColor = False
        '
        'cmbMaxAbs
        '
        Me.cmbMaxAbs.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMaxAbs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMaxAbs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaxAbs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaxAbs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMaxAbs.Location = New System.Drawing.Point(162, 108)
        Me.cmbMaxAbs.Name = "cmbMaxAbs"
        Me.cmbMaxAbs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMaxAbs.Size = New System.Drawing.Size(121, 22)
        Me.cmbMaxAbs.TabIndex = 31
        '
        'cmbMinNonNul
        '
        Me.cmbMinNonNul.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMinNonNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMinNonNul.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinNonNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMinNonNul.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMinNonNul.Location = New System.Drawing.Point(162, 156)
        Me.cmbMinNonNul.Name = "cmbMinNonNul"
        Me.cmbMinNonNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMinNonNul.Size = New System.Drawing.Size(121, 22)
        Me.cmbMinNonNul.TabIndex = 30
        '
        'chg_MinNonNul
        '
        Me.chg_MinNonNul.AutoSize = True
        Me.chg_MinNonNul.BackColor = System.Drawing.Color.Transparent
        Me.chg_MinNonNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_MinNonNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_MinNonNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_MinNonNul.Location = New System.Drawing.Point(10, 156)
        Me.chg_MinNonNul.Name = "chg_MinNonNul"
        Me.chg_MinNonNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_MinNonNul.Size = New System.Drawing.Size(106, 18)
        Me.chg_MinNonNul.TabIndex = 29
        Me.chg_MinNonNul.Text = "Minimum Non Nul"
        Me.chg_MinNonNul.UseVisualStyleBackColor = False
        '
        'chg_NumMinNonNul
        '
        Me.chg_NumMinNonNul.AutoSize = True
        Me.chg_NumMinNonNul.BackColor = System.Drawing.Color.Transparent
        Me.chg_NumMinNonNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_NumMinNonNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_NumMinNonNul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_NumMinNonNul.Location = New System.Drawing.Point(10, 180)
        Me.chg_NumMinNonNul.Name = "chg_NumMinNonNul"
        Me.chg_NumMinNonNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_NumMinNonNul.Size = New System.Drawing.Size(130, 18)
        Me.chg_NumMinNonNul.TabIndex = 28
        Me.chg_NumMinNonNul.Text = "Num Minimum Non Nul"
        Me.chg_NumMinNonNul.UseVisualStyleBackColor = False
        '
        'cmbNumMinNonNul
        '
        Me.cmbNumMinNonNul.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNumMinNonNul.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNumMinNonNul.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumMinNonNul.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumMinNonNul.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNumMinNonNul.Location = New System.Drawing.Point(162, 180)
        Me.cmbNumMinNonNul.Name = "cmbNumMinNonNul"
        Me.cmbNumMinNonNul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNumMinNonNul.Size = New System.Drawing.Size(121, 22)
        Me.cmbNumMinNonNul.TabIndex = 27
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbCOMPA)
        Me._SSTab1_TabPage3.Controls.Add(Me.txtCOMPA)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbFTR_Aff)
        Me._SSTab1_TabPage3.Controls.Add(Me.CHG_FTR_Aff)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(297, 260)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-697#''Filtre"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        'cmbCOMPA
        '
        Me.cmbCOMPA.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCOMPA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCOMPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOMPA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOMPA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCOMPA.Location = New System.Drawing.Point(73, 32)
        Me.cmbCOMPA.Name = "cmbCOMPA"
        Me.cmbCOMPA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCOMPA.Size = New System.Drawing.Size(129, 22)
        Me.cmbCOMPA.TabIndex = 48
        '
        'txtCOMPA
        '
        Me.txtCOMPA.AcceptsReturn = True
        Me.txtCOMPA.BackColor = System.Drawing.SystemColors.Window
        Me.txtCOMPA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCOMPA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOMPA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOMPA.Location = New System.Drawing.Point(209, 32)
        Me.txtCOMPA.MaxLength = 0
        Me.txtCOMPA.Name = "txtCOMPA"
        Me.txtCOMPA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCOMPA.Size = New System.Drawing.Size(81, 20)
        Me.txtCOMPA.TabIndex = 47
        '
        'cmbFTR_Aff
        '
        Me.cmbFTR_Aff.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFTR_Aff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFTR_Aff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFTR_Aff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFTR_Aff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFTR_Aff.Location = New System.Drawing.Point(105, 8)
        Me.cmbFTR_Aff.Name = "cmbFTR_Aff"
        Me.cmbFTR_Aff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFTR_Aff.Size = New System.Drawing.Size(97, 22)
        Me.cmbFTR_Aff.TabIndex = 46
        '
        'CHG_FTR_Aff
        '
        Me.CHG_FTR_Aff.AutoSize = True
        Me.CHG_FTR_Aff.BackColor = System.Drawing.Color.Transparent
        Me.CHG_FTR_Aff.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHG_FTR_Aff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHG_FTR_Aff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHG_FTR_Aff.Location = New System.Drawing.Point(3, 10)
        Me.CHG_FTR_Aff.Name = "CHG_FTR_Aff"
        Me.CHG_FTR_Aff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHG_FTR_Aff.Size = New System.Drawing.Size(104, 18)
        Me.CHG_FTR_Aff.TabIndex = 45
        Me.CHG_FTR_Aff.Text = "#-500#''Afficher"
        Me.CHG_FTR_Aff.UseVisualStyleBackColor = False
        '
        'lblListCol
        '
        Me.lblListCol.BackColor = System.Drawing.Color.Transparent
        Me.lblListCol.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblListCol.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblListCol.Location = New System.Drawing.Point(8, 56)
        Me.lblListCol.Name = "lblListCol"
        Me.lblListCol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListCol.Size = New System.Drawing.Size(297, 41)
        Me.lblListCol.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(51, 14)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "colonnes"
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(216, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 15
        Me.imgQUITTER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 16
        Me.imgVALIDER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(128, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 17
        Me.imgAIDE.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(184, 0)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 18
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(160, 0)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 19
        Me.imgMAXI.TabStop = False
        '
        'PROP_TAB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(309, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.lblListCol)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PROP_TAB"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "PROP_TAB_3"
        Me.Text = "#-461#/#-710#''Propriétés Table"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.imgDEFAUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAlignment, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
