<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_EC3_Paroi_Console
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
	Public WithEvents txtLongComp As System.Windows.Forms.TextBox
	Public WithEvents imgcmb_Statut As AxMSComctlLib.AxImageCombo
	Public WithEvents txtSigLIB As System.Windows.Forms.TextBox
	Public WithEvents txtSigEnc As System.Windows.Forms.TextBox
	Public WithEvents txtT As System.Windows.Forms.TextBox
	Public WithEvents txtC As System.Windows.Forms.TextBox
	Public WithEvents cmbACIER As System.Windows.Forms.ComboBox
	Public WithEvents ED_rtf As System.Windows.Forms.RichTextBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lblOptC As System.Windows.Forms.Label
	Public WithEvents lblFYen10025 As System.Windows.Forms.Label
	Public WithEvents chkEN10025 As System.Windows.Forms.CheckBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblSIG As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_2 As System.Windows.Forms.Label
	Public WithEvents lblLongComp As System.Windows.Forms.Label
	Public WithEvents _urtf_prs_1 As System.Windows.Forms.Label
	Public WithEvents _urtf_prs_0 As System.Windows.Forms.Label
	Public WithEvents lblLIB As System.Windows.Forms.Label
	Public WithEvents lblEnc As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_1 As System.Windows.Forms.Label
	Public WithEvents _urtf_dim_0 As System.Windows.Forms.Label
	Public WithEvents lblTFsup As System.Windows.Forms.Label
	Public WithEvents lblAileSUP_b As System.Windows.Forms.Label
	Public WithEvents lblACIER_DEFAUT As System.Windows.Forms.Label
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents urtf_dim As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents urtf_prs As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'Remarque : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BL_EC3_Paroi_Console))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtLongComp = New System.Windows.Forms.TextBox
		Me.imgcmb_Statut = New AxMSComctlLib.AxImageCombo
		Me.txtSigLIB = New System.Windows.Forms.TextBox
		Me.txtSigEnc = New System.Windows.Forms.TextBox
		Me.txtT = New System.Windows.Forms.TextBox
		Me.txtC = New System.Windows.Forms.TextBox
		Me.cmbACIER = New System.Windows.Forms.ComboBox
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.ED_rtf = New System.Windows.Forms.RichTextBox
		Me.imgIMPR = New System.Windows.Forms.PictureBox
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.lblOptC = New System.Windows.Forms.Label
		Me.lblFYen10025 = New System.Windows.Forms.Label
		Me.chkEN10025 = New System.Windows.Forms.CheckBox
		Me.lblSIG = New System.Windows.Forms.Label
		Me._urtf_dim_2 = New System.Windows.Forms.Label
		Me.lblLongComp = New System.Windows.Forms.Label
		Me._urtf_prs_1 = New System.Windows.Forms.Label
		Me._urtf_prs_0 = New System.Windows.Forms.Label
		Me.lblLIB = New System.Windows.Forms.Label
		Me.lblEnc = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me._urtf_dim_1 = New System.Windows.Forms.Label
		Me._urtf_dim_0 = New System.Windows.Forms.Label
		Me.lblTFsup = New System.Windows.Forms.Label
		Me.lblAileSUP_b = New System.Windows.Forms.Label
		Me.lblACIER_DEFAUT = New System.Windows.Forms.Label
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgEDIT = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.urtf_dim = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.urtf_prs = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.ImageList1 = New AxMSComctlLib.AxImageList
		Me.cmd_SEC = New System.Windows.Forms.Button
		CType(Me.imgcmb_Statut, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage1.SuspendLayout()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.txtLongComp.AcceptsReturn = True
		Me.txtLongComp.BackColor = System.Drawing.SystemColors.Window
		Me.txtLongComp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLongComp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLongComp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLongComp.Location = New System.Drawing.Point(96, 260)
		Me.txtLongComp.MaxLength = 0
		Me.txtLongComp.Name = "txtLongComp"
		Me.txtLongComp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLongComp.Size = New System.Drawing.Size(49, 20)
		Me.txtLongComp.TabIndex = 18
		Me.txtLongComp.Text = "Text1"
		Me.txtLongComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.imgcmb_Statut.Location = New System.Drawing.Point(96, 128)
		Me.imgcmb_Statut.Name = "imgcmb_Statut"
		Me.imgcmb_Statut.OcxState = CType(resources.GetObject("imgcmb_Statut.OcxState"), System.Windows.Forms.AxHost.State)
		Me.imgcmb_Statut.Size = New System.Drawing.Size(75, 23)
		Me.imgcmb_Statut.TabIndex = 9
		Me.txtSigLIB.AcceptsReturn = True
		Me.txtSigLIB.BackColor = System.Drawing.SystemColors.Window
		Me.txtSigLIB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSigLIB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSigLIB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSigLIB.Location = New System.Drawing.Point(96, 233)
		Me.txtSigLIB.MaxLength = 0
		Me.txtSigLIB.Name = "txtSigLIB"
		Me.txtSigLIB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSigLIB.Size = New System.Drawing.Size(49, 20)
		Me.txtSigLIB.TabIndex = 15
		Me.txtSigLIB.Text = "Text1"
		Me.txtSigLIB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtSigEnc.AcceptsReturn = True
		Me.txtSigEnc.BackColor = System.Drawing.SystemColors.Window
		Me.txtSigEnc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSigEnc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSigEnc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSigEnc.Location = New System.Drawing.Point(96, 207)
		Me.txtSigEnc.MaxLength = 0
		Me.txtSigEnc.Name = "txtSigEnc"
		Me.txtSigEnc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSigEnc.Size = New System.Drawing.Size(49, 20)
		Me.txtSigEnc.TabIndex = 12
		Me.txtSigEnc.Text = "Text1"
		Me.txtSigEnc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtT.AcceptsReturn = True
		Me.txtT.BackColor = System.Drawing.SystemColors.Window
		Me.txtT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtT.Location = New System.Drawing.Point(96, 102)
		Me.txtT.MaxLength = 0
		Me.txtT.Name = "txtT"
		Me.txtT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtT.Size = New System.Drawing.Size(57, 20)
		Me.txtT.TabIndex = 6
		Me.txtT.Tag = "TF_SUP"
		Me.txtT.Text = "Text1"
		Me.txtT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtC.AcceptsReturn = True
		Me.txtC.BackColor = System.Drawing.SystemColors.Window
		Me.txtC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtC.Location = New System.Drawing.Point(96, 76)
		Me.txtC.MaxLength = 0
		Me.txtC.Name = "txtC"
		Me.txtC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtC.Size = New System.Drawing.Size(57, 20)
		Me.txtC.TabIndex = 3
		Me.txtC.Tag = "B_SUP"
		Me.txtC.Text = "Text1"
		Me.txtC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.cmbACIER.BackColor = System.Drawing.SystemColors.Window
		Me.cmbACIER.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbACIER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbACIER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbACIER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbACIER.Location = New System.Drawing.Point(96, 48)
		Me.cmbACIER.Name = "cmbACIER"
		Me.cmbACIER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbACIER.Size = New System.Drawing.Size(124, 22)
		Me.cmbACIER.TabIndex = 1
		Me.cmbACIER.Tag = "ACIER"
		Me.SSTab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(226, 0)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 1
		Me.SSTab1.Size = New System.Drawing.Size(511, 387)
		Me.SSTab1.TabIndex = 20
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me.ED_rtf)
		Me._SSTab1_TabPage0.Controls.Add(Me.imgIMPR)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(503, 361)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Note"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		Me.ED_rtf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.ED_rtf.BackColor = System.Drawing.SystemColors.Window
		Me.ED_rtf.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ED_rtf.Location = New System.Drawing.Point(3, 34)
		Me.ED_rtf.Name = "ED_rtf"
		Me.ED_rtf.ReadOnly = True
		Me.ED_rtf.Size = New System.Drawing.Size(495, 320)
		Me.ED_rtf.TabIndex = 0
		Me.ED_rtf.Text = "Ed_rtf"
		Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgIMPR.Location = New System.Drawing.Point(3, 3)
		Me.imgIMPR.Name = "imgIMPR"
		Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
		Me.imgIMPR.TabIndex = 18
		Me.imgIMPR.TabStop = False
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me.lblOptC)
		Me._SSTab1_TabPage1.Controls.Add(Me.lblFYen10025)
		Me._SSTab1_TabPage1.Controls.Add(Me.chkEN10025)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(503, 361)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Options"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		Me.lblOptC.AutoSize = True
		Me.lblOptC.BackColor = System.Drawing.Color.Transparent
		Me.lblOptC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOptC.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOptC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOptC.Location = New System.Drawing.Point(3, 8)
		Me.lblOptC.Name = "lblOptC"
		Me.lblOptC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOptC.Size = New System.Drawing.Size(40, 14)
		Me.lblOptC.TabIndex = 0
		Me.lblOptC.Text = "Calcul"
		Me.lblFYen10025.AutoSize = True
		Me.lblFYen10025.BackColor = System.Drawing.Color.Transparent
		Me.lblFYen10025.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFYen10025.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFYen10025.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFYen10025.Location = New System.Drawing.Point(25, 45)
		Me.lblFYen10025.Name = "lblFYen10025"
		Me.lblFYen10025.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFYen10025.Size = New System.Drawing.Size(72, 14)
		Me.lblFYen10025.TabIndex = 2
		Me.lblFYen10025.Text = "lblFYen10025"
		Me.chkEN10025.BackColor = System.Drawing.Color.Transparent
		Me.chkEN10025.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEN10025.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEN10025.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEN10025.Location = New System.Drawing.Point(6, 25)
		Me.chkEN10025.Name = "chkEN10025"
		Me.chkEN10025.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEN10025.Size = New System.Drawing.Size(121, 17)
		Me.chkEN10025.TabIndex = 1
		Me.chkEN10025.Text = "Norme EN10025"
		Me.chkEN10025.UseVisualStyleBackColor = False
		Me.lblSIG.AutoSize = True
		Me.lblSIG.BackColor = System.Drawing.Color.Transparent
		Me.lblSIG.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSIG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSIG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSIG.Location = New System.Drawing.Point(8, 190)
		Me.lblSIG.Name = "lblSIG"
		Me.lblSIG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSIG.Size = New System.Drawing.Size(201, 14)
		Me.lblSIG.TabIndex = 10
		Me.lblSIG.Text = "Contraintes (compression>0, traction<0)"
		Me._urtf_dim_2.AutoSize = True
		Me._urtf_dim_2.BackColor = System.Drawing.Color.Transparent
		Me._urtf_dim_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_2, CType(2, Short))
		Me._urtf_dim_2.Location = New System.Drawing.Point(167, 263)
		Me._urtf_dim_2.Name = "_urtf_dim_2"
		Me._urtf_dim_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_2.Size = New System.Drawing.Size(60, 14)
		Me._urtf_dim_2.TabIndex = 19
		Me._urtf_dim_2.Text = "urtf_dim(2)"
		Me.lblLongComp.BackColor = System.Drawing.Color.Transparent
		Me.lblLongComp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLongComp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLongComp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLongComp.Location = New System.Drawing.Point(12, 253)
		Me.lblLongComp.Name = "lblLongComp"
		Me.lblLongComp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLongComp.Size = New System.Drawing.Size(75, 29)
		Me.lblLongComp.TabIndex = 17
		Me.lblLongComp.Text = "Longueur comprimée"
		Me._urtf_prs_1.AutoSize = True
		Me._urtf_prs_1.BackColor = System.Drawing.Color.Transparent
		Me._urtf_prs_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_prs_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_prs_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_prs.SetIndex(Me._urtf_prs_1, CType(1, Short))
		Me._urtf_prs_1.Location = New System.Drawing.Point(167, 236)
		Me._urtf_prs_1.Name = "_urtf_prs_1"
		Me._urtf_prs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_prs_1.Size = New System.Drawing.Size(60, 14)
		Me._urtf_prs_1.TabIndex = 16
		Me._urtf_prs_1.Text = "urtf_prs(0)"
		Me._urtf_prs_0.AutoSize = True
		Me._urtf_prs_0.BackColor = System.Drawing.Color.Transparent
		Me._urtf_prs_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_prs_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_prs_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_prs.SetIndex(Me._urtf_prs_0, CType(0, Short))
		Me._urtf_prs_0.Location = New System.Drawing.Point(167, 210)
		Me._urtf_prs_0.Name = "_urtf_prs_0"
		Me._urtf_prs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_prs_0.Size = New System.Drawing.Size(60, 14)
		Me._urtf_prs_0.TabIndex = 13
		Me._urtf_prs_0.Text = "urtf_prs(0)"
		Me.lblLIB.AutoSize = True
		Me.lblLIB.BackColor = System.Drawing.Color.Transparent
		Me.lblLIB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLIB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLIB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLIB.Location = New System.Drawing.Point(12, 236)
		Me.lblLIB.Name = "lblLIB"
		Me.lblLIB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLIB.Size = New System.Drawing.Size(51, 14)
		Me.lblLIB.TabIndex = 14
		Me.lblLIB.Text = "Extrémité"
		Me.lblEnc.AutoSize = True
		Me.lblEnc.BackColor = System.Drawing.Color.Transparent
		Me.lblEnc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEnc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEnc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEnc.Location = New System.Drawing.Point(12, 210)
		Me.lblEnc.Name = "lblEnc"
		Me.lblEnc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEnc.Size = New System.Drawing.Size(73, 14)
		Me.lblEnc.TabIndex = 11
		Me.lblEnc.Text = "Encastrement"
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(10, 124)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(81, 29)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Diagramme de compression"
		Me._urtf_dim_1.AutoSize = True
		Me._urtf_dim_1.BackColor = System.Drawing.Color.Transparent
		Me._urtf_dim_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_1, CType(1, Short))
		Me._urtf_dim_1.Location = New System.Drawing.Point(167, 105)
		Me._urtf_dim_1.Name = "_urtf_dim_1"
		Me._urtf_dim_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_1.Size = New System.Drawing.Size(60, 14)
		Me._urtf_dim_1.TabIndex = 7
		Me._urtf_dim_1.Text = "urtf_dim(1)"
		Me._urtf_dim_0.AutoSize = True
		Me._urtf_dim_0.BackColor = System.Drawing.Color.Transparent
		Me._urtf_dim_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dim_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dim_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.SetIndex(Me._urtf_dim_0, CType(0, Short))
		Me._urtf_dim_0.Location = New System.Drawing.Point(167, 79)
		Me._urtf_dim_0.Name = "_urtf_dim_0"
		Me._urtf_dim_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dim_0.Size = New System.Drawing.Size(60, 14)
		Me._urtf_dim_0.TabIndex = 4
		Me._urtf_dim_0.Text = "urtf_dim(0)"
		Me.lblTFsup.AutoSize = True
		Me.lblTFsup.BackColor = System.Drawing.Color.Transparent
		Me.lblTFsup.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTFsup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTFsup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTFsup.Location = New System.Drawing.Point(10, 105)
		Me.lblTFsup.Name = "lblTFsup"
		Me.lblTFsup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTFsup.Size = New System.Drawing.Size(55, 14)
		Me.lblTFsup.TabIndex = 5
		Me.lblTFsup.Text = "épaisseur"
		Me.lblAileSUP_b.AutoSize = True
		Me.lblAileSUP_b.BackColor = System.Drawing.Color.Transparent
		Me.lblAileSUP_b.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAileSUP_b.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAileSUP_b.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAileSUP_b.Location = New System.Drawing.Point(10, 79)
		Me.lblAileSUP_b.Name = "lblAileSUP_b"
		Me.lblAileSUP_b.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAileSUP_b.Size = New System.Drawing.Size(49, 14)
		Me.lblAileSUP_b.TabIndex = 2
		Me.lblAileSUP_b.Text = "longueur"
		Me.lblACIER_DEFAUT.AutoSize = True
		Me.lblACIER_DEFAUT.BackColor = System.Drawing.Color.Transparent
		Me.lblACIER_DEFAUT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblACIER_DEFAUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblACIER_DEFAUT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblACIER_DEFAUT.Location = New System.Drawing.Point(12, 51)
		Me.lblACIER_DEFAUT.Name = "lblACIER_DEFAUT"
		Me.lblACIER_DEFAUT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblACIER_DEFAUT.Size = New System.Drawing.Size(33, 14)
		Me.lblACIER_DEFAUT.TabIndex = 0
		Me.lblACIER_DEFAUT.Text = "Acier"
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(96, 0)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 25
		Me.imgAIDE.TabStop = False
		Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEDIT.Location = New System.Drawing.Point(32, 0)
		Me.imgEDIT.Name = "imgEDIT"
		Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
		Me.imgEDIT.TabIndex = 26
		Me.imgEDIT.TabStop = False
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 27
		Me.imgQUITTER.TabStop = False
		Me.ImageList1.Enabled = True
		Me.ImageList1.Location = New System.Drawing.Point(12, 298)
		Me.ImageList1.Name = "ImageList1"
		Me.ImageList1.OcxState = CType(resources.GetObject("ImageList1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.ImageList1.Size = New System.Drawing.Size(38, 38)
		Me.ImageList1.TabIndex = 21
		Me.cmd_SEC.Location = New System.Drawing.Point(154, 0)
		Me.cmd_SEC.Name = "cmd_SEC"
		Me.cmd_SEC.Size = New System.Drawing.Size(65, 25)
		Me.cmd_SEC.TabIndex = 28
		Me.cmd_SEC.Text = "Section"
		Me.cmd_SEC.UseVisualStyleBackColor = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(747, 397)
		Me.Controls.Add(Me.cmd_SEC)
		Me.Controls.Add(Me.ImageList1)
		Me.Controls.Add(Me.txtLongComp)
		Me.Controls.Add(Me.imgcmb_Statut)
		Me.Controls.Add(Me.txtSigLIB)
		Me.Controls.Add(Me.txtSigEnc)
		Me.Controls.Add(Me.txtT)
		Me.Controls.Add(Me.txtC)
		Me.Controls.Add(Me.cmbACIER)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.lblSIG)
		Me.Controls.Add(Me._urtf_dim_2)
		Me.Controls.Add(Me.lblLongComp)
		Me.Controls.Add(Me._urtf_prs_1)
		Me.Controls.Add(Me._urtf_prs_0)
		Me.Controls.Add(Me.lblLIB)
		Me.Controls.Add(Me.lblEnc)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me._urtf_dim_1)
		Me.Controls.Add(Me._urtf_dim_0)
		Me.Controls.Add(Me.lblTFsup)
		Me.Controls.Add(Me.lblAileSUP_b)
		Me.Controls.Add(Me.lblACIER_DEFAUT)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgEDIT)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(450, 325)
		Me.Name = "BL_EC3_Paroi_Console"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
		Me.Tag = "BL_EC3_PAROI.CONSOLE"
		Me.Text = "Caractéristiques d'une paroi en console"
		CType(Me.imgcmb_Statut, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._SSTab1_TabPage1.PerformLayout()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.urtf_dim, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.urtf_prs, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ImageList1 As AxMSComctlLib.AxImageList
	Friend WithEvents cmd_SEC As System.Windows.Forms.Button
#End Region 
End Class
