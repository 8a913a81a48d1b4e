<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PROP_MAT
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents txtNomExport As System.Windows.Forms.TextBox
	Public WithEvents chkNomExport As System.Windows.Forms.CheckBox
    Public WithEvents cmbPrix_Mode As System.Windows.Forms.ComboBox
    Public WithEvents txtPrix As System.Windows.Forms.TextBox
	Public WithEvents chkPrix As System.Windows.Forms.CheckBox
	Public dlgCOLORColor As System.Windows.Forms.ColorDialog
	Public WithEvents chg_color As System.Windows.Forms.CheckBox
	Public WithEvents txtCDIL As System.Windows.Forms.TextBox
	Public WithEvents chkCDIL As System.Windows.Forms.CheckBox
	Public WithEvents TXTFU As System.Windows.Forms.TextBox
	Public WithEvents chkFU As System.Windows.Forms.CheckBox
	Public WithEvents txtFY As System.Windows.Forms.TextBox
	Public WithEvents chkFY As System.Windows.Forms.CheckBox
	Public WithEvents txtG As System.Windows.Forms.TextBox
	Public WithEvents chkG As System.Windows.Forms.CheckBox
	Public WithEvents txtE As System.Windows.Forms.TextBox
	Public WithEvents chkE As System.Windows.Forms.CheckBox
	Public WithEvents txtD As System.Windows.Forms.TextBox
	Public WithEvents chkD As System.Windows.Forms.CheckBox
	Public WithEvents chkTYP As System.Windows.Forms.CheckBox
	Public WithEvents cmbTYP As System.Windows.Forms.ComboBox
	Public WithEvents txtNom As System.Windows.Forms.TextBox
	Public WithEvents lblLstFy As System.Windows.Forms.Label
	Public WithEvents LstFY As System.Windows.Forms.Label
	Public WithEvents lblNomExport As System.Windows.Forms.Label
	Public WithEvents lblPrix As System.Windows.Forms.Label
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents lblFU As System.Windows.Forms.Label
	Public WithEvents lblCOULEUR As System.Windows.Forms.Label
	Public WithEvents lblDIL As System.Windows.Forms.Label
	Public WithEvents lblFY As System.Windows.Forms.Label
	Public WithEvents lblG As System.Windows.Forms.Label
	Public WithEvents lblE As System.Windows.Forms.Label
	Public WithEvents lblD As System.Windows.Forms.Label
	Public WithEvents lblTYP As System.Windows.Forms.Label
	Public WithEvents prop_color As System.Windows.Forms.Label
	Public WithEvents lblU_CDIL As System.Windows.Forms.Label
	Public WithEvents _urtf_prs_3 As System.Windows.Forms.Label
	Public WithEvents _urtf_prs_2 As System.Windows.Forms.Label
	Public WithEvents _urtf_prs_1 As System.Windows.Forms.Label
	Public WithEvents _urtf_prs_0 As System.Windows.Forms.Label
	Public WithEvents lblU_D As System.Windows.Forms.Label
	Public WithEvents lblNom As System.Windows.Forms.Label
	Public WithEvents txtNum As System.Windows.Forms.Label
	Public WithEvents lblNumGam As System.Windows.Forms.Label
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents urtf_prs As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents lblEC3 As System.Windows.Forms.Label
    Friend WithEvents chkEC3Standard As System.Windows.Forms.CheckBox
    Friend WithEvents lblEC3Standard As System.Windows.Forms.Label
    Friend WithEvents cmbEC3Standard As System.Windows.Forms.ComboBox
    Friend WithEvents lblEC3Code As System.Windows.Forms.Label
    Friend WithEvents cmbEC3Code As System.Windows.Forms.ComboBox
    Friend WithEvents chkEC3Code As System.Windows.Forms.CheckBox
    Friend WithEvents chkMASK As System.Windows.Forms.CheckBox
    Friend WithEvents lblMASK As System.Windows.Forms.Label
    Friend WithEvents cmbMASK As System.Windows.Forms.ComboBox
    Public WithEvents img_prevCOLOR As System.Windows.Forms.PictureBox
    Public WithEvents img_nextCOLOR As System.Windows.Forms.PictureBox

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lblLstFy = New System.Windows.Forms.Label()
		Me.LstFY = New System.Windows.Forms.Label()
		Me.txtNomExport = New System.Windows.Forms.TextBox()
		Me.chkNomExport = New System.Windows.Forms.CheckBox()
		Me.cmbPrix_Mode = New System.Windows.Forms.ComboBox()
		Me.txtPrix = New System.Windows.Forms.TextBox()
		Me.chkPrix = New System.Windows.Forms.CheckBox()
		Me.dlgCOLORColor = New System.Windows.Forms.ColorDialog()
		Me.chg_color = New System.Windows.Forms.CheckBox()
		Me.txtCDIL = New System.Windows.Forms.TextBox()
		Me.chkCDIL = New System.Windows.Forms.CheckBox()
		Me.TXTFU = New System.Windows.Forms.TextBox()
		Me.chkFU = New System.Windows.Forms.CheckBox()
		Me.txtFY = New System.Windows.Forms.TextBox()
		Me.chkFY = New System.Windows.Forms.CheckBox()
		Me.txtG = New System.Windows.Forms.TextBox()
		Me.chkG = New System.Windows.Forms.CheckBox()
		Me.txtE = New System.Windows.Forms.TextBox()
		Me.chkE = New System.Windows.Forms.CheckBox()
		Me.txtD = New System.Windows.Forms.TextBox()
		Me.chkD = New System.Windows.Forms.CheckBox()
		Me.chkTYP = New System.Windows.Forms.CheckBox()
		Me.cmbTYP = New System.Windows.Forms.ComboBox()
		Me.txtNom = New System.Windows.Forms.TextBox()
		Me.lblNomExport = New System.Windows.Forms.Label()
		Me.lblPrix = New System.Windows.Forms.Label()
		Me.imgAIDE = New System.Windows.Forms.PictureBox()
		Me.lblFU = New System.Windows.Forms.Label()
		Me.lblCOULEUR = New System.Windows.Forms.Label()
		Me.lblDIL = New System.Windows.Forms.Label()
		Me.lblFY = New System.Windows.Forms.Label()
		Me.lblG = New System.Windows.Forms.Label()
		Me.lblE = New System.Windows.Forms.Label()
		Me.lblD = New System.Windows.Forms.Label()
		Me.lblTYP = New System.Windows.Forms.Label()
		Me.prop_color = New System.Windows.Forms.Label()
		Me.lblU_CDIL = New System.Windows.Forms.Label()
		Me._urtf_prs_3 = New System.Windows.Forms.Label()
		Me._urtf_prs_2 = New System.Windows.Forms.Label()
		Me._urtf_prs_1 = New System.Windows.Forms.Label()
		Me._urtf_prs_0 = New System.Windows.Forms.Label()
		Me.lblU_D = New System.Windows.Forms.Label()
		Me.lblNom = New System.Windows.Forms.Label()
		Me.txtNum = New System.Windows.Forms.Label()
		Me.lblNumGam = New System.Windows.Forms.Label()
		Me.imgVALIDER = New System.Windows.Forms.PictureBox()
		Me.imgQUITTER = New System.Windows.Forms.PictureBox()
		Me.urtf_prs = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblEC3 = New System.Windows.Forms.Label()
		Me.chkEC3Standard = New System.Windows.Forms.CheckBox()
		Me.lblEC3Standard = New System.Windows.Forms.Label()
		Me.cmbEC3Standard = New System.Windows.Forms.ComboBox()
		Me.lblEC3Code = New System.Windows.Forms.Label()
		Me.cmbEC3Code = New System.Windows.Forms.ComboBox()
		Me.chkEC3Code = New System.Windows.Forms.CheckBox()
		Me.chkMASK = New System.Windows.Forms.CheckBox()
		Me.lblMASK = New System.Windows.Forms.Label()
		Me.cmbMASK = New System.Windows.Forms.ComboBox()
		Me.img_prevCOLOR = New System.Windows.Forms.PictureBox()
		Me.img_nextCOLOR = New System.Windows.Forms.PictureBox()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblLstFy
		'
		Me.lblLstFy.AutoSize = True
		Me.lblLstFy.BackColor = System.Drawing.Color.Transparent
		Me.lblLstFy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLstFy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLstFy.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLstFy.Location = New System.Drawing.Point(24, 232)
		Me.lblLstFy.Name = "lblLstFy"
		Me.lblLstFy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLstFy.Size = New System.Drawing.Size(84, 14)
		Me.lblLstFy.TabIndex = 43
		Me.lblLstFy.Text = "Norme EN10025"
		Me.ToolTip1.SetToolTip(Me.lblLstFy, "Variation de fy en fonction de t")
		'
		'LstFY
		'
		Me.LstFY.BackColor = System.Drawing.Color.Transparent
		Me.LstFY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LstFY.Cursor = System.Windows.Forms.Cursors.Default
		Me.LstFY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstFY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LstFY.Location = New System.Drawing.Point(112, 232)
		Me.LstFY.Name = "LstFY"
		Me.LstFY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LstFY.Size = New System.Drawing.Size(161, 17)
		Me.LstFY.TabIndex = 42
		Me.ToolTip1.SetToolTip(Me.LstFY, "clic=consulter le fichier EN10025")
		'
		'txtNomExport
		'
		Me.txtNomExport.AcceptsReturn = True
		Me.txtNomExport.BackColor = System.Drawing.SystemColors.Window
		Me.txtNomExport.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNomExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNomExport.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNomExport.Location = New System.Drawing.Point(112, 352)
		Me.txtNomExport.MaxLength = 0
		Me.txtNomExport.Name = "txtNomExport"
		Me.txtNomExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNomExport.Size = New System.Drawing.Size(81, 20)
		Me.txtNomExport.TabIndex = 41
		'
		'chkNomExport
		'
		Me.chkNomExport.BackColor = System.Drawing.Color.Transparent
		Me.chkNomExport.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNomExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNomExport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNomExport.Location = New System.Drawing.Point(8, 352)
		Me.chkNomExport.Name = "chkNomExport"
		Me.chkNomExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNomExport.Size = New System.Drawing.Size(17, 17)
		Me.chkNomExport.TabIndex = 39
		Me.chkNomExport.Text = "Check1"
		Me.chkNomExport.UseVisualStyleBackColor = False
		'
		'cmbPrix_Mode
		'
		Me.cmbPrix_Mode.BackColor = System.Drawing.SystemColors.Window
		Me.cmbPrix_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPrix_Mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPrix_Mode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbPrix_Mode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbPrix_Mode.Location = New System.Drawing.Point(200, 328)
		Me.cmbPrix_Mode.Name = "cmbPrix_Mode"
		Me.cmbPrix_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPrix_Mode.Size = New System.Drawing.Size(57, 22)
		Me.cmbPrix_Mode.TabIndex = 38
		Me.cmbPrix_Mode.Tag = "PRIX_MODE"
		'
		'txtPrix
		'
		Me.txtPrix.AcceptsReturn = True
		Me.txtPrix.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPrix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrix.Location = New System.Drawing.Point(112, 328)
		Me.txtPrix.MaxLength = 0
		Me.txtPrix.Name = "txtPrix"
		Me.txtPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrix.Size = New System.Drawing.Size(81, 20)
		Me.txtPrix.TabIndex = 37
		'
		'chkPrix
		'
		Me.chkPrix.BackColor = System.Drawing.Color.Transparent
		Me.chkPrix.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPrix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrix.Location = New System.Drawing.Point(8, 328)
		Me.chkPrix.Name = "chkPrix"
		Me.chkPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrix.Size = New System.Drawing.Size(17, 17)
		Me.chkPrix.TabIndex = 35
		Me.chkPrix.UseVisualStyleBackColor = False
		'
		'chg_color
		'
		Me.chg_color.BackColor = System.Drawing.Color.Transparent
		Me.chg_color.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_color.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_color.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_color.Location = New System.Drawing.Point(8, 304)
		Me.chg_color.Name = "chg_color"
		Me.chg_color.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_color.Size = New System.Drawing.Size(17, 13)
		Me.chg_color.TabIndex = 25
		Me.chg_color.UseVisualStyleBackColor = False
		'
		'txtCDIL
		'
		Me.txtCDIL.AcceptsReturn = True
		Me.txtCDIL.BackColor = System.Drawing.SystemColors.Window
		Me.txtCDIL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCDIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCDIL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCDIL.Location = New System.Drawing.Point(112, 280)
		Me.txtCDIL.MaxLength = 0
		Me.txtCDIL.Name = "txtCDIL"
		Me.txtCDIL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCDIL.Size = New System.Drawing.Size(81, 20)
		Me.txtCDIL.TabIndex = 23
		Me.txtCDIL.Tag = "CDIL"
		Me.txtCDIL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkCDIL
		'
		Me.chkCDIL.BackColor = System.Drawing.Color.Transparent
		Me.chkCDIL.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCDIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCDIL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCDIL.Location = New System.Drawing.Point(8, 280)
		Me.chkCDIL.Name = "chkCDIL"
		Me.chkCDIL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCDIL.Size = New System.Drawing.Size(17, 17)
		Me.chkCDIL.TabIndex = 22
		Me.chkCDIL.Tag = "CDIL"
		Me.chkCDIL.UseVisualStyleBackColor = False
		'
		'TXTFU
		'
		Me.TXTFU.AcceptsReturn = True
		Me.TXTFU.BackColor = System.Drawing.SystemColors.Window
		Me.TXTFU.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TXTFU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TXTFU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TXTFU.Location = New System.Drawing.Point(112, 256)
		Me.TXTFU.MaxLength = 0
		Me.TXTFU.Name = "TXTFU"
		Me.TXTFU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TXTFU.Size = New System.Drawing.Size(81, 20)
		Me.TXTFU.TabIndex = 19
		Me.TXTFU.Tag = "FU"
		Me.TXTFU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkFU
		'
		Me.chkFU.BackColor = System.Drawing.Color.Transparent
		Me.chkFU.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFU.Location = New System.Drawing.Point(8, 256)
		Me.chkFU.Name = "chkFU"
		Me.chkFU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFU.Size = New System.Drawing.Size(17, 17)
		Me.chkFU.TabIndex = 18
		Me.chkFU.Tag = "FU"
		Me.chkFU.UseVisualStyleBackColor = False
		'
		'txtFY
		'
		Me.txtFY.AcceptsReturn = True
		Me.txtFY.BackColor = System.Drawing.SystemColors.Window
		Me.txtFY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFY.Location = New System.Drawing.Point(112, 208)
		Me.txtFY.MaxLength = 0
		Me.txtFY.Name = "txtFY"
		Me.txtFY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFY.Size = New System.Drawing.Size(81, 20)
		Me.txtFY.TabIndex = 17
		Me.txtFY.Tag = "FY"
		Me.txtFY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkFY
		'
		Me.chkFY.BackColor = System.Drawing.Color.Transparent
		Me.chkFY.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFY.Location = New System.Drawing.Point(8, 208)
		Me.chkFY.Name = "chkFY"
		Me.chkFY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFY.Size = New System.Drawing.Size(17, 17)
		Me.chkFY.TabIndex = 16
		Me.chkFY.Tag = "FY"
		Me.chkFY.UseVisualStyleBackColor = False
		'
		'txtG
		'
		Me.txtG.AcceptsReturn = True
		Me.txtG.BackColor = System.Drawing.SystemColors.Window
		Me.txtG.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtG.Location = New System.Drawing.Point(112, 184)
		Me.txtG.MaxLength = 0
		Me.txtG.Name = "txtG"
		Me.txtG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtG.Size = New System.Drawing.Size(81, 20)
		Me.txtG.TabIndex = 14
		Me.txtG.Tag = "G"
		Me.txtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkG
		'
		Me.chkG.BackColor = System.Drawing.Color.Transparent
		Me.chkG.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkG.Location = New System.Drawing.Point(8, 184)
		Me.chkG.Name = "chkG"
		Me.chkG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkG.Size = New System.Drawing.Size(17, 17)
		Me.chkG.TabIndex = 13
		Me.chkG.Tag = "G"
		Me.chkG.UseVisualStyleBackColor = False
		'
		'txtE
		'
		Me.txtE.AcceptsReturn = True
		Me.txtE.BackColor = System.Drawing.SystemColors.Window
		Me.txtE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtE.Location = New System.Drawing.Point(112, 160)
		Me.txtE.MaxLength = 0
		Me.txtE.Name = "txtE"
		Me.txtE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtE.Size = New System.Drawing.Size(81, 20)
		Me.txtE.TabIndex = 11
		Me.txtE.Tag = "E"
		Me.txtE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkE
		'
		Me.chkE.BackColor = System.Drawing.Color.Transparent
		Me.chkE.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkE.Location = New System.Drawing.Point(8, 160)
		Me.chkE.Name = "chkE"
		Me.chkE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkE.Size = New System.Drawing.Size(13, 17)
		Me.chkE.TabIndex = 10
		Me.chkE.Tag = "E"
		Me.chkE.UseVisualStyleBackColor = False
		'
		'txtD
		'
		Me.txtD.AcceptsReturn = True
		Me.txtD.BackColor = System.Drawing.SystemColors.Window
		Me.txtD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtD.Location = New System.Drawing.Point(112, 136)
		Me.txtD.MaxLength = 0
		Me.txtD.Name = "txtD"
		Me.txtD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtD.Size = New System.Drawing.Size(81, 20)
		Me.txtD.TabIndex = 8
		Me.txtD.Tag = "DENSITE"
		Me.txtD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkD
		'
		Me.chkD.BackColor = System.Drawing.Color.Transparent
		Me.chkD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkD.Location = New System.Drawing.Point(8, 136)
		Me.chkD.Name = "chkD"
		Me.chkD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkD.Size = New System.Drawing.Size(17, 17)
		Me.chkD.TabIndex = 7
		Me.chkD.Tag = "DENSITE"
		Me.chkD.UseVisualStyleBackColor = False
		'
		'chkTYP
		'
		Me.chkTYP.BackColor = System.Drawing.Color.Transparent
		Me.chkTYP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTYP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTYP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTYP.Location = New System.Drawing.Point(8, 112)
		Me.chkTYP.Name = "chkTYP"
		Me.chkTYP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTYP.Size = New System.Drawing.Size(17, 17)
		Me.chkTYP.TabIndex = 5
		Me.chkTYP.Tag = "TYPE"
		Me.chkTYP.UseVisualStyleBackColor = False
		'
		'cmbTYP
		'
		Me.cmbTYP.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTYP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTYP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTYP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTYP.Location = New System.Drawing.Point(112, 112)
		Me.cmbTYP.Name = "cmbTYP"
		Me.cmbTYP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTYP.Size = New System.Drawing.Size(97, 22)
		Me.cmbTYP.TabIndex = 3
		Me.cmbTYP.Tag = "TYPE"
		'
		'txtNom
		'
		Me.txtNom.AcceptsReturn = True
		Me.txtNom.BackColor = System.Drawing.SystemColors.Window
		Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNom.Location = New System.Drawing.Point(112, 88)
		Me.txtNom.MaxLength = 0
		Me.txtNom.Name = "txtNom"
		Me.txtNom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNom.Size = New System.Drawing.Size(97, 20)
		Me.txtNom.TabIndex = 0
		Me.txtNom.Tag = "NOM_GAM"
		'
		'lblNomExport
		'
		Me.lblNomExport.AutoSize = True
		Me.lblNomExport.BackColor = System.Drawing.Color.Transparent
		Me.lblNomExport.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNomExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomExport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNomExport.Location = New System.Drawing.Point(24, 352)
		Me.lblNomExport.Name = "lblNomExport"
		Me.lblNomExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNomExport.Size = New System.Drawing.Size(87, 14)
		Me.lblNomExport.TabIndex = 40
		Me.lblNomExport.Text = "Nom pour export"
		'
		'lblPrix
		'
		Me.lblPrix.AutoSize = True
		Me.lblPrix.BackColor = System.Drawing.Color.Transparent
		Me.lblPrix.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrix.Location = New System.Drawing.Point(24, 328)
		Me.lblPrix.Name = "lblPrix"
		Me.lblPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrix.Size = New System.Drawing.Size(25, 14)
		Me.lblPrix.TabIndex = 36
		Me.lblPrix.Text = "Prix"
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(88, 0)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(17, 25)
		Me.imgAIDE.TabIndex = 44
		Me.imgAIDE.TabStop = False
		'
		'lblFU
		'
		Me.lblFU.AutoSize = True
		Me.lblFU.BackColor = System.Drawing.Color.Transparent
		Me.lblFU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFU.Location = New System.Drawing.Point(24, 256)
		Me.lblFU.Name = "lblFU"
		Me.lblFU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFU.Size = New System.Drawing.Size(83, 14)
		Me.lblFU.TabIndex = 34
		Me.lblFU.Text = "Contrainte ruine"
		'
		'lblCOULEUR
		'
		Me.lblCOULEUR.AutoSize = True
		Me.lblCOULEUR.BackColor = System.Drawing.Color.Transparent
		Me.lblCOULEUR.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCOULEUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCOULEUR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCOULEUR.Location = New System.Drawing.Point(24, 304)
		Me.lblCOULEUR.Name = "lblCOULEUR"
		Me.lblCOULEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCOULEUR.Size = New System.Drawing.Size(44, 14)
		Me.lblCOULEUR.TabIndex = 33
		Me.lblCOULEUR.Text = "Couleur"
		'
		'lblDIL
		'
		Me.lblDIL.AutoSize = True
		Me.lblDIL.BackColor = System.Drawing.Color.Transparent
		Me.lblDIL.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDIL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDIL.Location = New System.Drawing.Point(24, 280)
		Me.lblDIL.Name = "lblDIL"
		Me.lblDIL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDIL.Size = New System.Drawing.Size(76, 14)
		Me.lblDIL.TabIndex = 32
		Me.lblDIL.Text = "Coef Dilatation"
		'
		'lblFY
		'
		Me.lblFY.AutoSize = True
		Me.lblFY.BackColor = System.Drawing.Color.Transparent
		Me.lblFY.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFY.Location = New System.Drawing.Point(24, 208)
		Me.lblFY.Name = "lblFY"
		Me.lblFY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFY.Size = New System.Drawing.Size(79, 14)
		Me.lblFY.TabIndex = 31
		Me.lblFY.Text = "Contrainte adm"
		'
		'lblG
		'
		Me.lblG.AutoSize = True
		Me.lblG.BackColor = System.Drawing.Color.Transparent
		Me.lblG.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblG.Location = New System.Drawing.Point(24, 184)
		Me.lblG.Name = "lblG"
		Me.lblG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblG.Size = New System.Drawing.Size(52, 14)
		Me.lblG.TabIndex = 30
		Me.lblG.Text = "Module G"
		'
		'lblE
		'
		Me.lblE.AutoSize = True
		Me.lblE.BackColor = System.Drawing.Color.Transparent
		Me.lblE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblE.Location = New System.Drawing.Point(24, 160)
		Me.lblE.Name = "lblE"
		Me.lblE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblE.Size = New System.Drawing.Size(50, 14)
		Me.lblE.TabIndex = 29
		Me.lblE.Text = "Module E"
		'
		'lblD
		'
		Me.lblD.AutoSize = True
		Me.lblD.BackColor = System.Drawing.Color.Transparent
		Me.lblD.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblD.Location = New System.Drawing.Point(24, 136)
		Me.lblD.Name = "lblD"
		Me.lblD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblD.Size = New System.Drawing.Size(43, 14)
		Me.lblD.TabIndex = 28
		Me.lblD.Text = "Densité"
		'
		'lblTYP
		'
		Me.lblTYP.AutoSize = True
		Me.lblTYP.BackColor = System.Drawing.Color.Transparent
		Me.lblTYP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTYP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTYP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTYP.Location = New System.Drawing.Point(24, 112)
		Me.lblTYP.Name = "lblTYP"
		Me.lblTYP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTYP.Size = New System.Drawing.Size(30, 14)
		Me.lblTYP.TabIndex = 27
		Me.lblTYP.Text = "Type"
		'
		'prop_color
		'
		Me.prop_color.BackColor = System.Drawing.Color.Transparent
		Me.prop_color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.prop_color.Cursor = System.Windows.Forms.Cursors.Default
		Me.prop_color.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.prop_color.ForeColor = System.Drawing.SystemColors.ControlText
		Me.prop_color.Location = New System.Drawing.Point(112, 304)
		Me.prop_color.Name = "prop_color"
		Me.prop_color.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.prop_color.Size = New System.Drawing.Size(81, 17)
		Me.prop_color.TabIndex = 26
		'
		'lblU_CDIL
		'
		Me.lblU_CDIL.AutoSize = True
		Me.lblU_CDIL.BackColor = System.Drawing.Color.Transparent
		Me.lblU_CDIL.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblU_CDIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblU_CDIL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblU_CDIL.Location = New System.Drawing.Point(200, 280)
		Me.lblU_CDIL.Name = "lblU_CDIL"
		Me.lblU_CDIL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblU_CDIL.Size = New System.Drawing.Size(39, 14)
		Me.lblU_CDIL.TabIndex = 24
		Me.lblU_CDIL.Text = "Label2"
		'
		'_urtf_prs_3
		'
		Me._urtf_prs_3.AutoSize = True
		Me._urtf_prs_3.BackColor = System.Drawing.Color.Transparent
		Me._urtf_prs_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_prs_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_prs_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_prs.SetIndex(Me._urtf_prs_3, CType(3, Short))
		Me._urtf_prs_3.Location = New System.Drawing.Point(200, 256)
		Me._urtf_prs_3.Name = "_urtf_prs_3"
		Me._urtf_prs_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_prs_3.Size = New System.Drawing.Size(60, 14)
		Me._urtf_prs_3.TabIndex = 21
		Me._urtf_prs_3.Text = "urtf_prs(3)"
		'
		'_urtf_prs_2
		'
		Me._urtf_prs_2.AutoSize = True
		Me._urtf_prs_2.BackColor = System.Drawing.Color.Transparent
		Me._urtf_prs_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_prs_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_prs_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_prs.SetIndex(Me._urtf_prs_2, CType(2, Short))
		Me._urtf_prs_2.Location = New System.Drawing.Point(200, 208)
		Me._urtf_prs_2.Name = "_urtf_prs_2"
		Me._urtf_prs_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_prs_2.Size = New System.Drawing.Size(60, 14)
		Me._urtf_prs_2.TabIndex = 20
		Me._urtf_prs_2.Text = "urtf_prs(2)"
		'
		'_urtf_prs_1
		'
		Me._urtf_prs_1.AutoSize = True
		Me._urtf_prs_1.BackColor = System.Drawing.Color.Transparent
		Me._urtf_prs_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_prs_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_prs_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_prs.SetIndex(Me._urtf_prs_1, CType(1, Short))
		Me._urtf_prs_1.Location = New System.Drawing.Point(200, 184)
		Me._urtf_prs_1.Name = "_urtf_prs_1"
		Me._urtf_prs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_prs_1.Size = New System.Drawing.Size(60, 14)
		Me._urtf_prs_1.TabIndex = 15
		Me._urtf_prs_1.Text = "urtf_prs(1)"
		'
		'_urtf_prs_0
		'
		Me._urtf_prs_0.AutoSize = True
		Me._urtf_prs_0.BackColor = System.Drawing.Color.Transparent
		Me._urtf_prs_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_prs_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_prs_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_prs.SetIndex(Me._urtf_prs_0, CType(0, Short))
		Me._urtf_prs_0.Location = New System.Drawing.Point(200, 160)
		Me._urtf_prs_0.Name = "_urtf_prs_0"
		Me._urtf_prs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_prs_0.Size = New System.Drawing.Size(60, 14)
		Me._urtf_prs_0.TabIndex = 12
		Me._urtf_prs_0.Text = "urtf_prs(0)"
		'
		'lblU_D
		'
		Me.lblU_D.AutoSize = True
		Me.lblU_D.BackColor = System.Drawing.Color.Transparent
		Me.lblU_D.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblU_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblU_D.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblU_D.Location = New System.Drawing.Point(200, 136)
		Me.lblU_D.Name = "lblU_D"
		Me.lblU_D.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblU_D.Size = New System.Drawing.Size(39, 14)
		Me.lblU_D.TabIndex = 9
		Me.lblU_D.Text = "Label2"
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
		Me.lblNom.TabIndex = 4
		Me.lblNom.Text = "Nom"
		'
		'txtNum
		'
		Me.txtNum.BackColor = System.Drawing.Color.Transparent
		Me.txtNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtNum.Location = New System.Drawing.Point(40, 40)
		Me.txtNum.Name = "txtNum"
		Me.txtNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNum.Size = New System.Drawing.Size(233, 17)
		Me.txtNum.TabIndex = 2
		'
		'lblNumGam
		'
		Me.lblNumGam.AutoSize = True
		Me.lblNumGam.BackColor = System.Drawing.Color.Transparent
		Me.lblNumGam.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNumGam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNumGam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNumGam.Location = New System.Drawing.Point(8, 40)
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
		Me.imgVALIDER.TabIndex = 45
		Me.imgVALIDER.TabStop = False
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(21, 17)
		Me.imgQUITTER.TabIndex = 46
		Me.imgQUITTER.TabStop = False
		'
		'lblEC3
		'
		Me.lblEC3.AutoSize = True
		Me.lblEC3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEC3.Location = New System.Drawing.Point(5, 417)
		Me.lblEC3.Name = "lblEC3"
		Me.lblEC3.Size = New System.Drawing.Size(150, 14)
		Me.lblEC3.TabIndex = 47
		Me.lblEC3.Text = "Eurocode 3 (pour type=Métal)"
		'
		'chkEC3Standard
		'
		Me.chkEC3Standard.AutoSize = True
		Me.chkEC3Standard.Location = New System.Drawing.Point(6, 437)
		Me.chkEC3Standard.Name = "chkEC3Standard"
		Me.chkEC3Standard.Size = New System.Drawing.Size(15, 14)
		Me.chkEC3Standard.TabIndex = 48
		Me.chkEC3Standard.Tag = "EC3Standard"
		Me.chkEC3Standard.UseVisualStyleBackColor = True
		'
		'lblEC3Standard
		'
		Me.lblEC3Standard.AutoSize = True
		Me.lblEC3Standard.Location = New System.Drawing.Point(24, 437)
		Me.lblEC3Standard.Name = "lblEC3Standard"
		Me.lblEC3Standard.Size = New System.Drawing.Size(51, 14)
		Me.lblEC3Standard.TabIndex = 49
		Me.lblEC3Standard.Text = "Standard"
		'
		'cmbEC3Standard
		'
		Me.cmbEC3Standard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbEC3Standard.FormattingEnabled = True
		Me.cmbEC3Standard.Location = New System.Drawing.Point(88, 434)
		Me.cmbEC3Standard.Name = "cmbEC3Standard"
		Me.cmbEC3Standard.Size = New System.Drawing.Size(185, 22)
		Me.cmbEC3Standard.TabIndex = 50
		Me.cmbEC3Standard.Tag = "EC3Standard"
		'
		'lblEC3Code
		'
		Me.lblEC3Code.AutoSize = True
		Me.lblEC3Code.Location = New System.Drawing.Point(24, 458)
		Me.lblEC3Code.Name = "lblEC3Code"
		Me.lblEC3Code.Size = New System.Drawing.Size(32, 14)
		Me.lblEC3Code.TabIndex = 52
		Me.lblEC3Code.Text = "Code"
		'
		'cmbEC3Code
		'
		Me.cmbEC3Code.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbEC3Code.FormattingEnabled = True
		Me.cmbEC3Code.Location = New System.Drawing.Point(88, 455)
		Me.cmbEC3Code.Name = "cmbEC3Code"
		Me.cmbEC3Code.Size = New System.Drawing.Size(185, 22)
		Me.cmbEC3Code.TabIndex = 53
		Me.cmbEC3Code.Tag = "EC3Code"
		'
		'chkEC3Code
		'
		Me.chkEC3Code.AutoSize = True
		Me.chkEC3Code.Location = New System.Drawing.Point(8, 459)
		Me.chkEC3Code.Name = "chkEC3Code"
		Me.chkEC3Code.Size = New System.Drawing.Size(15, 14)
		Me.chkEC3Code.TabIndex = 51
		Me.chkEC3Code.Tag = "EC3Code"
		Me.chkEC3Code.UseVisualStyleBackColor = True
		'
		'chkMASK
		'
		Me.chkMASK.AutoSize = True
		Me.chkMASK.Location = New System.Drawing.Point(8, 384)
		Me.chkMASK.Name = "chkMASK"
		Me.chkMASK.Size = New System.Drawing.Size(15, 14)
		Me.chkMASK.TabIndex = 54
		Me.chkMASK.UseVisualStyleBackColor = True
		'
		'lblMASK
		'
		Me.lblMASK.AutoSize = True
		Me.lblMASK.Location = New System.Drawing.Point(24, 384)
		Me.lblMASK.Name = "lblMASK"
		Me.lblMASK.Size = New System.Drawing.Size(70, 14)
		Me.lblMASK.TabIndex = 55
		Me.lblMASK.Text = "#-435#''Mask"
		'
		'cmbMASK
		'
		Me.cmbMASK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbMASK.FormattingEnabled = True
		Me.cmbMASK.Location = New System.Drawing.Point(113, 381)
		Me.cmbMASK.Name = "cmbMASK"
		Me.cmbMASK.Size = New System.Drawing.Size(80, 22)
		Me.cmbMASK.TabIndex = 56
		'
		'img_prevCOLOR
		'
		Me.img_prevCOLOR.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_prevCOLOR.Location = New System.Drawing.Point(199, 304)
		Me.img_prevCOLOR.Name = "img_prevCOLOR"
		Me.img_prevCOLOR.Size = New System.Drawing.Size(10, 17)
		Me.img_prevCOLOR.TabIndex = 57
		Me.img_prevCOLOR.TabStop = False
		'
		'img_nextCOLOR
		'
		Me.img_nextCOLOR.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_nextCOLOR.Location = New System.Drawing.Point(215, 304)
		Me.img_nextCOLOR.Name = "img_nextCOLOR"
		Me.img_nextCOLOR.Size = New System.Drawing.Size(10, 17)
		Me.img_nextCOLOR.TabIndex = 58
		Me.img_nextCOLOR.TabStop = False
		'
		'PROP_MAT
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(280, 483)
		Me.ControlBox = False
		Me.Controls.Add(Me.img_prevCOLOR)
		Me.Controls.Add(Me.img_nextCOLOR)
		Me.Controls.Add(Me.cmbMASK)
		Me.Controls.Add(Me.lblMASK)
		Me.Controls.Add(Me.chkMASK)
		Me.Controls.Add(Me.cmbEC3Code)
		Me.Controls.Add(Me.lblEC3Code)
		Me.Controls.Add(Me.chkEC3Code)
		Me.Controls.Add(Me.cmbEC3Standard)
		Me.Controls.Add(Me.lblEC3Standard)
		Me.Controls.Add(Me.chkEC3Standard)
		Me.Controls.Add(Me.lblEC3)
		Me.Controls.Add(Me.txtNomExport)
		Me.Controls.Add(Me.chkNomExport)
		Me.Controls.Add(Me.cmbPrix_Mode)
		Me.Controls.Add(Me.txtPrix)
		Me.Controls.Add(Me.chkPrix)
		Me.Controls.Add(Me.chg_color)
		Me.Controls.Add(Me.txtCDIL)
		Me.Controls.Add(Me.chkCDIL)
		Me.Controls.Add(Me.TXTFU)
		Me.Controls.Add(Me.chkFU)
		Me.Controls.Add(Me.txtFY)
		Me.Controls.Add(Me.chkFY)
		Me.Controls.Add(Me.txtG)
		Me.Controls.Add(Me.chkG)
		Me.Controls.Add(Me.txtE)
		Me.Controls.Add(Me.chkE)
		Me.Controls.Add(Me.txtD)
		Me.Controls.Add(Me.chkD)
		Me.Controls.Add(Me.chkTYP)
		Me.Controls.Add(Me.cmbTYP)
		Me.Controls.Add(Me.txtNom)
		Me.Controls.Add(Me.lblLstFy)
		Me.Controls.Add(Me.LstFY)
		Me.Controls.Add(Me.lblNomExport)
		Me.Controls.Add(Me.lblPrix)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.lblFU)
		Me.Controls.Add(Me.lblCOULEUR)
		Me.Controls.Add(Me.lblDIL)
		Me.Controls.Add(Me.lblFY)
		Me.Controls.Add(Me.lblG)
		Me.Controls.Add(Me.lblE)
		Me.Controls.Add(Me.lblD)
		Me.Controls.Add(Me.lblTYP)
		Me.Controls.Add(Me.prop_color)
		Me.Controls.Add(Me.lblU_CDIL)
		Me.Controls.Add(Me._urtf_prs_3)
		Me.Controls.Add(Me._urtf_prs_2)
		Me.Controls.Add(Me._urtf_prs_1)
		Me.Controls.Add(Me._urtf_prs_0)
		Me.Controls.Add(Me.lblU_D)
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
		Me.Name = "PROP_MAT"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "PROP_MAT_4"
		Me.Text = "Propriétés des matériaux"
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
 End Class
