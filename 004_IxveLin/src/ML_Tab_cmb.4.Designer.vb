Partial Class ML_Tab_cmb
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ML_Tab_cmb))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOPT_RTF = New System.Windows.Forms.Button()
        Me.imgPROP = New System.Windows.Forms.PictureBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuTable_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._ficder_0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGenerer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAJCMB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGen_Nul1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCmb_CM66 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGen_RecupCmbAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGen_CmbEx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGen_CmbNewmark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGen_Nul2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGCmbRDM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGCMB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCmbCharger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadAssCmb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadFicCmb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGen_Nul3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLiaisonAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLiaisonAuto_off = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLiaisonAuto_on = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFiltres = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuFiltre_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSupprimerSelec = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTriCmb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSupprimerTout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImprDessin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_Tracer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_tracer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelTout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC_Modifier = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelInvers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC_NomNum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_Sauver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_Suppr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusSEL_COLOR = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSEL_C_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_Nul = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_BAR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BARcm_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BARcm_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BAR_Nul1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_BARba_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BARba_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BAR_Nul2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_BARcb_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BARcb_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BAR_Nul3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_BARtout_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_BARtout_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPv_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPv_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPv_Nul1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_DEPt_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPt_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEP_nul2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_DEPtout_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPtout_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEP_nul4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_DEPs_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPs_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEP_nul3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSel_DEPe_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSel_DEPe_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelec_Cmb2CasELU = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelec_ImperfectionsColumns = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_DFOPOT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToutSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToutModifier = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTOUT_NomNum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToutAff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToutAfficher = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToutMasquer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToutInverserAffichage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_Sauver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusALL_COLOR = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuALL_C_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_Nul = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_BAR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BARcm_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BARcm_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BAR_Nul1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_BARba_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BARba_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BAR_Nul2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_BARcb_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BARcb_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BAR_Nul3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_BARtout_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_BARtout_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPv_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPv_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPv_Nul1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_DEPt_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPt_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEP_nul2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_DEPtout_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPtout_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEP_nul4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_DEPs_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPs_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEP_nul3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTout_DEPe_OUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_DEPe_NON = New System.Windows.Forms.ToolStripMenuItem()
        Me.chk_RTF = New System.Windows.Forms.CheckBox()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ICmbHeader = New AxMSComctlLib.AxImageCombo()
        Me.imgOUVRIR_CMB = New System.Windows.Forms.PictureBox()
        Me.imgTRACER = New System.Windows.Forms.PictureBox()
        Me.imgOUVRIR_MLC = New System.Windows.Forms.PictureBox()
        Me.imgAideGenTable = New System.Windows.Forms.PictureBox()
        Me.imgPROP_TABLE = New System.Windows.Forms.PictureBox()
        Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox()
        Me.imgIMPR = New System.Windows.Forms.PictureBox()
        Me.imgEDIT = New System.Windows.Forms.PictureBox()
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox()
        Me.imgINVERSE = New System.Windows.Forms.PictureBox()
        Me.imgMINI = New System.Windows.Forms.PictureBox()
        Me.imgMAXI = New System.Windows.Forms.PictureBox()
        Me.ImgQuitter = New System.Windows.Forms.PictureBox()
        Me.imgVALIDER = New System.Windows.Forms.PictureBox()
        Me.imgEXCEL = New System.Windows.Forms.PictureBox()
        Me.imgFTR_activer = New System.Windows.Forms.PictureBox()
        Me.imgFTR_Editer = New System.Windows.Forms.PictureBox()
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox()
        Me.Cmb_StandardsList = New System.Windows.Forms.ComboBox()
        Me.Cmb_FiltersList = New System.Windows.Forms.ComboBox()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVRIR_CMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVRIR_MLC, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOPT_RTF
        '
        Me.cmdOPT_RTF.BackColor = System.Drawing.Color.Transparent
        Me.cmdOPT_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPT_RTF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPT_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPT_RTF.Location = New System.Drawing.Point(689, 28)
        Me.cmdOPT_RTF.Name = "cmdOPT_RTF"
        Me.cmdOPT_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPT_RTF.Size = New System.Drawing.Size(39, 23)
        Me.cmdOPT_RTF.TabIndex = 4
        Me.cmdOPT_RTF.Text = "RTF"
        Me.ToolTip1.SetToolTip(Me.cmdOPT_RTF, "Configurer l'édition RTF")
        Me.cmdOPT_RTF.UseVisualStyleBackColor = False
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(28, 25)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 18
        Me.imgPROP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPROP, "Valeurs par défaut")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier, Me.mnuGenerer, Me.mnuFiltres, Me.mnuSupprimer, Me.mnuEdit, Me.mnuSELEC, Me.mnuTout})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(898, 24)
        Me.MainMenu1.TabIndex = 24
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
        'mnuGenerer
        '
        Me.mnuGenerer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAJCMB, Me.mnuGen_Nul1, Me.mnuCmb_CM66, Me.mnuGen_RecupCmbAuto, Me.mnuGen_CmbEx, Me.mnuGen_CmbNewmark, Me.mnuGen_Nul2, Me.mnuGCmbRDM, Me.mnuGCMB, Me.mnuCmbCharger, Me.mnuGen_Nul3, Me.mnuLiaisonAuto})
        Me.mnuGenerer.Name = "mnuGenerer"
        Me.mnuGenerer.Size = New System.Drawing.Size(103, 20)
        Me.mnuGenerer.Text = "#-709#''Générer"
        '
        'mnuAJCMB
        '
        Me.mnuAJCMB.Name = "mnuAJCMB"
        Me.mnuAJCMB.Size = New System.Drawing.Size(250, 22)
        Me.mnuAJCMB.Text = "Nouvelle combinaison"
        '
        'mnuGen_Nul1
        '
        Me.mnuGen_Nul1.Name = "mnuGen_Nul1"
        Me.mnuGen_Nul1.Size = New System.Drawing.Size(247, 6)
        '
        'mnuCmb_CM66
        '
        Me.mnuCmb_CM66.Name = "mnuCmb_CM66"
        Me.mnuCmb_CM66.Size = New System.Drawing.Size(250, 22)
        Me.mnuCmb_CM66.Text = "CM66 réduites (CP+N*+V*)"
        '
        'mnuGen_RecupCmbAuto
        '
        Me.mnuGen_RecupCmbAuto.Name = "mnuGen_RecupCmbAuto"
        Me.mnuGen_RecupCmbAuto.Size = New System.Drawing.Size(250, 22)
        Me.mnuGen_RecupCmbAuto.Text = "récupérer les comb auto retenues"
        '
        'mnuGen_CmbEx
        '
        Me.mnuGen_CmbEx.Name = "mnuGen_CmbEx"
        Me.mnuGen_CmbEx.Size = New System.Drawing.Size(250, 22)
        Me.mnuGen_CmbEx.Text = "combinaisons d'exploitation"
        '
        'mnuGen_CmbNewmark
        '
        Me.mnuGen_CmbNewmark.Name = "mnuGen_CmbNewmark"
        Me.mnuGen_CmbNewmark.Size = New System.Drawing.Size(250, 22)
        Me.mnuGen_CmbNewmark.Text = "Newmark (séismes)"
        '
        'mnuGen_Nul2
        '
        Me.mnuGen_Nul2.Name = "mnuGen_Nul2"
        Me.mnuGen_Nul2.Size = New System.Drawing.Size(247, 6)
        '
        'mnuGCmbRDM
        '
        Me.mnuGCmbRDM.Name = "mnuGCmbRDM"
        Me.mnuGCmbRDM.Size = New System.Drawing.Size(250, 22)
        Me.mnuGCmbRDM.Text = "Comb par Comb"
        '
        'mnuGCMB
        '
        Me.mnuGCMB.Name = "mnuGCMB"
        Me.mnuGCMB.Size = New System.Drawing.Size(250, 22)
        Me.mnuGCMB.Text = "par formulation "
        '
        'mnuCmbCharger
        '
        Me.mnuCmbCharger.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadAssCmb, Me.mnuLoadFicCmb})
        Me.mnuCmbCharger.Name = "mnuCmbCharger"
        Me.mnuCmbCharger.Size = New System.Drawing.Size(250, 22)
        Me.mnuCmbCharger.Text = "#-546#''Charger"
        '
        'mnuLoadAssCmb
        '
        Me.mnuLoadAssCmb.Name = "mnuLoadAssCmb"
        Me.mnuLoadAssCmb.Size = New System.Drawing.Size(219, 22)
        Me.mnuLoadAssCmb.Text = "Assistants de combinaisons"
        '
        'mnuLoadFicCmb
        '
        Me.mnuLoadFicCmb.Name = "mnuLoadFicCmb"
        Me.mnuLoadFicCmb.Size = New System.Drawing.Size(219, 22)
        Me.mnuLoadFicCmb.Text = "Fichiers de combinaisons"
        '
        'mnuGen_Nul3
        '
        Me.mnuGen_Nul3.Name = "mnuGen_Nul3"
        Me.mnuGen_Nul3.Size = New System.Drawing.Size(247, 6)
        '
        'mnuLiaisonAuto
        '
        Me.mnuLiaisonAuto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLiaisonAuto_off, Me.mnuLiaisonAuto_on})
        Me.mnuLiaisonAuto.Name = "mnuLiaisonAuto"
        Me.mnuLiaisonAuto.Size = New System.Drawing.Size(250, 22)
        Me.mnuLiaisonAuto.Text = "Liaison auto"
        '
        'mnuLiaisonAuto_off
        '
        Me.mnuLiaisonAuto_off.Name = "mnuLiaisonAuto_off"
        Me.mnuLiaisonAuto_off.Size = New System.Drawing.Size(170, 22)
        Me.mnuLiaisonAuto_off.Text = "#-825#''désactiver"
        '
        'mnuLiaisonAuto_on
        '
        Me.mnuLiaisonAuto_on.Name = "mnuLiaisonAuto_on"
        Me.mnuLiaisonAuto_on.Size = New System.Drawing.Size(170, 22)
        Me.mnuLiaisonAuto_on.Text = "#-824#''activer"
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
        'mnuSupprimer
        '
        Me.mnuSupprimer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSupprimerSelec, Me.mnuTriCmb, Me.mnuSupprimerTout})
        Me.mnuSupprimer.Name = "mnuSupprimer"
        Me.mnuSupprimer.Size = New System.Drawing.Size(117, 20)
        Me.mnuSupprimer.Text = "#-387#''Supprimer"
        '
        'mnuSupprimerSelec
        '
        Me.mnuSupprimerSelec.Name = "mnuSupprimerSelec"
        Me.mnuSupprimerSelec.Size = New System.Drawing.Size(204, 22)
        Me.mnuSupprimerSelec.Text = "#-446#''Sélection"
        '
        'mnuTriCmb
        '
        Me.mnuTriCmb.Name = "mnuTriCmb"
        Me.mnuTriCmb.Size = New System.Drawing.Size(204, 22)
        Me.mnuTriCmb.Text = "&Doublons"
        '
        'mnuSupprimerTout
        '
        Me.mnuSupprimerTout.Name = "mnuSupprimerTout"
        Me.mnuSupprimerTout.Size = New System.Drawing.Size(204, 22)
        Me.mnuSupprimerTout.Text = "&Toutes les combinaisons"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImprDessin})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(92, 20)
        Me.mnuEdit.Text = "#-544#''éditer"
        '
        'mnuImprDessin
        '
        Me.mnuImprDessin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelec_Tracer, Me.mnuTout_tracer})
        Me.mnuImprDessin.Name = "mnuImprDessin"
        Me.mnuImprDessin.Size = New System.Drawing.Size(282, 22)
        Me.mnuImprDessin.Text = "#-910#...''Imprimer Dessin pour chaque"
        '
        'mnuSelec_Tracer
        '
        Me.mnuSelec_Tracer.Name = "mnuSelec_Tracer"
        Me.mnuSelec_Tracer.Size = New System.Drawing.Size(212, 22)
        Me.mnuSelec_Tracer.Text = "combinaison sélectionnée"
        '
        'mnuTout_tracer
        '
        Me.mnuTout_tracer.Name = "mnuTout_tracer"
        Me.mnuTout_tracer.Size = New System.Drawing.Size(212, 22)
        Me.mnuTout_tracer.Text = "combinaison"
        '
        'mnuSELEC
        '
        Me.mnuSELEC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelTout, Me.mnuSELEC_Copy, Me.mnuSELEC_Modifier, Me.mnuSelInvers, Me.mnuSELEC_NomNum, Me.mnuSelec_Sauver, Me.mnuSel_Suppr, Me.mnusSEL_COLOR, Me.mnuSel_Nul, Me.mnuSel_BAR, Me.mnuSel_DEP, Me.ToolStripSeparator1, Me.mnuSelec_Cmb2CasELU, Me.ToolStripSeparator2, Me.mnuSelec_ImperfectionsColumns, Me.mnuOptions_DFOPOT})
        Me.mnuSELEC.Name = "mnuSELEC"
        Me.mnuSELEC.Size = New System.Drawing.Size(110, 20)
        Me.mnuSELEC.Text = "#-446#''Sélection"
        '
        'mnuSelTout
        '
        Me.mnuSelTout.Name = "mnuSelTout"
        Me.mnuSelTout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelTout.Size = New System.Drawing.Size(281, 22)
        Me.mnuSelTout.Text = "#-472#''tout"
        '
        'mnuSELEC_Copy
        '
        Me.mnuSELEC_Copy.Name = "mnuSELEC_Copy"
        Me.mnuSELEC_Copy.Size = New System.Drawing.Size(281, 22)
        Me.mnuSELEC_Copy.Text = "Copier"
        '
        'mnuSELEC_Modifier
        '
        Me.mnuSELEC_Modifier.Name = "mnuSELEC_Modifier"
        Me.mnuSELEC_Modifier.Size = New System.Drawing.Size(281, 22)
        Me.mnuSELEC_Modifier.Text = "#-495#''Modifier"
        '
        'mnuSelInvers
        '
        Me.mnuSelInvers.Name = "mnuSelInvers"
        Me.mnuSelInvers.Size = New System.Drawing.Size(281, 22)
        Me.mnuSelInvers.Text = "#-440#''Inverser"
        '
        'mnuSELEC_NomNum
        '
        Me.mnuSELEC_NomNum.Name = "mnuSELEC_NomNum"
        Me.mnuSELEC_NomNum.Size = New System.Drawing.Size(281, 22)
        Me.mnuSELEC_NomNum.Text = "#-726#''Noms avec indices"
        '
        'mnuSelec_Sauver
        '
        Me.mnuSelec_Sauver.Name = "mnuSelec_Sauver"
        Me.mnuSelec_Sauver.Size = New System.Drawing.Size(281, 22)
        Me.mnuSelec_Sauver.Text = "#-609#''Sauver"
        '
        'mnuSel_Suppr
        '
        Me.mnuSel_Suppr.Name = "mnuSel_Suppr"
        Me.mnuSel_Suppr.Size = New System.Drawing.Size(281, 22)
        Me.mnuSel_Suppr.Text = "#-387#''Supprimer"
        '
        'mnusSEL_COLOR
        '
        Me.mnusSEL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSEL_C_0})
        Me.mnusSEL_COLOR.Name = "mnusSEL_COLOR"
        Me.mnusSEL_COLOR.Size = New System.Drawing.Size(281, 22)
        Me.mnusSEL_COLOR.Text = "couleur"
        '
        '_mnuSEL_C_0
        '
        Me._mnuSEL_C_0.Name = "_mnuSEL_C_0"
        Me._mnuSEL_C_0.Size = New System.Drawing.Size(144, 22)
        Me._mnuSEL_C_0.Text = "mnuSEL_C(0)"
        '
        'mnuSel_Nul
        '
        Me.mnuSel_Nul.Name = "mnuSel_Nul"
        Me.mnuSel_Nul.Size = New System.Drawing.Size(278, 6)
        '
        'mnuSel_BAR
        '
        Me.mnuSel_BAR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSel_BARcm_OUI, Me.mnuSel_BARcm_NON, Me.mnuSel_BAR_Nul1, Me.mnuSel_BARba_OUI, Me.mnuSel_BARba_NON, Me.mnuSel_BAR_Nul2, Me.mnuSel_BARcb_OUI, Me.mnuSel_BARcb_NON, Me.mnuSel_BAR_Nul3, Me.mnuSel_BARtout_OUI, Me.mnuSel_BARtout_NON})
        Me.mnuSel_BAR.Name = "mnuSel_BAR"
        Me.mnuSel_BAR.Size = New System.Drawing.Size(281, 22)
        Me.mnuSel_BAR.Text = "#-481#''Barres"
        '
        'mnuSel_BARcm_OUI
        '
        Me.mnuSel_BARcm_OUI.Name = "mnuSel_BARcm_OUI"
        Me.mnuSel_BARcm_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARcm_OUI.Text = "&Métal=#-674#''OUI"
        '
        'mnuSel_BARcm_NON
        '
        Me.mnuSel_BARcm_NON.Name = "mnuSel_BARcm_NON"
        Me.mnuSel_BARcm_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARcm_NON.Text = "Métal=#-673#''NON"
        '
        'mnuSel_BAR_Nul1
        '
        Me.mnuSel_BAR_Nul1.Name = "mnuSel_BAR_Nul1"
        Me.mnuSel_BAR_Nul1.Size = New System.Drawing.Size(220, 6)
        '
        'mnuSel_BARba_OUI
        '
        Me.mnuSel_BARba_OUI.Name = "mnuSel_BARba_OUI"
        Me.mnuSel_BARba_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARba_OUI.Text = "#-897#=#-674#''béton OUI"
        '
        'mnuSel_BARba_NON
        '
        Me.mnuSel_BARba_NON.Name = "mnuSel_BARba_NON"
        Me.mnuSel_BARba_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARba_NON.Text = "#-897#=#-673#''béton NON"
        '
        'mnuSel_BAR_Nul2
        '
        Me.mnuSel_BAR_Nul2.Name = "mnuSel_BAR_Nul2"
        Me.mnuSel_BAR_Nul2.Size = New System.Drawing.Size(220, 6)
        '
        'mnuSel_BARcb_OUI
        '
        Me.mnuSel_BARcb_OUI.Name = "mnuSel_BARcb_OUI"
        Me.mnuSel_BARcb_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARcb_OUI.Text = "#-913#=#-674#''bois OUI"
        '
        'mnuSel_BARcb_NON
        '
        Me.mnuSel_BARcb_NON.Name = "mnuSel_BARcb_NON"
        Me.mnuSel_BARcb_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARcb_NON.Text = "#-913#=#-673#''bois NON"
        '
        'mnuSel_BAR_Nul3
        '
        Me.mnuSel_BAR_Nul3.Name = "mnuSel_BAR_Nul3"
        Me.mnuSel_BAR_Nul3.Size = New System.Drawing.Size(220, 6)
        '
        'mnuSel_BARtout_OUI
        '
        Me.mnuSel_BARtout_OUI.Name = "mnuSel_BARtout_OUI"
        Me.mnuSel_BARtout_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARtout_OUI.Text = "#-472#=#-674#''tout OUI"
        '
        'mnuSel_BARtout_NON
        '
        Me.mnuSel_BARtout_NON.Name = "mnuSel_BARtout_NON"
        Me.mnuSel_BARtout_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuSel_BARtout_NON.Text = "#-472#=#-673#''tout NON"
        '
        'mnuSel_DEP
        '
        Me.mnuSel_DEP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSel_DEPv_OUI, Me.mnuSel_DEPv_NON, Me.mnuSel_DEPv_Nul1, Me.mnuSel_DEPt_OUI, Me.mnuSel_DEPt_NON, Me.mnuSel_DEP_nul2, Me.mnuSel_DEPtout_OUI, Me.mnuSel_DEPtout_NON, Me.mnuSel_DEP_nul4, Me.mnuSel_DEPs_OUI, Me.mnuSel_DEPs_NON, Me.mnuSel_DEP_nul3, Me.mnuSel_DEPe_OUI, Me.mnuSel_DEPe_NON})
        Me.mnuSel_DEP.Name = "mnuSel_DEP"
        Me.mnuSel_DEP.Size = New System.Drawing.Size(281, 22)
        Me.mnuSel_DEP.Text = "#-720#''Déplacements"
        '
        'mnuSel_DEPv_OUI
        '
        Me.mnuSel_DEPv_OUI.Name = "mnuSel_DEPv_OUI"
        Me.mnuSel_DEPv_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPv_OUI.Text = "#-835#=#-674#''variables OUI"
        '
        'mnuSel_DEPv_NON
        '
        Me.mnuSel_DEPv_NON.Name = "mnuSel_DEPv_NON"
        Me.mnuSel_DEPv_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPv_NON.Text = "#-835#=#-673#''variables NON"
        '
        'mnuSel_DEPv_Nul1
        '
        Me.mnuSel_DEPv_Nul1.Name = "mnuSel_DEPv_Nul1"
        Me.mnuSel_DEPv_Nul1.Size = New System.Drawing.Size(305, 6)
        '
        'mnuSel_DEPt_OUI
        '
        Me.mnuSel_DEPt_OUI.Name = "mnuSel_DEPt_OUI"
        Me.mnuSel_DEPt_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPt_OUI.Text = "#-472#=#-674#''tout 'OUI"
        '
        'mnuSel_DEPt_NON
        '
        Me.mnuSel_DEPt_NON.Name = "mnuSel_DEPt_NON"
        Me.mnuSel_DEPt_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPt_NON.Text = "#-472#=#-673#''tout NON"
        '
        'mnuSel_DEP_nul2
        '
        Me.mnuSel_DEP_nul2.Name = "mnuSel_DEP_nul2"
        Me.mnuSel_DEP_nul2.Size = New System.Drawing.Size(305, 6)
        '
        'mnuSel_DEPtout_OUI
        '
        Me.mnuSel_DEPtout_OUI.Name = "mnuSel_DEPtout_OUI"
        Me.mnuSel_DEPtout_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPtout_OUI.Text = "#-835#+#-472#=#-674#''variables tout OUI"
        '
        'mnuSel_DEPtout_NON
        '
        Me.mnuSel_DEPtout_NON.Name = "mnuSel_DEPtout_NON"
        Me.mnuSel_DEPtout_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPtout_NON.Text = "#-835#+#-472#=#-673#''variables tout NON"
        '
        'mnuSel_DEP_nul4
        '
        Me.mnuSel_DEP_nul4.Name = "mnuSel_DEP_nul4"
        Me.mnuSel_DEP_nul4.Size = New System.Drawing.Size(305, 6)
        '
        'mnuSel_DEPs_OUI
        '
        Me.mnuSel_DEPs_OUI.Name = "mnuSel_DEPs_OUI"
        Me.mnuSel_DEPs_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPs_OUI.Text = "#-583#=#-674#''séisme OUI"
        '
        'mnuSel_DEPs_NON
        '
        Me.mnuSel_DEPs_NON.Name = "mnuSel_DEPs_NON"
        Me.mnuSel_DEPs_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPs_NON.Text = "#-583#=#-673#''séisme NON"
        '
        'mnuSel_DEP_nul3
        '
        Me.mnuSel_DEP_nul3.Name = "mnuSel_DEP_nul3"
        Me.mnuSel_DEP_nul3.Size = New System.Drawing.Size(305, 6)
        '
        'mnuSel_DEPe_OUI
        '
        Me.mnuSel_DEPe_OUI.Name = "mnuSel_DEPe_OUI"
        Me.mnuSel_DEPe_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPe_OUI.Text = "Eau=#-674#''OUI"
        '
        'mnuSel_DEPe_NON
        '
        Me.mnuSel_DEPe_NON.Name = "mnuSel_DEPe_NON"
        Me.mnuSel_DEPe_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuSel_DEPe_NON.Text = "Eau=#-673#''NON"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(278, 6)
        '
        'mnuSelec_Cmb2CasELU
        '
        Me.mnuSelec_Cmb2CasELU.Name = "mnuSelec_Cmb2CasELU"
        Me.mnuSelec_Cmb2CasELU.Size = New System.Drawing.Size(281, 22)
        Me.mnuSelec_Cmb2CasELU.Text = "créer des cas ELU"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(278, 6)
        '
        'mnuSelec_ImperfectionsColumns
        '
        Me.mnuSelec_ImperfectionsColumns.Name = "mnuSelec_ImperfectionsColumns"
        Me.mnuSelec_ImperfectionsColumns.Size = New System.Drawing.Size(281, 22)
        Me.mnuSelec_ImperfectionsColumns.Text = "créer #1134#''Imperfections poteaux"
        '
        'mnuOptions_DFOPOT
        '
        Me.mnuOptions_DFOPOT.Name = "mnuOptions_DFOPOT"
        Me.mnuOptions_DFOPOT.Size = New System.Drawing.Size(281, 22)
        Me.mnuOptions_DFOPOT.Text = "Options #1134#''Imperfections poteaux"
        '
        'mnuTout
        '
        Me.mnuTout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutSupprimer, Me.mnuToutModifier, Me.mnuTOUT_NomNum, Me.mnuToutAff, Me.mnuTout_Sauver, Me.mnusALL_COLOR, Me.mnuTout_Nul, Me.mnuTout_BAR, Me.mnuTout_DEP})
        Me.mnuTout.Name = "mnuTout"
        Me.mnuTout.Size = New System.Drawing.Size(84, 20)
        Me.mnuTout.Text = "#-472#''tout"
        '
        'mnuToutSupprimer
        '
        Me.mnuToutSupprimer.Name = "mnuToutSupprimer"
        Me.mnuToutSupprimer.Size = New System.Drawing.Size(216, 22)
        Me.mnuToutSupprimer.Text = "#-387#''Supprimer"
        '
        'mnuToutModifier
        '
        Me.mnuToutModifier.Name = "mnuToutModifier"
        Me.mnuToutModifier.Size = New System.Drawing.Size(216, 22)
        Me.mnuToutModifier.Text = "#-495#''Modifier"
        '
        'mnuTOUT_NomNum
        '
        Me.mnuTOUT_NomNum.Name = "mnuTOUT_NomNum"
        Me.mnuTOUT_NomNum.Size = New System.Drawing.Size(216, 22)
        Me.mnuTOUT_NomNum.Text = "#-726#''Noms avec indices"
        '
        'mnuToutAff
        '
        Me.mnuToutAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutAfficher, Me.mnuToutMasquer, Me.mnuToutInverserAffichage})
        Me.mnuToutAff.Name = "mnuToutAff"
        Me.mnuToutAff.Size = New System.Drawing.Size(216, 22)
        Me.mnuToutAff.Text = "#-501#''Affichage"
        '
        'mnuToutAfficher
        '
        Me.mnuToutAfficher.Name = "mnuToutAfficher"
        Me.mnuToutAfficher.Size = New System.Drawing.Size(159, 22)
        Me.mnuToutAfficher.Text = "#-500#''Afficher"
        '
        'mnuToutMasquer
        '
        Me.mnuToutMasquer.Name = "mnuToutMasquer"
        Me.mnuToutMasquer.Size = New System.Drawing.Size(159, 22)
        Me.mnuToutMasquer.Text = "#-435#''msq"
        '
        'mnuToutInverserAffichage
        '
        Me.mnuToutInverserAffichage.Name = "mnuToutInverserAffichage"
        Me.mnuToutInverserAffichage.Size = New System.Drawing.Size(159, 22)
        Me.mnuToutInverserAffichage.Text = "#-440#''Inverser"
        '
        'mnuTout_Sauver
        '
        Me.mnuTout_Sauver.Name = "mnuTout_Sauver"
        Me.mnuTout_Sauver.Size = New System.Drawing.Size(216, 22)
        Me.mnuTout_Sauver.Text = "#-609#''Sauver"
        '
        'mnusALL_COLOR
        '
        Me.mnusALL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuALL_C_0})
        Me.mnusALL_COLOR.Name = "mnusALL_COLOR"
        Me.mnusALL_COLOR.Size = New System.Drawing.Size(216, 22)
        Me.mnusALL_COLOR.Text = "couleur"
        '
        '_mnuALL_C_0
        '
        Me._mnuALL_C_0.Name = "_mnuALL_C_0"
        Me._mnuALL_C_0.Size = New System.Drawing.Size(146, 22)
        Me._mnuALL_C_0.Text = "mnuALL_C(0)"
        '
        'mnuTout_Nul
        '
        Me.mnuTout_Nul.Name = "mnuTout_Nul"
        Me.mnuTout_Nul.Size = New System.Drawing.Size(213, 6)
        '
        'mnuTout_BAR
        '
        Me.mnuTout_BAR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTout_BARcm_OUI, Me.mnuTout_BARcm_NON, Me.mnuTout_BAR_Nul1, Me.mnuTout_BARba_OUI, Me.mnuTout_BARba_NON, Me.mnuTout_BAR_Nul2, Me.mnuTout_BARcb_OUI, Me.mnuTout_BARcb_NON, Me.mnuTout_BAR_Nul3, Me.mnuTout_BARtout_OUI, Me.mnuTout_BARtout_NON})
        Me.mnuTout_BAR.Name = "mnuTout_BAR"
        Me.mnuTout_BAR.Size = New System.Drawing.Size(216, 22)
        Me.mnuTout_BAR.Text = "#-481#''Barres"
        '
        'mnuTout_BARcm_OUI
        '
        Me.mnuTout_BARcm_OUI.Name = "mnuTout_BARcm_OUI"
        Me.mnuTout_BARcm_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARcm_OUI.Text = "&Métal=#-674#''OUI"
        '
        'mnuTout_BARcm_NON
        '
        Me.mnuTout_BARcm_NON.Name = "mnuTout_BARcm_NON"
        Me.mnuTout_BARcm_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARcm_NON.Text = "Métal=#-673#''NON"
        '
        'mnuTout_BAR_Nul1
        '
        Me.mnuTout_BAR_Nul1.Name = "mnuTout_BAR_Nul1"
        Me.mnuTout_BAR_Nul1.Size = New System.Drawing.Size(220, 6)
        '
        'mnuTout_BARba_OUI
        '
        Me.mnuTout_BARba_OUI.Name = "mnuTout_BARba_OUI"
        Me.mnuTout_BARba_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARba_OUI.Text = "#-897#=#-674#''béton OUI"
        '
        'mnuTout_BARba_NON
        '
        Me.mnuTout_BARba_NON.Name = "mnuTout_BARba_NON"
        Me.mnuTout_BARba_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARba_NON.Text = "#-897#=#-673#''béton NON"
        '
        'mnuTout_BAR_Nul2
        '
        Me.mnuTout_BAR_Nul2.Name = "mnuTout_BAR_Nul2"
        Me.mnuTout_BAR_Nul2.Size = New System.Drawing.Size(220, 6)
        '
        'mnuTout_BARcb_OUI
        '
        Me.mnuTout_BARcb_OUI.Name = "mnuTout_BARcb_OUI"
        Me.mnuTout_BARcb_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARcb_OUI.Text = "#-913#=#-674#''bois OUI"
        '
        'mnuTout_BARcb_NON
        '
        Me.mnuTout_BARcb_NON.Name = "mnuTout_BARcb_NON"
        Me.mnuTout_BARcb_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARcb_NON.Text = "#-913#=#-673#''bois NON"
        '
        'mnuTout_BAR_Nul3
        '
        Me.mnuTout_BAR_Nul3.Name = "mnuTout_BAR_Nul3"
        Me.mnuTout_BAR_Nul3.Size = New System.Drawing.Size(220, 6)
        '
        'mnuTout_BARtout_OUI
        '
        Me.mnuTout_BARtout_OUI.Name = "mnuTout_BARtout_OUI"
        Me.mnuTout_BARtout_OUI.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARtout_OUI.Text = "#-472#=#-674#''tout OUI"
        '
        'mnuTout_BARtout_NON
        '
        Me.mnuTout_BARtout_NON.Name = "mnuTout_BARtout_NON"
        Me.mnuTout_BARtout_NON.Size = New System.Drawing.Size(223, 22)
        Me.mnuTout_BARtout_NON.Text = "#-472#=#-673#''tout NON"
        '
        'mnuTout_DEP
        '
        Me.mnuTout_DEP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTout_DEPv_OUI, Me.mnuTout_DEPv_NON, Me.mnuTout_DEPv_Nul1, Me.mnuTout_DEPt_OUI, Me.mnuTout_DEPt_NON, Me.mnuTout_DEP_nul2, Me.mnuTout_DEPtout_OUI, Me.mnuTout_DEPtout_NON, Me.mnuTout_DEP_nul4, Me.mnuTout_DEPs_OUI, Me.mnuTout_DEPs_NON, Me.mnuTout_DEP_nul3, Me.mnuTout_DEPe_OUI, Me.mnuTout_DEPe_NON})
        Me.mnuTout_DEP.Name = "mnuTout_DEP"
        Me.mnuTout_DEP.Size = New System.Drawing.Size(216, 22)
        Me.mnuTout_DEP.Text = "#-720#''Déplacements"
        '
        'mnuTout_DEPv_OUI
        '
        Me.mnuTout_DEPv_OUI.Name = "mnuTout_DEPv_OUI"
        Me.mnuTout_DEPv_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPv_OUI.Text = "#-835#=#-674#''variables OUI"
        '
        'mnuTout_DEPv_NON
        '
        Me.mnuTout_DEPv_NON.Name = "mnuTout_DEPv_NON"
        Me.mnuTout_DEPv_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPv_NON.Text = "#-835#=#-673#''variables NON"
        '
        'mnuTout_DEPv_Nul1
        '
        Me.mnuTout_DEPv_Nul1.Name = "mnuTout_DEPv_Nul1"
        Me.mnuTout_DEPv_Nul1.Size = New System.Drawing.Size(305, 6)
        '
        'mnuTout_DEPt_OUI
        '
        Me.mnuTout_DEPt_OUI.Name = "mnuTout_DEPt_OUI"
        Me.mnuTout_DEPt_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPt_OUI.Text = "#-472#=#-674#''tout OUI"
        '
        'mnuTout_DEPt_NON
        '
        Me.mnuTout_DEPt_NON.Name = "mnuTout_DEPt_NON"
        Me.mnuTout_DEPt_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPt_NON.Text = "#-472#=#-673#''tout NON"
        '
        'mnuTout_DEP_nul2
        '
        Me.mnuTout_DEP_nul2.Name = "mnuTout_DEP_nul2"
        Me.mnuTout_DEP_nul2.Size = New System.Drawing.Size(305, 6)
        '
        'mnuTout_DEPtout_OUI
        '
        Me.mnuTout_DEPtout_OUI.Name = "mnuTout_DEPtout_OUI"
        Me.mnuTout_DEPtout_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPtout_OUI.Text = "#-835#+#-472#=#-674#''variables tout OUI"
        '
        'mnuTout_DEPtout_NON
        '
        Me.mnuTout_DEPtout_NON.Name = "mnuTout_DEPtout_NON"
        Me.mnuTout_DEPtout_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPtout_NON.Text = "#-835#+#-472#=#-673#''variables tout NON"
        '
        'mnuTout_DEP_nul4
        '
        Me.mnuTout_DEP_nul4.Name = "mnuTout_DEP_nul4"
        Me.mnuTout_DEP_nul4.Size = New System.Drawing.Size(305, 6)
        '
        'mnuTout_DEPs_OUI
        '
        Me.mnuTout_DEPs_OUI.Name = "mnuTout_DEPs_OUI"
        Me.mnuTout_DEPs_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPs_OUI.Text = "#-583#=#-674#''séisme OUI"
        '
        'mnuTout_DEPs_NON
        '
        Me.mnuTout_DEPs_NON.Name = "mnuTout_DEPs_NON"
        Me.mnuTout_DEPs_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPs_NON.Text = "#-583#=#-673#''séisme NON"
        '
        'mnuTout_DEP_nul3
        '
        Me.mnuTout_DEP_nul3.Name = "mnuTout_DEP_nul3"
        Me.mnuTout_DEP_nul3.Size = New System.Drawing.Size(305, 6)
        '
        'mnuTout_DEPe_OUI
        '
        Me.mnuTout_DEPe_OUI.Name = "mnuTout_DEPe_OUI"
        Me.mnuTout_DEPe_OUI.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPe_OUI.Text = "Eau=#-674#''OUI"
        '
        'mnuTout_DEPe_NON
        '
        Me.mnuTout_DEPe_NON.Name = "mnuTout_DEPe_NON"
        Me.mnuTout_DEPe_NON.Size = New System.Drawing.Size(308, 22)
        Me.mnuTout_DEPe_NON.Text = "Eau=#-673#''NON"
        '
        'chk_RTF
        '
        Me.chk_RTF.BackColor = System.Drawing.Color.Transparent
        Me.chk_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_RTF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_RTF.Location = New System.Drawing.Point(669, 34)
        Me.chk_RTF.Name = "chk_RTF"
        Me.chk_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_RTF.Size = New System.Drawing.Size(14, 13)
        Me.chk_RTF.TabIndex = 3
        Me.chk_RTF.UseVisualStyleBackColor = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 547)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(898, 22)
        Me.StatusBar1.TabIndex = 1
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(883, 22)
        Me._StatusBar1_Panel1.Spring = True
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(3, 55)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(891, 489)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ICmbHeader
        '
        Me.ICmbHeader.Location = New System.Drawing.Point(582, 27)
        Me.ICmbHeader.Name = "ICmbHeader"
        Me.ICmbHeader.OcxState = CType(resources.GetObject("ICmbHeader.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ICmbHeader.Size = New System.Drawing.Size(57, 23)
        Me.ICmbHeader.TabIndex = 2
        '
        'imgOUVRIR_CMB
        '
        Me.imgOUVRIR_CMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVRIR_CMB.Location = New System.Drawing.Point(265, 25)
        Me.imgOUVRIR_CMB.Name = "imgOUVRIR_CMB"
        Me.imgOUVRIR_CMB.Size = New System.Drawing.Size(25, 25)
        Me.imgOUVRIR_CMB.TabIndex = 5
        Me.imgOUVRIR_CMB.TabStop = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(315, 25)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(25, 25)
        Me.imgTRACER.TabIndex = 6
        Me.imgTRACER.TabStop = False
        '
        'imgOUVRIR_MLC
        '
        Me.imgOUVRIR_MLC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVRIR_MLC.Location = New System.Drawing.Point(520, 25)
        Me.imgOUVRIR_MLC.Name = "imgOUVRIR_MLC"
        Me.imgOUVRIR_MLC.Size = New System.Drawing.Size(25, 25)
        Me.imgOUVRIR_MLC.TabIndex = 7
        Me.imgOUVRIR_MLC.TabStop = False
        '
        'imgAideGenTable
        '
        Me.imgAideGenTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAideGenTable.Location = New System.Drawing.Point(167, 25)
        Me.imgAideGenTable.Name = "imgAideGenTable"
        Me.imgAideGenTable.Size = New System.Drawing.Size(25, 25)
        Me.imgAideGenTable.TabIndex = 8
        Me.imgAideGenTable.TabStop = False
        '
        'imgPROP_TABLE
        '
        Me.imgPROP_TABLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP_TABLE.Location = New System.Drawing.Point(296, 25)
        Me.imgPROP_TABLE.Name = "imgPROP_TABLE"
        Me.imgPROP_TABLE.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP_TABLE.TabIndex = 9
        Me.imgPROP_TABLE.TabStop = False
        '
        'imgNOTE_AJ
        '
        Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE_AJ.Location = New System.Drawing.Point(458, 25)
        Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
        Me.imgNOTE_AJ.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE_AJ.TabIndex = 10
        Me.imgNOTE_AJ.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(417, 25)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 11
        Me.imgIMPR.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(386, 25)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 12
        Me.imgEDIT.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(234, 25)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(25, 25)
        Me.imgSUPPRIMER.TabIndex = 13
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgINVERSE
        '
        Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINVERSE.Location = New System.Drawing.Point(136, 25)
        Me.imgINVERSE.Name = "imgINVERSE"
        Me.imgINVERSE.Size = New System.Drawing.Size(25, 25)
        Me.imgINVERSE.TabIndex = 14
        Me.imgINVERSE.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(105, 25)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 15
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(81, 25)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 16
        Me.imgMAXI.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 25)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 17
        Me.ImgQuitter.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(355, 25)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 19
        Me.imgVALIDER.TabStop = False
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(203, 25)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(25, 25)
        Me.imgEXCEL.TabIndex = 20
        Me.imgEXCEL.TabStop = False
        '
        'imgFTR_activer
        '
        Me.imgFTR_activer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_activer.Location = New System.Drawing.Point(50, 25)
        Me.imgFTR_activer.Name = "imgFTR_activer"
        Me.imgFTR_activer.Size = New System.Drawing.Size(25, 25)
        Me.imgFTR_activer.TabIndex = 21
        Me.imgFTR_activer.TabStop = False
        '
        'imgFTR_Editer
        '
        Me.imgFTR_Editer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_Editer.Location = New System.Drawing.Point(551, 25)
        Me.imgFTR_Editer.Name = "imgFTR_Editer"
        Me.imgFTR_Editer.Size = New System.Drawing.Size(25, 25)
        Me.imgFTR_Editer.TabIndex = 22
        Me.imgFTR_Editer.TabStop = False
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(489, 25)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 23
        Me.imgNOUVEAU.TabStop = False
        '
        'Cmb_StandardsList
        '
        Me.Cmb_StandardsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_StandardsList.FormattingEnabled = True
        Me.Cmb_StandardsList.Location = New System.Drawing.Point(791, 40)
        Me.Cmb_StandardsList.Name = "Cmb_StandardsList"
        Me.Cmb_StandardsList.Size = New System.Drawing.Size(116, 22)
        Me.Cmb_StandardsList.TabIndex = 27
        '
        'Cmb_FiltersList
        '
        Me.Cmb_FiltersList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiltersList.FormattingEnabled = True
        Me.Cmb_FiltersList.Location = New System.Drawing.Point(791, 12)
        Me.Cmb_FiltersList.Name = "Cmb_FiltersList"
        Me.Cmb_FiltersList.Size = New System.Drawing.Size(116, 22)
        Me.Cmb_FiltersList.TabIndex = 26
        Me.Cmb_FiltersList.Tag = "FiltersList"
        '
        'ML_Tab_cmb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 14!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(898, 569)
        Me.Controls.Add(Me.Cmb_StandardsList)
        Me.Controls.Add(Me.Cmb_FiltersList)
        Me.Controls.Add(Me.cmdOPT_RTF)
        Me.Controls.Add(Me.chk_RTF)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ICmbHeader)
        Me.Controls.Add(Me.imgOUVRIR_CMB)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgOUVRIR_MLC)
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
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgFTR_activer)
        Me.Controls.Add(Me.imgFTR_Editer)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.MinimizeBox = False
        Me.Name = "ML_Tab_cmb"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_CMB"
        Me.Text = "Table/Combinaisons"
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVRIR_CMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVRIR_MLC, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
