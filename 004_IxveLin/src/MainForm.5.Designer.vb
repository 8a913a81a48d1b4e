Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFic = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicNew = New System.Windows.Forms.ToolStripMenuItem
		Me.mnusENCAS = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewEnc = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewPouPou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewEncPouPot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewEncPotPou = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuNewAtt1_std_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnusENCAS_PouPou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen07_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen07_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuENCAS_PouPou_NUL = New System.Windows.Forms.ToolStripSeparator
		Me.mnuENCAS_PouPou_ImportBL1 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnusENCAS_PouPot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen08_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen08_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnusNewPIEDS = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewPied = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewPiedART = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewPiedENC = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuNewAtt2_std_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNEW12 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen12_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen12_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNEW13 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen13_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen13_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNEW14 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen14_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen14_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNew3 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen03_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewArtPotPou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewArtPouPot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewArtPouPou = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen03_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNewT_L = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNew41_inf = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNew42 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuNewAtt4_std_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNewT_tube = New System.Windows.Forms.ToolStripMenuItem
		Me.mnusAtt09 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen09_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen09_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnusAtt10 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen10_défaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen10_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnusAtt11 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen11_défaut1 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen11_défaut2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuGen11_défaut3 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuGen11_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNewAtt5 = New System.Windows.Forms.ToolStripMenuItem
		Me.att05_mnudéfaut1 = New System.Windows.Forms.ToolStripMenuItem
		Me.att05_défaut2 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuNewAtt5_std_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnus2new12 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnus2new12_defaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnu2Gen12_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnus2new13 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnus2new13_defaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnu2Gen13_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnus2new14 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnus2new14_defaut = New System.Windows.Forms.ToolStripMenuItem
		Me._mnu2Gen14_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNouveau_Eclisse = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewSpliceJoint_Default1 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewSpliceJoint_Default2 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuNewAtt6_std_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuFicOLD = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuOUVRIR_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnusSAUVER = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuSAUVER_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFILE_ClearProject = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOutils = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOutils_RDM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewOutils_PLAQ_EFP = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewOutils_PLAQ_PRS = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewTools_PlatineMN = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewTool16 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewTools_VerifBou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewTools_VerifTIG = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNewTools_VerifBCH = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOutilsEC3 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuEC3Tools_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOutils_Sommaire = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL8 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuImporter = New System.Windows.Forms.ToolStripMenuItem
		Me.MnuImportPTQ = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuImporter_Nul = New System.Windows.Forms.ToolStripSeparator
		Me.mnuImport_Prof_FL2ML = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExportVision = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExportXSTEEL = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExportHPGL = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExportDXF = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExport_Options = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExport_SendTo = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMACmaxi = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuASS_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuParam = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuPARA_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuApplications = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuAPPLIC_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuConsulter = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuConsultFicBou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuConsultTigesAncrage = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL6 = New System.Windows.Forms.ToolStripSeparator
		Me._mnuConsult_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHotLine = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuSupTech_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuQuitter = New System.Windows.Forms.ToolStripMenuItem
		Me._FicDer_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuDon = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDonGen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDonPot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPoteauSection = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPoteauDetails = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPoteauRaid = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPotDch = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDonAppui = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRG = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRGgeo = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRGcha = New System.Windows.Forms.ToolStripMenuItem
		Me.nul1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuTRGannul = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRD = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRDgeo = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRDcha = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTRDnul = New System.Windows.Forms.ToolStripSeparator
		Me.mnuTRDannul = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon3 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon3Bar = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon3eff = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon3Att = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon4 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon4Gen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon4Bar = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon4Eff = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon4Eff_memb = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon4Eff_Diag = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon6 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon6Gen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon6Pou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon6Att = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon6Bou = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDon6_Eff = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuTable_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCALCUL = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCalG = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCalD = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCalPied = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCalcul_CodeSteel = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCalcul_CodeSteel_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNul3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuCalculQuitter = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEd = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuUNDO = New System.Windows.Forms.ToolStripSeparator
		Me.mnuEditer_NoteRTF = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditer_NoteTXT = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL5 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuEditer_Opt1 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditer_Opt2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditer_OptionsRTF = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditer_OptionsTXT = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEd_Unit = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuEdit_LastNoteRTF = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEdit_LastNoteTXT = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNUL4 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuImprDessin = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichages = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDrawingPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDrawingCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOptAff1 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAff2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAff1_all = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuOptAff_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAff_nul1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOptAff_Load = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAff_Save = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptCouleurs = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTabPen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTabFnt = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAffTpl = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuZoom = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuZoomMaxi = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuZoomAvant = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuZoomArriere = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAff_TextTurbo = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOpt = New System.Windows.Forms.ToolStripMenuItem
		Me.mnu_Opt_Ed = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptEd_opt1 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptEd_opt2 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptEd_opt1_all = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptEd_txt = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptEd_rtf = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptUnit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPreferencesModule = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPreferencesGamme = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptNul = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOptCalcul = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuValDef = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicDef_mnuFicNouveau = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuUTI_FICDEF = New System.Windows.Forms.ToolStripMenuItem
		Me.mnusTracerChq = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBarreOutils = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuBarOUTIL_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHLP = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuAide_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.PicRef = New System.Windows.Forms.PictureBox
		Me.StatusBar = New System.Windows.Forms.StatusStrip
		Me._StatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.diahelpOpen = New System.Windows.Forms.OpenFileDialog
		Me.diahelpSave = New System.Windows.Forms.SaveFileDialog
		Me.diahelpFont = New System.Windows.Forms.FontDialog
		Me.diahelpColor = New System.Windows.Forms.ColorDialog
		Me.diahelpPrint = New System.Windows.Forms.PrintDialog
		Me.dia1Open = New System.Windows.Forms.OpenFileDialog
		Me.dia1Save = New System.Windows.Forms.SaveFileDialog
		Me.graph = New System.Windows.Forms.Panel
		Me.PicPlace = New System.Windows.Forms.PictureBox
		Me.imgEFF = New System.Windows.Forms.PictureBox
		Me.imgS1 = New System.Windows.Forms.PictureBox
		Me.imgVISION = New System.Windows.Forms.PictureBox
		Me.imgOptAff = New System.Windows.Forms.PictureBox
		Me._imgMACRO_1 = New System.Windows.Forms.PictureBox
		Me.imgTRACER = New System.Windows.Forms.PictureBox
		Me.imgPROP = New System.Windows.Forms.PictureBox
		Me.imgCONSEIL = New System.Windows.Forms.PictureBox
		Me.imgUNDO = New System.Windows.Forms.PictureBox
		Me.imgNOTE = New System.Windows.Forms.PictureBox
		Me.imgUTI = New System.Windows.Forms.PictureBox
		Me.imgSAUVE = New System.Windows.Forms.PictureBox
		Me.imgOUVR = New System.Windows.Forms.PictureBox
		Me.imgRECADRE = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgMACRO = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.Dia1Color = New System.Windows.Forms.ColorDialog
		DirectCast(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MainMenu1.SuspendLayout()
		DirectCast(Me.PicRef, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StatusBar.SuspendLayout()
		DirectCast(Me.PicPlace, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgEFF, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgS1, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgVISION, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgOptAff, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me._imgMACRO_1, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgCONSEIL, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgUNDO, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgUTI, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgSAUVE, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgOUVR, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgRECADRE, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.imgMACRO, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(1, 23)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 18
		Me.imgQUITTER.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgQUITTER, "#-591#''Quit")
		'
		'ShapeContainer1
		'
		Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
		Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer1.Name = "ShapeContainer1"
		Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1})
		Me.ShapeContainer1.Size = New System.Drawing.Size(1062, 623)
		Me.ShapeContainer1.TabIndex = 20
		Me.ShapeContainer1.TabStop = False
		'
		'Line1
		'
		Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Name = "Line1"
		Me.Line1.X1 = 0
		Me.Line1.X2 = 1334
		Me.Line1.Y1 = 0
		Me.Line1.Y2 = 0
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFic, Me.mnuDon, Me.mnuDon3, Me.mnuDon4, Me.mnuDon6, Me.mnuTables, Me.mnuCALCUL, Me.mnuEd, Me.mnuAffichages, Me.mnuOpt, Me.mnuBarreOutils, Me.mnuHLP})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(1062, 24)
		Me.MainMenu1.TabIndex = 21
		'
		'mnuFic
		'
		Me.mnuFic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFicNew, Me.mnuFicOLD, Me.mnusSAUVER, Me.mnuFILE_ClearProject, Me.mnuNUL1, Me.mnuOutils, Me.mnuNUL8, Me.mnuImporter, Me.mnuExport, Me.mnuMACmaxi, Me.mnuApplications, Me.mnuNUL7, Me.mnuConsulter, Me.mnuHotLine, Me.mnuNUL2, Me.mnuQuitter, Me._FicDer_0})
		Me.mnuFic.Name = "mnuFic"
		Me.mnuFic.Size = New System.Drawing.Size(97, 20)
        Me.mnuFic.Text = "#-695#''Fichier"
		'
		'mnuFicNew
		'
		Me.mnuFicNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusENCAS, Me.mnusNewPIEDS, Me.mnuNew3, Me.mnuNewT_L, Me.mnuNewT_tube, Me.mnuNouveau_Eclisse})
		Me.mnuFicNew.Name = "mnuFicNew"
		Me.mnuFicNew.Size = New System.Drawing.Size(183, 22)
        Me.mnuFicNew.Text = "#-898#''Nouveau"
		'
		'mnusENCAS
		'
		Me.mnusENCAS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewEnc, Me.mnusENCAS_PouPou, Me.mnusENCAS_PouPot})
		Me.mnusENCAS.Name = "mnusENCAS"
		Me.mnusENCAS.Size = New System.Drawing.Size(259, 22)
		Me.mnusENCAS.Text = "Encastrements"
		'
		'mnuNewEnc
		'
		Me.mnuNewEnc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewPouPou, Me.mnuNewEncPouPot, Me.mnuNewEncPotPou, Me._mnuNewAtt1_std_0})
		Me.mnuNewEnc.Name = "mnuNewEnc"
		Me.mnuNewEnc.Size = New System.Drawing.Size(166, 22)
		Me.mnuNewEnc.Text = "01 Encastrements"
		'
		'mnuNewPouPou
		'
		Me.mnuNewPouPou.Name = "mnuNewPouPou"
		Me.mnuNewPouPou.Size = New System.Drawing.Size(254, 22)
		Me.mnuNewPouPou.Text = "01-1 Poutre-Poutre"
		'
		'mnuNewEncPouPot
		'
		Me.mnuNewEncPouPot.Name = "mnuNewEncPouPot"
		Me.mnuNewEncPouPot.Size = New System.Drawing.Size(254, 22)
		Me.mnuNewEncPouPot.Text = "01-2 Poutre sur Poteau"
		'
		'mnuNewEncPotPou
		'
		Me.mnuNewEncPotPou.Name = "mnuNewEncPotPou"
		Me.mnuNewEncPotPou.Size = New System.Drawing.Size(254, 22)
		Me.mnuNewEncPotPou.Text = "01-3 Poteau sous Poutre Continue"
		'
		'_mnuNewAtt1_std_0
		'
		Me._mnuNewAtt1_std_0.Name = "_mnuNewAtt1_std_0"
		Me._mnuNewAtt1_std_0.Size = New System.Drawing.Size(251, 6)
		'
		'mnusENCAS_PouPou
		'
		Me.mnusENCAS_PouPou.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen07_défaut, Me._mnuGen07_0, Me.mnuENCAS_PouPou_NUL, Me.mnuENCAS_PouPou_ImportBL1})
		Me.mnusENCAS_PouPou.Name = "mnusENCAS_PouPou"
		Me.mnusENCAS_PouPou.Size = New System.Drawing.Size(166, 22)
		Me.mnusENCAS_PouPou.Text = "07 Poutre-Poutre"
		'
		'mnuGen07_défaut
		'
		Me.mnuGen07_défaut.Name = "mnuGen07_défaut"
		Me.mnuGen07_défaut.Size = New System.Drawing.Size(190, 22)
		Me.mnuGen07_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen07_0
		'
		Me._mnuGen07_0.Name = "_mnuGen07_0"
		Me._mnuGen07_0.Size = New System.Drawing.Size(187, 6)
		'
		'mnuENCAS_PouPou_NUL
		'
		Me.mnuENCAS_PouPou_NUL.Name = "mnuENCAS_PouPou_NUL"
		Me.mnuENCAS_PouPou_NUL.Size = New System.Drawing.Size(187, 6)
		'
		'mnuENCAS_PouPou_ImportBL1
		'
		Me.mnuENCAS_PouPou_ImportBL1.Name = "mnuENCAS_PouPou_ImportBL1"
		Me.mnuENCAS_PouPou_ImportBL1.Size = New System.Drawing.Size(190, 22)
		Me.mnuENCAS_PouPou_ImportBL1.Text = "Importer fichier BLF01"
		'
		'mnusENCAS_PouPot
		'
		Me.mnusENCAS_PouPot.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen08_défaut, Me._mnuGen08_0})
		Me.mnusENCAS_PouPot.Name = "mnusENCAS_PouPot"
		Me.mnusENCAS_PouPot.Size = New System.Drawing.Size(166, 22)
		Me.mnusENCAS_PouPot.Text = "08 Poutre-Poteau"
		Me.mnusENCAS_PouPot.Visible = False
		'
		'mnuGen08_défaut
		'
		Me.mnuGen08_défaut.Name = "mnuGen08_défaut"
		Me.mnuGen08_défaut.Size = New System.Drawing.Size(152, 22)
		Me.mnuGen08_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen08_0
		'
		Me._mnuGen08_0.Name = "_mnuGen08_0"
		Me._mnuGen08_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnusNewPIEDS
		'
		Me.mnusNewPIEDS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewPied, Me.mnuNEW12, Me.mnuNEW13, Me.mnuNEW14})
		Me.mnusNewPIEDS.Name = "mnusNewPIEDS"
		Me.mnusNewPIEDS.Size = New System.Drawing.Size(259, 22)
		Me.mnusNewPIEDS.Text = "#-534#''Pieds de poteaux"
		'
		'mnuNewPied
		'
		Me.mnuNewPied.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewPiedART, Me.mnuNewPiedENC, Me._mnuNewAtt2_std_0})
		Me.mnuNewPied.Name = "mnuNewPied"
		Me.mnuNewPied.Size = New System.Drawing.Size(276, 22)
		Me.mnuNewPied.Text = "02 #-534# - section i''Pieds de poteaux"
		'
		'mnuNewPiedART
		'
		Me.mnuNewPiedART.Name = "mnuNewPiedART"
		Me.mnuNewPiedART.Size = New System.Drawing.Size(199, 22)
		Me.mnuNewPiedART.Text = "2&1 Pied Poteau Articulé"
		'
		'mnuNewPiedENC
		'
		Me.mnuNewPiedENC.Name = "mnuNewPiedENC"
		Me.mnuNewPiedENC.Size = New System.Drawing.Size(199, 22)
		Me.mnuNewPiedENC.Text = "2&2 Pied Poteau Encastré"
		'
		'_mnuNewAtt2_std_0
		'
		Me._mnuNewAtt2_std_0.Name = "_mnuNewAtt2_std_0"
		Me._mnuNewAtt2_std_0.Size = New System.Drawing.Size(196, 6)
		'
		'mnuNEW12
		'
		Me.mnuNEW12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen12_défaut, Me._mnuGen12_0})
		Me.mnuNEW12.Name = "mnuNEW12"
		Me.mnuNEW12.Size = New System.Drawing.Size(276, 22)
		Me.mnuNEW12.Text = "12 #-892#''Pieds tube rect"
		'
		'mnuGen12_défaut
		'
		Me.mnuGen12_défaut.Name = "mnuGen12_défaut"
		Me.mnuGen12_défaut.Size = New System.Drawing.Size(152, 22)
		Me.mnuGen12_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen12_0
		'
		Me._mnuGen12_0.Name = "_mnuGen12_0"
		Me._mnuGen12_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnuNEW13
		'
		Me.mnuNEW13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen13_défaut, Me._mnuGen13_0})
		Me.mnuNEW13.Name = "mnuNEW13"
		Me.mnuNEW13.Size = New System.Drawing.Size(276, 22)
		Me.mnuNEW13.Text = "13 #-893#''Pieds TUBECIRC PLA"
		'
		'mnuGen13_défaut
		'
		Me.mnuGen13_défaut.Name = "mnuGen13_défaut"
		Me.mnuGen13_défaut.Size = New System.Drawing.Size(152, 22)
		Me.mnuGen13_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen13_0
		'
		Me._mnuGen13_0.Name = "_mnuGen13_0"
		Me._mnuGen13_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnuNEW14
		'
		Me.mnuNEW14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen14_défaut, Me._mnuGen14_0})
		Me.mnuNEW14.Name = "mnuNEW14"
		Me.mnuNEW14.Size = New System.Drawing.Size(276, 22)
		Me.mnuNEW14.Text = "14 #-895#''pied tubeCIRC BRD"
		'
		'mnuGen14_défaut
		'
		Me.mnuGen14_défaut.Name = "mnuGen14_défaut"
		Me.mnuGen14_défaut.Size = New System.Drawing.Size(152, 22)
		Me.mnuGen14_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen14_0
		'
		Me._mnuGen14_0.Name = "_mnuGen14_0"
		Me._mnuGen14_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnuNew3
		'
		Me.mnuNew3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen03_défaut, Me._mnuGen03_0})
		Me.mnuNew3.Name = "mnuNew3"
		Me.mnuNew3.Size = New System.Drawing.Size(259, 22)
		Me.mnuNew3.Text = "03 #-531#''Art de pou"
		'
		'mnuGen03_défaut
		'
		Me.mnuGen03_défaut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewArtPotPou, Me.mnuNewArtPouPot, Me.mnuNewArtPouPou})
		Me.mnuGen03_défaut.Name = "mnuGen03_défaut"
		Me.mnuGen03_défaut.Size = New System.Drawing.Size(109, 22)
		Me.mnuGen03_défaut.Text = "Défaut"
		'
		'mnuNewArtPotPou
		'
		Me.mnuNewArtPotPou.Name = "mnuNewArtPotPou"
		Me.mnuNewArtPotPou.Size = New System.Drawing.Size(191, 22)
		Me.mnuNewArtPotPou.Text = "3&1 Poteau sous poutre"
		Me.mnuNewArtPotPou.Visible = False
		'
		'mnuNewArtPouPot
		'
		Me.mnuNewArtPouPot.Name = "mnuNewArtPouPot"
		Me.mnuNewArtPouPot.Size = New System.Drawing.Size(191, 22)
		Me.mnuNewArtPouPot.Text = "3&2 Poutre sur poteau"
		'
		'mnuNewArtPouPou
		'
		Me.mnuNewArtPouPou.Name = "mnuNewArtPouPou"
		Me.mnuNewArtPouPou.Size = New System.Drawing.Size(191, 22)
		Me.mnuNewArtPouPou.Text = "3&3 Solive sur poutre"
		'
		'_mnuGen03_0
		'
		Me._mnuGen03_0.Name = "_mnuGen03_0"
		Me._mnuGen03_0.Size = New System.Drawing.Size(106, 6)
		'
		'mnuNewT_L
		'
		Me.mnuNewT_L.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew41_inf, Me.mnuNew42, Me._mnuNewAtt4_std_0})
		Me.mnuNewT_L.Name = "mnuNewT_L"
		Me.mnuNewT_L.Size = New System.Drawing.Size(259, 22)
		Me.mnuNewT_L.Text = "04 #-753#''atta de corn par gousset"
		'
		'mnuNew41_inf
		'
		Me.mnuNew41_inf.Name = "mnuNew41_inf"
		Me.mnuNew41_inf.Size = New System.Drawing.Size(167, 22)
		Me.mnuNew41_inf.Text = "Membrure"
		'
		'mnuNew42
		'
		Me.mnuNew42.Name = "mnuNew42"
		Me.mnuNew42.Size = New System.Drawing.Size(167, 22)
		Me.mnuNew42.Text = "Contreventement"
		'
		'_mnuNewAtt4_std_0
		'
		Me._mnuNewAtt4_std_0.Name = "_mnuNewAtt4_std_0"
		Me._mnuNewAtt4_std_0.Size = New System.Drawing.Size(164, 6)
		'
		'mnuNewT_tube
		'
		Me.mnuNewT_tube.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusAtt09, Me.mnusAtt10, Me.mnusAtt11, Me.mnuNewAtt5, Me.mnus2new12, Me.mnus2new13, Me.mnus2new14})
		Me.mnuNewT_tube.Name = "mnuNewT_tube"
		Me.mnuNewT_tube.Size = New System.Drawing.Size(259, 22)
		Me.mnuNewT_tube.Text = "Attaches de Tubes"
		'
		'mnusAtt09
		'
		Me.mnusAtt09.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen09_défaut, Me._mnuGen09_0})
		Me.mnusAtt09.Name = "mnusAtt09"
		Me.mnusAtt09.Size = New System.Drawing.Size(292, 22)
		Me.mnusAtt09.Text = "09 - #-527#''Attaches de Tubes par Brides"
		'
		'mnuGen09_défaut
		'
		Me.mnuGen09_défaut.Name = "mnuGen09_défaut"
		Me.mnuGen09_défaut.Size = New System.Drawing.Size(152, 22)
		Me.mnuGen09_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen09_0
		'
		Me._mnuGen09_0.Name = "_mnuGen09_0"
		Me._mnuGen09_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnusAtt10
		'
		Me.mnusAtt10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen10_défaut, Me._mnuGen10_0})
		Me.mnusAtt10.Name = "mnusAtt10"
		Me.mnusAtt10.Size = New System.Drawing.Size(292, 22)
		Me.mnusAtt10.Text = "10 - #-755#''att tube par gousset"
		'
		'mnuGen10_défaut
		'
		Me.mnuGen10_défaut.Name = "mnuGen10_défaut"
		Me.mnuGen10_défaut.Size = New System.Drawing.Size(152, 22)
		Me.mnuGen10_défaut.Text = "#-899#''Défaut"
		'
		'_mnuGen10_0
		'
		Me._mnuGen10_0.Name = "_mnuGen10_0"
		Me._mnuGen10_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnusAtt11
		'
		Me.mnusAtt11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGen11_défaut1, Me.mnuGen11_défaut2, Me.mnuGen11_défaut3, Me._mnuGen11_0})
		Me.mnusAtt11.Name = "mnusAtt11"
		Me.mnusAtt11.Size = New System.Drawing.Size(292, 22)
		Me.mnusAtt11.Text = "11 - #-754#''att tube par soudure"
		'
		'mnuGen11_défaut1
		'
		Me.mnuGen11_défaut1.Name = "mnuGen11_défaut1"
		Me.mnuGen11_défaut1.Size = New System.Drawing.Size(244, 22)
		Me.mnuGen11_défaut1.Text = "#30#''tubes soudés sur I"
		'
		'mnuGen11_défaut2
		'
		Me.mnuGen11_défaut2.Name = "mnuGen11_défaut2"
		Me.mnuGen11_défaut2.Size = New System.Drawing.Size(244, 22)
		Me.mnuGen11_défaut2.Text = "#31#''tubes soudés sur tube rect"
		'
		'mnuGen11_défaut3
		'
		Me.mnuGen11_défaut3.Name = "mnuGen11_défaut3"
		Me.mnuGen11_défaut3.Size = New System.Drawing.Size(244, 22)
		Me.mnuGen11_défaut3.Text = "#32#''tubes soudés sur tube circ"
		'
		'_mnuGen11_0
		'
		Me._mnuGen11_0.Name = "_mnuGen11_0"
		Me._mnuGen11_0.Size = New System.Drawing.Size(241, 6)
		'
		'mnuNewAtt5
		'
		Me.mnuNewAtt5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.att05_mnudéfaut1, Me.att05_défaut2, Me._mnuNewAtt5_std_0})
		Me.mnuNewAtt5.Name = "mnuNewAtt5"
		Me.mnuNewAtt5.Size = New System.Drawing.Size(292, 22)
		Me.mnuNewAtt5.Text = "05 - treillis tube sur platine"
		'
		'att05_mnudéfaut1
		'
		Me.att05_mnudéfaut1.Name = "att05_mnudéfaut1"
		Me.att05_mnudéfaut1.Size = New System.Drawing.Size(251, 22)
		Me.att05_mnudéfaut1.Text = "#33#''tube sur poteau par platine "
		'
		'att05_défaut2
		'
		Me.att05_défaut2.Name = "att05_défaut2"
		Me.att05_défaut2.Size = New System.Drawing.Size(251, 22)
		Me.att05_défaut2.Text = "#34#''treillis tube par platine"
		'
		'_mnuNewAtt5_std_0
		'
		Me._mnuNewAtt5_std_0.Name = "_mnuNewAtt5_std_0"
		Me._mnuNewAtt5_std_0.Size = New System.Drawing.Size(251, 22)
		Me._mnuNewAtt5_std_0.Text = "---"
		'
		'mnus2new12
		'
		Me.mnus2new12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnus2new12_defaut, Me._mnu2Gen12_0})
		Me.mnus2new12.Name = "mnus2new12"
		Me.mnus2new12.Size = New System.Drawing.Size(292, 22)
		Me.mnus2new12.Text = "12 - #-892#''pieds tube rect"
		'
		'mnus2new12_defaut
		'
		Me.mnus2new12_defaut.Name = "mnus2new12_defaut"
		Me.mnus2new12_defaut.Size = New System.Drawing.Size(152, 22)
		Me.mnus2new12_defaut.Text = "#-899#''Défaut"
		'
		'_mnu2Gen12_0
		'
		Me._mnu2Gen12_0.Name = "_mnu2Gen12_0"
		Me._mnu2Gen12_0.Size = New System.Drawing.Size(152, 22)
		Me._mnu2Gen12_0.Text = "---"
		'
		'mnus2new13
		'
		Me.mnus2new13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnus2new13_defaut, Me._mnu2Gen13_0})
		Me.mnus2new13.Name = "mnus2new13"
		Me.mnus2new13.Size = New System.Drawing.Size(292, 22)
		Me.mnus2new13.Text = "13 - #-893#''Pied Tube circ platine"
		'
		'mnus2new13_defaut
		'
		Me.mnus2new13_defaut.Name = "mnus2new13_defaut"
		Me.mnus2new13_defaut.Size = New System.Drawing.Size(152, 22)
		Me.mnus2new13_defaut.Text = "#-899#''Défaut"
		'
		'_mnu2Gen13_0
		'
		Me._mnu2Gen13_0.Name = "_mnu2Gen13_0"
		Me._mnu2Gen13_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnus2new14
		'
		Me.mnus2new14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnus2new14_defaut, Me._mnu2Gen14_0})
		Me.mnus2new14.Name = "mnus2new14"
		Me.mnus2new14.Size = New System.Drawing.Size(292, 22)
		Me.mnus2new14.Text = "14 - #-895#''pied tube circ bride"
		'
		'mnus2new14_defaut
		'
		Me.mnus2new14_defaut.Name = "mnus2new14_defaut"
		Me.mnus2new14_defaut.Size = New System.Drawing.Size(152, 22)
		Me.mnus2new14_defaut.Text = "#-899#''Défaut"
		'
		'_mnu2Gen14_0
		'
		Me._mnu2Gen14_0.Name = "_mnu2Gen14_0"
		Me._mnu2Gen14_0.Size = New System.Drawing.Size(149, 6)
		'
		'mnuNouveau_Eclisse
		'
		Me.mnuNouveau_Eclisse.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewSpliceJoint_Default1, Me.mnuNewSpliceJoint_Default2, Me._mnuNewAtt6_std_0})
		Me.mnuNouveau_Eclisse.Name = "mnuNouveau_Eclisse"
		Me.mnuNouveau_Eclisse.Size = New System.Drawing.Size(259, 22)
		Me.mnuNouveau_Eclisse.Text = "06 #-520#''Eclissages"
		'
		'mnuNewSpliceJoint_Default1
		'
		Me.mnuNewSpliceJoint_Default1.Name = "mnuNewSpliceJoint_Default1"
		Me.mnuNewSpliceJoint_Default1.Size = New System.Drawing.Size(211, 22)
		Me.mnuNewSpliceJoint_Default1.Text = "#-899# ame&&ailes''Défaut"
		'
		'mnuNewSpliceJoint_Default2
		'
		Me.mnuNewSpliceJoint_Default2.Name = "mnuNewSpliceJoint_Default2"
		Me.mnuNewSpliceJoint_Default2.Size = New System.Drawing.Size(211, 22)
		Me.mnuNewSpliceJoint_Default2.Text = "#-899# ame''Défaut"
		'
		'_mnuNewAtt6_std_0
		'
		Me._mnuNewAtt6_std_0.Name = "_mnuNewAtt6_std_0"
		Me._mnuNewAtt6_std_0.Size = New System.Drawing.Size(208, 6)
		'
		'mnuFicOLD
		'
		Me.mnuFicOLD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuOUVRIR_0})
		Me.mnuFicOLD.Name = "mnuFicOLD"
		Me.mnuFicOLD.Size = New System.Drawing.Size(183, 22)
		Me.mnuFicOLD.Text = "#-497#''ouvrir"
		'
		'_mnuOUVRIR_0
		'
		Me._mnuOUVRIR_0.Name = "_mnuOUVRIR_0"
		Me._mnuOUVRIR_0.Size = New System.Drawing.Size(148, 22)
		Me._mnuOUVRIR_0.Text = "mnuOUVRIR()"
		'
		'mnusSAUVER
		'
		Me.mnusSAUVER.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSAUVER_0})
		Me.mnusSAUVER.Name = "mnusSAUVER"
		Me.mnusSAUVER.Size = New System.Drawing.Size(183, 22)
		Me.mnusSAUVER.Text = "#-609#''sauver"
		'
		'_mnuSAUVER_0
		'
		Me._mnuSAUVER_0.Name = "_mnuSAUVER_0"
		Me._mnuSAUVER_0.Size = New System.Drawing.Size(149, 22)
		Me._mnuSAUVER_0.Text = "mnuSAUVER()"
		'
		'mnuFILE_ClearProject
		'
		Me.mnuFILE_ClearProject.Name = "mnuFILE_ClearProject"
		Me.mnuFILE_ClearProject.Size = New System.Drawing.Size(183, 22)
		Me.mnuFILE_ClearProject.Text = "Purger étude"
		'
		'mnuNUL1
		'
		Me.mnuNUL1.Name = "mnuNUL1"
		Me.mnuNUL1.Size = New System.Drawing.Size(180, 6)
		'
		'mnuOutils
		'
		Me.mnuOutils.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOutils_RDM, Me.mnuOutilsEC3, Me.mnuOutils_Sommaire})
		Me.mnuOutils.Name = "mnuOutils"
		Me.mnuOutils.Size = New System.Drawing.Size(183, 22)
		Me.mnuOutils.Text = "#-734#''Outils"
		'
		'mnuOutils_RDM
		'
		Me.mnuOutils_RDM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewOutils_PLAQ_EFP, Me.mnuNewOutils_PLAQ_PRS, Me.mnuNewTools_PlatineMN, Me.mnuNewTool16, Me.mnuNewTools_VerifBou, Me.mnuNewTools_VerifTIG, Me.mnuNewTools_VerifBCH})
		Me.mnuOutils_RDM.Name = "mnuOutils_RDM"
		Me.mnuOutils_RDM.Size = New System.Drawing.Size(154, 22)
		Me.mnuOutils_RDM.Text = "RDM OU CM66"
		'
		'mnuNewOutils_PLAQ_EFP
		'
		Me.mnuNewOutils_PLAQ_EFP.Name = "mnuNewOutils_PLAQ_EFP"
		Me.mnuNewOutils_PLAQ_EFP.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewOutils_PLAQ_EFP.Text = "Plaque sur 3 bords avec effort ponctuel"
		'
		'mnuNewOutils_PLAQ_PRS
		'
		Me.mnuNewOutils_PLAQ_PRS.Name = "mnuNewOutils_PLAQ_PRS"
		Me.mnuNewOutils_PLAQ_PRS.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewOutils_PLAQ_PRS.Text = "#115#''Plaque sous pression uniforme"
		'
		'mnuNewTools_PlatineMN
		'
		Me.mnuNewTools_PlatineMN.Name = "mnuNewTools_PlatineMN"
		Me.mnuNewTools_PlatineMN.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewTools_PlatineMN.Text = "15 #42#''Platine+Boulons en flexion composée"
		'
		'mnuNewTool16
		'
		Me.mnuNewTool16.Name = "mnuNewTool16"
		Me.mnuNewTool16.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewTool16.Text = "16 #51#''Groupes boulons cisaillés"
		'
		'mnuNewTools_VerifBou
		'
		Me.mnuNewTools_VerifBou.Name = "mnuNewTools_VerifBou"
		Me.mnuNewTools_VerifBou.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewTools_VerifBou.Text = "93 #-449# 1 #-612#''vérifier 1 boulon"
		'
		'mnuNewTools_VerifTIG
		'
		Me.mnuNewTools_VerifTIG.Name = "mnuNewTools_VerifTIG"
		Me.mnuNewTools_VerifTIG.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewTools_VerifTIG.Text = "95 #-449# 1 #56#''vérifier 1 tige d'ancrage"
		'
		'mnuNewTools_VerifBCH
		'
		Me.mnuNewTools_VerifBCH.Name = "mnuNewTools_VerifBCH"
		Me.mnuNewTools_VerifBCH.Size = New System.Drawing.Size(320, 22)
		Me.mnuNewTools_VerifBCH.Text = "96 #-449# 1 #111#''vérifier 1 bêche"
		'
		'mnuOutilsEC3
		'
		Me.mnuOutilsEC3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuEC3Tools_0})
		Me.mnuOutilsEC3.Name = "mnuOutilsEC3"
		Me.mnuOutilsEC3.Size = New System.Drawing.Size(154, 22)
		Me.mnuOutilsEC3.Text = "EuroCode 3"
		'
		'_mnuEC3Tools_0
		'
		Me._mnuEC3Tools_0.Name = "_mnuEC3Tools_0"
		Me._mnuEC3Tools_0.Size = New System.Drawing.Size(156, 22)
		Me._mnuEC3Tools_0.Text = "mnuEC3Tools()"
		'
		'mnuOutils_Sommaire
		'
		Me.mnuOutils_Sommaire.Name = "mnuOutils_Sommaire"
		Me.mnuOutils_Sommaire.Size = New System.Drawing.Size(154, 22)
		Me.mnuOutils_Sommaire.Text = "Sommaire"
		'
		'mnuNUL8
		'
		Me.mnuNUL8.Name = "mnuNUL8"
		Me.mnuNUL8.Size = New System.Drawing.Size(180, 6)
		'
		'mnuImporter
		'
		Me.mnuImporter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuImportPTQ, Me.mnuImporter_Nul, Me.mnuImport_Prof_FL2ML})
		Me.mnuImporter.Name = "mnuImporter"
		Me.mnuImporter.Size = New System.Drawing.Size(183, 22)
		Me.mnuImporter.Text = "#-622#''Importer"
		'
		'MnuImportPTQ
		'
		Me.MnuImportPTQ.Name = "MnuImportPTQ"
		Me.MnuImportPTQ.Size = New System.Drawing.Size(267, 22)
		Me.MnuImportPTQ.Text = "MELODY Portique"
		'
		'mnuImporter_Nul
		'
		Me.mnuImporter_Nul.Name = "mnuImporter_Nul"
		Me.mnuImporter_Nul.Size = New System.Drawing.Size(264, 6)
		'
		'mnuImport_Prof_FL2ML
		'
		Me.mnuImport_Prof_FL2ML.Name = "mnuImport_Prof_FL2ML"
		Me.mnuImport_Prof_FL2ML.Size = New System.Drawing.Size(267, 22)
		Me.mnuImport_Prof_FL2ML.Text = "conversion profilés EFFEL->MELODY"
		'
		'mnuExport
		'
		Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportVision, Me.mnuExportXSTEEL, Me.mnuExportHPGL, Me.mnuExportDXF, Me.mnuExport_Options, Me.mnuExport_SendTo})
		Me.mnuExport.Name = "mnuExport"
		Me.mnuExport.Size = New System.Drawing.Size(183, 22)
		Me.mnuExport.Text = "#-623#''Exporter"
		'
		'mnuExportVision
		'
		Me.mnuExportVision.Name = "mnuExportVision"
		Me.mnuExportVision.Size = New System.Drawing.Size(302, 22)
		Me.mnuExportVision.Text = "&VISION"
		'
		'mnuExportXSTEEL
		'
		Me.mnuExportXSTEEL.Name = "mnuExportXSTEEL"
		Me.mnuExportXSTEEL.Size = New System.Drawing.Size(302, 22)
		Me.mnuExportXSTEEL.Text = "&XSTEEL"
		'
		'mnuExportHPGL
		'
		Me.mnuExportHPGL.Name = "mnuExportHPGL"
		Me.mnuExportHPGL.Size = New System.Drawing.Size(302, 22)
		Me.mnuExportHPGL.Text = "Format &HPGL"
		'
		'mnuExportDXF
		'
		Me.mnuExportDXF.Name = "mnuExportDXF"
		Me.mnuExportDXF.Size = New System.Drawing.Size(302, 22)
		Me.mnuExportDXF.Text = "Format &DXF"
		'
		'mnuExport_Options
		'
		Me.mnuExport_Options.Name = "mnuExport_Options"
		Me.mnuExport_Options.Size = New System.Drawing.Size(302, 22)
        Me.mnuExport_Options.Text = "#-517#''Options"
		'
		'mnuExport_SendTo
		'
		Me.mnuExport_SendTo.Name = "mnuExport_SendTo"
		Me.mnuExport_SendTo.Size = New System.Drawing.Size(302, 22)
        Me.mnuExport_SendTo.Text = "#-1006# #-1007#''envoyer vers''destinataire"
		'
		'mnuMACmaxi
		'
		Me.mnuMACmaxi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuASS_0, Me.mnuParam})
		Me.mnuMACmaxi.Name = "mnuMACmaxi"
		Me.mnuMACmaxi.Size = New System.Drawing.Size(183, 22)
		Me.mnuMACmaxi.Text = "#-625#''Assistants"
		'
		'_mnuASS_0
		'
		Me._mnuASS_0.Name = "_mnuASS_0"
		Me._mnuASS_0.Size = New System.Drawing.Size(133, 22)
		Me._mnuASS_0.Text = "mnuASS()"
		'
		'mnuParam
		'
		Me.mnuParam.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPARA_0})
		Me.mnuParam.Name = "mnuParam"
		Me.mnuParam.Size = New System.Drawing.Size(133, 22)
		Me.mnuParam.Text = "&Paramètres"
		'
		'_mnuPARA_0
		'
		Me._mnuPARA_0.Name = "_mnuPARA_0"
		Me._mnuPARA_0.Size = New System.Drawing.Size(129, 22)
		Me._mnuPARA_0.Text = "mnuPARA"
		'
		'mnuApplications
		'
		Me.mnuApplications.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAPPLIC_0})
		Me.mnuApplications.Name = "mnuApplications"
		Me.mnuApplications.Size = New System.Drawing.Size(183, 22)
		Me.mnuApplications.Text = "#-627#''Applications"
		'
		'_mnuAPPLIC_0
		'
		Me._mnuAPPLIC_0.Name = "_mnuAPPLIC_0"
		Me._mnuAPPLIC_0.Size = New System.Drawing.Size(146, 22)
		Me._mnuAPPLIC_0.Text = "mnuAPPLIC()"
		'
		'mnuNUL7
		'
		Me.mnuNUL7.Name = "mnuNUL7"
		Me.mnuNUL7.Size = New System.Drawing.Size(180, 6)
		'
		'mnuConsulter
		'
		Me.mnuConsulter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConsultFicBou, Me.mnuConsultTigesAncrage, Me.mnuNUL6, Me._mnuConsult_0})
		Me.mnuConsulter.Name = "mnuConsulter"
		Me.mnuConsulter.Size = New System.Drawing.Size(183, 22)
		Me.mnuConsulter.Text = "#-592#''consult"
		'
		'mnuConsultFicBou
		'
		Me.mnuConsultFicBou.Name = "mnuConsultFicBou"
		Me.mnuConsultFicBou.Size = New System.Drawing.Size(157, 22)
		Me.mnuConsultFicBou.Text = "#-613#''bouS"
		'
		'mnuConsultTigesAncrage
		'
		Me.mnuConsultTigesAncrage.Name = "mnuConsultTigesAncrage"
		Me.mnuConsultTigesAncrage.Size = New System.Drawing.Size(157, 22)
		Me.mnuConsultTigesAncrage.Text = "Tiges d'ancrage"
		'
		'mnuNUL6
		'
		Me.mnuNUL6.Name = "mnuNUL6"
		Me.mnuNUL6.Size = New System.Drawing.Size(154, 6)
		'
		'_mnuConsult_0
		'
		Me._mnuConsult_0.Name = "_mnuConsult_0"
		Me._mnuConsult_0.Size = New System.Drawing.Size(157, 22)
		Me._mnuConsult_0.Text = "mnuConsult(0)"
		'
		'mnuHotLine
		'
		Me.mnuHotLine.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSupTech_0})
		Me.mnuHotLine.Name = "mnuHotLine"
		Me.mnuHotLine.Size = New System.Drawing.Size(183, 22)
		Me.mnuHotLine.Text = "#-593#''hotline"
		'
		'_mnuSupTech_0
		'
		Me._mnuSupTech_0.Name = "_mnuSupTech_0"
		Me._mnuSupTech_0.Size = New System.Drawing.Size(159, 22)
		Me._mnuSupTech_0.Text = "mnuSupTech(0)"
		'
		'mnuNUL2
		'
		Me.mnuNUL2.Name = "mnuNUL2"
		Me.mnuNUL2.Size = New System.Drawing.Size(180, 6)
		'
		'mnuQuitter
		'
		Me.mnuQuitter.Name = "mnuQuitter"
		Me.mnuQuitter.Size = New System.Drawing.Size(183, 22)
        Me.mnuQuitter.Text = "#-591#''Quit"
		'
		'_FicDer_0
		'
		Me._FicDer_0.Name = "_FicDer_0"
		Me._FicDer_0.Size = New System.Drawing.Size(180, 6)
		'
		'mnuDon
		'
		Me.mnuDon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDonGen, Me.mnuDonPot, Me.mnuDonAppui, Me.mnuTRG, Me.mnuTRD})
		Me.mnuDon.Name = "mnuDon"
		Me.mnuDon.Size = New System.Drawing.Size(65, 20)
		Me.mnuDon.Text = "&Données"
		'
		'mnuDonGen
		'
		Me.mnuDonGen.Name = "mnuDonGen"
		Me.mnuDonGen.Size = New System.Drawing.Size(172, 22)
		Me.mnuDonGen.Text = "&Généralités"
		'
		'mnuDonPot
		'
		Me.mnuDonPot.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPoteauSection, Me.mnuPoteauDetails, Me.mnuPoteauRaid, Me.mnuPotDch})
		Me.mnuDonPot.Name = "mnuDonPot"
		Me.mnuDonPot.Size = New System.Drawing.Size(172, 22)
		Me.mnuDonPot.Text = "&Poteau"
		'
		'mnuPoteauSection
		'
		Me.mnuPoteauSection.Name = "mnuPoteauSection"
		Me.mnuPoteauSection.Size = New System.Drawing.Size(177, 22)
		Me.mnuPoteauSection.Text = "&Section"
		'
		'mnuPoteauDetails
		'
		Me.mnuPoteauDetails.Name = "mnuPoteauDetails"
		Me.mnuPoteauDetails.Size = New System.Drawing.Size(177, 22)
		Me.mnuPoteauDetails.Text = "&Détails"
		'
		'mnuPoteauRaid
		'
		Me.mnuPoteauRaid.Name = "mnuPoteauRaid"
		Me.mnuPoteauRaid.Size = New System.Drawing.Size(177, 22)
		Me.mnuPoteauRaid.Text = "&Raidisseurs"
		'
		'mnuPotDch
		'
		Me.mnuPotDch.Name = "mnuPotDch"
		Me.mnuPotDch.Size = New System.Drawing.Size(177, 22)
		Me.mnuPotDch.Text = "&Descente de charge"
		'
		'mnuDonAppui
		'
		Me.mnuDonAppui.Name = "mnuDonAppui"
		Me.mnuDonAppui.Size = New System.Drawing.Size(172, 22)
		Me.mnuDonAppui.Text = "&Appui poteau  (F4)"
		'
		'mnuTRG
		'
		Me.mnuTRG.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTRGgeo, Me.mnuTRGcha, Me.nul1, Me.mnuTRGannul})
		Me.mnuTRG.Name = "mnuTRG"
		Me.mnuTRG.Size = New System.Drawing.Size(172, 22)
		Me.mnuTRG.Text = "Traverse &Gauche"
		'
		'mnuTRGgeo
		'
		Me.mnuTRGgeo.Name = "mnuTRGgeo"
		Me.mnuTRGgeo.Size = New System.Drawing.Size(129, 22)
		Me.mnuTRGgeo.Text = "&Géométrie"
		'
		'mnuTRGcha
		'
		Me.mnuTRGcha.Name = "mnuTRGcha"
		Me.mnuTRGcha.Size = New System.Drawing.Size(129, 22)
		Me.mnuTRGcha.Text = "&Charges"
		'
		'nul1
		'
		Me.nul1.Name = "nul1"
		Me.nul1.Size = New System.Drawing.Size(126, 6)
		'
		'mnuTRGannul
		'
		Me.mnuTRGannul.Name = "mnuTRGannul"
		Me.mnuTRGannul.Size = New System.Drawing.Size(129, 22)
		Me.mnuTRGannul.Text = "&Supprimer"
		'
		'mnuTRD
		'
		Me.mnuTRD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTRDgeo, Me.mnuTRDcha, Me.mnuTRDnul, Me.mnuTRDannul})
		Me.mnuTRD.Name = "mnuTRD"
		Me.mnuTRD.Size = New System.Drawing.Size(172, 22)
		Me.mnuTRD.Text = "Traverse &Droite"
		'
		'mnuTRDgeo
		'
		Me.mnuTRDgeo.Name = "mnuTRDgeo"
		Me.mnuTRDgeo.Size = New System.Drawing.Size(129, 22)
		Me.mnuTRDgeo.Text = "&Géométrie"
		'
		'mnuTRDcha
		'
		Me.mnuTRDcha.Name = "mnuTRDcha"
		Me.mnuTRDcha.Size = New System.Drawing.Size(129, 22)
		Me.mnuTRDcha.Text = "&Charges"
		'
		'mnuTRDnul
		'
		Me.mnuTRDnul.Name = "mnuTRDnul"
		Me.mnuTRDnul.Size = New System.Drawing.Size(126, 6)
		'
		'mnuTRDannul
		'
		Me.mnuTRDannul.Name = "mnuTRDannul"
		Me.mnuTRDannul.Size = New System.Drawing.Size(129, 22)
		Me.mnuTRDannul.Text = "&Supprimer"
		'
		'mnuDon3
		'
		Me.mnuDon3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDon3Bar, Me.mnuDon3eff, Me.mnuDon3Att})
		Me.mnuDon3.Name = "mnuDon3"
		Me.mnuDon3.Size = New System.Drawing.Size(65, 20)
		Me.mnuDon3.Text = "&Données"
		'
		'mnuDon3Bar
		'
		Me.mnuDon3Bar.Name = "mnuDon3Bar"
		Me.mnuDon3Bar.Size = New System.Drawing.Size(151, 22)
		Me.mnuDon3Bar.Text = "&Barres"
		'
		'mnuDon3eff
		'
		Me.mnuDon3eff.Name = "mnuDon3eff"
		Me.mnuDon3eff.Size = New System.Drawing.Size(151, 22)
		Me.mnuDon3eff.Text = "#-477#''Efforts"
		'
		'mnuDon3Att
		'
		Me.mnuDon3Att.Name = "mnuDon3Att"
		Me.mnuDon3Att.Size = New System.Drawing.Size(151, 22)
		Me.mnuDon3Att.Text = "&Attache"
		'
		'mnuDon4
		'
		Me.mnuDon4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDon4Gen, Me.mnuDon4Bar, Me.mnuDon4Eff})
		Me.mnuDon4.Name = "mnuDon4"
		Me.mnuDon4.Size = New System.Drawing.Size(65, 20)
		Me.mnuDon4.Text = "&Données"
		'
		'mnuDon4Gen
		'
		Me.mnuDon4Gen.Name = "mnuDon4Gen"
		Me.mnuDon4Gen.Size = New System.Drawing.Size(151, 22)
		Me.mnuDon4Gen.Text = "&Généralités"
		'
		'mnuDon4Bar
		'
		Me.mnuDon4Bar.Name = "mnuDon4Bar"
		Me.mnuDon4Bar.Size = New System.Drawing.Size(151, 22)
		Me.mnuDon4Bar.Text = "&Barres"
		'
		'mnuDon4Eff
		'
		Me.mnuDon4Eff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDon4Eff_memb, Me.mnuDon4Eff_Diag})
		Me.mnuDon4Eff.Name = "mnuDon4Eff"
		Me.mnuDon4Eff.Size = New System.Drawing.Size(151, 22)
		Me.mnuDon4Eff.Text = "#-477#''Efforts"
		'
		'mnuDon4Eff_memb
		'
		Me.mnuDon4Eff_memb.Name = "mnuDon4Eff_memb"
		Me.mnuDon4Eff_memb.Size = New System.Drawing.Size(132, 22)
		Me.mnuDon4Eff_memb.Text = "&Membrure"
		'
		'mnuDon4Eff_Diag
		'
		Me.mnuDon4Eff_Diag.Name = "mnuDon4Eff_Diag"
		Me.mnuDon4Eff_Diag.Size = New System.Drawing.Size(132, 22)
		Me.mnuDon4Eff_Diag.Text = "&Diagonales"
		'
		'mnuDon6
		'
		Me.mnuDon6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDon6Gen, Me.mnuDon6Pou, Me.mnuDon6Att, Me.mnuDon6Bou, Me.mnuDon6_Eff})
		Me.mnuDon6.Name = "mnuDon6"
		Me.mnuDon6.Size = New System.Drawing.Size(65, 20)
		Me.mnuDon6.Text = "&Données"
		'
		'mnuDon6Gen
		'
		Me.mnuDon6Gen.Name = "mnuDon6Gen"
		Me.mnuDon6Gen.Size = New System.Drawing.Size(160, 22)
		Me.mnuDon6Gen.Text = "&Généralités"
		'
		'mnuDon6Pou
		'
		Me.mnuDon6Pou.Name = "mnuDon6Pou"
		Me.mnuDon6Pou.Size = New System.Drawing.Size(160, 22)
		Me.mnuDon6Pou.Text = "&Poutre"
		'
		'mnuDon6Att
		'
		Me.mnuDon6Att.Name = "mnuDon6Att"
		Me.mnuDon6Att.Size = New System.Drawing.Size(160, 22)
		Me.mnuDon6Att.Text = "&Connecteurs"
		'
		'mnuDon6Bou
		'
		Me.mnuDon6Bou.Name = "mnuDon6Bou"
		Me.mnuDon6Bou.Size = New System.Drawing.Size(160, 22)
		Me.mnuDon6Bou.Text = "#-613#''boulons"
		'
		'mnuDon6_Eff
		'
		Me.mnuDon6_Eff.Name = "mnuDon6_Eff"
		Me.mnuDon6_Eff.Size = New System.Drawing.Size(160, 22)
		Me.mnuDon6_Eff.Text = "#-477#''Efforts"
		'
		'mnuTables
		'
		Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuTable_0})
		Me.mnuTables.Name = "mnuTables"
		Me.mnuTables.Size = New System.Drawing.Size(53, 20)
		Me.mnuTables.Text = "&Tables"
		'
		'_mnuTable_0
		'
		Me._mnuTable_0.Name = "_mnuTable_0"
		Me._mnuTable_0.Size = New System.Drawing.Size(133, 22)
		Me._mnuTable_0.Text = "mnutable()"
		'
		'mnuCALCUL
		'
		Me.mnuCALCUL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalG, Me.mnuCalD, Me.mnuCalPied, Me.mnuCalcul_CodeSteel, Me.mnuNul3, Me.mnuCalculQuitter})
		Me.mnuCALCUL.Enabled = False
		Me.mnuCALCUL.Name = "mnuCALCUL"
		Me.mnuCALCUL.Size = New System.Drawing.Size(52, 20)
		Me.mnuCALCUL.Text = "&Calcul"
		'
		'mnuCalG
		'
		Me.mnuCalG.Name = "mnuCalG"
		Me.mnuCalG.Size = New System.Drawing.Size(160, 22)
		Me.mnuCalG.Text = "Poutre à &gauche"
		'
		'mnuCalD
		'
		Me.mnuCalD.Name = "mnuCalD"
		Me.mnuCalD.Size = New System.Drawing.Size(160, 22)
		Me.mnuCalD.Text = "Poutre à &Droite"
		'
		'mnuCalPied
		'
		Me.mnuCalPied.Name = "mnuCalPied"
		Me.mnuCalPied.Size = New System.Drawing.Size(160, 22)
		Me.mnuCalPied.Text = "&Pied de poteau"
		'
		'mnuCalcul_CodeSteel
		'
		Me.mnuCalcul_CodeSteel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalcul_CodeSteel_0})
		Me.mnuCalcul_CodeSteel.Name = "mnuCalcul_CodeSteel"
		Me.mnuCalcul_CodeSteel.Size = New System.Drawing.Size(160, 22)
		Me.mnuCalcul_CodeSteel.Text = "Code Métal"
		'
		'mnuCalcul_CodeSteel_0
		'
		Me.mnuCalcul_CodeSteel_0.Name = "mnuCalcul_CodeSteel_0"
		Me.mnuCalcul_CodeSteel_0.Size = New System.Drawing.Size(151, 22)
		Me.mnuCalcul_CodeSteel_0.Text = "France (CM66)"
		'
		'mnuNul3
		'
		Me.mnuNul3.Name = "mnuNul3"
		Me.mnuNul3.Size = New System.Drawing.Size(157, 6)
		'
		'mnuCalculQuitter
		'
		Me.mnuCalculQuitter.Name = "mnuCalculQuitter"
		Me.mnuCalculQuitter.Size = New System.Drawing.Size(160, 22)
		Me.mnuCalculQuitter.Text = "#-591#''Quit"
		'
		'mnuEd
		'
		Me.mnuEd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUNDO, Me.mnuEditer_NoteRTF, Me.mnuEditer_NoteTXT, Me.mnuNUL5, Me.mnuEditer_Opt1, Me.mnuEditer_Opt2, Me.mnuEditer_OptionsRTF, Me.mnuEditer_OptionsTXT, Me.mnuEd_Unit, Me.ToolStripSeparator1, Me.mnuEdit_LastNoteRTF, Me.mnuEdit_LastNoteTXT, Me.mnuNUL4, Me.mnuImprDessin})
		Me.mnuEd.Enabled = False
		Me.mnuEd.Name = "mnuEd"
		Me.mnuEd.Size = New System.Drawing.Size(92, 20)
		Me.mnuEd.Text = "#-544#''éditer"
		'
		'mnuUNDO
		'
		Me.mnuUNDO.Name = "mnuUNDO"
		Me.mnuUNDO.Size = New System.Drawing.Size(215, 6)
		Me.mnuUNDO.Visible = False
		'
		'mnuEditer_NoteRTF
		'
		Me.mnuEditer_NoteRTF.Name = "mnuEditer_NoteRTF"
		Me.mnuEditer_NoteRTF.Size = New System.Drawing.Size(218, 22)
		Me.mnuEditer_NoteRTF.Text = "Note RTF"
		'
		'mnuEditer_NoteTXT
		'
		Me.mnuEditer_NoteTXT.Name = "mnuEditer_NoteTXT"
		Me.mnuEditer_NoteTXT.Size = New System.Drawing.Size(218, 22)
		Me.mnuEditer_NoteTXT.Text = "Note TXT"
		'
		'mnuNUL5
		'
		Me.mnuNUL5.Name = "mnuNUL5"
		Me.mnuNUL5.Size = New System.Drawing.Size(215, 6)
		'
		'mnuEditer_Opt1
		'
		Me.mnuEditer_Opt1.Name = "mnuEditer_Opt1"
		Me.mnuEditer_Opt1.Size = New System.Drawing.Size(218, 22)
		Me.mnuEditer_Opt1.Text = "Options principales"
		'
		'mnuEditer_Opt2
		'
		Me.mnuEditer_Opt2.Name = "mnuEditer_Opt2"
		Me.mnuEditer_Opt2.Size = New System.Drawing.Size(218, 22)
		Me.mnuEditer_Opt2.Text = "Options secondaires"
		'
		'mnuEditer_OptionsRTF
		'
		Me.mnuEditer_OptionsRTF.Name = "mnuEditer_OptionsRTF"
		Me.mnuEditer_OptionsRTF.Size = New System.Drawing.Size(218, 22)
		Me.mnuEditer_OptionsRTF.Text = "Options format RTF"
		'
		'mnuEditer_OptionsTXT
		'
		Me.mnuEditer_OptionsTXT.Name = "mnuEditer_OptionsTXT"
		Me.mnuEditer_OptionsTXT.Size = New System.Drawing.Size(218, 22)
		Me.mnuEditer_OptionsTXT.Text = "Options format TXT"
		'
		'mnuEd_Unit
		'
		Me.mnuEd_Unit.Name = "mnuEd_Unit"
		Me.mnuEd_Unit.Size = New System.Drawing.Size(218, 22)
		Me.mnuEd_Unit.Text = "Unités"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(215, 6)
		'
		'mnuEdit_LastNoteRTF
		'
		Me.mnuEdit_LastNoteRTF.Name = "mnuEdit_LastNoteRTF"
		Me.mnuEdit_LastNoteRTF.Size = New System.Drawing.Size(218, 22)
		Me.mnuEdit_LastNoteRTF.Text = "#-1001# RTF''Dernière note"
		'
		'mnuEdit_LastNoteTXT
		'
		Me.mnuEdit_LastNoteTXT.Name = "mnuEdit_LastNoteTXT"
		Me.mnuEdit_LastNoteTXT.Size = New System.Drawing.Size(218, 22)
		Me.mnuEdit_LastNoteTXT.Text = "#-1001# TXT''Dernière note"
		'
		'mnuNUL4
		'
		Me.mnuNUL4.Name = "mnuNUL4"
		Me.mnuNUL4.Size = New System.Drawing.Size(215, 6)
		'
		'mnuImprDessin
		'
		Me.mnuImprDessin.Name = "mnuImprDessin"
		Me.mnuImprDessin.Size = New System.Drawing.Size(218, 22)
		Me.mnuImprDessin.Text = "&Imprimer dessin"
		'
		'mnuAffichages
		'
		Me.mnuAffichages.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDrawingPrint, Me.mnuDrawingCopy, Me.ToolStripSeparator2, Me.mnuOptAff1, Me.mnuOptAff2, Me.mnuOptAff1_all, Me._mnuOptAff_0, Me.mnuOptAff_nul1, Me.mnuOptAff_Load, Me.mnuOptAff_Save, Me.mnuOptCouleurs, Me.mnuTabPen, Me.mnuTabFnt, Me.mnuOptAffTpl, Me.mnuZoom, Me.mnuOptAff_TextTurbo})
		Me.mnuAffichages.Name = "mnuAffichages"
		Me.mnuAffichages.Size = New System.Drawing.Size(113, 20)
		Me.mnuAffichages.Text = "#-501#''Affichage"
		'
		'mnuDrawingPrint
		'
		Me.mnuDrawingPrint.Name = "mnuDrawingPrint"
		Me.mnuDrawingPrint.Size = New System.Drawing.Size(295, 22)
		Me.mnuDrawingPrint.Text = "#-545#''print"
		'
		'mnuDrawingCopy
		'
		Me.mnuDrawingCopy.Name = "mnuDrawingCopy"
		Me.mnuDrawingCopy.Size = New System.Drawing.Size(295, 22)
		Me.mnuDrawingCopy.Text = "#-434#''copy"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(292, 6)
		'
		'mnuOptAff1
		'
		Me.mnuOptAff1.Name = "mnuOptAff1"
		Me.mnuOptAff1.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAff1.Text = "#-906#''Options principales"
		'
		'mnuOptAff2
		'
		Me.mnuOptAff2.Name = "mnuOptAff2"
		Me.mnuOptAff2.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAff2.Text = "#-907#''Options secondaires"
		'
		'mnuOptAff1_all
		'
		Me.mnuOptAff1_all.Name = "mnuOptAff1_all"
		Me.mnuOptAff1_all.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAff1_all.Text = "#-472# - #-906#''tout''Options principales"
		'
		'_mnuOptAff_0
		'
		Me._mnuOptAff_0.Name = "_mnuOptAff_0"
		Me._mnuOptAff_0.Size = New System.Drawing.Size(295, 22)
		Me._mnuOptAff_0.Text = "mnuOptAff_fictive"
		Me._mnuOptAff_0.Visible = False
		'
		'mnuOptAff_nul1
		'
		Me.mnuOptAff_nul1.Name = "mnuOptAff_nul1"
		Me.mnuOptAff_nul1.Size = New System.Drawing.Size(292, 6)
		'
		'mnuOptAff_Load
		'
		Me.mnuOptAff_Load.Name = "mnuOptAff_Load"
		Me.mnuOptAff_Load.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAff_Load.Text = "#-546#''Charger"
		'
		'mnuOptAff_Save
		'
		Me.mnuOptAff_Save.Name = "mnuOptAff_Save"
		Me.mnuOptAff_Save.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAff_Save.Text = "#-609#''sauver"
		'
		'mnuOptCouleurs
		'
		Me.mnuOptCouleurs.Name = "mnuOptCouleurs"
		Me.mnuOptCouleurs.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptCouleurs.Text = "&Traits"
		'
		'mnuTabPen
		'
		Me.mnuTabPen.Name = "mnuTabPen"
		Me.mnuTabPen.Size = New System.Drawing.Size(295, 22)
		Me.mnuTabPen.Text = "Table - traits"
		'
		'mnuTabFnt
		'
		Me.mnuTabFnt.Name = "mnuTabFnt"
		Me.mnuTabFnt.Size = New System.Drawing.Size(295, 22)
		Me.mnuTabFnt.Text = "Table - polices"
		'
		'mnuOptAffTpl
		'
		Me.mnuOptAffTpl.Name = "mnuOptAffTpl"
		Me.mnuOptAffTpl.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAffTpl.Text = "#-636#''Cartouches"
		'
		'mnuZoom
		'
		Me.mnuZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZoomMaxi, Me.mnuZoomAvant, Me.mnuZoomArriere})
		Me.mnuZoom.Name = "mnuZoom"
		Me.mnuZoom.Size = New System.Drawing.Size(295, 22)
		Me.mnuZoom.Text = "&Zoom"
		'
		'mnuZoomMaxi
		'
		Me.mnuZoomMaxi.Name = "mnuZoomMaxi"
		Me.mnuZoomMaxi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
		Me.mnuZoomMaxi.Size = New System.Drawing.Size(173, 22)
		Me.mnuZoomMaxi.Text = "&Maximum"
		'
		'mnuZoomAvant
		'
		Me.mnuZoomAvant.Name = "mnuZoomAvant"
		Me.mnuZoomAvant.Size = New System.Drawing.Size(173, 22)
		Me.mnuZoomAvant.Text = "&Avant (+)"
		'
		'mnuZoomArriere
		'
		Me.mnuZoomArriere.Name = "mnuZoomArriere"
		Me.mnuZoomArriere.Size = New System.Drawing.Size(173, 22)
		Me.mnuZoomArriere.Text = "A&rrière (-)"
		'
		'mnuOptAff_TextTurbo
		'
		Me.mnuOptAff_TextTurbo.Name = "mnuOptAff_TextTurbo"
		Me.mnuOptAff_TextTurbo.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptAff_TextTurbo.Text = "Textes Turbo"
		'
		'mnuOpt
		'
		Me.mnuOpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Opt_Ed, Me.mnuOptUnit, Me.mnuPreferencesModule, Me.mnuPreferencesGamme, Me.mnuOptNul, Me.mnuOptCalcul, Me.mnuValDef, Me.mnuFicDef_mnuFicNouveau, Me.mnuUTI_FICDEF, Me.mnusTracerChq})
		Me.mnuOpt.Name = "mnuOpt"
		Me.mnuOpt.Size = New System.Drawing.Size(104, 20)
		Me.mnuOpt.Text = "#-517#''Options"
		'
		'mnu_Opt_Ed
		'
		Me.mnu_Opt_Ed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptEd_opt1, Me.mnuOptEd_opt2, Me.mnuOptEd_opt1_all, Me.mnuOptEd_txt, Me.mnuOptEd_rtf})
		Me.mnu_Opt_Ed.Name = "mnu_Opt_Ed"
		Me.mnu_Opt_Ed.Size = New System.Drawing.Size(291, 22)
		Me.mnu_Opt_Ed.Text = "Edition"
		'
		'mnuOptEd_opt1
		'
		Me.mnuOptEd_opt1.Name = "mnuOptEd_opt1"
		Me.mnuOptEd_opt1.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptEd_opt1.Text = "#-906#''Options principales"
		'
		'mnuOptEd_opt2
		'
		Me.mnuOptEd_opt2.Name = "mnuOptEd_opt2"
		Me.mnuOptEd_opt2.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptEd_opt2.Text = "#-907#''Options secondaires"
		'
		'mnuOptEd_opt1_all
		'
		Me.mnuOptEd_opt1_all.Name = "mnuOptEd_opt1_all"
		Me.mnuOptEd_opt1_all.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptEd_opt1_all.Text = "#-472# - #-906#''tout''Options principales"
		'
		'mnuOptEd_txt
		'
		Me.mnuOptEd_txt.Name = "mnuOptEd_txt"
		Me.mnuOptEd_txt.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptEd_txt.Text = "format TXT"
		'
		'mnuOptEd_rtf
		'
		Me.mnuOptEd_rtf.Name = "mnuOptEd_rtf"
		Me.mnuOptEd_rtf.Size = New System.Drawing.Size(295, 22)
		Me.mnuOptEd_rtf.Text = "format RTF"
		'
		'mnuOptUnit
		'
		Me.mnuOptUnit.Name = "mnuOptUnit"
		Me.mnuOptUnit.Size = New System.Drawing.Size(291, 22)
		Me.mnuOptUnit.Text = "#-538# [U]''Unités"
		'
		'mnuPreferencesModule
		'
		Me.mnuPreferencesModule.Name = "mnuPreferencesModule"
		Me.mnuPreferencesModule.Size = New System.Drawing.Size(291, 22)
		Me.mnuPreferencesModule.Text = "#-1065# module Attaches''preferences"
		'
		'mnuPreferencesGamme
		'
		Me.mnuPreferencesGamme.Name = "mnuPreferencesGamme"
		Me.mnuPreferencesGamme.Size = New System.Drawing.Size(291, 22)
		Me.mnuPreferencesGamme.Text = "#-1065# gamme Melody''preferences"
		'
		'mnuOptNul
		'
		Me.mnuOptNul.Name = "mnuOptNul"
		Me.mnuOptNul.Size = New System.Drawing.Size(288, 6)
		'
		'mnuOptCalcul
		'
		Me.mnuOptCalcul.Name = "mnuOptCalcul"
		Me.mnuOptCalcul.Size = New System.Drawing.Size(291, 22)
		Me.mnuOptCalcul.Text = "&Calcul"
		'
		'mnuValDef
		'
		Me.mnuValDef.Name = "mnuValDef"
		Me.mnuValDef.Size = New System.Drawing.Size(291, 22)
		Me.mnuValDef.Text = "&Valeurs par défaut"
		'
		'mnuFicDef_mnuFicNouveau
		'
		Me.mnuFicDef_mnuFicNouveau.Name = "mnuFicDef_mnuFicNouveau"
		Me.mnuFicDef_mnuFicNouveau.Size = New System.Drawing.Size(291, 22)
		Me.mnuFicDef_mnuFicNouveau.Text = "&Fichiers par défaut pour menus Nouveau"
		'
		'mnuUTI_FICDEF
		'
		Me.mnuUTI_FICDEF.Name = "mnuUTI_FICDEF"
		Me.mnuUTI_FICDEF.Size = New System.Drawing.Size(291, 22)
		Me.mnuUTI_FICDEF.Text = "Fichiers par défaut pour module Portique"
		'
		'mnusTracerChq
		'
		Me.mnusTracerChq.Name = "mnusTracerChq"
		Me.mnusTracerChq.Size = New System.Drawing.Size(291, 22)
		Me.mnusTracerChq.Text = "mnusTracerChq"
		Me.mnusTracerChq.Visible = False
		'
		'mnuBarreOutils
		'
		Me.mnuBarreOutils.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuBarOUTIL_0})
		Me.mnuBarreOutils.Name = "mnuBarreOutils"
		Me.mnuBarreOutils.Size = New System.Drawing.Size(80, 20)
		Me.mnuBarreOutils.Text = "Barre Outils"
		Me.mnuBarreOutils.Visible = False
		'
		'_mnuBarOUTIL_0
		'
		Me._mnuBarOUTIL_0.Name = "_mnuBarOUTIL_0"
		Me._mnuBarOUTIL_0.Size = New System.Drawing.Size(121, 22)
		Me._mnuBarOUTIL_0.Text = "&Assistant"
		'
		'mnuHLP
		'
		Me.mnuHLP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAide_0})
		Me.mnuHLP.Name = "mnuHLP"
		Me.mnuHLP.Size = New System.Drawing.Size(86, 20)
		Me.mnuHLP.Text = "#-677#''Aide"
		'
		'_mnuAide_0
		'
		Me._mnuAide_0.Name = "_mnuAide_0"
		Me._mnuAide_0.Size = New System.Drawing.Size(131, 22)
		Me._mnuAide_0.Text = "mnuAide()"
		'
		'PicRef
		'
		Me.PicRef.BackColor = System.Drawing.SystemColors.Control
		Me.PicRef.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PicRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.PicRef.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PicRef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PicRef.Location = New System.Drawing.Point(1037, 23)
		Me.PicRef.Name = "PicRef"
		Me.PicRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PicRef.Size = New System.Drawing.Size(25, 25)
		Me.PicRef.TabIndex = 2
		Me.PicRef.TabStop = False
		Me.PicRef.Visible = False
		'
		'StatusBar
		'
		Me.StatusBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar_Panel1})
		Me.StatusBar.Location = New System.Drawing.Point(0, 601)
		Me.StatusBar.Name = "StatusBar"
		Me.StatusBar.Size = New System.Drawing.Size(1062, 22)
		Me.StatusBar.TabIndex = 1
		'
		'_StatusBar_Panel1
		'
		Me._StatusBar_Panel1.AutoSize = False
		Me._StatusBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar_Panel1.Name = "_StatusBar_Panel1"
		Me._StatusBar_Panel1.Size = New System.Drawing.Size(1047, 22)
		Me._StatusBar_Panel1.Spring = True
		Me._StatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'graph
		'
		Me.graph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.graph.BackColor = System.Drawing.Color.White
		Me.graph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.graph.Cursor = System.Windows.Forms.Cursors.Default
		Me.graph.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.graph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.graph.Location = New System.Drawing.Point(0, 48)
		Me.graph.Name = "graph"
		Me.graph.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.graph.Size = New System.Drawing.Size(1061, 551)
		Me.graph.TabIndex = 0
		Me.graph.TabStop = True
		'
		'PicPlace
		'
		Me.PicPlace.BackColor = System.Drawing.SystemColors.Control
		Me.PicPlace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PicPlace.Cursor = System.Windows.Forms.Cursors.Default
		Me.PicPlace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PicPlace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PicPlace.Location = New System.Drawing.Point(1006, 23)
        Me.PicPlace.Name = "PicPlace"
		Me.PicPlace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PicPlace.Size = New System.Drawing.Size(25, 25)
		Me.PicPlace.TabIndex = 3
		Me.PicPlace.TabStop = False
		Me.PicPlace.Visible = False
		'
		'imgEFF
		'
		Me.imgEFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEFF.Location = New System.Drawing.Point(658, 23)
		Me.imgEFF.Name = "imgEFF"
		Me.imgEFF.Size = New System.Drawing.Size(25, 25)
		Me.imgEFF.TabIndex = 4
		Me.imgEFF.TabStop = False
		'
		'imgS1
		'
		Me.imgS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgS1.Location = New System.Drawing.Point(627, 23)
		Me.imgS1.Name = "imgS1"
		Me.imgS1.Size = New System.Drawing.Size(25, 25)
		Me.imgS1.TabIndex = 5
		Me.imgS1.TabStop = False
		Me.imgS1.Visible = False
		'
		'imgVISION
		'
		Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVISION.Location = New System.Drawing.Point(581, 23)
		Me.imgVISION.Name = "imgVISION"
		Me.imgVISION.Size = New System.Drawing.Size(25, 25)
		Me.imgVISION.TabIndex = 6
		Me.imgVISION.TabStop = False
		'
		'imgOptAff
		'
		Me.imgOptAff.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOptAff.Location = New System.Drawing.Point(512, 23)
		Me.imgOptAff.Name = "imgOptAff"
		Me.imgOptAff.Size = New System.Drawing.Size(25, 25)
		Me.imgOptAff.TabIndex = 7
		Me.imgOptAff.TabStop = False
		'
		'_imgMACRO_1
		'
		Me._imgMACRO_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMACRO.SetIndex(Me._imgMACRO_1, CType(1, Short))
		Me._imgMACRO_1.Location = New System.Drawing.Point(426, 23)
		Me._imgMACRO_1.Name = "_imgMACRO_1"
		Me._imgMACRO_1.Size = New System.Drawing.Size(25, 25)
		Me._imgMACRO_1.TabIndex = 8
		Me._imgMACRO_1.TabStop = False
		Me._imgMACRO_1.Visible = False
		'
		'imgTRACER
		'
		Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTRACER.Location = New System.Drawing.Point(689, 23)
		Me.imgTRACER.Name = "imgTRACER"
		Me.imgTRACER.Size = New System.Drawing.Size(25, 25)
		Me.imgTRACER.TabIndex = 9
		Me.imgTRACER.TabStop = False
		'
		'imgPROP
		'
		Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPROP.Location = New System.Drawing.Point(294, 23)
		Me.imgPROP.Name = "imgPROP"
		Me.imgPROP.Size = New System.Drawing.Size(25, 25)
		Me.imgPROP.TabIndex = 10
		Me.imgPROP.TabStop = False
		'
		'imgCONSEIL
		'
		Me.imgCONSEIL.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgCONSEIL.Location = New System.Drawing.Point(204, 23)
		Me.imgCONSEIL.Name = "imgCONSEIL"
		Me.imgCONSEIL.Size = New System.Drawing.Size(25, 25)
		Me.imgCONSEIL.TabIndex = 11
		Me.imgCONSEIL.TabStop = False
		Me.imgCONSEIL.Visible = False
		'
		'imgUNDO
		'
		Me.imgUNDO.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgUNDO.Location = New System.Drawing.Point(264, 23)
		Me.imgUNDO.Name = "imgUNDO"
		Me.imgUNDO.Size = New System.Drawing.Size(25, 25)
		Me.imgUNDO.TabIndex = 12
		Me.imgUNDO.TabStop = False
		Me.imgUNDO.Visible = False
		'
		'imgNOTE
		'
		Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgNOTE.Location = New System.Drawing.Point(144, 23)
		Me.imgNOTE.Name = "imgNOTE"
		Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
		Me.imgNOTE.TabIndex = 13
		Me.imgNOTE.TabStop = False
		'
		'imgUTI
		'
		Me.imgUTI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgUTI.Location = New System.Drawing.Point(56, 23)
		Me.imgUTI.Name = "imgUTI"
		Me.imgUTI.Size = New System.Drawing.Size(25, 25)
		Me.imgUTI.TabIndex = 14
		Me.imgUTI.TabStop = False
		'
		'imgSAUVE
		'
		Me.imgSAUVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSAUVE.Location = New System.Drawing.Point(80, 23)
		Me.imgSAUVE.Name = "imgSAUVE"
		Me.imgSAUVE.Size = New System.Drawing.Size(25, 25)
		Me.imgSAUVE.TabIndex = 15
		Me.imgSAUVE.TabStop = False
		'
		'imgOUVR
		'
		Me.imgOUVR.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgOUVR.Location = New System.Drawing.Point(32, 23)
		Me.imgOUVR.Name = "imgOUVR"
		Me.imgOUVR.Size = New System.Drawing.Size(25, 25)
		Me.imgOUVR.TabIndex = 16
		Me.imgOUVR.TabStop = False
		'
		'imgRECADRE
		'
		Me.imgRECADRE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgRECADRE.Location = New System.Drawing.Point(112, 23)
		Me.imgRECADRE.Name = "imgRECADRE"
		Me.imgRECADRE.Size = New System.Drawing.Size(25, 25)
		Me.imgRECADRE.TabIndex = 17
		Me.imgRECADRE.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(228, 23)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 19
		Me.imgAIDE.TabStop = False
		'
		'MainForm
		'
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1062, 623)
		Me.Controls.Add(Me.PicPlace)
		Me.Controls.Add(Me.PicRef)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.graph)
		Me.Controls.Add(Me.imgEFF)
		Me.Controls.Add(Me.imgS1)
		Me.Controls.Add(Me.imgVISION)
		Me.Controls.Add(Me.imgOptAff)
		Me.Controls.Add(Me._imgMACRO_1)
		Me.Controls.Add(Me.imgTRACER)
		Me.Controls.Add(Me.imgPROP)
		Me.Controls.Add(Me.imgCONSEIL)
		Me.Controls.Add(Me.imgUNDO)
		Me.Controls.Add(Me.imgNOTE)
		Me.Controls.Add(Me.imgUTI)
		Me.Controls.Add(Me.imgSAUVE)
		Me.Controls.Add(Me.imgOUVR)
		Me.Controls.Add(Me.imgRECADRE)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.ShapeContainer1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(158, 331)
		Me.Name = "MainForm"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "MAIN"
        Me.Text = "MELODY Attaches"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		DirectCast(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		DirectCast(Me.PicRef, System.ComponentModel.ISupportInitialize).EndInit()
		Me.StatusBar.ResumeLayout(False)
		Me.StatusBar.PerformLayout()
		DirectCast(Me.PicPlace, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgEFF, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgS1, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgVISION, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgOptAff, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me._imgMACRO_1, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgCONSEIL, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgUNDO, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgUTI, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgSAUVE, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgOUVR, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgRECADRE, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.imgMACRO, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

End Sub
#End Region 
End Class
