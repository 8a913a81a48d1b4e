<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL02_OptAff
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
	Public dOpen As System.Windows.Forms.OpenFileDialog
	Public dSave As System.Windows.Forms.SaveFileDialog
	Public dFont As System.Windows.Forms.FontDialog
	Public dColor As System.Windows.Forms.ColorDialog
	Public dPrint As System.Windows.Forms.PrintDialog
	Public WithEvents lblopted As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents chg_VueElev As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueDessus As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueCote As System.Windows.Forms.CheckBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmbTIGE As System.Windows.Forms.ComboBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents chkBL2_Elev_AffCot_BarAncr As System.Windows.Forms.CheckBox
	Public WithEvents chg_Elev_Cot_Beche As System.Windows.Forms.CheckBox
	Public WithEvents chg_Elev_AffCot_Niveau As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueElev1_AffPlaquettes As System.Windows.Forms.CheckBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents chg_Dessus_CotPlatine As System.Windows.Forms.CheckBox
	Public WithEvents chg_Dessus_SecPoteau As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueDessus_CotPot As System.Windows.Forms.CheckBox
	Public WithEvents chg_Dessus_SecBeche As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueDessus_Tiges As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueDessus_Plaquettes As System.Windows.Forms.CheckBox
	Public WithEvents lblBL2_VueDessus_Afficher As System.Windows.Forms.Label
	Public WithEvents lblBL2_VueDessus_Coter As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents txtDxVUE As System.Windows.Forms.TextBox
	Public WithEvents chkBL2_Côté_AffLignesCachées As System.Windows.Forms.CheckBox
	Public WithEvents chg_VueElev2_AffPlaquettes As System.Windows.Forms.CheckBox
	Public WithEvents lblBL2_dx_VueCoté As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents chkPers_Epure As System.Windows.Forms.CheckBox
	Public WithEvents chkPers_TraitCoupe As System.Windows.Forms.CheckBox
	Public WithEvents cmb_Pers_WldS As System.Windows.Forms.ComboBox
	Public WithEvents cmb_Pers_WldP As System.Windows.Forms.ComboBox
	Public WithEvents chk_Pers_WldS As System.Windows.Forms.CheckBox
	Public WithEvents chk_Pers_WldP As System.Windows.Forms.CheckBox
	Public WithEvents frmPERS_WLD As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgTPL As System.Windows.Forms.PictureBox
	Public WithEvents imgUNIT As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgCOULEURS As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents lblTitreDessin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.dOpen = New System.Windows.Forms.OpenFileDialog
		Me.dSave = New System.Windows.Forms.SaveFileDialog
		Me.dFont = New System.Windows.Forms.FontDialog
		Me.dColor = New System.Windows.Forms.ColorDialog
		Me.dPrint = New System.Windows.Forms.PrintDialog
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.lblopted = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.lblALL_Frame1 = New System.Windows.Forms.Label
		Me.chg_VueElev = New System.Windows.Forms.CheckBox
		Me.chg_VueDessus = New System.Windows.Forms.CheckBox
		Me.chg_VueCote = New System.Windows.Forms.CheckBox
		Me.cmbTIGE = New System.Windows.Forms.ComboBox
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.chkBL2_Elev_AffCot_BarAncr = New System.Windows.Forms.CheckBox
		Me.chg_Elev_Cot_Beche = New System.Windows.Forms.CheckBox
		Me.chg_Elev_AffCot_Niveau = New System.Windows.Forms.CheckBox
		Me.chg_VueElev1_AffPlaquettes = New System.Windows.Forms.CheckBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.chg_Dessus_CotPlatine = New System.Windows.Forms.CheckBox
		Me.chg_Dessus_SecPoteau = New System.Windows.Forms.CheckBox
		Me.chg_VueDessus_CotPot = New System.Windows.Forms.CheckBox
		Me.chg_Dessus_SecBeche = New System.Windows.Forms.CheckBox
		Me.chg_VueDessus_Tiges = New System.Windows.Forms.CheckBox
		Me.chg_VueDessus_Plaquettes = New System.Windows.Forms.CheckBox
		Me.lblBL2_VueDessus_Afficher = New System.Windows.Forms.Label
		Me.lblBL2_VueDessus_Coter = New System.Windows.Forms.Label
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me.txtDxVUE = New System.Windows.Forms.TextBox
		Me.chkBL2_Côté_AffLignesCachées = New System.Windows.Forms.CheckBox
		Me.chg_VueElev2_AffPlaquettes = New System.Windows.Forms.CheckBox
		Me.lblBL2_dx_VueCoté = New System.Windows.Forms.Label
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me.chkPers_Epure = New System.Windows.Forms.CheckBox
		Me.chkPers_TraitCoupe = New System.Windows.Forms.CheckBox
		Me.frmPERS_WLD = New System.Windows.Forms.GroupBox
		Me.cmb_Pers_WldS = New System.Windows.Forms.ComboBox
		Me.cmb_Pers_WldP = New System.Windows.Forms.ComboBox
		Me.chk_Pers_WldS = New System.Windows.Forms.CheckBox
		Me.chk_Pers_WldP = New System.Windows.Forms.CheckBox
		Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
		Me.imgTPL = New System.Windows.Forms.PictureBox
		Me.imgUNIT = New System.Windows.Forms.PictureBox
		Me.imgSAVE = New System.Windows.Forms.PictureBox
		Me.imgLOAD = New System.Windows.Forms.PictureBox
		Me.imgIMPR = New System.Windows.Forms.PictureBox
		Me.imgCOULEURS = New System.Windows.Forms.PictureBox
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.imgMAXI = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.lblTitreDessin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		Me.frmPERS_WLD.SuspendLayout()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(0, 40)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(474, 282)
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me.lblopted)
		Me._SSTab1_TabPage0.Controls.Add(Me.Label3)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage0.Controls.Add(Me.cmbTIGE)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(466, 256)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Général"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		'
		'lblopted
		'
		Me.lblopted.AutoSize = True
		Me.lblopted.BackColor = System.Drawing.Color.Transparent
		Me.lblopted.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblopted.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblopted.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblopted.Location = New System.Drawing.Point(424, 189)
		Me.lblopted.Name = "lblopted"
		Me.lblopted.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblopted.Size = New System.Drawing.Size(39, 14)
		Me.lblopted.TabIndex = 1
		Me.lblopted.Text = "Label4"
		Me.lblopted.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 127)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(84, 14)
		Me.Label3.TabIndex = 34
		Me.Label3.Text = "Tiges d'ancrage"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.lblALL_Frame1)
		Me.Frame1.Controls.Add(Me.chg_VueElev)
		Me.Frame1.Controls.Add(Me.chg_VueDessus)
		Me.Frame1.Controls.Add(Me.chg_VueCote)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 3)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(97, 93)
		Me.Frame1.TabIndex = 11
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Vues"
		'
		'lblALL_Frame1
		'
		Me.lblALL_Frame1.AutoSize = True
		Me.lblALL_Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblALL_Frame1.Location = New System.Drawing.Point(3, 20)
		Me.lblALL_Frame1.Name = "lblALL_Frame1"
		Me.lblALL_Frame1.Size = New System.Drawing.Size(55, 14)
		Me.lblALL_Frame1.TabIndex = 15
		Me.lblALL_Frame1.Text = "Tout/Rien"
		'
		'chg_VueElev
		'
		Me.chg_VueElev.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueElev.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueElev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueElev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueElev.Location = New System.Drawing.Point(4, 37)
		Me.chg_VueElev.Name = "chg_VueElev"
		Me.chg_VueElev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueElev.Size = New System.Drawing.Size(77, 16)
		Me.chg_VueElev.TabIndex = 14
		Me.chg_VueElev.Text = "Elévation"
		Me.chg_VueElev.UseVisualStyleBackColor = False
		'
		'chg_VueDessus
		'
		Me.chg_VueDessus.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueDessus.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueDessus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueDessus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueDessus.Location = New System.Drawing.Point(4, 54)
		Me.chg_VueDessus.Name = "chg_VueDessus"
		Me.chg_VueDessus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueDessus.Size = New System.Drawing.Size(65, 16)
		Me.chg_VueDessus.TabIndex = 13
		Me.chg_VueDessus.Text = "Dessus"
		Me.chg_VueDessus.UseVisualStyleBackColor = False
		'
		'chg_VueCote
		'
		Me.chg_VueCote.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueCote.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueCote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueCote.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueCote.Location = New System.Drawing.Point(4, 71)
		Me.chg_VueCote.Name = "chg_VueCote"
		Me.chg_VueCote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueCote.Size = New System.Drawing.Size(73, 16)
		Me.chg_VueCote.TabIndex = 12
		Me.chg_VueCote.Text = "Côté"
		Me.chg_VueCote.UseVisualStyleBackColor = False
		'
		'cmbTIGE
		'
		Me.cmbTIGE.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTIGE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTIGE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTIGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTIGE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTIGE.Location = New System.Drawing.Point(128, 124)
		Me.cmbTIGE.Name = "cmbTIGE"
		Me.cmbTIGE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTIGE.Size = New System.Drawing.Size(209, 22)
		Me.cmbTIGE.TabIndex = 33
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me.chkBL2_Elev_AffCot_BarAncr)
		Me._SSTab1_TabPage1.Controls.Add(Me.chg_Elev_Cot_Beche)
		Me._SSTab1_TabPage1.Controls.Add(Me.chg_Elev_AffCot_Niveau)
		Me._SSTab1_TabPage1.Controls.Add(Me.chg_VueElev1_AffPlaquettes)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label4)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label15)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(466, 256)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Elévation"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		'
		'chkBL2_Elev_AffCot_BarAncr
		'
		Me.chkBL2_Elev_AffCot_BarAncr.BackColor = System.Drawing.Color.Transparent
		Me.chkBL2_Elev_AffCot_BarAncr.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBL2_Elev_AffCot_BarAncr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBL2_Elev_AffCot_BarAncr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBL2_Elev_AffCot_BarAncr.Location = New System.Drawing.Point(216, 56)
		Me.chkBL2_Elev_AffCot_BarAncr.Name = "chkBL2_Elev_AffCot_BarAncr"
		Me.chkBL2_Elev_AffCot_BarAncr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBL2_Elev_AffCot_BarAncr.Size = New System.Drawing.Size(161, 17)
		Me.chkBL2_Elev_AffCot_BarAncr.TabIndex = 18
		Me.chkBL2_Elev_AffCot_BarAncr.Text = "la barre d'ancrage des tiges"
		Me.chkBL2_Elev_AffCot_BarAncr.UseVisualStyleBackColor = False
		'
		'chg_Elev_Cot_Beche
		'
		Me.chg_Elev_Cot_Beche.BackColor = System.Drawing.Color.Transparent
		Me.chg_Elev_Cot_Beche.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Elev_Cot_Beche.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Elev_Cot_Beche.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Elev_Cot_Beche.Location = New System.Drawing.Point(216, 24)
		Me.chg_Elev_Cot_Beche.Name = "chg_Elev_Cot_Beche"
		Me.chg_Elev_Cot_Beche.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Elev_Cot_Beche.Size = New System.Drawing.Size(161, 26)
		Me.chg_Elev_Cot_Beche.TabIndex = 17
		Me.chg_Elev_Cot_Beche.Text = "Longueur de bêche"
		Me.chg_Elev_Cot_Beche.UseVisualStyleBackColor = False
		'
		'chg_Elev_AffCot_Niveau
		'
		Me.chg_Elev_AffCot_Niveau.BackColor = System.Drawing.Color.Transparent
		Me.chg_Elev_AffCot_Niveau.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Elev_AffCot_Niveau.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Elev_AffCot_Niveau.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Elev_AffCot_Niveau.Location = New System.Drawing.Point(8, 24)
		Me.chg_Elev_AffCot_Niveau.Name = "chg_Elev_AffCot_Niveau"
		Me.chg_Elev_AffCot_Niveau.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Elev_AffCot_Niveau.Size = New System.Drawing.Size(193, 26)
		Me.chg_Elev_AffCot_Niveau.TabIndex = 16
		Me.chg_Elev_AffCot_Niveau.Text = "Cote de niveau"
		Me.chg_Elev_AffCot_Niveau.UseVisualStyleBackColor = False
		'
		'chg_VueElev1_AffPlaquettes
		'
		Me.chg_VueElev1_AffPlaquettes.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueElev1_AffPlaquettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueElev1_AffPlaquettes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueElev1_AffPlaquettes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueElev1_AffPlaquettes.Location = New System.Drawing.Point(8, 56)
		Me.chg_VueElev1_AffPlaquettes.Name = "chg_VueElev1_AffPlaquettes"
		Me.chg_VueElev1_AffPlaquettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueElev1_AffPlaquettes.Size = New System.Drawing.Size(153, 17)
		Me.chg_VueElev1_AffPlaquettes.TabIndex = 15
		Me.chg_VueElev1_AffPlaquettes.Text = "Plaquettes"
		Me.chg_VueElev1_AffPlaquettes.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 8)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(51, 14)
		Me.Label4.TabIndex = 20
		Me.Label4.Text = "Afficher"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(216, 8)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(38, 14)
		Me.Label15.TabIndex = 19
		Me.Label15.Text = "Coter"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_Dessus_CotPlatine)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_Dessus_SecPoteau)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_VueDessus_CotPot)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_Dessus_SecBeche)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_VueDessus_Tiges)
		Me._SSTab1_TabPage2.Controls.Add(Me.chg_VueDessus_Plaquettes)
		Me._SSTab1_TabPage2.Controls.Add(Me.lblBL2_VueDessus_Afficher)
		Me._SSTab1_TabPage2.Controls.Add(Me.lblBL2_VueDessus_Coter)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(466, 256)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Platine"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		'
		'chg_Dessus_CotPlatine
		'
		Me.chg_Dessus_CotPlatine.BackColor = System.Drawing.Color.Transparent
		Me.chg_Dessus_CotPlatine.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Dessus_CotPlatine.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Dessus_CotPlatine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Dessus_CotPlatine.Location = New System.Drawing.Point(176, 45)
		Me.chg_Dessus_CotPlatine.Name = "chg_Dessus_CotPlatine"
		Me.chg_Dessus_CotPlatine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Dessus_CotPlatine.Size = New System.Drawing.Size(65, 22)
		Me.chg_Dessus_CotPlatine.TabIndex = 26
		Me.chg_Dessus_CotPlatine.Text = "Platine"
		Me.chg_Dessus_CotPlatine.UseVisualStyleBackColor = False
		'
		'chg_Dessus_SecPoteau
		'
		Me.chg_Dessus_SecPoteau.BackColor = System.Drawing.Color.Transparent
		Me.chg_Dessus_SecPoteau.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Dessus_SecPoteau.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Dessus_SecPoteau.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Dessus_SecPoteau.Location = New System.Drawing.Point(8, 23)
		Me.chg_Dessus_SecPoteau.Name = "chg_Dessus_SecPoteau"
		Me.chg_Dessus_SecPoteau.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Dessus_SecPoteau.Size = New System.Drawing.Size(129, 15)
		Me.chg_Dessus_SecPoteau.TabIndex = 25
		Me.chg_Dessus_SecPoteau.Text = "Poteau"
		Me.chg_Dessus_SecPoteau.UseVisualStyleBackColor = False
		'
		'chg_VueDessus_CotPot
		'
		Me.chg_VueDessus_CotPot.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueDessus_CotPot.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueDessus_CotPot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueDessus_CotPot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueDessus_CotPot.Location = New System.Drawing.Point(176, 24)
		Me.chg_VueDessus_CotPot.Name = "chg_VueDessus_CotPot"
		Me.chg_VueDessus_CotPot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueDessus_CotPot.Size = New System.Drawing.Size(139, 15)
		Me.chg_VueDessus_CotPot.TabIndex = 24
		Me.chg_VueDessus_CotPot.Text = "Poteau"
		Me.chg_VueDessus_CotPot.UseVisualStyleBackColor = False
		'
		'chg_Dessus_SecBeche
		'
		Me.chg_Dessus_SecBeche.BackColor = System.Drawing.Color.Transparent
		Me.chg_Dessus_SecBeche.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Dessus_SecBeche.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Dessus_SecBeche.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Dessus_SecBeche.Location = New System.Drawing.Point(8, 72)
		Me.chg_Dessus_SecBeche.Name = "chg_Dessus_SecBeche"
		Me.chg_Dessus_SecBeche.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Dessus_SecBeche.Size = New System.Drawing.Size(134, 20)
		Me.chg_Dessus_SecBeche.TabIndex = 23
		Me.chg_Dessus_SecBeche.Tag = "Aff_Lignes_Cachées"
		Me.chg_Dessus_SecBeche.Text = "Bêche (en pointillé)"
		Me.chg_Dessus_SecBeche.UseVisualStyleBackColor = False
		'
		'chg_VueDessus_Tiges
		'
		Me.chg_VueDessus_Tiges.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueDessus_Tiges.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueDessus_Tiges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueDessus_Tiges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueDessus_Tiges.Location = New System.Drawing.Point(8, 44)
		Me.chg_VueDessus_Tiges.Name = "chg_VueDessus_Tiges"
		Me.chg_VueDessus_Tiges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueDessus_Tiges.Size = New System.Drawing.Size(105, 22)
		Me.chg_VueDessus_Tiges.TabIndex = 22
		Me.chg_VueDessus_Tiges.Text = "Tiges"
		Me.chg_VueDessus_Tiges.UseVisualStyleBackColor = False
		'
		'chg_VueDessus_Plaquettes
		'
		Me.chg_VueDessus_Plaquettes.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueDessus_Plaquettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueDessus_Plaquettes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueDessus_Plaquettes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueDessus_Plaquettes.Location = New System.Drawing.Point(8, 98)
		Me.chg_VueDessus_Plaquettes.Name = "chg_VueDessus_Plaquettes"
		Me.chg_VueDessus_Plaquettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueDessus_Plaquettes.Size = New System.Drawing.Size(153, 19)
		Me.chg_VueDessus_Plaquettes.TabIndex = 21
		Me.chg_VueDessus_Plaquettes.Text = "Plaquettes"
		Me.chg_VueDessus_Plaquettes.UseVisualStyleBackColor = False
		'
		'lblBL2_VueDessus_Afficher
		'
		Me.lblBL2_VueDessus_Afficher.AutoSize = True
		Me.lblBL2_VueDessus_Afficher.BackColor = System.Drawing.Color.Transparent
		Me.lblBL2_VueDessus_Afficher.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBL2_VueDessus_Afficher.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBL2_VueDessus_Afficher.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBL2_VueDessus_Afficher.Location = New System.Drawing.Point(8, 7)
		Me.lblBL2_VueDessus_Afficher.Name = "lblBL2_VueDessus_Afficher"
		Me.lblBL2_VueDessus_Afficher.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBL2_VueDessus_Afficher.Size = New System.Drawing.Size(51, 14)
		Me.lblBL2_VueDessus_Afficher.TabIndex = 28
		Me.lblBL2_VueDessus_Afficher.Text = "Afficher"
		'
		'lblBL2_VueDessus_Coter
		'
		Me.lblBL2_VueDessus_Coter.AutoSize = True
		Me.lblBL2_VueDessus_Coter.BackColor = System.Drawing.Color.Transparent
		Me.lblBL2_VueDessus_Coter.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBL2_VueDessus_Coter.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBL2_VueDessus_Coter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBL2_VueDessus_Coter.Location = New System.Drawing.Point(176, 7)
		Me.lblBL2_VueDessus_Coter.Name = "lblBL2_VueDessus_Coter"
		Me.lblBL2_VueDessus_Coter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBL2_VueDessus_Coter.Size = New System.Drawing.Size(38, 14)
		Me.lblBL2_VueDessus_Coter.TabIndex = 27
		Me.lblBL2_VueDessus_Coter.Text = "Coter"
		'
		'_SSTab1_TabPage3
		'
		Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage3.Controls.Add(Me.txtDxVUE)
		Me._SSTab1_TabPage3.Controls.Add(Me.chkBL2_Côté_AffLignesCachées)
		Me._SSTab1_TabPage3.Controls.Add(Me.chg_VueElev2_AffPlaquettes)
		Me._SSTab1_TabPage3.Controls.Add(Me.lblBL2_dx_VueCoté)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(466, 256)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "côté"
		Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
		'
		'txtDxVUE
		'
		Me.txtDxVUE.AcceptsReturn = True
		Me.txtDxVUE.BackColor = System.Drawing.SystemColors.Window
		Me.txtDxVUE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDxVUE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDxVUE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDxVUE.Location = New System.Drawing.Point(129, 6)
		Me.txtDxVUE.MaxLength = 0
		Me.txtDxVUE.Name = "txtDxVUE"
		Me.txtDxVUE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDxVUE.Size = New System.Drawing.Size(41, 20)
		Me.txtDxVUE.TabIndex = 31
		Me.txtDxVUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkBL2_Côté_AffLignesCachées
		'
		Me.chkBL2_Côté_AffLignesCachées.BackColor = System.Drawing.Color.Transparent
		Me.chkBL2_Côté_AffLignesCachées.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBL2_Côté_AffLignesCachées.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBL2_Côté_AffLignesCachées.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBL2_Côté_AffLignesCachées.Location = New System.Drawing.Point(11, 32)
		Me.chkBL2_Côté_AffLignesCachées.Name = "chkBL2_Côté_AffLignesCachées"
		Me.chkBL2_Côté_AffLignesCachées.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBL2_Côté_AffLignesCachées.Size = New System.Drawing.Size(185, 18)
		Me.chkBL2_Côté_AffLignesCachées.TabIndex = 30
		Me.chkBL2_Côté_AffLignesCachées.Text = "Lignes cachées"
		Me.chkBL2_Côté_AffLignesCachées.UseVisualStyleBackColor = False
		'
		'chg_VueElev2_AffPlaquettes
		'
		Me.chg_VueElev2_AffPlaquettes.BackColor = System.Drawing.Color.Transparent
		Me.chg_VueElev2_AffPlaquettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VueElev2_AffPlaquettes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VueElev2_AffPlaquettes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VueElev2_AffPlaquettes.Location = New System.Drawing.Point(11, 56)
		Me.chg_VueElev2_AffPlaquettes.Name = "chg_VueElev2_AffPlaquettes"
		Me.chg_VueElev2_AffPlaquettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VueElev2_AffPlaquettes.Size = New System.Drawing.Size(121, 19)
		Me.chg_VueElev2_AffPlaquettes.TabIndex = 29
		Me.chg_VueElev2_AffPlaquettes.Text = "Plaquettes"
		Me.chg_VueElev2_AffPlaquettes.UseVisualStyleBackColor = False
		'
		'lblBL2_dx_VueCoté
		'
		Me.lblBL2_dx_VueCoté.AutoSize = True
		Me.lblBL2_dx_VueCoté.BackColor = System.Drawing.Color.Transparent
		Me.lblBL2_dx_VueCoté.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBL2_dx_VueCoté.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBL2_dx_VueCoté.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBL2_dx_VueCoté.Location = New System.Drawing.Point(8, 9)
		Me.lblBL2_dx_VueCoté.Name = "lblBL2_dx_VueCoté"
		Me.lblBL2_dx_VueCoté.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBL2_dx_VueCoté.Size = New System.Drawing.Size(99, 14)
		Me.lblBL2_dx_VueCoté.TabIndex = 32
		Me.lblBL2_dx_VueCoté.Text = "Dx / élévation (mm)"
		'
		'_SSTab1_TabPage4
		'
		Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage4.Controls.Add(Me.chkPers_Epure)
		Me._SSTab1_TabPage4.Controls.Add(Me.chkPers_TraitCoupe)
		Me._SSTab1_TabPage4.Controls.Add(Me.frmPERS_WLD)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(466, 256)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "#-724#''pers"
		Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
		'
		'chkPers_Epure
		'
		Me.chkPers_Epure.BackColor = System.Drawing.Color.Transparent
		Me.chkPers_Epure.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPers_Epure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPers_Epure.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPers_Epure.Location = New System.Drawing.Point(8, 26)
		Me.chkPers_Epure.Name = "chkPers_Epure"
		Me.chkPers_Epure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPers_Epure.Size = New System.Drawing.Size(145, 27)
		Me.chkPers_Epure.TabIndex = 2
		Me.chkPers_Epure.Text = "Lignes épure"
		Me.chkPers_Epure.UseVisualStyleBackColor = False
		'
		'chkPers_TraitCoupe
		'
		Me.chkPers_TraitCoupe.BackColor = System.Drawing.Color.Transparent
		Me.chkPers_TraitCoupe.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPers_TraitCoupe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPers_TraitCoupe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPers_TraitCoupe.Location = New System.Drawing.Point(8, 8)
		Me.chkPers_TraitCoupe.Name = "chkPers_TraitCoupe"
		Me.chkPers_TraitCoupe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPers_TraitCoupe.Size = New System.Drawing.Size(153, 22)
		Me.chkPers_TraitCoupe.TabIndex = 3
		Me.chkPers_TraitCoupe.Text = "Traits de coupes"
		Me.chkPers_TraitCoupe.UseVisualStyleBackColor = False
		'
		'frmPERS_WLD
		'
		Me.frmPERS_WLD.BackColor = System.Drawing.Color.Transparent
		Me.frmPERS_WLD.Controls.Add(Me.cmb_Pers_WldS)
		Me.frmPERS_WLD.Controls.Add(Me.cmb_Pers_WldP)
		Me.frmPERS_WLD.Controls.Add(Me.chk_Pers_WldS)
		Me.frmPERS_WLD.Controls.Add(Me.chk_Pers_WldP)
		Me.frmPERS_WLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmPERS_WLD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmPERS_WLD.Location = New System.Drawing.Point(4, 59)
		Me.frmPERS_WLD.Name = "frmPERS_WLD"
		Me.frmPERS_WLD.Padding = New System.Windows.Forms.Padding(0)
		Me.frmPERS_WLD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmPERS_WLD.Size = New System.Drawing.Size(281, 79)
		Me.frmPERS_WLD.TabIndex = 6
		Me.frmPERS_WLD.TabStop = False
		Me.frmPERS_WLD.Text = "#-757#''soudures"
		'
		'cmb_Pers_WldS
		'
		Me.cmb_Pers_WldS.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_Pers_WldS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_Pers_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_Pers_WldS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_Pers_WldS.Location = New System.Drawing.Point(72, 44)
		Me.cmb_Pers_WldS.Name = "cmb_Pers_WldS"
		Me.cmb_Pers_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_Pers_WldS.Size = New System.Drawing.Size(201, 22)
		Me.cmb_Pers_WldS.TabIndex = 10
		Me.cmb_Pers_WldS.Text = "Combo1"
		'
		'cmb_Pers_WldP
		'
		Me.cmb_Pers_WldP.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_Pers_WldP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_Pers_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_Pers_WldP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_Pers_WldP.Location = New System.Drawing.Point(72, 16)
		Me.cmb_Pers_WldP.Name = "cmb_Pers_WldP"
		Me.cmb_Pers_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_Pers_WldP.Size = New System.Drawing.Size(201, 22)
		Me.cmb_Pers_WldP.TabIndex = 9
		Me.cmb_Pers_WldP.Text = "Combo1"
		'
		'chk_Pers_WldS
		'
		Me.chk_Pers_WldS.BackColor = System.Drawing.Color.Transparent
		Me.chk_Pers_WldS.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_Pers_WldS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Pers_WldS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_Pers_WldS.Location = New System.Drawing.Point(8, 40)
		Me.chk_Pers_WldS.Name = "chk_Pers_WldS"
		Me.chk_Pers_WldS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Pers_WldS.Size = New System.Drawing.Size(73, 26)
		Me.chk_Pers_WldS.TabIndex = 8
		Me.chk_Pers_WldS.Text = "Ame"
		Me.chk_Pers_WldS.UseVisualStyleBackColor = False
		'
		'chk_Pers_WldP
		'
		Me.chk_Pers_WldP.BackColor = System.Drawing.Color.Transparent
		Me.chk_Pers_WldP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_Pers_WldP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Pers_WldP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_Pers_WldP.Location = New System.Drawing.Point(8, 16)
		Me.chk_Pers_WldP.Name = "chk_Pers_WldP"
		Me.chk_Pers_WldP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Pers_WldP.Size = New System.Drawing.Size(65, 18)
		Me.chk_Pers_WldP.TabIndex = 7
		Me.chk_Pers_WldP.Text = "Ailes"
		Me.chk_Pers_WldP.UseVisualStyleBackColor = False
		'
		'imgAUTOCALCUL_ON
		'
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(104, 0)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(17, 19)
		Me.imgAUTOCALCUL_ON.TabIndex = 1
		Me.imgAUTOCALCUL_ON.TabStop = False
		'
		'imgAUTOCALCUL_OFF
		'
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(120, 0)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(17, 19)
		Me.imgAUTOCALCUL_OFF.TabIndex = 2
		Me.imgAUTOCALCUL_OFF.TabStop = False
		'
		'imgTPL
		'
		Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTPL.Location = New System.Drawing.Point(0, 0)
		Me.imgTPL.Name = "imgTPL"
		Me.imgTPL.Size = New System.Drawing.Size(25, 25)
		Me.imgTPL.TabIndex = 3
		Me.imgTPL.TabStop = False
		'
		'imgUNIT
		'
		Me.imgUNIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgUNIT.Location = New System.Drawing.Point(336, 21)
		Me.imgUNIT.Name = "imgUNIT"
		Me.imgUNIT.Size = New System.Drawing.Size(33, 22)
		Me.imgUNIT.TabIndex = 4
		Me.imgUNIT.TabStop = False
		'
		'imgSAVE
		'
		Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSAVE.Location = New System.Drawing.Point(376, 0)
		Me.imgSAVE.Name = "imgSAVE"
		Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
		Me.imgSAVE.TabIndex = 5
		Me.imgSAVE.TabStop = False
		'
		'imgLOAD
		'
		Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgLOAD.Location = New System.Drawing.Point(232, 0)
		Me.imgLOAD.Name = "imgLOAD"
		Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
		Me.imgLOAD.TabIndex = 6
		Me.imgLOAD.TabStop = False
		'
		'imgIMPR
		'
		Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgIMPR.Location = New System.Drawing.Point(344, 8)
		Me.imgIMPR.Name = "imgIMPR"
		Me.imgIMPR.Size = New System.Drawing.Size(25, 17)
		Me.imgIMPR.TabIndex = 7
		Me.imgIMPR.TabStop = False
		'
		'imgCOULEURS
		'
		Me.imgCOULEURS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgCOULEURS.Location = New System.Drawing.Point(256, 8)
		Me.imgCOULEURS.Name = "imgCOULEURS"
		Me.imgCOULEURS.Size = New System.Drawing.Size(25, 25)
		Me.imgCOULEURS.TabIndex = 8
		Me.imgCOULEURS.TabStop = False
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(184, 4)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 9
		Me.imgMINI.TabStop = False
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 10
		Me.imgMAXI.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(304, 4)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 11
		Me.imgAIDE.TabStop = False
		'
		'imgAPPLIQUER
		'
		Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPPLIQUER.Location = New System.Drawing.Point(72, 4)
		Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
		Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
		Me.imgAPPLIQUER.TabIndex = 12
		Me.imgAPPLIQUER.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(40, 4)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 13
		Me.imgVALIDER.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 14
		Me.imgQUIT.TabStop = False
		'
		'BL02_OptAff
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(475, 323)
		Me.ControlBox = False
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.imgAUTOCALCUL_ON)
		Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
		Me.Controls.Add(Me.imgTPL)
		Me.Controls.Add(Me.imgUNIT)
		Me.Controls.Add(Me.imgSAVE)
		Me.Controls.Add(Me.imgLOAD)
		Me.Controls.Add(Me.imgIMPR)
		Me.Controls.Add(Me.imgCOULEURS)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgAPPLIQUER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUIT)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(211, 264)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL02_OptAff"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "OPT_AFF"
		Me.Text = "#-501# - #-907# - #-534#''affichage ''options secondaires ''pieds"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._SSTab1_TabPage0.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._SSTab1_TabPage1.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._SSTab1_TabPage2.PerformLayout()
		Me._SSTab1_TabPage3.ResumeLayout(False)
		Me._SSTab1_TabPage3.PerformLayout()
		Me._SSTab1_TabPage4.ResumeLayout(False)
		Me.frmPERS_WLD.ResumeLayout(False)
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblALL_Frame1 As System.Windows.Forms.Label
#End Region 
End Class
