<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab_Prf_Ref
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
	Public WithEvents _mnuTABLE_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _ficder_0 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFILTRE_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFiltres As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents cmbACIER As System.Windows.Forms.ComboBox
	Public WithEvents chk_RTF As System.Windows.Forms.CheckBox
	Public WithEvents cmdOPT_RTF As System.Windows.Forms.Button
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents ICmbHeader As AxMSComctlLib.AxImageCombo
	Public WithEvents imgGAM_NEXT As System.Windows.Forms.PictureBox
	Public WithEvents imgGAM_PREV As System.Windows.Forms.PictureBox
	Public WithEvents imgAideGenTable As System.Windows.Forms.PictureBox
	Public WithEvents imgFTR_activer As System.Windows.Forms.PictureBox
	Public WithEvents imgFTR_Editer As System.Windows.Forms.PictureBox
	Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgNOTE_AJ As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP_TABLE As System.Windows.Forms.PictureBox
	Public WithEvents imgINVERSE As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tab_Prf_Ref))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOPT_RTF = New System.Windows.Forms.Button
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuTABLE_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._ficder_0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFiltres = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFILTRE_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_Modify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC_VISIBLE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC_VISIBLE_yes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC_VISIBLE_no = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSELEC_VISIBLE_help = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Modify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Visible = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbACIER = New System.Windows.Forms.ComboBox
        Me.chk_RTF = New System.Windows.Forms.CheckBox
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ICmbHeader = New AxMSComctlLib.AxImageCombo
        Me.imgGAM_NEXT = New System.Windows.Forms.PictureBox
        Me.imgGAM_PREV = New System.Windows.Forms.PictureBox
        Me.imgAideGenTable = New System.Windows.Forms.PictureBox
        Me.imgFTR_activer = New System.Windows.Forms.PictureBox
        Me.imgFTR_Editer = New System.Windows.Forms.PictureBox
        Me.imgEXCEL = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox
        Me.imgPROP_TABLE = New System.Windows.Forms.PictureBox
        Me.imgINVERSE = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.Cmb_StandardsList = New System.Windows.Forms.ComboBox
        Me.Cmb_FiltersList = New System.Windows.Forms.ComboBox
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGAM_NEXT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGAM_PREV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAideGenTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOPT_RTF
        '
        Me.cmdOPT_RTF.BackColor = System.Drawing.Color.Transparent
        Me.cmdOPT_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPT_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPT_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPT_RTF.Location = New System.Drawing.Point(24, 56)
        Me.cmdOPT_RTF.Name = "cmdOPT_RTF"
        Me.cmdOPT_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPT_RTF.Size = New System.Drawing.Size(84, 24)
        Me.cmdOPT_RTF.TabIndex = 3
        Me.cmdOPT_RTF.Text = "format RTF"
        Me.ToolTip1.SetToolTip(Me.cmdOPT_RTF, "Configurer l'édition RTF")
        Me.cmdOPT_RTF.UseVisualStyleBackColor = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(0, 24)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 20
        Me.imgEDIT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEDIT, "Edition RTF: G=tout, D=sélection")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier, Me.mnuFiltres, Me.mnuSelection, Me.mnuALL})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(579, 24)
        Me.MainMenu1.TabIndex = 23
        '
        'mnuFichier
        '
        Me.mnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuTABLE_0, Me._ficder_0})
        Me.mnuFichier.Name = "mnuFichier"
        Me.mnuFichier.Size = New System.Drawing.Size(53, 20)
        Me.mnuFichier.Text = "&Tables"
        '
        '_mnuTABLE_0
        '
        Me._mnuTABLE_0.Name = "_mnuTABLE_0"
        Me._mnuTABLE_0.Size = New System.Drawing.Size(141, 22)
        Me._mnuTABLE_0.Text = "mnuTABLE()"
        '
        '_ficder_0
        '
        Me._ficder_0.Name = "_ficder_0"
        Me._ficder_0.Size = New System.Drawing.Size(138, 6)
        '
        'mnuFiltres
        '
        Me.mnuFiltres.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuFILTRE_0})
        Me.mnuFiltres.Name = "mnuFiltres"
        Me.mnuFiltres.Size = New System.Drawing.Size(45, 20)
        Me.mnuFiltres.Text = "&Filtre"
        '
        '_mnuFILTRE_0
        '
        Me._mnuFILTRE_0.Name = "_mnuFILTRE_0"
        Me._mnuFILTRE_0.Size = New System.Drawing.Size(148, 22)
        Me._mnuFILTRE_0.Text = "mnuFILTRE(0)"
        '
        'mnuSelection
        '
        Me.mnuSelection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelection_Modify, Me.mnuSELEC_VISIBLE})
        Me.mnuSelection.Name = "mnuSelection"
        Me.mnuSelection.Size = New System.Drawing.Size(67, 20)
        Me.mnuSelection.Text = "Sélection"
        '
        'mnuSelection_Modify
        '
        Me.mnuSelection_Modify.Name = "mnuSelection_Modify"
        Me.mnuSelection_Modify.Size = New System.Drawing.Size(119, 22)
        Me.mnuSelection_Modify.Text = "Modifier"
        '
        'mnuSELEC_VISIBLE
        '
        Me.mnuSELEC_VISIBLE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSELEC_VISIBLE_yes, Me.mnuSELEC_VISIBLE_no, Me.ToolStripSeparator1, Me.mnuSELEC_VISIBLE_help})
        Me.mnuSELEC_VISIBLE.Name = "mnuSELEC_VISIBLE"
        Me.mnuSELEC_VISIBLE.Size = New System.Drawing.Size(119, 22)
        Me.mnuSELEC_VISIBLE.Text = "Visible"
        '
        'mnuSELEC_VISIBLE_yes
        '
        Me.mnuSELEC_VISIBLE_yes.Name = "mnuSELEC_VISIBLE_yes"
        Me.mnuSELEC_VISIBLE_yes.Size = New System.Drawing.Size(98, 22)
        Me.mnuSELEC_VISIBLE_yes.Text = "oui"
        '
        'mnuSELEC_VISIBLE_no
        '
        Me.mnuSELEC_VISIBLE_no.Name = "mnuSELEC_VISIBLE_no"
        Me.mnuSELEC_VISIBLE_no.Size = New System.Drawing.Size(98, 22)
        Me.mnuSELEC_VISIBLE_no.Text = "non"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(95, 6)
        '
        'mnuSELEC_VISIBLE_help
        '
        Me.mnuSELEC_VISIBLE_help.Name = "mnuSELEC_VISIBLE_help"
        Me.mnuSELEC_VISIBLE_help.Size = New System.Drawing.Size(98, 22)
        Me.mnuSELEC_VISIBLE_help.Text = "Aide"
        '
        'mnuALL
        '
        Me.mnuALL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Modify, Me.mnuALL_Visible})
        Me.mnuALL.Name = "mnuALL"
        Me.mnuALL.Size = New System.Drawing.Size(44, 20)
        Me.mnuALL.Text = "Tout"
        '
        'mnuALL_Modify
        '
        Me.mnuALL_Modify.Name = "mnuALL_Modify"
        Me.mnuALL_Modify.Size = New System.Drawing.Size(119, 22)
        Me.mnuALL_Modify.Text = "Modifier"
        '
        'mnuALL_Visible
        '
        Me.mnuALL_Visible.Name = "mnuALL_Visible"
        Me.mnuALL_Visible.Size = New System.Drawing.Size(119, 22)
        Me.mnuALL_Visible.Text = "Visible"
        '
        'cmbACIER
        '
        Me.cmbACIER.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACIER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbACIER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbACIER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbACIER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbACIER.Location = New System.Drawing.Point(248, 48)
        Me.cmbACIER.Name = "cmbACIER"
        Me.cmbACIER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbACIER.Size = New System.Drawing.Size(89, 22)
        Me.cmbACIER.TabIndex = 6
        '
        'chk_RTF
        '
        Me.chk_RTF.BackColor = System.Drawing.Color.Transparent
        Me.chk_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_RTF.Location = New System.Drawing.Point(8, 56)
        Me.chk_RTF.Name = "chk_RTF"
        Me.chk_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_RTF.Size = New System.Drawing.Size(14, 13)
        Me.chk_RTF.TabIndex = 4
        Me.chk_RTF.UseVisualStyleBackColor = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(579, 22)
        Me.StatusBar1.TabIndex = 1
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 22)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(152, 208)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(137, 137)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ICmbHeader
        '
        Me.ICmbHeader.Location = New System.Drawing.Point(0, 24)
        Me.ICmbHeader.Name = "ICmbHeader"
        Me.ICmbHeader.OcxState = CType(resources.GetObject("ICmbHeader.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ICmbHeader.Size = New System.Drawing.Size(57, 23)
        Me.ICmbHeader.TabIndex = 2
        '
        'imgGAM_NEXT
        '
        Me.imgGAM_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGAM_NEXT.Location = New System.Drawing.Point(528, 32)
        Me.imgGAM_NEXT.Name = "imgGAM_NEXT"
        Me.imgGAM_NEXT.Size = New System.Drawing.Size(25, 17)
        Me.imgGAM_NEXT.TabIndex = 7
        Me.imgGAM_NEXT.TabStop = False
        '
        'imgGAM_PREV
        '
        Me.imgGAM_PREV.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGAM_PREV.Location = New System.Drawing.Point(496, 32)
        Me.imgGAM_PREV.Name = "imgGAM_PREV"
        Me.imgGAM_PREV.Size = New System.Drawing.Size(25, 17)
        Me.imgGAM_PREV.TabIndex = 8
        Me.imgGAM_PREV.TabStop = False
        '
        'imgAideGenTable
        '
        Me.imgAideGenTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAideGenTable.Location = New System.Drawing.Point(456, 64)
        Me.imgAideGenTable.Name = "imgAideGenTable"
        Me.imgAideGenTable.Size = New System.Drawing.Size(17, 17)
        Me.imgAideGenTable.TabIndex = 9
        Me.imgAideGenTable.TabStop = False
        '
        'imgFTR_activer
        '
        Me.imgFTR_activer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_activer.Location = New System.Drawing.Point(424, 64)
        Me.imgFTR_activer.Name = "imgFTR_activer"
        Me.imgFTR_activer.Size = New System.Drawing.Size(17, 17)
        Me.imgFTR_activer.TabIndex = 10
        Me.imgFTR_activer.TabStop = False
        '
        'imgFTR_Editer
        '
        Me.imgFTR_Editer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_Editer.Location = New System.Drawing.Point(392, 64)
        Me.imgFTR_Editer.Name = "imgFTR_Editer"
        Me.imgFTR_Editer.Size = New System.Drawing.Size(17, 17)
        Me.imgFTR_Editer.TabIndex = 11
        Me.imgFTR_Editer.TabStop = False
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(352, 64)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(25, 17)
        Me.imgEXCEL.TabIndex = 12
        Me.imgEXCEL.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(304, 72)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 13
        Me.imgIMPR.TabStop = False
        '
        'imgNOTE_AJ
        '
        Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE_AJ.Location = New System.Drawing.Point(264, 72)
        Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
        Me.imgNOTE_AJ.Size = New System.Drawing.Size(17, 17)
        Me.imgNOTE_AJ.TabIndex = 14
        Me.imgNOTE_AJ.TabStop = False
        '
        'imgPROP_TABLE
        '
        Me.imgPROP_TABLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP_TABLE.Location = New System.Drawing.Point(312, 24)
        Me.imgPROP_TABLE.Name = "imgPROP_TABLE"
        Me.imgPROP_TABLE.Size = New System.Drawing.Size(25, 9)
        Me.imgPROP_TABLE.TabIndex = 15
        Me.imgPROP_TABLE.TabStop = False
        '
        'imgINVERSE
        '
        Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINVERSE.Location = New System.Drawing.Point(272, 24)
        Me.imgINVERSE.Name = "imgINVERSE"
        Me.imgINVERSE.Size = New System.Drawing.Size(17, 17)
        Me.imgINVERSE.TabIndex = 16
        Me.imgINVERSE.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(240, 24)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(17, 17)
        Me.imgMAXI.TabIndex = 17
        Me.imgMAXI.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(192, 24)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 17)
        Me.imgMINI.TabIndex = 18
        Me.imgMINI.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(152, 24)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(25, 17)
        Me.imgSUPPRIMER.TabIndex = 19
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(136, 80)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 21
        Me.imgPROP.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 25)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 22
        Me.ImgQuitter.TabStop = False
        '
        'Cmb_StandardsList
        '
        Me.Cmb_StandardsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_StandardsList.FormattingEnabled = True
        Me.Cmb_StandardsList.Location = New System.Drawing.Point(352, 172)
        Me.Cmb_StandardsList.Name = "Cmb_StandardsList"
        Me.Cmb_StandardsList.Size = New System.Drawing.Size(116, 22)
        Me.Cmb_StandardsList.TabIndex = 27
        '
        'Cmb_FiltersList
        '
        Me.Cmb_FiltersList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiltersList.FormattingEnabled = True
        Me.Cmb_FiltersList.Location = New System.Drawing.Point(352, 144)
        Me.Cmb_FiltersList.Name = "Cmb_FiltersList"
        Me.Cmb_FiltersList.Size = New System.Drawing.Size(116, 22)
        Me.Cmb_FiltersList.TabIndex = 26
        Me.Cmb_FiltersList.Tag = "FiltersList"
        '
        'Tab_Prf_Ref
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(579, 532)
        Me.Controls.Add(Me.Cmb_StandardsList)
        Me.Controls.Add(Me.Cmb_FiltersList)
        Me.Controls.Add(Me.cmbACIER)
        Me.Controls.Add(Me.chk_RTF)
        Me.Controls.Add(Me.cmdOPT_RTF)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ICmbHeader)
        Me.Controls.Add(Me.imgGAM_NEXT)
        Me.Controls.Add(Me.imgGAM_PREV)
        Me.Controls.Add(Me.imgAideGenTable)
        Me.Controls.Add(Me.imgFTR_activer)
        Me.Controls.Add(Me.imgFTR_Editer)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgNOTE_AJ)
        Me.Controls.Add(Me.imgPROP_TABLE)
        Me.Controls.Add(Me.imgINVERSE)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgSUPPRIMER)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.MinimizeBox = False
        Me.Name = "Tab_Prf_Ref"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_PRF_REF"
        Me.Text = "Table/Profilés/Gamme"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGAM_NEXT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGAM_PREV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAideGenTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents mnuSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_Modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_VISIBLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_VISIBLE_yes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_VISIBLE_no As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Visible As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSELEC_VISIBLE_help As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Cmb_StandardsList As System.Windows.Forms.ComboBox
    Public WithEvents Cmb_FiltersList As System.Windows.Forms.ComboBox
End Class
