Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHypGen = New System.Windows.Forms.ToolStripMenuItem
        Me.FicNul3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFicRAZ = New System.Windows.Forms.ToolStripMenuItem
        Me.FicNul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConsult = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConsultDerNDC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdFicUTI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSendTo = New System.Windows.Forms.ToolStripMenuItem
        Me.FicNul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuQuitter = New System.Windows.Forms.ToolStripMenuItem
        Me.menus_Att = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_Table = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_IsolerGRP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_IsolerTYP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_IsolerDIA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_IsolerCLS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_nul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAtt_S1_Msk = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_Msk_1grp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_msk_1typ = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_MasquerDIA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_MasquerCLS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAtt_S1_Vider_1att = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_Vider_1grp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_Vider_1typ = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_nul3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAtt_S1_Copier = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_Copier_Grp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtt_S1_Copier_Typ = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicDEF = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAss = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAssEXE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAssOPN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAssINI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNUL3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAssSEL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNUL4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAssImp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAssTracer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTab_Att = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAB_TJP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAB_nul3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTAB_NOE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAB_BAR = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAB_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTab_Cha = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTab_Cmb = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAB_CBA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAB_nul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTab_AffVal_ATP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTab_AffVal_ATP_annuler = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_Editer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicImpr = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuED_nul = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSeqNote_Att = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menus_EdOptAff = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuEdOptAff_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTracer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicTracer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTracer_Att = New System.Windows.Forms.ToolStripMenuItem
        Me.menusTracerPTQchq = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuTracerPTQchq_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptAff = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptAffUTI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDrawingCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDisplay_Options1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplayOptions1_ActiveJoint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplayOptions1_AllJoints = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me._mnuAffOpt1_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplay_Options2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplayOptions2_ActiveJoint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptAff_nul1 = New System.Windows.Forms.ToolStripSeparator
        Me._mnuAffOpt2_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptAff_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptCouleurs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDrawing_TablePen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDrawing_TableFon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptAff_nul3 = New System.Windows.Forms.ToolStripSeparator
        Me.menus_Afficher = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuAfficher_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAff_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAfficher_NoCal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAfficher_Cal_OK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAfficher_Cal_no_OK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAff_nul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAfficher_tout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAfficher_AttAUTO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAfficher_AttPERSO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAff_nul3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAff_Tab_Att = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAff_TabAtt_Annuler = New System.Windows.Forms.ToolStripMenuItem
        Me.menus_AffQUE = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuIsoler_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.menus_Masquer = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuMasquer_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMsk_nul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMasquer_NoCal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMasquer_Cal_OK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMasquer_Cal_no_OK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMsk_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMasquer_tout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMasquer_AttAUTO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMasquer_AttPERSO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAff_Inverser = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptAff_nul4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAff_actualiser = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptCalcul = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuValDef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuENVIRON = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpt_FicDef = New System.Windows.Forms.ToolStripMenuItem
        Me.menus_AIDE = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuAIDE_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPOP = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_caption = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_modifier = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.POP_OptAff1 = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_OptAff2 = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_nul1 = New System.Windows.Forms.ToolStripSeparator
        Me.POP_masquer = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_masquerTYP = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_masquerGRP = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_masquerDIA = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_masquerCLS = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.POP_isoler = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_isolerTYP = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_isolerGRP = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_isolerDIA = New System.Windows.Forms.ToolStripMenuItem
        Me.POP_isolerCLS = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me._StatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Pic = New System.Windows.Forms.Panel
        Me.imgZoom = New System.Windows.Forms.PictureBox
        Me.lbl_S1msg = New System.Windows.Forms.Label
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgOUVR = New System.Windows.Forms.PictureBox
        Me.imgEXEC = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgREPEAT = New System.Windows.Forms.PictureBox
        Me.mnuDrawingPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        CType(Me.imgZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEXEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgREPEAT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFic, Me.menus_Att, Me.mnuAss, Me.mnuTables, Me.mnu_Editer, Me.mnuTracer, Me.mnuOptAff, Me.mnuOpt, Me.menus_AIDE, Me.mnuPOP})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(868, 24)
        Me.MainMenu1.TabIndex = 9
        '
        'mnuFic
        '
        Me.mnuFic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHypGen, Me.FicNul3, Me.mnuFicRAZ, Me.FicNul2, Me.mnuConsult, Me.mnuSendTo, Me.FicNul1, Me.mnuQuitter})
        Me.mnuFic.Name = "mnuFic"
        Me.mnuFic.Size = New System.Drawing.Size(80, 20)
        Me.mnuFic.Text = "#-695#''File"
        '
        'mnuHypGen
        '
        Me.mnuHypGen.Name = "mnuHypGen"
        Me.mnuHypGen.Size = New System.Drawing.Size(277, 22)
        Me.mnuHypGen.Text = "Généralités"
        '
        'FicNul3
        '
        Me.FicNul3.Name = "FicNul3"
        Me.FicNul3.Size = New System.Drawing.Size(274, 6)
        '
        'mnuFicRAZ
        '
        Me.mnuFicRAZ.Name = "mnuFicRAZ"
        Me.mnuFicRAZ.Size = New System.Drawing.Size(277, 22)
        Me.mnuFicRAZ.Text = "&Remise à zéro"
        '
        'FicNul2
        '
        Me.FicNul2.Name = "FicNul2"
        Me.FicNul2.Size = New System.Drawing.Size(274, 6)
        '
        'mnuConsult
        '
        Me.mnuConsult.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConsultDerNDC, Me.mnuEdFicUTI})
        Me.mnuConsult.Name = "mnuConsult"
        Me.mnuConsult.Size = New System.Drawing.Size(277, 22)
        Me.mnuConsult.Text = "Editer"
        '
        'mnuConsultDerNDC
        '
        Me.mnuConsultDerNDC.Name = "mnuConsultDerNDC"
        Me.mnuConsultDerNDC.Size = New System.Drawing.Size(197, 22)
        Me.mnuConsultDerNDC.Text = "&Dernière Note de calcul"
        '
        'mnuEdFicUTI
        '
        Me.mnuEdFicUTI.Name = "mnuEdFicUTI"
        Me.mnuEdFicUTI.Size = New System.Drawing.Size(197, 22)
        Me.mnuEdFicUTI.Text = "fichier &UTI"
        '
        'mnuSendTo
        '
        Me.mnuSendTo.Name = "mnuSendTo"
        Me.mnuSendTo.Size = New System.Drawing.Size(277, 22)
        Me.mnuSendTo.Text = "#-1006# #-1007#''SendTo''Destinataire"
        '
        'FicNul1
        '
        Me.FicNul1.Name = "FicNul1"
        Me.FicNul1.Size = New System.Drawing.Size(274, 6)
        '
        'mnuQuitter
        '
        Me.mnuQuitter.Name = "mnuQuitter"
        Me.mnuQuitter.Size = New System.Drawing.Size(277, 22)
        Me.mnuQuitter.Text = "#-591#''Quit"
        '
        'menus_Att
        '
        Me.menus_Att.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAtt_Table, Me.mnuAtt_S1, Me.mnuFicDEF})
        Me.menus_Att.Name = "menus_Att"
        Me.menus_Att.Size = New System.Drawing.Size(91, 20)
        Me.menus_Att.Text = "#-389#''joints"
        '
        'mnuAtt_Table
        '
        Me.mnuAtt_Table.Name = "mnuAtt_Table"
        Me.mnuAtt_Table.Size = New System.Drawing.Size(233, 22)
        Me.mnuAtt_Table.Text = "&table"
        '
        'mnuAtt_S1
        '
        Me.mnuAtt_S1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAtt_S1_IsolerGRP, Me.mnuAtt_S1_IsolerTYP, Me.mnuAtt_S1_IsolerDIA, Me.mnuAtt_S1_IsolerCLS, Me.mnuAtt_S1_nul1, Me.mnuAtt_S1_Msk, Me.mnuAtt_S1_Msk_1grp, Me.mnuAtt_S1_msk_1typ, Me.mnuAtt_S1_MasquerDIA, Me.mnuAtt_S1_MasquerCLS, Me.mnuAtt_S1_nul2, Me.mnuAtt_S1_Vider_1att, Me.mnuAtt_S1_Vider_1grp, Me.mnuAtt_S1_Vider_1typ, Me.mnuAtt_S1_nul3, Me.mnuAtt_S1_Copier, Me.mnuAtt_S1_Copier_Grp, Me.mnuAtt_S1_Copier_Typ})
        Me.mnuAtt_S1.Name = "mnuAtt_S1"
        Me.mnuAtt_S1.Size = New System.Drawing.Size(233, 22)
        Me.mnuAtt_S1.Text = "Clic gauche"
        '
        'mnuAtt_S1_IsolerGRP
        '
        Me.mnuAtt_S1_IsolerGRP.Name = "mnuAtt_S1_IsolerGRP"
        Me.mnuAtt_S1_IsolerGRP.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_IsolerGRP.Text = "#-847# #-631#''isoler grp"
        '
        'mnuAtt_S1_IsolerTYP
        '
        Me.mnuAtt_S1_IsolerTYP.Name = "mnuAtt_S1_IsolerTYP"
        Me.mnuAtt_S1_IsolerTYP.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_IsolerTYP.Text = "#-847# #-632#''isoler type"
        '
        'mnuAtt_S1_IsolerDIA
        '
        Me.mnuAtt_S1_IsolerDIA.Name = "mnuAtt_S1_IsolerDIA"
        Me.mnuAtt_S1_IsolerDIA.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_IsolerDIA.Text = "#-847# #-733#''isoler diamétres"
        '
        'mnuAtt_S1_IsolerCLS
        '
        Me.mnuAtt_S1_IsolerCLS.Name = "mnuAtt_S1_IsolerCLS"
        Me.mnuAtt_S1_IsolerCLS.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_IsolerCLS.Text = "#-847# #-615#''isoler qualité"
        '
        'mnuAtt_S1_nul1
        '
        Me.mnuAtt_S1_nul1.Name = "mnuAtt_S1_nul1"
        Me.mnuAtt_S1_nul1.Size = New System.Drawing.Size(266, 6)
        '
        'mnuAtt_S1_Msk
        '
        Me.mnuAtt_S1_Msk.Name = "mnuAtt_S1_Msk"
        Me.mnuAtt_S1_Msk.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Msk.Text = "#-435# #-388#''masquer att"
        '
        'mnuAtt_S1_Msk_1grp
        '
        Me.mnuAtt_S1_Msk_1grp.Name = "mnuAtt_S1_Msk_1grp"
        Me.mnuAtt_S1_Msk_1grp.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Msk_1grp.Text = "#-435# #-631#''masquer grp"
        '
        'mnuAtt_S1_msk_1typ
        '
        Me.mnuAtt_S1_msk_1typ.Name = "mnuAtt_S1_msk_1typ"
        Me.mnuAtt_S1_msk_1typ.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_msk_1typ.Text = "#-435# #-632#''masquer type"
        '
        'mnuAtt_S1_MasquerDIA
        '
        Me.mnuAtt_S1_MasquerDIA.Name = "mnuAtt_S1_MasquerDIA"
        Me.mnuAtt_S1_MasquerDIA.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_MasquerDIA.Text = "#-435# #-733#''masquer diamétres"
        '
        'mnuAtt_S1_MasquerCLS
        '
        Me.mnuAtt_S1_MasquerCLS.Name = "mnuAtt_S1_MasquerCLS"
        Me.mnuAtt_S1_MasquerCLS.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_MasquerCLS.Text = "#-435# #-615#''masquer qualité"
        '
        'mnuAtt_S1_nul2
        '
        Me.mnuAtt_S1_nul2.Name = "mnuAtt_S1_nul2"
        Me.mnuAtt_S1_nul2.Size = New System.Drawing.Size(266, 6)
        '
        'mnuAtt_S1_Vider_1att
        '
        Me.mnuAtt_S1_Vider_1att.Name = "mnuAtt_S1_Vider_1att"
        Me.mnuAtt_S1_Vider_1att.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Vider_1att.Text = "#-602# #-388#''vider att"
        '
        'mnuAtt_S1_Vider_1grp
        '
        Me.mnuAtt_S1_Vider_1grp.Name = "mnuAtt_S1_Vider_1grp"
        Me.mnuAtt_S1_Vider_1grp.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Vider_1grp.Text = "#-602# #-631#''vider grp"
        '
        'mnuAtt_S1_Vider_1typ
        '
        Me.mnuAtt_S1_Vider_1typ.Name = "mnuAtt_S1_Vider_1typ"
        Me.mnuAtt_S1_Vider_1typ.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Vider_1typ.Text = "#-602# #-632#''vider typ"
        '
        'mnuAtt_S1_nul3
        '
        Me.mnuAtt_S1_nul3.Name = "mnuAtt_S1_nul3"
        Me.mnuAtt_S1_nul3.Size = New System.Drawing.Size(266, 6)
        '
        'mnuAtt_S1_Copier
        '
        Me.mnuAtt_S1_Copier.Name = "mnuAtt_S1_Copier"
        Me.mnuAtt_S1_Copier.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Copier.Text = "#-434# -> 1 #-388#''copier vers 1 att"
        '
        'mnuAtt_S1_Copier_Grp
        '
        Me.mnuAtt_S1_Copier_Grp.Name = "mnuAtt_S1_Copier_Grp"
        Me.mnuAtt_S1_Copier_Grp.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Copier_Grp.Text = "#-434# -> 1 #-631#''copier vers 1 grp"
        '
        'mnuAtt_S1_Copier_Typ
        '
        Me.mnuAtt_S1_Copier_Typ.Name = "mnuAtt_S1_Copier_Typ"
        Me.mnuAtt_S1_Copier_Typ.Size = New System.Drawing.Size(269, 22)
        Me.mnuAtt_S1_Copier_Typ.Text = "#-434# -> 1 #-632#''copier vers 1 typ"
        '
        'mnuFicDEF
        '
        Me.mnuFicDEF.Name = "mnuFicDEF"
        Me.mnuFicDEF.Size = New System.Drawing.Size(233, 22)
        Me.mnuFicDEF.Text = "fichiers ""standards"" par défaut"
        '
        'mnuAss
        '
        Me.mnuAss.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAssEXE, Me.mnuAssOPN, Me.mnuAssINI, Me.mnuNUL3, Me.mnuAssSEL, Me.mnuNUL4, Me.mnuAssImp, Me.mnuAssTracer})
        Me.mnuAss.Enabled = False
        Me.mnuAss.Name = "mnuAss"
        Me.mnuAss.Size = New System.Drawing.Size(83, 20)
        Me.mnuAss.Text = "&Assemblage"
        Me.mnuAss.Visible = False
        '
        'mnuAssEXE
        '
        Me.mnuAssEXE.Name = "mnuAssEXE"
        Me.mnuAssEXE.Size = New System.Drawing.Size(147, 22)
        Me.mnuAssEXE.Text = "&Calculer"
        '
        'mnuAssOPN
        '
        Me.mnuAssOPN.Name = "mnuAssOPN"
        Me.mnuAssOPN.Size = New System.Drawing.Size(147, 22)
        Me.mnuAssOPN.Text = "&Ouvrir"
        '
        'mnuAssINI
        '
        Me.mnuAssINI.Name = "mnuAssINI"
        Me.mnuAssINI.Size = New System.Drawing.Size(147, 22)
        Me.mnuAssINI.Text = "&Vider"
        '
        'mnuNUL3
        '
        Me.mnuNUL3.Name = "mnuNUL3"
        Me.mnuNUL3.Size = New System.Drawing.Size(144, 6)
        '
        'mnuAssSEL
        '
        Me.mnuAssSEL.Name = "mnuAssSEL"
        Me.mnuAssSEL.Size = New System.Drawing.Size(147, 22)
        Me.mnuAssSEL.Text = "&Sélectionner"
        '
        'mnuNUL4
        '
        Me.mnuNUL4.Name = "mnuNUL4"
        Me.mnuNUL4.Size = New System.Drawing.Size(144, 6)
        '
        'mnuAssImp
        '
        Me.mnuAssImp.Name = "mnuAssImp"
        Me.mnuAssImp.Size = New System.Drawing.Size(147, 22)
        Me.mnuAssImp.Text = "&Imprimer"
        '
        'mnuAssTracer
        '
        Me.mnuAssTracer.Name = "mnuAssTracer"
        Me.mnuAssTracer.Size = New System.Drawing.Size(147, 22)
        Me.mnuAssTracer.Text = "#-649#''tracer"
        '
        'mnuTables
        '
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTab_Att, Me.mnuTAB_TJP, Me.mnuTAB_nul3, Me.mnuTAB_NOE, Me.mnuTAB_BAR, Me.mnuTAB_nul2, Me.mnuTab_Cha, Me.mnuTab_Cmb, Me.mnuTAB_CBA, Me.mnuTAB_nul1, Me.mnuTab_AffVal_ATP, Me.mnuTab_AffVal_ATP_annuler})
        Me.mnuTables.Name = "mnuTables"
        Me.mnuTables.Size = New System.Drawing.Size(96, 20)
        Me.mnuTables.Text = "#-711#''Tables"
        '
        'mnuTab_Att
        '
        Me.mnuTab_Att.Name = "mnuTab_Att"
        Me.mnuTab_Att.Size = New System.Drawing.Size(225, 22)
        Me.mnuTab_Att.Text = "#-389#''attaches"
        '
        'mnuTAB_TJP
        '
        Me.mnuTAB_TJP.Name = "mnuTAB_TJP"
        Me.mnuTAB_TJP.Size = New System.Drawing.Size(225, 22)
        Me.mnuTAB_TJP.Text = "Types d'attaches"
        '
        'mnuTAB_nul3
        '
        Me.mnuTAB_nul3.Name = "mnuTAB_nul3"
        Me.mnuTAB_nul3.Size = New System.Drawing.Size(222, 6)
        '
        'mnuTAB_NOE
        '
        Me.mnuTAB_NOE.Name = "mnuTAB_NOE"
        Me.mnuTAB_NOE.Size = New System.Drawing.Size(225, 22)
        Me.mnuTAB_NOE.Text = "#-478#''Noe"
        '
        'mnuTAB_BAR
        '
        Me.mnuTAB_BAR.Name = "mnuTAB_BAR"
        Me.mnuTAB_BAR.Size = New System.Drawing.Size(225, 22)
        Me.mnuTAB_BAR.Text = "#-481#''bar"
        '
        'mnuTAB_nul2
        '
        Me.mnuTAB_nul2.Name = "mnuTAB_nul2"
        Me.mnuTAB_nul2.Size = New System.Drawing.Size(222, 6)
        '
        'mnuTab_Cha
        '
        Me.mnuTab_Cha.Name = "mnuTab_Cha"
        Me.mnuTab_Cha.Size = New System.Drawing.Size(225, 22)
        Me.mnuTab_Cha.Text = "&Chargements"
        '
        'mnuTab_Cmb
        '
        Me.mnuTab_Cmb.Name = "mnuTab_Cmb"
        Me.mnuTab_Cmb.Size = New System.Drawing.Size(225, 22)
        Me.mnuTab_Cmb.Text = "Com&binaisons perso"
        '
        'mnuTAB_CBA
        '
        Me.mnuTAB_CBA.Name = "mnuTAB_CBA"
        Me.mnuTAB_CBA.Size = New System.Drawing.Size(225, 22)
        Me.mnuTAB_CBA.Text = "#-611#''cmbauto"
        '
        'mnuTAB_nul1
        '
        Me.mnuTAB_nul1.Name = "mnuTAB_nul1"
        Me.mnuTAB_nul1.Size = New System.Drawing.Size(222, 6)
        '
        'mnuTab_AffVal_ATP
        '
        Me.mnuTab_AffVal_ATP.Name = "mnuTab_AffVal_ATP"
        Me.mnuTab_AffVal_ATP.Size = New System.Drawing.Size(225, 22)
        Me.mnuTab_AffVal_ATP.Text = "Afficher Valeurs sur Attaches"
        '
        'mnuTab_AffVal_ATP_annuler
        '
        Me.mnuTab_AffVal_ATP_annuler.Name = "mnuTab_AffVal_ATP_annuler"
        Me.mnuTab_AffVal_ATP_annuler.Size = New System.Drawing.Size(225, 22)
        Me.mnuTab_AffVal_ATP_annuler.Text = "#-439#''annul"
        '
        'mnu_Editer
        '
        Me.mnu_Editer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFicImpr, Me.mnuED_nul, Me.mnuSeqNote_Att, Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.menus_EdOptAff})
        Me.mnu_Editer.Name = "mnu_Editer"
        Me.mnu_Editer.Size = New System.Drawing.Size(82, 20)
        Me.mnu_Editer.Text = "#-544#''edit"
        '
        'mnuFicImpr
        '
        Me.mnuFicImpr.Name = "mnuFicImpr"
        Me.mnuFicImpr.Size = New System.Drawing.Size(381, 22)
        Me.mnuFicImpr.Text = "#-552#''Portal"
        '
        'mnuED_nul
        '
        Me.mnuED_nul.Name = "mnuED_nul"
        Me.mnuED_nul.Size = New System.Drawing.Size(378, 6)
        '
        'mnuSeqNote_Att
        '
        Me.mnuSeqNote_Att.Name = "mnuSeqNote_Att"
        Me.mnuSeqNote_Att.Size = New System.Drawing.Size(381, 22)
        Me.mnuSeqNote_Att.Text = "#-974# #-389# (calculées) #-969# RTF''sequence''joints''to"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(381, 22)
        Me.ToolStripMenuItem1.Text = "#-517#''options"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(378, 6)
        '
        'menus_EdOptAff
        '
        Me.menus_EdOptAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuEdOptAff_0})
        Me.menus_EdOptAff.Name = "menus_EdOptAff"
        Me.menus_EdOptAff.Size = New System.Drawing.Size(381, 22)
        Me.menus_EdOptAff.Text = "Options par type d'attaches"
        '
        '_mnuEdOptAff_0
        '
        Me._mnuEdOptAff_0.Name = "_mnuEdOptAff_0"
        Me._mnuEdOptAff_0.Size = New System.Drawing.Size(156, 22)
        Me._mnuEdOptAff_0.Text = "mnuEdOptAff()"
        '
        'mnuTracer
        '
        Me.mnuTracer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFicTracer, Me.mnuTracer_Att, Me.menusTracerPTQchq})
        Me.mnuTracer.Name = "mnuTracer"
        Me.mnuTracer.Size = New System.Drawing.Size(88, 20)
        Me.mnuTracer.Text = "#-649#''draw"
        '
        'mnuFicTracer
        '
        Me.mnuFicTracer.Name = "mnuFicTracer"
        Me.mnuFicTracer.Size = New System.Drawing.Size(172, 22)
        Me.mnuFicTracer.Text = "#-552#''Portal"
        '
        'mnuTracer_Att
        '
        Me.mnuTracer_Att.Name = "mnuTracer_Att"
        Me.mnuTracer_Att.Size = New System.Drawing.Size(172, 22)
        Me.mnuTracer_Att.Text = "#-388#''joint"
        '
        'menusTracerPTQchq
        '
        Me.menusTracerPTQchq.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuTracerPTQchq_0})
        Me.menusTracerPTQchq.Name = "menusTracerPTQchq"
        Me.menusTracerPTQchq.Size = New System.Drawing.Size(172, 22)
        Me.menusTracerPTQchq.Text = "#-975#''sequences"
        '
        '_mnuTracerPTQchq_0
        '
        Me._mnuTracerPTQchq_0.Name = "_mnuTracerPTQchq_0"
        Me._mnuTracerPTQchq_0.Size = New System.Drawing.Size(183, 22)
        Me._mnuTracerPTQchq_0.Text = "mnuTracerPTQchq()"
        '
        'mnuOptAff
        '
        Me.mnuOptAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptAffUTI, Me.mnuDrawingPrint, Me.mnuDrawingCopy, Me.ToolStripSeparator4, Me.mnuDisplay_Options1, Me.mnuDisplay_Options2, Me.mnuOptAff_nul2, Me.mnuOptCouleurs, Me.mnuDrawing_TablePen, Me.mnuDrawing_TableFon, Me.mnuOptAff_nul3, Me.menus_Afficher, Me.menus_AffQUE, Me.menus_Masquer, Me.mnuAff_Inverser, Me.mnuOptAff_nul4, Me.mnuAff_actualiser})
        Me.mnuOptAff.Name = "mnuOptAff"
        Me.mnuOptAff.Size = New System.Drawing.Size(99, 20)
        Me.mnuOptAff.Text = "#-501#''display"
        '
        'mnuOptAffUTI
        '
        Me.mnuOptAffUTI.Name = "mnuOptAffUTI"
        Me.mnuOptAffUTI.Size = New System.Drawing.Size(234, 22)
        Me.mnuOptAffUTI.Text = "#-552# #-517#''portal''options"
        '
        'mnuDrawingCopy
        '
        Me.mnuDrawingCopy.Name = "mnuDrawingCopy"
        Me.mnuDrawingCopy.Size = New System.Drawing.Size(234, 22)
        Me.mnuDrawingCopy.Text = "#-552# #-434#''portal''copy"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(231, 6)
        '
        'mnuDisplay_Options1
        '
        Me.mnuDisplay_Options1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayOptions1_ActiveJoint, Me.mnuDisplayOptions1_AllJoints, Me.ToolStripSeparator2, Me._mnuAffOpt1_0})
        Me.mnuDisplay_Options1.Name = "mnuDisplay_Options1"
        Me.mnuDisplay_Options1.Size = New System.Drawing.Size(234, 22)
        Me.mnuDisplay_Options1.Text = "Options principales"
        '
        'mnuDisplayOptions1_ActiveJoint
        '
        Me.mnuDisplayOptions1_ActiveJoint.Name = "mnuDisplayOptions1_ActiveJoint"
        Me.mnuDisplayOptions1_ActiveJoint.Size = New System.Drawing.Size(154, 22)
        Me.mnuDisplayOptions1_ActiveJoint.Text = "Attache active"
        '
        'mnuDisplayOptions1_AllJoints
        '
        Me.mnuDisplayOptions1_AllJoints.Name = "mnuDisplayOptions1_AllJoints"
        Me.mnuDisplayOptions1_AllJoints.Size = New System.Drawing.Size(154, 22)
        Me.mnuDisplayOptions1_AllJoints.Text = "toutes attaches"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(151, 6)
        '
        '_mnuAffOpt1_0
        '
        Me._mnuAffOpt1_0.Name = "_mnuAffOpt1_0"
        Me._mnuAffOpt1_0.Size = New System.Drawing.Size(154, 22)
        Me._mnuAffOpt1_0.Text = "mnuAffOpt1()"
        '
        'mnuDisplay_Options2
        '
        Me.mnuDisplay_Options2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayOptions2_ActiveJoint, Me.mnuOptAff_nul1, Me._mnuAffOpt2_0})
        Me.mnuDisplay_Options2.Name = "mnuDisplay_Options2"
        Me.mnuDisplay_Options2.Size = New System.Drawing.Size(234, 22)
        Me.mnuDisplay_Options2.Text = "Options secondaires"
        '
        'mnuDisplayOptions2_ActiveJoint
        '
        Me.mnuDisplayOptions2_ActiveJoint.Name = "mnuDisplayOptions2_ActiveJoint"
        Me.mnuDisplayOptions2_ActiveJoint.Size = New System.Drawing.Size(149, 22)
        Me.mnuDisplayOptions2_ActiveJoint.Text = "Attache active"
        '
        'mnuOptAff_nul1
        '
        Me.mnuOptAff_nul1.Name = "mnuOptAff_nul1"
        Me.mnuOptAff_nul1.Size = New System.Drawing.Size(146, 6)
        '
        '_mnuAffOpt2_0
        '
        Me._mnuAffOpt2_0.Name = "_mnuAffOpt2_0"
        Me._mnuAffOpt2_0.Size = New System.Drawing.Size(149, 22)
        Me._mnuAffOpt2_0.Text = "mnuAffOpt2()"
        '
        'mnuOptAff_nul2
        '
        Me.mnuOptAff_nul2.Name = "mnuOptAff_nul2"
        Me.mnuOptAff_nul2.Size = New System.Drawing.Size(231, 6)
        '
        'mnuOptCouleurs
        '
        Me.mnuOptCouleurs.Name = "mnuOptCouleurs"
        Me.mnuOptCouleurs.Size = New System.Drawing.Size(234, 22)
        Me.mnuOptCouleurs.Text = "&Couleurs et traits"
        '
        'mnuDrawing_TablePen
        '
        Me.mnuDrawing_TablePen.Name = "mnuDrawing_TablePen"
        Me.mnuDrawing_TablePen.Size = New System.Drawing.Size(234, 22)
        Me.mnuDrawing_TablePen.Text = "Table - traits"
        '
        'mnuDrawing_TableFon
        '
        Me.mnuDrawing_TableFon.Name = "mnuDrawing_TableFon"
        Me.mnuDrawing_TableFon.Size = New System.Drawing.Size(234, 22)
        Me.mnuDrawing_TableFon.Text = "Table - polices"
        '
        'mnuOptAff_nul3
        '
        Me.mnuOptAff_nul3.Name = "mnuOptAff_nul3"
        Me.mnuOptAff_nul3.Size = New System.Drawing.Size(231, 6)
        '
        'menus_Afficher
        '
        Me.menus_Afficher.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAfficher_0, Me.mnuAff_nul2, Me.mnuAfficher_NoCal, Me.mnuAfficher_Cal_OK, Me.mnuAfficher_Cal_no_OK, Me.mnuAff_nul1, Me.mnuAfficher_tout, Me.mnuAfficher_AttAUTO, Me.mnuAfficher_AttPERSO, Me.mnuAff_nul3, Me.mnuAff_Tab_Att, Me.mnuAff_TabAtt_Annuler})
        Me.menus_Afficher.Name = "menus_Afficher"
        Me.menus_Afficher.Size = New System.Drawing.Size(234, 22)
        Me.menus_Afficher.Text = "#-500#''display"
        '
        '_mnuAfficher_0
        '
        Me._mnuAfficher_0.Name = "_mnuAfficher_0"
        Me._mnuAfficher_0.Size = New System.Drawing.Size(242, 22)
        Me._mnuAfficher_0.Text = "mnuAfficher()"
        '
        'mnuAff_nul2
        '
        Me.mnuAff_nul2.Name = "mnuAff_nul2"
        Me.mnuAff_nul2.Size = New System.Drawing.Size(239, 6)
        '
        'mnuAfficher_NoCal
        '
        Me.mnuAfficher_NoCal.Name = "mnuAfficher_NoCal"
        Me.mnuAfficher_NoCal.Size = New System.Drawing.Size(242, 22)
        Me.mnuAfficher_NoCal.Text = "les attaches non calculées"
        '
        'mnuAfficher_Cal_OK
        '
        Me.mnuAfficher_Cal_OK.Name = "mnuAfficher_Cal_OK"
        Me.mnuAfficher_Cal_OK.Size = New System.Drawing.Size(242, 22)
        Me.mnuAfficher_Cal_OK.Text = "les attaches calculées et OK"
        '
        'mnuAfficher_Cal_no_OK
        '
        Me.mnuAfficher_Cal_no_OK.Name = "mnuAfficher_Cal_no_OK"
        Me.mnuAfficher_Cal_no_OK.Size = New System.Drawing.Size(242, 22)
        Me.mnuAfficher_Cal_no_OK.Text = "les attaches calculées et non OK"
        '
        'mnuAff_nul1
        '
        Me.mnuAff_nul1.Name = "mnuAff_nul1"
        Me.mnuAff_nul1.Size = New System.Drawing.Size(239, 6)
        '
        'mnuAfficher_tout
        '
        Me.mnuAfficher_tout.Name = "mnuAfficher_tout"
        Me.mnuAfficher_tout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuAfficher_tout.Size = New System.Drawing.Size(242, 22)
        Me.mnuAfficher_tout.Text = "tous"
        '
        'mnuAfficher_AttAUTO
        '
        Me.mnuAfficher_AttAUTO.Name = "mnuAfficher_AttAUTO"
        Me.mnuAfficher_AttAUTO.Size = New System.Drawing.Size(242, 22)
        Me.mnuAfficher_AttAUTO.Text = "Attaches auto"
        '
        'mnuAfficher_AttPERSO
        '
        Me.mnuAfficher_AttPERSO.Name = "mnuAfficher_AttPERSO"
        Me.mnuAfficher_AttPERSO.Size = New System.Drawing.Size(242, 22)
        Me.mnuAfficher_AttPERSO.Text = "Attaches perso"
        '
        'mnuAff_nul3
        '
        Me.mnuAff_nul3.Name = "mnuAff_nul3"
        Me.mnuAff_nul3.Size = New System.Drawing.Size(239, 6)
        '
        'mnuAff_Tab_Att
        '
        Me.mnuAff_Tab_Att.Name = "mnuAff_Tab_Att"
        Me.mnuAff_Tab_Att.Size = New System.Drawing.Size(242, 22)
        Me.mnuAff_Tab_Att.Text = "Valeurs de tables d'attaches"
        '
        'mnuAff_TabAtt_Annuler
        '
        Me.mnuAff_TabAtt_Annuler.Name = "mnuAff_TabAtt_Annuler"
        Me.mnuAff_TabAtt_Annuler.Size = New System.Drawing.Size(242, 22)
        Me.mnuAff_TabAtt_Annuler.Text = "#-439#''annul"
        '
        'menus_AffQUE
        '
        Me.menus_AffQUE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuIsoler_0})
        Me.menus_AffQUE.Name = "menus_AffQUE"
        Me.menus_AffQUE.Size = New System.Drawing.Size(234, 22)
        Me.menus_AffQUE.Text = "#-847#''isolate"
        '
        '_mnuIsoler_0
        '
        Me._mnuIsoler_0.Name = "_mnuIsoler_0"
        Me._mnuIsoler_0.Size = New System.Drawing.Size(135, 22)
        Me._mnuIsoler_0.Text = "mnuIsoler()"
        '
        'menus_Masquer
        '
        Me.menus_Masquer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuMasquer_0, Me.mnuMsk_nul1, Me.mnuMasquer_NoCal, Me.mnuMasquer_Cal_OK, Me.mnuMasquer_Cal_no_OK, Me.mnuMsk_nul2, Me.mnuMasquer_tout, Me.mnuMasquer_AttAUTO, Me.mnuMasquer_AttPERSO})
        Me.menus_Masquer.Name = "menus_Masquer"
        Me.menus_Masquer.Size = New System.Drawing.Size(234, 22)
        Me.menus_Masquer.Text = "#-435#''mask"
        '
        '_mnuMasquer_0
        '
        Me._mnuMasquer_0.Name = "_mnuMasquer_0"
        Me._mnuMasquer_0.Size = New System.Drawing.Size(242, 22)
        Me._mnuMasquer_0.Text = "mnuMasquer()"
        '
        'mnuMsk_nul1
        '
        Me.mnuMsk_nul1.Name = "mnuMsk_nul1"
        Me.mnuMsk_nul1.Size = New System.Drawing.Size(239, 6)
        '
        'mnuMasquer_NoCal
        '
        Me.mnuMasquer_NoCal.Name = "mnuMasquer_NoCal"
        Me.mnuMasquer_NoCal.Size = New System.Drawing.Size(242, 22)
        Me.mnuMasquer_NoCal.Text = "les attaches non calculées"
        '
        'mnuMasquer_Cal_OK
        '
        Me.mnuMasquer_Cal_OK.Name = "mnuMasquer_Cal_OK"
        Me.mnuMasquer_Cal_OK.Size = New System.Drawing.Size(242, 22)
        Me.mnuMasquer_Cal_OK.Text = "les attaches calculées et OK"
        '
        'mnuMasquer_Cal_no_OK
        '
        Me.mnuMasquer_Cal_no_OK.Name = "mnuMasquer_Cal_no_OK"
        Me.mnuMasquer_Cal_no_OK.Size = New System.Drawing.Size(242, 22)
        Me.mnuMasquer_Cal_no_OK.Text = "les attaches calculées et non OK"
        '
        'mnuMsk_nul2
        '
        Me.mnuMsk_nul2.Name = "mnuMsk_nul2"
        Me.mnuMsk_nul2.Size = New System.Drawing.Size(239, 6)
        '
        'mnuMasquer_tout
        '
        Me.mnuMasquer_tout.Name = "mnuMasquer_tout"
        Me.mnuMasquer_tout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuMasquer_tout.Size = New System.Drawing.Size(242, 22)
        Me.mnuMasquer_tout.Text = "tous"
        '
        'mnuMasquer_AttAUTO
        '
        Me.mnuMasquer_AttAUTO.Name = "mnuMasquer_AttAUTO"
        Me.mnuMasquer_AttAUTO.Size = New System.Drawing.Size(242, 22)
        Me.mnuMasquer_AttAUTO.Text = "Attaches auto"
        '
        'mnuMasquer_AttPERSO
        '
        Me.mnuMasquer_AttPERSO.Name = "mnuMasquer_AttPERSO"
        Me.mnuMasquer_AttPERSO.Size = New System.Drawing.Size(242, 22)
        Me.mnuMasquer_AttPERSO.Text = "Attaches perso"
        '
        'mnuAff_Inverser
        '
        Me.mnuAff_Inverser.Name = "mnuAff_Inverser"
        Me.mnuAff_Inverser.Size = New System.Drawing.Size(234, 22)
        Me.mnuAff_Inverser.Text = "#-440#''inverse"
        '
        'mnuOptAff_nul4
        '
        Me.mnuOptAff_nul4.Name = "mnuOptAff_nul4"
        Me.mnuOptAff_nul4.Size = New System.Drawing.Size(231, 6)
        '
        'mnuAff_actualiser
        '
        Me.mnuAff_actualiser.Name = "mnuAff_actualiser"
        Me.mnuAff_actualiser.Size = New System.Drawing.Size(234, 22)
        Me.mnuAff_actualiser.Text = "Actualiser (F5)"
        '
        'mnuOpt
        '
        Me.mnuOpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptCalcul, Me.mnuValDef, Me.mnuENVIRON, Me.mnuOpt_FicDef})
        Me.mnuOpt.Name = "mnuOpt"
        Me.mnuOpt.Size = New System.Drawing.Size(104, 20)
        Me.mnuOpt.Text = "#-517#''Options"
        '
        'mnuOptCalcul
        '
        Me.mnuOptCalcul.Name = "mnuOptCalcul"
        Me.mnuOptCalcul.Size = New System.Drawing.Size(233, 22)
        Me.mnuOptCalcul.Text = "&Calcul"
        '
        'mnuValDef
        '
        Me.mnuValDef.Name = "mnuValDef"
        Me.mnuValDef.Size = New System.Drawing.Size(233, 22)
        Me.mnuValDef.Text = "&Valeurs par défaut"
        '
        'mnuENVIRON
        '
        Me.mnuENVIRON.Name = "mnuENVIRON"
        Me.mnuENVIRON.Size = New System.Drawing.Size(233, 22)
        Me.mnuENVIRON.Text = "environnement"
        '
        'mnuOpt_FicDef
        '
        Me.mnuOpt_FicDef.Name = "mnuOpt_FicDef"
        Me.mnuOpt_FicDef.Size = New System.Drawing.Size(233, 22)
        Me.mnuOpt_FicDef.Text = "fichiers ""standards"" par défaut"
        '
        'menus_AIDE
        '
        Me.menus_AIDE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAIDE_0})
        Me.menus_AIDE.Name = "menus_AIDE"
        Me.menus_AIDE.Size = New System.Drawing.Size(85, 20)
        Me.menus_AIDE.Text = "#-677#''help"
        '
        '_mnuAIDE_0
        '
        Me._mnuAIDE_0.Name = "_mnuAIDE_0"
        Me._mnuAIDE_0.Size = New System.Drawing.Size(124, 22)
        Me._mnuAIDE_0.Text = "mnuAIDE"
        '
        'mnuPOP
        '
        Me.mnuPOP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.POP_caption, Me.POP_modifier, Me.ToolStripSeparator3, Me.POP_OptAff1, Me.POP_OptAff2, Me.POP_nul1, Me.POP_masquer, Me.POP_masquerTYP, Me.POP_masquerGRP, Me.POP_masquerDIA, Me.POP_masquerCLS, Me.POP_nul2, Me.POP_isoler, Me.POP_isolerTYP, Me.POP_isolerGRP, Me.POP_isolerDIA, Me.POP_isolerCLS})
        Me.mnuPOP.Name = "mnuPOP"
        Me.mnuPOP.Size = New System.Drawing.Size(42, 20)
        Me.mnuPOP.Text = "POP"
        Me.mnuPOP.Visible = False
        '
        'POP_caption
        '
        Me.POP_caption.Enabled = False
        Me.POP_caption.Name = "POP_caption"
        Me.POP_caption.Size = New System.Drawing.Size(258, 22)
        Me.POP_caption.Text = "ATTACHE"
        '
        'POP_modifier
        '
        Me.POP_modifier.Name = "POP_modifier"
        Me.POP_modifier.Size = New System.Drawing.Size(258, 22)
        Me.POP_modifier.Text = "Modifier"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(255, 6)
        '
        'POP_OptAff1
        '
        Me.POP_OptAff1.Name = "POP_OptAff1"
        Me.POP_OptAff1.Size = New System.Drawing.Size(258, 22)
        Me.POP_OptAff1.Text = "Affichage - Options1 "
        '
        'POP_OptAff2
        '
        Me.POP_OptAff2.Name = "POP_OptAff2"
        Me.POP_OptAff2.Size = New System.Drawing.Size(258, 22)
        Me.POP_OptAff2.Text = "Affichage - Options2"
        '
        'POP_nul1
        '
        Me.POP_nul1.Name = "POP_nul1"
        Me.POP_nul1.Size = New System.Drawing.Size(255, 6)
        '
        'POP_masquer
        '
        Me.POP_masquer.Name = "POP_masquer"
        Me.POP_masquer.Size = New System.Drawing.Size(258, 22)
        Me.POP_masquer.Text = "#-435#''Masquer"
        '
        'POP_masquerTYP
        '
        Me.POP_masquerTYP.Name = "POP_masquerTYP"
        Me.POP_masquerTYP.Size = New System.Drawing.Size(258, 22)
        Me.POP_masquerTYP.Text = "#-435# #-632#''Masquer type"
        '
        'POP_masquerGRP
        '
        Me.POP_masquerGRP.Name = "POP_masquerGRP"
        Me.POP_masquerGRP.Size = New System.Drawing.Size(258, 22)
        Me.POP_masquerGRP.Text = "#-435# #-631#''masquer grp"
        '
        'POP_masquerDIA
        '
        Me.POP_masquerDIA.Name = "POP_masquerDIA"
        Me.POP_masquerDIA.Size = New System.Drawing.Size(258, 22)
        Me.POP_masquerDIA.Text = "#-435# #-733#''masquer diamétres"
        '
        'POP_masquerCLS
        '
        Me.POP_masquerCLS.Name = "POP_masquerCLS"
        Me.POP_masquerCLS.Size = New System.Drawing.Size(258, 22)
        Me.POP_masquerCLS.Text = "#-435# #-615#''masquer qualité"
        '
        'POP_nul2
        '
        Me.POP_nul2.Name = "POP_nul2"
        Me.POP_nul2.Size = New System.Drawing.Size(255, 6)
        '
        'POP_isoler
        '
        Me.POP_isoler.Name = "POP_isoler"
        Me.POP_isoler.Size = New System.Drawing.Size(258, 22)
        Me.POP_isoler.Text = "#-847#''isoler"
        '
        'POP_isolerTYP
        '
        Me.POP_isolerTYP.Name = "POP_isolerTYP"
        Me.POP_isolerTYP.Size = New System.Drawing.Size(258, 22)
        Me.POP_isolerTYP.Text = "#-847# #-632#''isoler type"
        '
        'POP_isolerGRP
        '
        Me.POP_isolerGRP.Name = "POP_isolerGRP"
        Me.POP_isolerGRP.Size = New System.Drawing.Size(258, 22)
        Me.POP_isolerGRP.Text = "#-847# #-631#''isoler groupe"
        '
        'POP_isolerDIA
        '
        Me.POP_isolerDIA.Name = "POP_isolerDIA"
        Me.POP_isolerDIA.Size = New System.Drawing.Size(258, 22)
        Me.POP_isolerDIA.Text = "#-847# #-733#''isoler diamétres"
        '
        'POP_isolerCLS
        '
        Me.POP_isolerCLS.Name = "POP_isolerCLS"
        Me.POP_isolerCLS.Size = New System.Drawing.Size(258, 22)
        Me.POP_isolerCLS.Text = "#-847# #-615#''isoler qualité"
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar_Panel1})
        Me.StatusBar.Location = New System.Drawing.Point(0, 304)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(868, 22)
        Me.StatusBar.TabIndex = 1
        '
        '_StatusBar_Panel1
        '
        Me._StatusBar_Panel1.AutoSize = False
        Me._StatusBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel1.Name = "_StatusBar_Panel1"
        Me._StatusBar_Panel1.Size = New System.Drawing.Size(853, 22)
        Me._StatusBar_Panel1.Spring = True
        Me._StatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic
        '
        Me.Pic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic.BackColor = System.Drawing.Color.White
        Me.Pic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic.Location = New System.Drawing.Point(1, 55)
        Me.Pic.Name = "Pic"
        Me.Pic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic.Size = New System.Drawing.Size(865, 247)
        Me.Pic.TabIndex = 0
        Me.Pic.TabStop = True
        '
        'imgZoom
        '
        Me.imgZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgZoom.Location = New System.Drawing.Point(368, 27)
        Me.imgZoom.Name = "imgZoom"
        Me.imgZoom.Size = New System.Drawing.Size(25, 25)
        Me.imgZoom.TabIndex = 2
        Me.imgZoom.TabStop = False
        '
        'lbl_S1msg
        '
        Me.lbl_S1msg.AutoSize = True
        Me.lbl_S1msg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_S1msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_S1msg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_S1msg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_S1msg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_S1msg.Location = New System.Drawing.Point(288, 32)
        Me.lbl_S1msg.Name = "lbl_S1msg"
        Me.lbl_S1msg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_S1msg.Size = New System.Drawing.Size(41, 16)
        Me.lbl_S1msg.TabIndex = 2
        Me.lbl_S1msg.Text = "Label1"
        Me.lbl_S1msg.Visible = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(232, 27)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(25, 25)
        Me.imgTRACER.TabIndex = 3
        Me.imgTRACER.TabStop = False
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(136, 27)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 4
        Me.imgNOTE.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(104, 27)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 5
        Me.imgAIDE.TabStop = False
        '
        'imgOUVR
        '
        Me.imgOUVR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVR.Location = New System.Drawing.Point(72, 27)
        Me.imgOUVR.Name = "imgOUVR"
        Me.imgOUVR.Size = New System.Drawing.Size(25, 25)
        Me.imgOUVR.TabIndex = 6
        Me.imgOUVR.TabStop = False
        '
        'imgEXEC
        '
        Me.imgEXEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXEC.Location = New System.Drawing.Point(40, 27)
        Me.imgEXEC.Name = "imgEXEC"
        Me.imgEXEC.Size = New System.Drawing.Size(25, 25)
        Me.imgEXEC.TabIndex = 7
        Me.imgEXEC.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 27)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 8
        Me.imgQUIT.TabStop = False
        '
        'imgREPEAT
        '
        Me.imgREPEAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgREPEAT.Location = New System.Drawing.Point(415, 27)
        Me.imgREPEAT.Name = "imgREPEAT"
        Me.imgREPEAT.Size = New System.Drawing.Size(25, 25)
        Me.imgREPEAT.TabIndex = 10
        Me.imgREPEAT.TabStop = False
        '
        'mnuDrawingPrint
        '
        Me.mnuDrawingPrint.Name = "mnuDrawingPrint"
        Me.mnuDrawingPrint.Size = New System.Drawing.Size(234, 22)
        Me.mnuDrawingPrint.Text = "#-552# #-545#''portal''print"
        '
        'BL_UTI2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(868, 326)
        Me.Controls.Add(Me.imgREPEAT)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Pic)
        Me.Controls.Add(Me.imgZoom)
        Me.Controls.Add(Me.lbl_S1msg)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgOUVR)
        Me.Controls.Add(Me.imgEXEC)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(98, 349)
        Me.MinimizeBox = False
        Me.Name = "BL_UTI2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "UTI2"
        Me.Text = "LIAISON"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        CType(Me.imgZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgREPEAT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
