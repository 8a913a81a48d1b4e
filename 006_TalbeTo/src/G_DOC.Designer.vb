<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class G_DOC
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

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuFicNouveau As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicOuvrir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEnreg As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEnregSous As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicNul1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicExec As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuModifICONE As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuModifComment As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuModifNUL1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicModif As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicNul2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFicFermer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuAjTable_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAjTables As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAjDessin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuAjNote_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAj_Notes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAjUnit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuAjSeqImp_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAjSequences As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAj As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFtr_aucun As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFtr_table As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFtr_autre As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFiltre As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHLPndx As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHLPnul1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHLPabout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHLP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents chk_RTF As System.Windows.Forms.CheckBox
    Public WithEvents cmdOPT_RTF As System.Windows.Forms.Button
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ListView1 As System.Windows.Forms.ListView
    Public diaOpen As System.Windows.Forms.OpenFileDialog
    Public diaSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents imgMODIFIER As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE_AJ As System.Windows.Forms.PictureBox
    Public WithEvents imgArrowUp As System.Windows.Forms.PictureBox
    Public WithEvents imgArrowDown As System.Windows.Forms.PictureBox
    Public WithEvents imgDELETE As System.Windows.Forms.PictureBox
    Public WithEvents imgSAUVER As System.Windows.Forms.PictureBox
    Public WithEvents imgOUVRIR As System.Windows.Forms.PictureBox
    Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOPT_RTF = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicNouveau = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicOuvrir = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnreg = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnregSous = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicNul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicExec = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicModif = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuModifICONE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuModifComment = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuModifNUL1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicNul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFicFermer = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuDer_0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAj = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAjTables = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuAjTable_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAj_Notes = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuAjNote_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAjUnit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAjDessin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAjSequences = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuAjSeqImp_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd_Orientation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd_Portrait = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd_Landscape = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsTables = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuInsTable_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsNotes = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuInsNote_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsUnit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsDessin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsSequences = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuInsSeqImp_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert_Orientation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert_Portrait = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert_Landscape = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectionOrientation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectionPortrait = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectionLandscape = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllOrientation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllPortrait = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllLandscape = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFiltre = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFtr_aucun = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFtr_table = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFtr_autre = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHLP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHLPndx = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHLPnul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHLPabout = New System.Windows.Forms.ToolStripMenuItem
        Me.chk_RTF = New System.Windows.Forms.CheckBox
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.diaOpen = New System.Windows.Forms.OpenFileDialog
        Me.diaSave = New System.Windows.Forms.SaveFileDialog
        Me.imgMODIFIER = New System.Windows.Forms.PictureBox
        Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox
        Me.imgArrowUp = New System.Windows.Forms.PictureBox
        Me.imgArrowDown = New System.Windows.Forms.PictureBox
        Me.imgDELETE = New System.Windows.Forms.PictureBox
        Me.imgSAUVER = New System.Windows.Forms.PictureBox
        Me.imgOUVRIR = New System.Windows.Forms.PictureBox
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgEXCEL = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgOrientation = New System.Windows.Forms.PictureBox
        Me.imgPDF = New System.Windows.Forms.PictureBox
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.imgMODIFIER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDELETE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAUVER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOrientation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOPT_RTF
        '
        Me.cmdOPT_RTF.BackColor = System.Drawing.Color.Transparent
        Me.cmdOPT_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPT_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPT_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPT_RTF.Location = New System.Drawing.Point(458, 28)
        Me.cmdOPT_RTF.Name = "cmdOPT_RTF"
        Me.cmdOPT_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPT_RTF.Size = New System.Drawing.Size(81, 21)
        Me.cmdOPT_RTF.TabIndex = 2
        Me.cmdOPT_RTF.Text = "format RTF"
        Me.ToolTip1.SetToolTip(Me.cmdOPT_RTF, "Configurer l'édition RTF")
        Me.cmdOPT_RTF.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFic, Me.mnuAj, Me.mnuInsert, Me.mnuSelection, Me.mnuALL, Me.mnuFiltre, Me.mnuHLP})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(710, 24)
        Me.MainMenu1.TabIndex = 17
        '
        'mnuFic
        '
        Me.mnuFic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFicNouveau, Me.mnuFicOuvrir, Me.mnuEnreg, Me.mnuEnregSous, Me.mnuFicNul1, Me.mnuSup, Me.mnuFicExec, Me.mnuFicModif, Me.mnuOptions, Me.mnuFicEdit, Me.mnuFicNul2, Me.mnuFicFermer, Me._mnuDer_0})
        Me.mnuFic.Name = "mnuFic"
        Me.mnuFic.Size = New System.Drawing.Size(54, 20)
        Me.mnuFic.Text = "&Fichier"
        '
        'mnuFicNouveau
        '
        Me.mnuFicNouveau.Name = "mnuFicNouveau"
        Me.mnuFicNouveau.Size = New System.Drawing.Size(169, 22)
        Me.mnuFicNouveau.Text = "&Nouveau"
        '
        'mnuFicOuvrir
        '
        Me.mnuFicOuvrir.Name = "mnuFicOuvrir"
        Me.mnuFicOuvrir.Size = New System.Drawing.Size(169, 22)
        Me.mnuFicOuvrir.Text = "&Ouvrir"
        '
        'mnuEnreg
        '
        Me.mnuEnreg.Name = "mnuEnreg"
        Me.mnuEnreg.Size = New System.Drawing.Size(169, 22)
        Me.mnuEnreg.Text = "&Enregistrer"
        '
        'mnuEnregSous
        '
        Me.mnuEnregSous.Name = "mnuEnregSous"
        Me.mnuEnregSous.Size = New System.Drawing.Size(169, 22)
        Me.mnuEnregSous.Text = "Enregistrer &sous ..."
        '
        'mnuFicNul1
        '
        Me.mnuFicNul1.Name = "mnuFicNul1"
        Me.mnuFicNul1.Size = New System.Drawing.Size(166, 6)
        '
        'mnuSup
        '
        Me.mnuSup.Name = "mnuSup"
        Me.mnuSup.Size = New System.Drawing.Size(169, 22)
        Me.mnuSup.Text = "S&upprimer"
        '
        'mnuFicExec
        '
        Me.mnuFicExec.Name = "mnuFicExec"
        Me.mnuFicExec.Size = New System.Drawing.Size(169, 22)
        Me.mnuFicExec.Text = "E&xécuter"
        '
        'mnuFicModif
        '
        Me.mnuFicModif.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModifICONE, Me.mnuModifComment, Me.mnuModifNUL1, Me.mnuEdit})
        Me.mnuFicModif.Name = "mnuFicModif"
        Me.mnuFicModif.Size = New System.Drawing.Size(169, 22)
        Me.mnuFicModif.Text = "&Modifier"
        '
        'mnuModifICONE
        '
        Me.mnuModifICONE.Name = "mnuModifICONE"
        Me.mnuModifICONE.Size = New System.Drawing.Size(147, 22)
        Me.mnuModifICONE.Text = "&Icone"
        '
        'mnuModifComment
        '
        Me.mnuModifComment.Name = "mnuModifComment"
        Me.mnuModifComment.Size = New System.Drawing.Size(147, 22)
        Me.mnuModifComment.Text = "&Commentaire"
        '
        'mnuModifNUL1
        '
        Me.mnuModifNUL1.Name = "mnuModifNUL1"
        Me.mnuModifNUL1.Size = New System.Drawing.Size(144, 6)
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(147, 22)
        Me.mnuEdit.Text = "&Editer"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(169, 22)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuFicEdit
        '
        Me.mnuFicEdit.Name = "mnuFicEdit"
        Me.mnuFicEdit.Size = New System.Drawing.Size(169, 22)
        Me.mnuFicEdit.Text = "E&diter"
        '
        'mnuFicNul2
        '
        Me.mnuFicNul2.Name = "mnuFicNul2"
        Me.mnuFicNul2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuFicFermer
        '
        Me.mnuFicFermer.Name = "mnuFicFermer"
        Me.mnuFicFermer.Size = New System.Drawing.Size(169, 22)
        Me.mnuFicFermer.Text = "#-591#''Quit"
        '
        '_mnuDer_0
        '
        Me._mnuDer_0.Name = "_mnuDer_0"
        Me._mnuDer_0.Size = New System.Drawing.Size(166, 6)
        '
        'mnuAj
        '
        Me.mnuAj.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAjTables, Me.mnuAj_Notes, Me.mnuAjUnit, Me.ToolStripSeparator1, Me.mnuAjDessin, Me.mnuAjSequences, Me.mnuAdd_Orientation})
        Me.mnuAj.Name = "mnuAj"
        Me.mnuAj.Size = New System.Drawing.Size(58, 20)
        Me.mnuAj.Text = "Ajouter"
        '
        'mnuAjTables
        '
        Me.mnuAjTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAjTable_0})
        Me.mnuAjTables.Name = "mnuAjTables"
        Me.mnuAjTables.Size = New System.Drawing.Size(188, 22)
        Me.mnuAjTables.Text = "&Tables"
        '
        '_mnuAjTable_0
        '
        Me._mnuAjTable_0.Name = "_mnuAjTable_0"
        Me._mnuAjTable_0.Size = New System.Drawing.Size(83, 22)
        Me._mnuAjTable_0.Text = "..."
        '
        'mnuAj_Notes
        '
        Me.mnuAj_Notes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAjNote_0})
        Me.mnuAj_Notes.Name = "mnuAj_Notes"
        Me.mnuAj_Notes.Size = New System.Drawing.Size(188, 22)
        Me.mnuAj_Notes.Text = "&Notes"
        '
        '_mnuAjNote_0
        '
        Me._mnuAjNote_0.Name = "_mnuAjNote_0"
        Me._mnuAjNote_0.Size = New System.Drawing.Size(83, 22)
        Me._mnuAjNote_0.Text = "..."
        '
        'mnuAjUnit
        '
        Me.mnuAjUnit.Name = "mnuAjUnit"
        Me.mnuAjUnit.Size = New System.Drawing.Size(188, 22)
        Me.mnuAjUnit.Text = "&Unités"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(185, 6)
        '
        'mnuAjDessin
        '
        Me.mnuAjDessin.Name = "mnuAjDessin"
        Me.mnuAjDessin.Size = New System.Drawing.Size(188, 22)
        Me.mnuAjDessin.Text = "&Affichages"
        '
        'mnuAjSequences
        '
        Me.mnuAjSequences.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAjSeqImp_0})
        Me.mnuAjSequences.Name = "mnuAjSequences"
        Me.mnuAjSequences.Size = New System.Drawing.Size(188, 22)
        Me.mnuAjSequences.Text = "&Séquences de traçage"
        '
        '_mnuAjSeqImp_0
        '
        Me._mnuAjSeqImp_0.Name = "_mnuAjSeqImp_0"
        Me._mnuAjSeqImp_0.Size = New System.Drawing.Size(83, 22)
        Me._mnuAjSeqImp_0.Text = "..."
        '
        'mnuAdd_Orientation
        '
        Me.mnuAdd_Orientation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd_Portrait, Me.mnuAdd_Landscape})
        Me.mnuAdd_Orientation.Name = "mnuAdd_Orientation"
        Me.mnuAdd_Orientation.Size = New System.Drawing.Size(188, 22)
        Me.mnuAdd_Orientation.Text = "#-1017#''orientation"
        '
        'mnuAdd_Portrait
        '
        Me.mnuAdd_Portrait.Name = "mnuAdd_Portrait"
        Me.mnuAdd_Portrait.Size = New System.Drawing.Size(170, 22)
        Me.mnuAdd_Portrait.Text = "#-976#''portrait"
        '
        'mnuAdd_Landscape
        '
        Me.mnuAdd_Landscape.Name = "mnuAdd_Landscape"
        Me.mnuAdd_Landscape.Size = New System.Drawing.Size(170, 22)
        Me.mnuAdd_Landscape.Text = "#-977#''landscape"
        '
        'mnuInsert
        '
        Me.mnuInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsTables, Me.mnuInsNotes, Me.mnuInsUnit, Me.ToolStripSeparator2, Me.mnuInsDessin, Me.mnuInsSequences, Me.mnuInsert_Orientation})
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(54, 20)
        Me.mnuInsert.Text = "Insérer"
        '
        'mnuInsTables
        '
        Me.mnuInsTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuInsTable_0})
        Me.mnuInsTables.Name = "mnuInsTables"
        Me.mnuInsTables.Size = New System.Drawing.Size(188, 22)
        Me.mnuInsTables.Text = "&Tables"
        '
        '_mnuInsTable_0
        '
        Me._mnuInsTable_0.Name = "_mnuInsTable_0"
        Me._mnuInsTable_0.Size = New System.Drawing.Size(83, 22)
        Me._mnuInsTable_0.Text = "..."
        '
        'mnuInsNotes
        '
        Me.mnuInsNotes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuInsNote_0})
        Me.mnuInsNotes.Name = "mnuInsNotes"
        Me.mnuInsNotes.Size = New System.Drawing.Size(188, 22)
        Me.mnuInsNotes.Text = "&Notes"
        '
        '_mnuInsNote_0
        '
        Me._mnuInsNote_0.Name = "_mnuInsNote_0"
        Me._mnuInsNote_0.Size = New System.Drawing.Size(83, 22)
        Me._mnuInsNote_0.Text = "..."
        '
        'mnuInsUnit
        '
        Me.mnuInsUnit.Name = "mnuInsUnit"
        Me.mnuInsUnit.Size = New System.Drawing.Size(188, 22)
        Me.mnuInsUnit.Text = "&Unités"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'mnuInsDessin
        '
        Me.mnuInsDessin.Name = "mnuInsDessin"
        Me.mnuInsDessin.Size = New System.Drawing.Size(188, 22)
        Me.mnuInsDessin.Text = "&Affichages"
        '
        'mnuInsSequences
        '
        Me.mnuInsSequences.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuInsSeqImp_0})
        Me.mnuInsSequences.Name = "mnuInsSequences"
        Me.mnuInsSequences.Size = New System.Drawing.Size(188, 22)
        Me.mnuInsSequences.Text = "&Séquences de traçage"
        '
        '_mnuInsSeqImp_0
        '
        Me._mnuInsSeqImp_0.Name = "_mnuInsSeqImp_0"
        Me._mnuInsSeqImp_0.Size = New System.Drawing.Size(152, 22)
        Me._mnuInsSeqImp_0.Text = "..."
        '
        'mnuInsert_Orientation
        '
        Me.mnuInsert_Orientation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsert_Portrait, Me.mnuInsert_Landscape})
        Me.mnuInsert_Orientation.Name = "mnuInsert_Orientation"
        Me.mnuInsert_Orientation.Size = New System.Drawing.Size(188, 22)
        Me.mnuInsert_Orientation.Text = "#-1017#''orientation"
        '
        'mnuInsert_Portrait
        '
        Me.mnuInsert_Portrait.Name = "mnuInsert_Portrait"
        Me.mnuInsert_Portrait.Size = New System.Drawing.Size(170, 22)
        Me.mnuInsert_Portrait.Text = "#-976#''portrait"
        '
        'mnuInsert_Landscape
        '
        Me.mnuInsert_Landscape.Name = "mnuInsert_Landscape"
        Me.mnuInsert_Landscape.Size = New System.Drawing.Size(170, 22)
        Me.mnuInsert_Landscape.Text = "#-977#''landscape"
        '
        'mnuSelection
        '
        Me.mnuSelection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectionOrientation})
        Me.mnuSelection.Name = "mnuSelection"
        Me.mnuSelection.Size = New System.Drawing.Size(109, 20)
        Me.mnuSelection.Text = "#-446#''selection"
        '
        'mnuSelectionOrientation
        '
        Me.mnuSelectionOrientation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectionPortrait, Me.mnuSelectionLandscape})
        Me.mnuSelectionOrientation.Name = "mnuSelectionOrientation"
        Me.mnuSelectionOrientation.Size = New System.Drawing.Size(181, 22)
        Me.mnuSelectionOrientation.Text = "#-1017#''orientation"
        '
        'mnuSelectionPortrait
        '
        Me.mnuSelectionPortrait.Name = "mnuSelectionPortrait"
        Me.mnuSelectionPortrait.Size = New System.Drawing.Size(170, 22)
        Me.mnuSelectionPortrait.Text = "#-976#''portrait"
        '
        'mnuSelectionLandscape
        '
        Me.mnuSelectionLandscape.Name = "mnuSelectionLandscape"
        Me.mnuSelectionLandscape.Size = New System.Drawing.Size(170, 22)
        Me.mnuSelectionLandscape.Text = "#-977#''landscape"
        '
        'mnuALL
        '
        Me.mnuALL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAllOrientation})
        Me.mnuALL.Name = "mnuALL"
        Me.mnuALL.Size = New System.Drawing.Size(74, 20)
        Me.mnuALL.Text = "#-472#''all"
        '
        'mnuAllOrientation
        '
        Me.mnuAllOrientation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAllPortrait, Me.mnuAllLandscape})
        Me.mnuAllOrientation.Name = "mnuAllOrientation"
        Me.mnuAllOrientation.Size = New System.Drawing.Size(181, 22)
        Me.mnuAllOrientation.Text = "#-1017#''orientation"
        '
        'mnuAllPortrait
        '
        Me.mnuAllPortrait.Name = "mnuAllPortrait"
        Me.mnuAllPortrait.Size = New System.Drawing.Size(170, 22)
        Me.mnuAllPortrait.Text = "#-976#''portrait"
        '
        'mnuAllLandscape
        '
        Me.mnuAllLandscape.Name = "mnuAllLandscape"
        Me.mnuAllLandscape.Size = New System.Drawing.Size(170, 22)
        Me.mnuAllLandscape.Text = "#-977#''landscape"
        '
        'mnuFiltre
        '
        Me.mnuFiltre.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFtr_aucun, Me.mnuFtr_table, Me.mnuFtr_autre})
        Me.mnuFiltre.Name = "mnuFiltre"
        Me.mnuFiltre.Size = New System.Drawing.Size(45, 20)
        Me.mnuFiltre.Text = "&Filtre"
        '
        'mnuFtr_aucun
        '
        Me.mnuFtr_aucun.Name = "mnuFtr_aucun"
        Me.mnuFtr_aucun.Size = New System.Drawing.Size(128, 22)
        Me.mnuFtr_aucun.Text = "&aucun"
        '
        'mnuFtr_table
        '
        Me.mnuFtr_table.Name = "mnuFtr_table"
        Me.mnuFtr_table.Size = New System.Drawing.Size(128, 22)
        Me.mnuFtr_table.Text = "de la &table"
        '
        'mnuFtr_autre
        '
        Me.mnuFtr_autre.Name = "mnuFtr_autre"
        Me.mnuFtr_autre.Size = New System.Drawing.Size(128, 22)
        Me.mnuFtr_autre.Text = "autre ..."
        '
        'mnuHLP
        '
        Me.mnuHLP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHLPndx, Me.mnuHLPnul1, Me.mnuHLPabout})
        Me.mnuHLP.Name = "mnuHLP"
        Me.mnuHLP.Size = New System.Drawing.Size(24, 20)
        Me.mnuHLP.Text = "&?"
        '
        'mnuHLPndx
        '
        Me.mnuHLPndx.Name = "mnuHLPndx"
        Me.mnuHLPndx.Size = New System.Drawing.Size(303, 22)
        Me.mnuHLPndx.Text = "&Index"
        '
        'mnuHLPnul1
        '
        Me.mnuHLPnul1.Name = "mnuHLPnul1"
        Me.mnuHLPnul1.Size = New System.Drawing.Size(300, 6)
        '
        'mnuHLPabout
        '
        Me.mnuHLPabout.Name = "mnuHLPabout"
        Me.mnuHLPabout.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHLPabout.Size = New System.Drawing.Size(303, 22)
        Me.mnuHLPabout.Text = "&A propos du gestionnaire d'applications"
        '
        'chk_RTF
        '
        Me.chk_RTF.BackColor = System.Drawing.Color.Transparent
        Me.chk_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_RTF.Location = New System.Drawing.Point(441, 32)
        Me.chk_RTF.Name = "chk_RTF"
        Me.chk_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_RTF.Size = New System.Drawing.Size(14, 13)
        Me.chk_RTF.TabIndex = 3
        Me.chk_RTF.UseVisualStyleBackColor = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 535)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(710, 25)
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
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(695, 25)
        Me._StatusBar1_Panel1.Spring = True
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(2, 53)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(706, 479)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'imgMODIFIER
        '
        Me.imgMODIFIER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMODIFIER.Location = New System.Drawing.Point(303, 24)
        Me.imgMODIFIER.Name = "imgMODIFIER"
        Me.imgMODIFIER.Size = New System.Drawing.Size(25, 25)
        Me.imgMODIFIER.TabIndex = 4
        Me.imgMODIFIER.TabStop = False
        '
        'imgNOTE_AJ
        '
        Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE_AJ.Location = New System.Drawing.Point(120, 24)
        Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
        Me.imgNOTE_AJ.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE_AJ.TabIndex = 5
        Me.imgNOTE_AJ.TabStop = False
        '
        'imgArrowUp
        '
        Me.imgArrowUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowUp.Location = New System.Drawing.Point(334, 24)
        Me.imgArrowUp.Name = "imgArrowUp"
        Me.imgArrowUp.Size = New System.Drawing.Size(25, 25)
        Me.imgArrowUp.TabIndex = 6
        Me.imgArrowUp.TabStop = False
        '
        'imgArrowDown
        '
        Me.imgArrowDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowDown.Location = New System.Drawing.Point(365, 24)
        Me.imgArrowDown.Name = "imgArrowDown"
        Me.imgArrowDown.Size = New System.Drawing.Size(25, 25)
        Me.imgArrowDown.TabIndex = 7
        Me.imgArrowDown.TabStop = False
        '
        'imgDELETE
        '
        Me.imgDELETE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDELETE.Location = New System.Drawing.Point(179, 24)
        Me.imgDELETE.Name = "imgDELETE"
        Me.imgDELETE.Size = New System.Drawing.Size(25, 25)
        Me.imgDELETE.TabIndex = 8
        Me.imgDELETE.TabStop = False
        '
        'imgSAUVER
        '
        Me.imgSAUVER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAUVER.Location = New System.Drawing.Point(241, 24)
        Me.imgSAUVER.Name = "imgSAUVER"
        Me.imgSAUVER.Size = New System.Drawing.Size(25, 25)
        Me.imgSAUVER.TabIndex = 9
        Me.imgSAUVER.TabStop = False
        '
        'imgOUVRIR
        '
        Me.imgOUVRIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVRIR.Location = New System.Drawing.Point(272, 24)
        Me.imgOUVRIR.Name = "imgOUVRIR"
        Me.imgOUVRIR.Size = New System.Drawing.Size(25, 25)
        Me.imgOUVRIR.TabIndex = 10
        Me.imgOUVRIR.TabStop = False
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(210, 24)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 11
        Me.imgNOUVEAU.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(54, 24)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 12
        Me.imgEDIT.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(87, 24)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 13
        Me.imgIMPR.TabStop = False
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(151, 24)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(25, 25)
        Me.imgEXCEL.TabIndex = 14
        Me.imgEXCEL.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 24)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 15
        Me.ImgQuitter.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(31, 24)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 16
        Me.imgAIDE.TabStop = False
        '
        'imgOrientation
        '
        Me.imgOrientation.Location = New System.Drawing.Point(408, 24)
        Me.imgOrientation.Name = "imgOrientation"
        Me.imgOrientation.Size = New System.Drawing.Size(20, 22)
        Me.imgOrientation.TabIndex = 18
        Me.imgOrientation.TabStop = False
        '
        'imgPDF
        '
        Me.imgPDF.Location = New System.Drawing.Point(569, 28)
        Me.imgPDF.Name = "imgPDF"
        Me.imgPDF.Size = New System.Drawing.Size(18, 16)
        Me.imgPDF.TabIndex = 19
        Me.imgPDF.TabStop = False
        '
        'G_DOC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(710, 560)
        Me.Controls.Add(Me.imgPDF)
        Me.Controls.Add(Me.imgOrientation)
        Me.Controls.Add(Me.chk_RTF)
        Me.Controls.Add(Me.cmdOPT_RTF)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.imgMODIFIER)
        Me.Controls.Add(Me.imgNOTE_AJ)
        Me.Controls.Add(Me.imgArrowUp)
        Me.Controls.Add(Me.imgArrowDown)
        Me.Controls.Add(Me.imgDELETE)
        Me.Controls.Add(Me.imgSAUVER)
        Me.Controls.Add(Me.imgOUVRIR)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.Name = "G_DOC"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "G_DOC"
        Me.Text = "Gestionnaire de documents"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgMODIFIER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDELETE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAUVER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOrientation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPDF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _mnuDer_0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAdd_Orientation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdd_Portrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdd_Landscape As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsTables As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuInsTable_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsNotes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuInsNote_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsUnit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuInsDessin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInsSequences As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuInsSeqImp_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert_Orientation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert_Portrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert_Landscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgOrientation As System.Windows.Forms.PictureBox
    Friend WithEvents mnuSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectionOrientation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectionPortrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectionLandscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllOrientation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllPortrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllLandscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgPDF As System.Windows.Forms.PictureBox
#End Region
End Class
