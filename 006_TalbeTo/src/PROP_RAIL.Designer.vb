Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PROP_RAIL
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
		initializeImage(CType(imgSEC, System.Windows.Forms.Control))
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
	Public WithEvents imgSEC As System.Windows.Forms.PictureBox
	Public WithEvents txtNom As System.Windows.Forms.TextBox
	Public WithEvents txtPRIX As System.Windows.Forms.TextBox
	Public WithEvents txtRail_poids As System.Windows.Forms.TextBox
	Public WithEvents txtRail_Haut_bou As System.Windows.Forms.TextBox
	Public WithEvents txtRail_Larg_sem As System.Windows.Forms.TextBox
	Public WithEvents txtRail_ep_sem As System.Windows.Forms.TextBox
	Public WithEvents txtRail_ep_ame As System.Windows.Forms.TextBox
	Public WithEvents txtRail_eff_adm As System.Windows.Forms.TextBox
	Public WithEvents txtRAIL_larg_bou As System.Windows.Forms.TextBox
	Public WithEvents txtRAIL_haut_ame As System.Windows.Forms.TextBox
	Public WithEvents txtRAIL_diam_galet As System.Windows.Forms.TextBox
	Public WithEvents lblCol As System.Windows.Forms.Label
	Public WithEvents lblCOULEUR As System.Windows.Forms.Label
	Public WithEvents lblNom As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblPRIX As System.Windows.Forms.Label
	Public WithEvents lblRail_poids As System.Windows.Forms.Label
	Public WithEvents lblRail_ep_sem As System.Windows.Forms.Label
	Public WithEvents lblRail_ep_ame As System.Windows.Forms.Label
	Public WithEvents lblRail_eff_adm As System.Windows.Forms.Label
	Public WithEvents lblRAIL_larg_bou As System.Windows.Forms.Label
	Public WithEvents lblRAIL_diam_galet As System.Windows.Forms.Label
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents frmRAIL As System.Windows.Forms.GroupBox
	Public dlgCOLORColor As System.Windows.Forms.ColorDialog
	Public WithEvents imgAPERCU As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgOK_PREVIOUS As System.Windows.Forms.PictureBox
	Public WithEvents imgOK_NEXT As System.Windows.Forms.PictureBox
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.imgSEC = New System.Windows.Forms.PictureBox
        Me.frmRAIL = New System.Windows.Forms.GroupBox
        Me.txtNom = New System.Windows.Forms.TextBox
        Me.txtPRIX = New System.Windows.Forms.TextBox
        Me.txtRail_poids = New System.Windows.Forms.TextBox
        Me.txtRail_Haut_bou = New System.Windows.Forms.TextBox
        Me.txtRail_Larg_sem = New System.Windows.Forms.TextBox
        Me.txtRail_ep_sem = New System.Windows.Forms.TextBox
        Me.txtRail_ep_ame = New System.Windows.Forms.TextBox
        Me.txtRail_eff_adm = New System.Windows.Forms.TextBox
        Me.txtRAIL_larg_bou = New System.Windows.Forms.TextBox
        Me.txtRAIL_haut_ame = New System.Windows.Forms.TextBox
        Me.txtRAIL_diam_galet = New System.Windows.Forms.TextBox
        Me.lblCol = New System.Windows.Forms.Label
        Me.lblCOULEUR = New System.Windows.Forms.Label
        Me.lblNom = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPRIX = New System.Windows.Forms.Label
        Me.lblRail_poids = New System.Windows.Forms.Label
        Me.lblRail_ep_sem = New System.Windows.Forms.Label
        Me.lblRail_ep_ame = New System.Windows.Forms.Label
        Me.lblRail_eff_adm = New System.Windows.Forms.Label
        Me.lblRAIL_larg_bou = New System.Windows.Forms.Label
        Me.lblRAIL_diam_galet = New System.Windows.Forms.Label
        Me._Label2_1 = New System.Windows.Forms.Label
        Me.dlgCOLORColor = New System.Windows.Forms.ColorDialog
        Me.imgAPERCU = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgOK_PREVIOUS = New System.Windows.Forms.PictureBox
        Me.imgOK_NEXT = New System.Windows.Forms.PictureBox
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmRAIL.SuspendLayout()
        CType(Me.imgAPERCU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgSEC
        '
        Me.imgSEC.BackColor = System.Drawing.SystemColors.Control
        Me.imgSEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgSEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgSEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgSEC.Location = New System.Drawing.Point(280, 32)
        Me.imgSEC.Name = "imgSEC"
        Me.imgSEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.imgSEC.Size = New System.Drawing.Size(235, 240)
        Me.imgSEC.TabIndex = 17
        '
        'frmRAIL
        '
        Me.frmRAIL.BackColor = System.Drawing.Color.Transparent
        Me.frmRAIL.Controls.Add(Me.txtNom)
        Me.frmRAIL.Controls.Add(Me.txtPRIX)
        Me.frmRAIL.Controls.Add(Me.txtRail_poids)
        Me.frmRAIL.Controls.Add(Me.txtRail_Haut_bou)
        Me.frmRAIL.Controls.Add(Me.txtRail_Larg_sem)
        Me.frmRAIL.Controls.Add(Me.txtRail_ep_sem)
        Me.frmRAIL.Controls.Add(Me.txtRail_ep_ame)
        Me.frmRAIL.Controls.Add(Me.txtRail_eff_adm)
        Me.frmRAIL.Controls.Add(Me.txtRAIL_larg_bou)
        Me.frmRAIL.Controls.Add(Me.txtRAIL_haut_ame)
        Me.frmRAIL.Controls.Add(Me.txtRAIL_diam_galet)
        Me.frmRAIL.Controls.Add(Me.lblCol)
        Me.frmRAIL.Controls.Add(Me.lblCOULEUR)
        Me.frmRAIL.Controls.Add(Me.lblNom)
        Me.frmRAIL.Controls.Add(Me.Label3)
        Me.frmRAIL.Controls.Add(Me.Label1)
        Me.frmRAIL.Controls.Add(Me.lblPRIX)
        Me.frmRAIL.Controls.Add(Me.lblRail_poids)
        Me.frmRAIL.Controls.Add(Me.lblRail_ep_sem)
        Me.frmRAIL.Controls.Add(Me.lblRail_ep_ame)
        Me.frmRAIL.Controls.Add(Me.lblRail_eff_adm)
        Me.frmRAIL.Controls.Add(Me.lblRAIL_larg_bou)
        Me.frmRAIL.Controls.Add(Me.lblRAIL_diam_galet)
        Me.frmRAIL.Controls.Add(Me._Label2_1)
        Me.frmRAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmRAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmRAIL.Location = New System.Drawing.Point(8, 29)
        Me.frmRAIL.Name = "frmRAIL"
        Me.frmRAIL.Padding = New System.Windows.Forms.Padding(0)
        Me.frmRAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmRAIL.Size = New System.Drawing.Size(265, 242)
        Me.frmRAIL.TabIndex = 0
        Me.frmRAIL.TabStop = False
        '
        'txtNom
        '
        Me.txtNom.AcceptsReturn = True
        Me.txtNom.BackColor = System.Drawing.SystemColors.Window
        Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNom.Location = New System.Drawing.Point(120, 192)
        Me.txtNom.MaxLength = 0
        Me.txtNom.Name = "txtNom"
        Me.txtNom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNom.Size = New System.Drawing.Size(105, 19)
        Me.txtNom.TabIndex = 23
        Me.txtNom.Tag = "NOM"
        '
        'txtPRIX
        '
        Me.txtPRIX.AcceptsReturn = True
        Me.txtPRIX.BackColor = System.Drawing.SystemColors.Window
        Me.txtPRIX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPRIX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPRIX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPRIX.Location = New System.Drawing.Point(120, 160)
        Me.txtPRIX.MaxLength = 0
        Me.txtPRIX.Name = "txtPRIX"
        Me.txtPRIX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPRIX.Size = New System.Drawing.Size(49, 19)
        Me.txtPRIX.TabIndex = 19
        Me.txtPRIX.Tag = "PRIX"
        Me.txtPRIX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRail_poids
        '
        Me.txtRail_poids.AcceptsReturn = True
        Me.txtRail_poids.BackColor = System.Drawing.SystemColors.Window
        Me.txtRail_poids.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRail_poids.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRail_poids.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRail_poids.Location = New System.Drawing.Point(120, 144)
        Me.txtRail_poids.MaxLength = 0
        Me.txtRail_poids.Name = "txtRail_poids"
        Me.txtRail_poids.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRail_poids.Size = New System.Drawing.Size(49, 19)
        Me.txtRail_poids.TabIndex = 9
        Me.txtRail_poids.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRail_Haut_bou
        '
        Me.txtRail_Haut_bou.AcceptsReturn = True
        Me.txtRail_Haut_bou.BackColor = System.Drawing.SystemColors.Window
        Me.txtRail_Haut_bou.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRail_Haut_bou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRail_Haut_bou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRail_Haut_bou.Location = New System.Drawing.Point(176, 80)
        Me.txtRail_Haut_bou.MaxLength = 0
        Me.txtRail_Haut_bou.Name = "txtRail_Haut_bou"
        Me.txtRail_Haut_bou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRail_Haut_bou.Size = New System.Drawing.Size(49, 19)
        Me.txtRail_Haut_bou.TabIndex = 8
        Me.txtRail_Haut_bou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRail_Larg_sem
        '
        Me.txtRail_Larg_sem.AcceptsReturn = True
        Me.txtRail_Larg_sem.BackColor = System.Drawing.SystemColors.Window
        Me.txtRail_Larg_sem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRail_Larg_sem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRail_Larg_sem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRail_Larg_sem.Location = New System.Drawing.Point(120, 112)
        Me.txtRail_Larg_sem.MaxLength = 0
        Me.txtRail_Larg_sem.Name = "txtRail_Larg_sem"
        Me.txtRail_Larg_sem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRail_Larg_sem.Size = New System.Drawing.Size(49, 19)
        Me.txtRail_Larg_sem.TabIndex = 7
        Me.txtRail_Larg_sem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRail_ep_sem
        '
        Me.txtRail_ep_sem.AcceptsReturn = True
        Me.txtRail_ep_sem.BackColor = System.Drawing.SystemColors.Window
        Me.txtRail_ep_sem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRail_ep_sem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRail_ep_sem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRail_ep_sem.Location = New System.Drawing.Point(176, 112)
        Me.txtRail_ep_sem.MaxLength = 0
        Me.txtRail_ep_sem.Name = "txtRail_ep_sem"
        Me.txtRail_ep_sem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRail_ep_sem.Size = New System.Drawing.Size(49, 19)
        Me.txtRail_ep_sem.TabIndex = 6
        Me.txtRail_ep_sem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRail_ep_ame
        '
        Me.txtRail_ep_ame.AcceptsReturn = True
        Me.txtRail_ep_ame.BackColor = System.Drawing.SystemColors.Window
        Me.txtRail_ep_ame.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRail_ep_ame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRail_ep_ame.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRail_ep_ame.Location = New System.Drawing.Point(120, 96)
        Me.txtRail_ep_ame.MaxLength = 0
        Me.txtRail_ep_ame.Name = "txtRail_ep_ame"
        Me.txtRail_ep_ame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRail_ep_ame.Size = New System.Drawing.Size(49, 19)
        Me.txtRail_ep_ame.TabIndex = 5
        Me.txtRail_ep_ame.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRail_eff_adm
        '
        Me.txtRail_eff_adm.AcceptsReturn = True
        Me.txtRail_eff_adm.BackColor = System.Drawing.SystemColors.Window
        Me.txtRail_eff_adm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRail_eff_adm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRail_eff_adm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRail_eff_adm.Location = New System.Drawing.Point(120, 16)
        Me.txtRail_eff_adm.MaxLength = 0
        Me.txtRail_eff_adm.Name = "txtRail_eff_adm"
        Me.txtRail_eff_adm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRail_eff_adm.Size = New System.Drawing.Size(49, 19)
        Me.txtRail_eff_adm.TabIndex = 4
        Me.txtRail_eff_adm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRAIL_larg_bou
        '
        Me.txtRAIL_larg_bou.AcceptsReturn = True
        Me.txtRAIL_larg_bou.BackColor = System.Drawing.SystemColors.Window
        Me.txtRAIL_larg_bou.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRAIL_larg_bou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAIL_larg_bou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRAIL_larg_bou.Location = New System.Drawing.Point(120, 80)
        Me.txtRAIL_larg_bou.MaxLength = 0
        Me.txtRAIL_larg_bou.Name = "txtRAIL_larg_bou"
        Me.txtRAIL_larg_bou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRAIL_larg_bou.Size = New System.Drawing.Size(49, 19)
        Me.txtRAIL_larg_bou.TabIndex = 3
        Me.txtRAIL_larg_bou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRAIL_haut_ame
        '
        Me.txtRAIL_haut_ame.AcceptsReturn = True
        Me.txtRAIL_haut_ame.BackColor = System.Drawing.SystemColors.Window
        Me.txtRAIL_haut_ame.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRAIL_haut_ame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAIL_haut_ame.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRAIL_haut_ame.Location = New System.Drawing.Point(176, 96)
        Me.txtRAIL_haut_ame.MaxLength = 0
        Me.txtRAIL_haut_ame.Name = "txtRAIL_haut_ame"
        Me.txtRAIL_haut_ame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRAIL_haut_ame.Size = New System.Drawing.Size(49, 19)
        Me.txtRAIL_haut_ame.TabIndex = 2
        Me.txtRAIL_haut_ame.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRAIL_diam_galet
        '
        Me.txtRAIL_diam_galet.AcceptsReturn = True
        Me.txtRAIL_diam_galet.BackColor = System.Drawing.SystemColors.Window
        Me.txtRAIL_diam_galet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRAIL_diam_galet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRAIL_diam_galet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRAIL_diam_galet.Location = New System.Drawing.Point(120, 32)
        Me.txtRAIL_diam_galet.MaxLength = 0
        Me.txtRAIL_diam_galet.Name = "txtRAIL_diam_galet"
        Me.txtRAIL_diam_galet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRAIL_diam_galet.Size = New System.Drawing.Size(49, 19)
        Me.txtRAIL_diam_galet.TabIndex = 1
        Me.txtRAIL_diam_galet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCol
        '
        Me.lblCol.BackColor = System.Drawing.Color.Transparent
        Me.lblCol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCol.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCol.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCol.Location = New System.Drawing.Point(120, 216)
        Me.lblCol.Name = "lblCol"
        Me.lblCol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCol.Size = New System.Drawing.Size(105, 17)
        Me.lblCol.TabIndex = 25
        '
        'lblCOULEUR
        '
        Me.lblCOULEUR.AutoSize = True
        Me.lblCOULEUR.BackColor = System.Drawing.Color.Transparent
        Me.lblCOULEUR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOULEUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOULEUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOULEUR.Location = New System.Drawing.Point(8, 216)
        Me.lblCOULEUR.Name = "lblCOULEUR"
        Me.lblCOULEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOULEUR.Size = New System.Drawing.Size(44, 14)
        Me.lblCOULEUR.TabIndex = 24
        Me.lblCOULEUR.Text = "Couleur"
        '
        'lblNom
        '
        Me.lblNom.AutoSize = True
        Me.lblNom.BackColor = System.Drawing.Color.Transparent
        Me.lblNom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNom.Location = New System.Drawing.Point(8, 200)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNom.Size = New System.Drawing.Size(28, 14)
        Me.lblNom.TabIndex = 22
        Me.lblNom.Text = "Nom"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(176, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(51, 14)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Hauteurs"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(120, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(51, 14)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Largeurs"
        '
        'lblPRIX
        '
        Me.lblPRIX.AutoSize = True
        Me.lblPRIX.BackColor = System.Drawing.Color.Transparent
        Me.lblPRIX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPRIX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRIX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPRIX.Location = New System.Drawing.Point(8, 160)
        Me.lblPRIX.Name = "lblPRIX"
        Me.lblPRIX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPRIX.Size = New System.Drawing.Size(49, 14)
        Me.lblPRIX.TabIndex = 18
        Me.lblPRIX.Text = "Prix (/ml)"
        '
        'lblRail_poids
        '
        Me.lblRail_poids.AutoSize = True
        Me.lblRail_poids.BackColor = System.Drawing.Color.Transparent
        Me.lblRail_poids.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRail_poids.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRail_poids.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRail_poids.Location = New System.Drawing.Point(8, 144)
        Me.lblRail_poids.Name = "lblRail_poids"
        Me.lblRail_poids.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRail_poids.Size = New System.Drawing.Size(68, 14)
        Me.lblRail_poids.TabIndex = 16
        Me.lblRail_poids.Text = "Poids (kg/ml)"
        '
        'lblRail_ep_sem
        '
        Me.lblRail_ep_sem.AutoSize = True
        Me.lblRail_ep_sem.BackColor = System.Drawing.Color.Transparent
        Me.lblRail_ep_sem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRail_ep_sem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRail_ep_sem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRail_ep_sem.Location = New System.Drawing.Point(8, 112)
        Me.lblRail_ep_sem.Name = "lblRail_ep_sem"
        Me.lblRail_ep_sem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRail_ep_sem.Size = New System.Drawing.Size(43, 14)
        Me.lblRail_ep_sem.TabIndex = 15
        Me.lblRail_ep_sem.Text = "semelle"
        '
        'lblRail_ep_ame
        '
        Me.lblRail_ep_ame.AutoSize = True
        Me.lblRail_ep_ame.BackColor = System.Drawing.Color.Transparent
        Me.lblRail_ep_ame.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRail_ep_ame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRail_ep_ame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRail_ep_ame.Location = New System.Drawing.Point(8, 96)
        Me.lblRail_ep_ame.Name = "lblRail_ep_ame"
        Me.lblRail_ep_ame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRail_ep_ame.Size = New System.Drawing.Size(27, 14)
        Me.lblRail_ep_ame.TabIndex = 14
        Me.lblRail_ep_ame.Text = "ame"
        '
        'lblRail_eff_adm
        '
        Me.lblRail_eff_adm.AutoSize = True
        Me.lblRail_eff_adm.BackColor = System.Drawing.Color.Transparent
        Me.lblRail_eff_adm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRail_eff_adm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRail_eff_adm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRail_eff_adm.Location = New System.Drawing.Point(8, 16)
        Me.lblRail_eff_adm.Name = "lblRail_eff_adm"
        Me.lblRail_eff_adm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRail_eff_adm.Size = New System.Drawing.Size(83, 14)
        Me.lblRail_eff_adm.TabIndex = 13
        Me.lblRail_eff_adm.Text = "Effort adm (ton)"
        '
        'lblRAIL_larg_bou
        '
        Me.lblRAIL_larg_bou.AutoSize = True
        Me.lblRAIL_larg_bou.BackColor = System.Drawing.Color.Transparent
        Me.lblRAIL_larg_bou.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRAIL_larg_bou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAIL_larg_bou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRAIL_larg_bou.Location = New System.Drawing.Point(8, 80)
        Me.lblRAIL_larg_bou.Name = "lblRAIL_larg_bou"
        Me.lblRAIL_larg_bou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRAIL_larg_bou.Size = New System.Drawing.Size(39, 14)
        Me.lblRAIL_larg_bou.TabIndex = 12
        Me.lblRAIL_larg_bou.Text = "boudin"
        '
        'lblRAIL_diam_galet
        '
        Me.lblRAIL_diam_galet.AutoSize = True
        Me.lblRAIL_diam_galet.BackColor = System.Drawing.Color.Transparent
        Me.lblRAIL_diam_galet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRAIL_diam_galet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRAIL_diam_galet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRAIL_diam_galet.Location = New System.Drawing.Point(8, 32)
        Me.lblRAIL_diam_galet.Name = "lblRAIL_diam_galet"
        Me.lblRAIL_diam_galet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRAIL_diam_galet.Size = New System.Drawing.Size(75, 14)
        Me.lblRAIL_diam_galet.TabIndex = 11
        Me.lblRAIL_diam_galet.Text = "Diamètre galet"
        '
        '_Label2_1
        '
        Me._Label2_1.AutoSize = True
        Me._Label2_1.BackColor = System.Drawing.Color.Transparent
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(176, 144)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(71, 14)
        Me._Label2_1.TabIndex = 10
        Me._Label2_1.Text = "0=calcul auto"
        '
        'imgAPERCU
        '
        Me.imgAPERCU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPERCU.Location = New System.Drawing.Point(248, 0)
        Me.imgAPERCU.Name = "imgAPERCU"
        Me.imgAPERCU.Size = New System.Drawing.Size(25, 25)
        Me.imgAPERCU.TabIndex = 18
        Me.imgAPERCU.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(24, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(21, 17)
        Me.imgVALIDER.TabIndex = 19
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(21, 17)
        Me.imgQUITTER.TabIndex = 20
        Me.imgQUITTER.TabStop = False
        '
        'imgOK_PREVIOUS
        '
        Me.imgOK_PREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK_PREVIOUS.Location = New System.Drawing.Point(91, 4)
        Me.imgOK_PREVIOUS.Name = "imgOK_PREVIOUS"
        Me.imgOK_PREVIOUS.Size = New System.Drawing.Size(22, 22)
        Me.imgOK_PREVIOUS.TabIndex = 21
        Me.imgOK_PREVIOUS.TabStop = False
        '
        'imgOK_NEXT
        '
        Me.imgOK_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK_NEXT.Location = New System.Drawing.Point(126, 4)
        Me.imgOK_NEXT.Name = "imgOK_NEXT"
        Me.imgOK_NEXT.Size = New System.Drawing.Size(22, 22)
        Me.imgOK_NEXT.TabIndex = 22
        Me.imgOK_NEXT.TabStop = False
        '
        'PROP_RAIL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(523, 275)
        Me.Controls.Add(Me.imgSEC)
        Me.Controls.Add(Me.frmRAIL)
        Me.Controls.Add(Me.imgAPERCU)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgOK_PREVIOUS)
        Me.Controls.Add(Me.imgOK_NEXT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "PROP_RAIL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "PROP_RAIL"
        Me.Text = "Propriétés de rails"
        CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmRAIL.ResumeLayout(False)
        Me.frmRAIL.PerformLayout()
        CType(Me.imgAPERCU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
