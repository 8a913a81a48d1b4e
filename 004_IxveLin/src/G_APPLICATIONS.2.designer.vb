Partial Friend Class G_APPLICATIONS
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(G_APPLICATIONS))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFic = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicNouveau = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicOuvrir = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOuvrirSTD = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEnreg = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEnregSous = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicNul1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAj = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjAssGtc = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjAppGtc = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjAssUser = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjAppUser = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjNul = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjAide = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjOptAff = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjNot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjOptTab = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjOptDoc = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjFtr = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjOptExe = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjOptWWW = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjFicCmb = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAjTpl = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsAss = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsApp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsAssStd = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsAppStd = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsNul = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsAide = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsOptAff = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsNot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsOptTab = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsOptDoc = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsFtr = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsOptEXE = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsOptWWW = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsFicCmb = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuInsTpl = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicEdit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicNul2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuFicFermer = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuDer_0 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuElément = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSup = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicExec = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFicModif = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuModifICONE = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuModifComment = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichage = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichage_Grandes_Icones = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichage_Petites_Icones = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichage_Liste = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichage_details = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRéOrg = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRéOrg_A_Z = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRéOrg_Z_A = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuREFRESH = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAffichae_nul = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAffichage_Options = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHLP = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHLPndx = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHLPnul1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuHLPabout = New System.Windows.Forms.ToolStripMenuItem
		Me._ListView_2 = New System.Windows.Forms.ListView
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me._ListView_1 = New System.Windows.Forms.ListView
		Me.diaOpen = New System.Windows.Forms.OpenFileDialog
		Me.diaSave = New System.Windows.Forms.SaveFileDialog
		Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox
		Me.imgMODIF = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.ImgQuitter = New System.Windows.Forms.PictureBox
		Me.imgEXCEL = New System.Windows.Forms.PictureBox
		Me.imgIMPR = New System.Windows.Forms.PictureBox
		Me.imgEDIT = New System.Windows.Forms.PictureBox
		Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
		Me.imgOUVRIR = New System.Windows.Forms.PictureBox
		Me.imgSAUVER = New System.Windows.Forms.PictureBox
		Me.imgDELETE = New System.Windows.Forms.PictureBox
		Me.imaGROUPE = New System.Windows.Forms.PictureBox
		Me.imaFeuille = New System.Windows.Forms.PictureBox
		Me.ListView = New Microsoft.VisualBasic.Compatibility.VB6.ListViewArray(components)
        Me.mnuExec_NoAskPara = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMODIF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSAUVER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgDELETE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imaGROUPE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imaFeuille, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ListView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFic, Me.mnuElément, Me.mnuAffichage, Me.mnuHLP})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(446, 24)
		Me.MainMenu1.TabIndex = 17
		'
		'mnuFic
		'
        Me.mnuFic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFicNouveau, Me.mnuFicOuvrir, Me.mnuOuvrirSTD, Me.mnuEnreg, Me.mnuEnregSous, Me.mnuFicNul1, Me.mnuAj, Me.mnuInsert, Me.mnuFicEdit, Me.mnuFicNul2, Me.mnuFicFermer, Me._mnuDer_0})
        Me.mnuFic.Name = "mnuFic"
        Me.mnuFic.Size = New System.Drawing.Size(80, 20)
        Me.mnuFic.Text = "Application"
        '
        'mnuFicNouveau
        '
        Me.mnuFicNouveau.Name = "mnuFicNouveau"
        Me.mnuFicNouveau.Size = New System.Drawing.Size(238, 22)
        Me.mnuFicNouveau.Text = "Créer"
        '
        'mnuFicOuvrir
        '
        Me.mnuFicOuvrir.Name = "mnuFicOuvrir"
        Me.mnuFicOuvrir.Size = New System.Drawing.Size(238, 22)
        Me.mnuFicOuvrir.Text = "Ouvrir une application Welvidex"
        '
        'mnuOuvrirSTD
        '
        Me.mnuOuvrirSTD.Name = "mnuOuvrirSTD"
        Me.mnuOuvrirSTD.Size = New System.Drawing.Size(238, 22)
        Me.mnuOuvrirSTD.Text = "Ouvrir une de mes applications"
        '
        'mnuEnreg
        '
        Me.mnuEnreg.Name = "mnuEnreg"
        Me.mnuEnreg.Size = New System.Drawing.Size(238, 22)
        Me.mnuEnreg.Text = "Enregistrer"
        '
        'mnuEnregSous
        '
        Me.mnuEnregSous.Name = "mnuEnregSous"
        Me.mnuEnregSous.Size = New System.Drawing.Size(238, 22)
        Me.mnuEnregSous.Text = "Enregistrer &sous ..."
        '
        'mnuFicNul1
        '
        Me.mnuFicNul1.Name = "mnuFicNul1"
        Me.mnuFicNul1.Size = New System.Drawing.Size(235, 6)
        '
        'mnuAj
        '
        Me.mnuAj.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAjAssGtc, Me.mnuAjAppGtc, Me.mnuAjAssUser, Me.mnuAjAppUser, Me.mnuAjNul, Me.mnuAjAide, Me.mnuAjOptAff, Me.mnuAjNot, Me.mnuAjOptTab, Me.mnuAjOptDoc, Me.mnuAjFtr, Me.mnuAjOptExe, Me.mnuAjOptWWW, Me.mnuAjFicCmb, Me.mnuAjTpl})
        Me.mnuAj.Name = "mnuAj"
        Me.mnuAj.Size = New System.Drawing.Size(238, 22)
        Me.mnuAj.Text = "Ajouter"
        '
        'mnuAjAssGtc
        '
        Me.mnuAjAssGtc.Name = "mnuAjAssGtc"
        Me.mnuAjAssGtc.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjAssGtc.Text = "un A&ssistant Welvidex"
        '
        'mnuAjAppGtc
        '
        Me.mnuAjAppGtc.Name = "mnuAjAppGtc"
        Me.mnuAjAppGtc.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjAppGtc.Text = "une A&pplication Welvidex"
        '
        'mnuAjAssUser
        '
        Me.mnuAjAssUser.Name = "mnuAjAssUser"
        Me.mnuAjAssUser.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjAssUser.Text = "un de mes assistants"
        '
        'mnuAjAppUser
        '
        Me.mnuAjAppUser.Name = "mnuAjAppUser"
        Me.mnuAjAppUser.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjAppUser.Text = "une de mes applications"
        '
        'mnuAjNul
        '
        Me.mnuAjNul.Name = "mnuAjNul"
        Me.mnuAjNul.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjNul.Text = "&Blanc"
        '
        'mnuAjAide
        '
        Me.mnuAjAide.Name = "mnuAjAide"
        Me.mnuAjAide.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjAide.Text = "&Aide"
        '
        'mnuAjOptAff
        '
        Me.mnuAjOptAff.Name = "mnuAjOptAff"
        Me.mnuAjOptAff.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjOptAff.Text = "#-501#''affichage"
        '
        'mnuAjNot
        '
        Me.mnuAjNot.Name = "mnuAjNot"
        Me.mnuAjNot.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjNot.Text = "&Note"
        '
        'mnuAjOptTab
        '
        Me.mnuAjOptTab.Name = "mnuAjOptTab"
        Me.mnuAjOptTab.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjOptTab.Text = "&Table"
        '
        'mnuAjOptDoc
        '
        Me.mnuAjOptDoc.Name = "mnuAjOptDoc"
        Me.mnuAjOptDoc.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjOptDoc.Text = "&Document"
        '
        'mnuAjFtr
        '
        Me.mnuAjFtr.Name = "mnuAjFtr"
        Me.mnuAjFtr.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjFtr.Text = "Filt&res"
        '
        'mnuAjOptExe
        '
        Me.mnuAjOptExe.Name = "mnuAjOptExe"
        Me.mnuAjOptExe.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjOptExe.Text = "&Programme"
        '
        'mnuAjOptWWW
        '
        Me.mnuAjOptWWW.Name = "mnuAjOptWWW"
        Me.mnuAjOptWWW.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjOptWWW.Text = "&Internet"
        '
        'mnuAjFicCmb
        '
        Me.mnuAjFicCmb.Name = "mnuAjFicCmb"
        Me.mnuAjFicCmb.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjFicCmb.Text = "&Combinaisons"
        '
        'mnuAjTpl
        '
        Me.mnuAjTpl.Name = "mnuAjTpl"
        Me.mnuAjTpl.Size = New System.Drawing.Size(202, 22)
        Me.mnuAjTpl.Text = "Cartouche"
        '
        'mnuInsert
        '
        Me.mnuInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsAss, Me.mnuInsApp, Me.mnuInsAssStd, Me.mnuInsAppStd, Me.mnuInsNul, Me.mnuInsAide, Me.mnuInsOptAff, Me.mnuInsNot, Me.mnuInsOptTab, Me.mnuInsOptDoc, Me.mnuInsFtr, Me.mnuInsOptEXE, Me.mnuInsOptWWW, Me.mnuInsFicCmb, Me.mnuInsTpl})
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(238, 22)
        Me.mnuInsert.Text = "Insérer"
        '
        'mnuInsAss
        '
        Me.mnuInsAss.Name = "mnuInsAss"
        Me.mnuInsAss.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsAss.Text = "un A&ssistant Welvidex"
        '
        'mnuInsApp
        '
        Me.mnuInsApp.Name = "mnuInsApp"
        Me.mnuInsApp.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsApp.Text = "une A&pplication Welvidex"
        '
        'mnuInsAssStd
        '
        Me.mnuInsAssStd.Name = "mnuInsAssStd"
        Me.mnuInsAssStd.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsAssStd.Text = "un de mes assistants"
        '
        'mnuInsAppStd
        '
        Me.mnuInsAppStd.Name = "mnuInsAppStd"
        Me.mnuInsAppStd.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsAppStd.Text = "une de mes applications"
        '
        'mnuInsNul
        '
        Me.mnuInsNul.Name = "mnuInsNul"
        Me.mnuInsNul.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsNul.Text = "&Blanc"
        '
        'mnuInsAide
        '
        Me.mnuInsAide.Name = "mnuInsAide"
        Me.mnuInsAide.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsAide.Text = "&Aide"
        '
        'mnuInsOptAff
        '
        Me.mnuInsOptAff.Name = "mnuInsOptAff"
        Me.mnuInsOptAff.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsOptAff.Text = "#-501#''affichage"
        '
        'mnuInsNot
        '
        Me.mnuInsNot.Name = "mnuInsNot"
        Me.mnuInsNot.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsNot.Text = "&Note"
        '
        'mnuInsOptTab
        '
        Me.mnuInsOptTab.Name = "mnuInsOptTab"
        Me.mnuInsOptTab.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsOptTab.Text = "&Table"
        '
        'mnuInsOptDoc
        '
        Me.mnuInsOptDoc.Name = "mnuInsOptDoc"
        Me.mnuInsOptDoc.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsOptDoc.Text = "&Document"
        '
        'mnuInsFtr
        '
        Me.mnuInsFtr.Name = "mnuInsFtr"
        Me.mnuInsFtr.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsFtr.Text = "Filt&res"
        '
        'mnuInsOptEXE
        '
        Me.mnuInsOptEXE.Name = "mnuInsOptEXE"
        Me.mnuInsOptEXE.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsOptEXE.Text = "&Programme"
        '
        'mnuInsOptWWW
        '
        Me.mnuInsOptWWW.Name = "mnuInsOptWWW"
        Me.mnuInsOptWWW.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsOptWWW.Text = "&Internet"
        '
        'mnuInsFicCmb
        '
        Me.mnuInsFicCmb.Name = "mnuInsFicCmb"
        Me.mnuInsFicCmb.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsFicCmb.Text = "&Combinaisons"
        '
        'mnuInsTpl
        '
        Me.mnuInsTpl.Name = "mnuInsTpl"
        Me.mnuInsTpl.Size = New System.Drawing.Size(202, 22)
        Me.mnuInsTpl.Text = "Cartouche"
        '
        'mnuFicEdit
        '
        Me.mnuFicEdit.Name = "mnuFicEdit"
        Me.mnuFicEdit.Size = New System.Drawing.Size(238, 22)
        Me.mnuFicEdit.Text = "Editer"
        '
        'mnuFicNul2
        '
        Me.mnuFicNul2.Name = "mnuFicNul2"
        Me.mnuFicNul2.Size = New System.Drawing.Size(235, 6)
        '
        'mnuFicFermer
        '
        Me.mnuFicFermer.Name = "mnuFicFermer"
        Me.mnuFicFermer.Size = New System.Drawing.Size(238, 22)
        Me.mnuFicFermer.Text = "#-591#''Quit"
        '
        '_mnuDer_0
        '
        Me._mnuDer_0.Name = "_mnuDer_0"
        Me._mnuDer_0.Size = New System.Drawing.Size(235, 6)
        '
        'mnuElément
        '
        Me.mnuElément.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSup, Me.mnuFicExec, Me.mnuExec_NoAskPara, Me.mnuFicModif, Me.mnuEdit})
        Me.mnuElément.Name = "mnuElément"
        Me.mnuElément.Size = New System.Drawing.Size(62, 20)
        Me.mnuElément.Text = "Elément"
        '
        'mnuSup
        '
        Me.mnuSup.Name = "mnuSup"
        Me.mnuSup.Size = New System.Drawing.Size(273, 22)
        Me.mnuSup.Text = "S&upprimer"
        '
        'mnuFicExec
        '
        Me.mnuFicExec.Name = "mnuFicExec"
        Me.mnuFicExec.Size = New System.Drawing.Size(273, 22)
        Me.mnuFicExec.Text = "E&xécuter"
        '
        'mnuFicModif
        '
        Me.mnuFicModif.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModifICONE, Me.mnuModifComment})
        Me.mnuFicModif.Name = "mnuFicModif"
        Me.mnuFicModif.Size = New System.Drawing.Size(273, 22)
        Me.mnuFicModif.Text = "&Modifier"
        '
        'mnuModifICONE
        '
        Me.mnuModifICONE.Name = "mnuModifICONE"
        Me.mnuModifICONE.Size = New System.Drawing.Size(152, 22)
        Me.mnuModifICONE.Text = "&Icone"
        '
        'mnuModifComment
        '
        Me.mnuModifComment.Name = "mnuModifComment"
        Me.mnuModifComment.Size = New System.Drawing.Size(152, 22)
        Me.mnuModifComment.Text = "&Commentaire"
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(273, 22)
        Me.mnuEdit.Text = "&Editer"
        '
        'mnuAffichage
        '
        Me.mnuAffichage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAffichage_Grandes_Icones, Me.mnuAffichage_Petites_Icones, Me.mnuAffichage_Liste, Me.mnuAffichage_details, Me.mnuRéOrg, Me.mnuREFRESH, Me.mnuAffichae_nul, Me.mnuAffichage_Options})
        Me.mnuAffichage.Name = "mnuAffichage"
        Me.mnuAffichage.Size = New System.Drawing.Size(111, 20)
        Me.mnuAffichage.Text = "#-501#''affichage"
        '
        'mnuAffichage_Grandes_Icones
        '
        Me.mnuAffichage_Grandes_Icones.Name = "mnuAffichage_Grandes_Icones"
        Me.mnuAffichage_Grandes_Icones.Size = New System.Drawing.Size(154, 22)
        Me.mnuAffichage_Grandes_Icones.Text = "&Grandes Icônes"
        '
        'mnuAffichage_Petites_Icones
        '
        Me.mnuAffichage_Petites_Icones.Name = "mnuAffichage_Petites_Icones"
        Me.mnuAffichage_Petites_Icones.Size = New System.Drawing.Size(154, 22)
        Me.mnuAffichage_Petites_Icones.Text = "&Petites Icônes"
        '
        'mnuAffichage_Liste
        '
        Me.mnuAffichage_Liste.Name = "mnuAffichage_Liste"
        Me.mnuAffichage_Liste.Size = New System.Drawing.Size(154, 22)
        Me.mnuAffichage_Liste.Text = "&Liste"
        '
        'mnuAffichage_details
        '
        Me.mnuAffichage_details.Name = "mnuAffichage_details"
        Me.mnuAffichage_details.Size = New System.Drawing.Size(154, 22)
        Me.mnuAffichage_details.Text = "&Détails"
        '
        'mnuRéOrg
        '
        Me.mnuRéOrg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRéOrg_A_Z, Me.mnuRéOrg_Z_A})
        Me.mnuRéOrg.Name = "mnuRéOrg"
        Me.mnuRéOrg.Size = New System.Drawing.Size(154, 22)
        Me.mnuRéOrg.Text = "&Réorganisation"
        '
        'mnuRéOrg_A_Z
        '
        Me.mnuRéOrg_A_Z.Name = "mnuRéOrg_A_Z"
        Me.mnuRéOrg_A_Z.Size = New System.Drawing.Size(117, 22)
        Me.mnuRéOrg_A_Z.Text = "de &A à Z"
        '
        'mnuRéOrg_Z_A
        '
        Me.mnuRéOrg_Z_A.Name = "mnuRéOrg_Z_A"
        Me.mnuRéOrg_Z_A.Size = New System.Drawing.Size(117, 22)
        Me.mnuRéOrg_Z_A.Text = "de &Z à A"
        '
        'mnuREFRESH
        '
        Me.mnuREFRESH.Name = "mnuREFRESH"
        Me.mnuREFRESH.Size = New System.Drawing.Size(154, 22)
        Me.mnuREFRESH.Text = "Actualiser"
        '
        'mnuAffichae_nul
        '
        Me.mnuAffichae_nul.Name = "mnuAffichae_nul"
        Me.mnuAffichae_nul.Size = New System.Drawing.Size(151, 6)
        '
        'mnuAffichage_Options
        '
        Me.mnuAffichage_Options.Name = "mnuAffichage_Options"
        Me.mnuAffichage_Options.Size = New System.Drawing.Size(154, 22)
        Me.mnuAffichage_Options.Text = "&Options"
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
        '_ListView_2
        '
        Me._ListView_2.BackColor = System.Drawing.SystemColors.Window
        Me._ListView_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ListView_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ListView_2.FullRowSelect = True
        Me.ListView.SetIndex(Me._ListView_2, CType(2, Short))
        Me._ListView_2.LabelEdit = True
        Me._ListView_2.Location = New System.Drawing.Point(8, 352)
        Me._ListView_2.Name = "_ListView_2"
        Me._ListView_2.Size = New System.Drawing.Size(433, 145)
        Me._ListView_2.TabIndex = 2
        Me._ListView_2.UseCompatibleStateImageBehavior = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 507)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(446, 25)
        Me.StatusBar1.TabIndex = 1
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 25)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageList2.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        '
        '_ListView_1
        '
        Me._ListView_1.BackColor = System.Drawing.SystemColors.Window
        Me._ListView_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ListView_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._ListView_1.FullRowSelect = True
        Me.ListView.SetIndex(Me._ListView_1, CType(1, Short))
        Me._ListView_1.Location = New System.Drawing.Point(80, 112)
        Me._ListView_1.Name = "_ListView_1"
        Me._ListView_1.Size = New System.Drawing.Size(249, 201)
        Me._ListView_1.TabIndex = 0
        Me._ListView_1.UseCompatibleStateImageBehavior = False
        Me._ListView_1.View = System.Windows.Forms.View.Details
        '
        'imgNOTE_AJ
        '
        Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE_AJ.Location = New System.Drawing.Point(208, 64)
        Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
        Me.imgNOTE_AJ.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE_AJ.TabIndex = 3
        Me.imgNOTE_AJ.TabStop = False
        '
        'imgMODIF
        '
        Me.imgMODIF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMODIF.Location = New System.Drawing.Point(160, 64)
        Me.imgMODIF.Name = "imgMODIF"
        Me.imgMODIF.Size = New System.Drawing.Size(25, 25)
        Me.imgMODIF.TabIndex = 4
        Me.imgMODIF.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 24)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 5
        Me.imgVALIDER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(88, 29)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(17, 17)
        Me.imgAIDE.TabIndex = 6
        Me.imgAIDE.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 24)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 7
        Me.ImgQuitter.TabStop = False
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(200, 24)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(22, 22)
        Me.imgEXCEL.TabIndex = 8
        Me.imgEXCEL.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(160, 24)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(27, 27)
        Me.imgIMPR.TabIndex = 9
        Me.imgIMPR.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(128, 24)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(27, 27)
        Me.imgEDIT.TabIndex = 10
        Me.imgEDIT.TabStop = False
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(272, 24)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 11
        Me.imgNOUVEAU.TabStop = False
        '
        'imgOUVRIR
        '
        Me.imgOUVRIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVRIR.Location = New System.Drawing.Point(320, 24)
        Me.imgOUVRIR.Name = "imgOUVRIR"
        Me.imgOUVRIR.Size = New System.Drawing.Size(25, 25)
        Me.imgOUVRIR.TabIndex = 12
        Me.imgOUVRIR.TabStop = False
        '
        'imgSAUVER
        '
        Me.imgSAUVER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAUVER.Location = New System.Drawing.Point(296, 24)
        Me.imgSAUVER.Name = "imgSAUVER"
        Me.imgSAUVER.Size = New System.Drawing.Size(25, 25)
        Me.imgSAUVER.TabIndex = 13
        Me.imgSAUVER.TabStop = False
        '
        'imgDELETE
        '
        Me.imgDELETE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDELETE.Location = New System.Drawing.Point(240, 24)
        Me.imgDELETE.Name = "imgDELETE"
        Me.imgDELETE.Size = New System.Drawing.Size(25, 17)
        Me.imgDELETE.TabIndex = 14
        Me.imgDELETE.TabStop = False
        '
        'imaGROUPE
        '
        Me.imaGROUPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaGROUPE.Image = CType(resources.GetObject("imaGROUPE.Image"), System.Drawing.Image)
        Me.imaGROUPE.Location = New System.Drawing.Point(344, 48)
        Me.imaGROUPE.Name = "imaGROUPE"
        Me.imaGROUPE.Size = New System.Drawing.Size(32, 32)
        Me.imaGROUPE.TabIndex = 15
        Me.imaGROUPE.TabStop = False
        Me.imaGROUPE.Visible = False
        '
        'imaFeuille
        '
        Me.imaFeuille.Cursor = System.Windows.Forms.Cursors.Default
        Me.imaFeuille.Image = CType(resources.GetObject("imaFeuille.Image"), System.Drawing.Image)
        Me.imaFeuille.Location = New System.Drawing.Point(264, 56)
        Me.imaFeuille.Name = "imaFeuille"
        Me.imaFeuille.Size = New System.Drawing.Size(32, 32)
        Me.imaFeuille.TabIndex = 16
        Me.imaFeuille.TabStop = False
        Me.imaFeuille.Visible = False
        '
        'mnuExec_NoAskPara
        '
        Me.mnuExec_NoAskPara.Name = "mnuExec_NoAskPara"
        Me.mnuExec_NoAskPara.Size = New System.Drawing.Size(273, 22)
        Me.mnuExec_NoAskPara.Text = "Exécuter sans redemander paramètres"
        '
        'G_APPLICATIONS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(446, 532)
        Me.Controls.Add(Me._ListView_2)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me._ListView_1)
        Me.Controls.Add(Me.imgNOTE_AJ)
        Me.Controls.Add(Me.imgMODIF)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.imgOUVRIR)
        Me.Controls.Add(Me.imgSAUVER)
        Me.Controls.Add(Me.imgDELETE)
        Me.Controls.Add(Me.imaGROUPE)
        Me.Controls.Add(Me.imaFeuille)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "G_APPLICATIONS"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMODIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAUVER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDELETE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imaGROUPE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imaFeuille, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
