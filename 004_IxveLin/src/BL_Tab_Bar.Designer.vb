<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL_Tab_Bar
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
	Public WithEvents _mnuTable_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFiltre_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFiltres As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSelTout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSelInvers As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSel_Afficher As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSel_Masquer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSelAff As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSelec As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutAfficher As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutMasquer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutInverserAffichage As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutAff As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents chk_RTF As System.Windows.Forms.CheckBox
	Public WithEvents cmdOPT_RTF As System.Windows.Forms.Button
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents ICmbHeader As AxMSComctlLib.AxImageCombo
	Public WithEvents imgFTR_Editer As System.Windows.Forms.PictureBox
	Public WithEvents imgFTR_activer As System.Windows.Forms.PictureBox
	Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
	Public WithEvents imgAideGenTable As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP_TABLE As System.Windows.Forms.PictureBox
	Public WithEvents imgNOTE_AJ As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
	Public WithEvents imgINVERSE As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BL_Tab_Bar))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdOPT_RTF = New System.Windows.Forms.Button
    Me.imgPROP = New System.Windows.Forms.PictureBox
    Me.MainMenu1 = New System.Windows.Forms.MenuStrip
    Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem
    Me._mnuTable_0 = New System.Windows.Forms.ToolStripMenuItem
    Me._ficder_0 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuFiltres = New System.Windows.Forms.ToolStripMenuItem
    Me._mnuFiltre_0 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSelec = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSelTout = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSelInvers = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSelAff = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSel_Afficher = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSel_Masquer = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuTout = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuToutAff = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuToutAfficher = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuToutMasquer = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuToutInverserAffichage = New System.Windows.Forms.ToolStripMenuItem
    Me.chk_RTF = New System.Windows.Forms.CheckBox
    Me.StatusBar1 = New System.Windows.Forms.StatusStrip
    Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
    Me.ListView1 = New System.Windows.Forms.ListView
    Me.ICmbHeader = New AxMSComctlLib.AxImageCombo
    Me.imgFTR_Editer = New System.Windows.Forms.PictureBox
    Me.imgFTR_activer = New System.Windows.Forms.PictureBox
    Me.imgEXCEL = New System.Windows.Forms.PictureBox
    Me.imgAideGenTable = New System.Windows.Forms.PictureBox
    Me.imgPROP_TABLE = New System.Windows.Forms.PictureBox
    Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox
    Me.imgIMPR = New System.Windows.Forms.PictureBox
    Me.imgEDIT = New System.Windows.Forms.PictureBox
    Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
    Me.imgINVERSE = New System.Windows.Forms.PictureBox
    Me.imgMINI = New System.Windows.Forms.PictureBox
    Me.imgMAXI = New System.Windows.Forms.PictureBox
    Me.ImgQuitter = New System.Windows.Forms.PictureBox
    Me.imgVALIDER = New System.Windows.Forms.PictureBox
    Me.Cmb_StandardsList = New System.Windows.Forms.ComboBox
    Me.Cmb_FiltersList = New System.Windows.Forms.ComboBox
    CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainMenu1.SuspendLayout()
    Me.StatusBar1.SuspendLayout()
    CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgAideGenTable, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'cmdOPT_RTF
    '
    Me.cmdOPT_RTF.BackColor = System.Drawing.Color.Transparent
    Me.cmdOPT_RTF.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOPT_RTF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdOPT_RTF.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOPT_RTF.Location = New System.Drawing.Point(112, 60)
    Me.cmdOPT_RTF.Name = "cmdOPT_RTF"
    Me.cmdOPT_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdOPT_RTF.Size = New System.Drawing.Size(90, 19)
    Me.cmdOPT_RTF.TabIndex = 3
    Me.cmdOPT_RTF.Text = "format RTF"
    Me.ToolTip1.SetToolTip(Me.cmdOPT_RTF, "Configurer l'édition RTF")
    Me.cmdOPT_RTF.UseVisualStyleBackColor = False
    '
    'imgPROP
    '
    Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgPROP.Location = New System.Drawing.Point(36, 25)
    Me.imgPROP.Name = "imgPROP"
    Me.imgPROP.Size = New System.Drawing.Size(25, 25)
    Me.imgPROP.TabIndex = 18
    Me.imgPROP.TabStop = False
    Me.ToolTip1.SetToolTip(Me.imgPROP, "Valeurs par défaut")
    '
    'MainMenu1
    '
    Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier, Me.mnuFiltres, Me.mnuSelec, Me.mnuTout})
    Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
    Me.MainMenu1.Name = "MainMenu1"
    Me.MainMenu1.Size = New System.Drawing.Size(446, 24)
    Me.MainMenu1.TabIndex = 20
    '
    'mnuFichier
    '
    Me.mnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuTable_0, Me._ficder_0})
    Me.mnuFichier.Name = "mnuFichier"
    Me.mnuFichier.Size = New System.Drawing.Size(91, 20)
    Me.mnuFichier.Text = "#-710#''Table"
    '
    '_mnuTable_0
    '
    Me._mnuTable_0.Name = "_mnuTable_0"
    Me._mnuTable_0.Size = New System.Drawing.Size(136, 22)
    Me._mnuTable_0.Text = "mnuTable()"
    '
    '_ficder_0
    '
    Me._ficder_0.Name = "_ficder_0"
    Me._ficder_0.Size = New System.Drawing.Size(133, 6)
    '
    'mnuFiltres
    '
    Me.mnuFiltres.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuFiltre_0})
    Me.mnuFiltres.Name = "mnuFiltres"
    Me.mnuFiltres.Size = New System.Drawing.Size(88, 20)
    Me.mnuFiltres.Text = "#-697#''Filtre"
    '
    '_mnuFiltre_0
    '
    Me._mnuFiltre_0.Name = "_mnuFiltre_0"
    Me._mnuFiltre_0.Size = New System.Drawing.Size(133, 22)
    Me._mnuFiltre_0.Text = "mnuFiltre()"
    '
    'mnuSelec
    '
    Me.mnuSelec.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelTout, Me.mnuSelInvers, Me.mnuSelAff})
    Me.mnuSelec.Name = "mnuSelec"
    Me.mnuSelec.Size = New System.Drawing.Size(67, 20)
    Me.mnuSelec.Text = "&Sélection"
    '
    'mnuSelTout
    '
    Me.mnuSelTout.Name = "mnuSelTout"
    Me.mnuSelTout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
    Me.mnuSelTout.Size = New System.Drawing.Size(165, 22)
    Me.mnuSelTout.Text = "&Tout"
    '
    'mnuSelInvers
    '
    Me.mnuSelInvers.Name = "mnuSelInvers"
    Me.mnuSelInvers.Size = New System.Drawing.Size(165, 22)
    Me.mnuSelInvers.Text = "#-440#''Inverser"
    '
    'mnuSelAff
    '
    Me.mnuSelAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSel_Afficher, Me.mnuSel_Masquer})
    Me.mnuSelAff.Name = "mnuSelAff"
    Me.mnuSelAff.Size = New System.Drawing.Size(165, 22)
    Me.mnuSelAff.Text = "#-501#''Affchage"
    '
    'mnuSel_Afficher
    '
    Me.mnuSel_Afficher.Name = "mnuSel_Afficher"
    Me.mnuSel_Afficher.Size = New System.Drawing.Size(163, 22)
    Me.mnuSel_Afficher.Text = "#-500#''Afficher"
    '
    'mnuSel_Masquer
    '
    Me.mnuSel_Masquer.Name = "mnuSel_Masquer"
    Me.mnuSel_Masquer.Size = New System.Drawing.Size(163, 22)
    Me.mnuSel_Masquer.Text = "#-435#''Masquer"
    '
    'mnuTout
    '
    Me.mnuTout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutAff})
    Me.mnuTout.Name = "mnuTout"
    Me.mnuTout.Size = New System.Drawing.Size(44, 20)
    Me.mnuTout.Text = "T&out"
    '
    'mnuToutAff
    '
    Me.mnuToutAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutAfficher, Me.mnuToutMasquer, Me.mnuToutInverserAffichage})
    Me.mnuToutAff.Name = "mnuToutAff"
    Me.mnuToutAff.Size = New System.Drawing.Size(165, 22)
    Me.mnuToutAff.Text = "#-501#''Affchage"
    '
    'mnuToutAfficher
    '
    Me.mnuToutAfficher.Name = "mnuToutAfficher"
    Me.mnuToutAfficher.Size = New System.Drawing.Size(163, 22)
    Me.mnuToutAfficher.Text = "#-500#''Afficher"
    '
    'mnuToutMasquer
    '
    Me.mnuToutMasquer.Name = "mnuToutMasquer"
    Me.mnuToutMasquer.Size = New System.Drawing.Size(163, 22)
    Me.mnuToutMasquer.Text = "#-435#''Masquer"
    '
    'mnuToutInverserAffichage
    '
    Me.mnuToutInverserAffichage.Name = "mnuToutInverserAffichage"
    Me.mnuToutInverserAffichage.Size = New System.Drawing.Size(163, 22)
    Me.mnuToutInverserAffichage.Text = "#-440#''Inverser"
    '
    'chk_RTF
    '
    Me.chk_RTF.BackColor = System.Drawing.Color.Transparent
    Me.chk_RTF.Cursor = System.Windows.Forms.Cursors.Default
    Me.chk_RTF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chk_RTF.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chk_RTF.Location = New System.Drawing.Point(96, 64)
    Me.chk_RTF.Name = "chk_RTF"
    Me.chk_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.chk_RTF.Size = New System.Drawing.Size(14, 13)
    Me.chk_RTF.TabIndex = 4
    Me.chk_RTF.UseVisualStyleBackColor = False
    '
    'StatusBar1
    '
    Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
    Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
    Me.StatusBar1.Name = "StatusBar1"
    Me.StatusBar1.Size = New System.Drawing.Size(446, 22)
    Me.StatusBar1.TabIndex = 1
    '
    '_StatusBar1_Panel1
    '
    Me._StatusBar1_Panel1.AutoSize = False
    Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
    Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
    Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
    Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
    Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 22)
    Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ListView1
    '
    Me.ListView1.BackColor = System.Drawing.SystemColors.Window
    Me.ListView1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ListView1.FullRowSelect = True
    Me.ListView1.Location = New System.Drawing.Point(32, 288)
    Me.ListView1.Name = "ListView1"
    Me.ListView1.Size = New System.Drawing.Size(289, 169)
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
    'imgFTR_Editer
    '
    Me.imgFTR_Editer.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgFTR_Editer.Location = New System.Drawing.Point(0, 24)
    Me.imgFTR_Editer.Name = "imgFTR_Editer"
    Me.imgFTR_Editer.Size = New System.Drawing.Size(25, 25)
    Me.imgFTR_Editer.TabIndex = 5
    Me.imgFTR_Editer.TabStop = False
    '
    'imgFTR_activer
    '
    Me.imgFTR_activer.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgFTR_activer.Location = New System.Drawing.Point(40, 24)
    Me.imgFTR_activer.Name = "imgFTR_activer"
    Me.imgFTR_activer.Size = New System.Drawing.Size(25, 25)
    Me.imgFTR_activer.TabIndex = 6
    Me.imgFTR_activer.TabStop = False
    '
    'imgEXCEL
    '
    Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgEXCEL.Location = New System.Drawing.Point(0, 24)
    Me.imgEXCEL.Name = "imgEXCEL"
    Me.imgEXCEL.Size = New System.Drawing.Size(22, 22)
    Me.imgEXCEL.TabIndex = 7
    Me.imgEXCEL.TabStop = False
    '
    'imgAideGenTable
    '
    Me.imgAideGenTable.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgAideGenTable.Location = New System.Drawing.Point(152, 112)
    Me.imgAideGenTable.Name = "imgAideGenTable"
    Me.imgAideGenTable.Size = New System.Drawing.Size(25, 25)
    Me.imgAideGenTable.TabIndex = 8
    Me.imgAideGenTable.TabStop = False
    '
    'imgPROP_TABLE
    '
    Me.imgPROP_TABLE.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgPROP_TABLE.Location = New System.Drawing.Point(272, 80)
    Me.imgPROP_TABLE.Name = "imgPROP_TABLE"
    Me.imgPROP_TABLE.Size = New System.Drawing.Size(25, 25)
    Me.imgPROP_TABLE.TabIndex = 9
    Me.imgPROP_TABLE.TabStop = False
    '
    'imgNOTE_AJ
    '
    Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgNOTE_AJ.Location = New System.Drawing.Point(392, 56)
    Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
    Me.imgNOTE_AJ.Size = New System.Drawing.Size(25, 25)
    Me.imgNOTE_AJ.TabIndex = 10
    Me.imgNOTE_AJ.TabStop = False
    '
    'imgIMPR
    '
    Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgIMPR.Location = New System.Drawing.Point(352, 32)
    Me.imgIMPR.Name = "imgIMPR"
    Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
    Me.imgIMPR.TabIndex = 11
    Me.imgIMPR.TabStop = False
    '
    'imgEDIT
    '
    Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgEDIT.Location = New System.Drawing.Point(312, 32)
    Me.imgEDIT.Name = "imgEDIT"
    Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
    Me.imgEDIT.TabIndex = 12
    Me.imgEDIT.TabStop = False
    '
    'imgSUPPRIMER
    '
    Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgSUPPRIMER.Location = New System.Drawing.Point(208, 48)
    Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
    Me.imgSUPPRIMER.Size = New System.Drawing.Size(17, 17)
    Me.imgSUPPRIMER.TabIndex = 13
    Me.imgSUPPRIMER.TabStop = False
    '
    'imgINVERSE
    '
    Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgINVERSE.Location = New System.Drawing.Point(152, 32)
    Me.imgINVERSE.Name = "imgINVERSE"
    Me.imgINVERSE.Size = New System.Drawing.Size(25, 17)
    Me.imgINVERSE.TabIndex = 14
    Me.imgINVERSE.TabStop = False
    '
    'imgMINI
    '
    Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgMINI.Location = New System.Drawing.Point(105, 27)
    Me.imgMINI.Name = "imgMINI"
    Me.imgMINI.Size = New System.Drawing.Size(25, 25)
    Me.imgMINI.TabIndex = 15
    Me.imgMINI.TabStop = False
    '
    'imgMAXI
    '
    Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgMAXI.Location = New System.Drawing.Point(81, 27)
    Me.imgMAXI.Name = "imgMAXI"
    Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
    Me.imgMAXI.TabIndex = 16
    Me.imgMAXI.TabStop = False
    '
    'ImgQuitter
    '
    Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
    Me.ImgQuitter.Location = New System.Drawing.Point(8, 72)
    Me.ImgQuitter.Name = "ImgQuitter"
    Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
    Me.ImgQuitter.TabIndex = 17
    Me.ImgQuitter.TabStop = False
    '
    'imgVALIDER
    '
    Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
    Me.imgVALIDER.Location = New System.Drawing.Point(328, 104)
    Me.imgVALIDER.Name = "imgVALIDER"
    Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
    Me.imgVALIDER.TabIndex = 19
    Me.imgVALIDER.TabStop = False
    '
    'Cmb_StandardsList
    '
    Me.Cmb_StandardsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Cmb_StandardsList.FormattingEnabled = True
    Me.Cmb_StandardsList.Location = New System.Drawing.Point(283, 195)
    Me.Cmb_StandardsList.Name = "Cmb_StandardsList"
    Me.Cmb_StandardsList.Size = New System.Drawing.Size(116, 22)
    Me.Cmb_StandardsList.TabIndex = 27
    '
    'Cmb_FiltersList
    '
    Me.Cmb_FiltersList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Cmb_FiltersList.FormattingEnabled = True
    Me.Cmb_FiltersList.Location = New System.Drawing.Point(283, 167)
    Me.Cmb_FiltersList.Name = "Cmb_FiltersList"
    Me.Cmb_FiltersList.Size = New System.Drawing.Size(116, 22)
    Me.Cmb_FiltersList.TabIndex = 26
    Me.Cmb_FiltersList.Tag = "FiltersList"
    '
    'BL_Tab_Bar
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(446, 532)
    Me.Controls.Add(Me.Cmb_StandardsList)
    Me.Controls.Add(Me.Cmb_FiltersList)
    Me.Controls.Add(Me.chk_RTF)
    Me.Controls.Add(Me.cmdOPT_RTF)
    Me.Controls.Add(Me.StatusBar1)
    Me.Controls.Add(Me.ListView1)
    Me.Controls.Add(Me.ICmbHeader)
    Me.Controls.Add(Me.imgFTR_Editer)
    Me.Controls.Add(Me.imgFTR_activer)
    Me.Controls.Add(Me.imgEXCEL)
    Me.Controls.Add(Me.imgAideGenTable)
    Me.Controls.Add(Me.imgPROP_TABLE)
    Me.Controls.Add(Me.imgNOTE_AJ)
    Me.Controls.Add(Me.imgIMPR)
    Me.Controls.Add(Me.imgEDIT)
    Me.Controls.Add(Me.imgSUPPRIMER)
    Me.Controls.Add(Me.imgINVERSE)
    Me.Controls.Add(Me.imgMINI)
    Me.Controls.Add(Me.imgMAXI)
    Me.Controls.Add(Me.ImgQuitter)
    Me.Controls.Add(Me.imgPROP)
    Me.Controls.Add(Me.imgVALIDER)
    Me.Controls.Add(Me.MainMenu1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ForeColor = System.Drawing.SystemColors.WindowText
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(33, 97)
    Me.Name = "BL_Tab_Bar"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Tag = "TAB_BAR"
    Me.Text = "#-710#/#-481#''table barres"
    CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainMenu1.ResumeLayout(False)
    Me.MainMenu1.PerformLayout()
    Me.StatusBar1.ResumeLayout(False)
    Me.StatusBar1.PerformLayout()
    CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgAideGenTable, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Public WithEvents _ficder_0 As System.Windows.Forms.ToolStripSeparator
  Public WithEvents Cmb_StandardsList As System.Windows.Forms.ComboBox
  Public WithEvents Cmb_FiltersList As System.Windows.Forms.ComboBox
#End Region 
End Class
