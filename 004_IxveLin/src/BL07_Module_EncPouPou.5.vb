' Builds the default input data for a beam attachment and reads back the node position of
' attachment 1. BL07_Data_Def first calls BL07_Alloc and clears the study titles. It then fills
' the shared a07_VAL record with defaults for symmetry, bolting, hole rows, the right and left
' plates and the welds, and fills a07_BAR with default beam sections on both sides. pATT later
' reads ATT_info(1) into xass/yass. Because BL07_Data_Def leaves that node set to CST_RIEN,
' calling pATT right after it gives (0, 0).
Partial Module BL07_Module_EncPouPou


    ''' <summary>
    ''' Runs BL07_Alloc before any assignment, so every default below is written after that call and
    ''' is not undone by it.
    ''' </summary>
    Public Sub BL07_Data_Def()
        Dim CARR As Tcar
        Dim Ax1 As String
        Dim NuProf As Short
        Dim PRO As Tprof = Nothing
        BL07_Alloc()
        Etude = "" : TitreStructure = "" : TitreAttache = "" : Noe = 0
        Dim RBedf As Single
        Dim A7RBo1 As t07_RenBouExt
        Dim n As Integer

        ' ----------------------------------------------------------
        ' classe attache
        ' ----------------------------------------------------------
        n = 1
        ' CST_RIEN marks the node coordinates as unset; pATT replaces an unset node with the
        ' origin.
        ATT_info(n).noe_X = CST_RIEN
        ATT_info(n).noe_Y = CST_RIEN
        ATT_info(n).noe_Z = CST_RIEN

        a07_VAL.art91 = 1
        'chanfrein
        '-------------------------
        a07_VAL.RenBouExt_chanfrein = -1 / 2
        a07_VAL.Sym_RenBouExt = True
        '--------------------------------------------------------------------
        ' renfort aile
        '--------------------------------------------------------------------
        a07_VAL.Sym_RenAile = True '30/08/95 pour F$$
        '--------------------------------------------------------------------
        '  DONNEES CONCERNANT LA PLATINE
        '--------------------------------------------------------------------
        '--------------------------------------------------------------------
        ' Platine: valeurs par defaut
        '--------------------------------------------------------------------
        a07_VAL.Sym_Pla = True
        a07_VAL.Sym_Jar = True
        a07_VAL.NbGrpBou = 1
        ' NbGrpBou is 1, so only group 1 is given values here, copied from BL07_GrpBouDEF.
        a07_VAL.GrpBou(1).setFrom(BL07_GrpBouDEF)
        a07_VAL.nberr = 0  ' 09/05/96
        a07_VAL.coef_frot = 0.3
        a07_VAL.LimGdHaut = 2
        a07_VAL.ClasseAttHR = BL06_module_Eclissage.e_ClasseAtt.Courante
        ' With a fallback of -1, a missing CAL.WLD key gives True; only an explicit 0 turns this
        ' off.
        a07_VAL.Calcul_Wld = GCfgInt(nprg, "CAL.WLD", -1) <> 0
        'Option de vérifcation des sections Rdm
        GCfgLstInt(nprg, "CAL.SEC_RDM", "-1 0", a07_VAL.VerifSecRDM, a07_VAL.VerifSecRDM_WithExtStiffeners, 0, 0, 0, 0, 0, 0, 0, 0)
        'contrôle de soudabilité
        a07_VAL.Verif_PLA_soudable = GCfgInt(nprg, "VERIF.PLA_SOUDABLE", 0) <> 0
        'zone protégée
        a07_VAL.AtmosProtégée = False

        'platine, platine: normaliser position
        ' L'utilisation de la variable p1 est codée en dur dans le traitemant associé à BL00_TraiteDonnees   
        ' Si une modification est faite ici il faut absolument l'adapter dans ce traitement !!!

        ' filetage
        a07_VAL.Filetage_NoCis = False

        'File de trous
        a07_VAL.NbFileV = 2
        a07_VAL.FileV_DistInt_ini = 0.08
        a07_VAL.FileV_dIntExt = 0

        a07_VAL.PLaD.numat_ini = numat_S235
        a07_VAL.PLaD.e_ini = 0.015
        a07_VAL.PLaD.b_ini = 0
        ' Written as 15/1000, giving 0.015, the same scale as e_ini; P1_dx below uses the same
        ' size with the opposite sign.
        a07_VAL.PLaD.P0_dx = 15 / 1000.0
        a07_VAL.PLaD.p0.num = 1
        a07_VAL.PLaD.p0.PosH = e_PosH.right
        a07_VAL.PLaD.p0.typ = e07_PA_typ.PA_aile
        a07_VAL.PLaD.p0.PosV = e_PosV.Dessus
        a07_VAL.PLaD.P1_dx = -15 / 1000.0
        a07_VAL.PLaD.p1.num = 99
        a07_VAL.PLaD.p1.PosH = e_PosH.right
        a07_VAL.PLaD.p1.typ = e07_PA_typ.PA_aile
        a07_VAL.PLaD.p1.PosV = e_PosV.Dessous
        'soudure
        a07_VAL.PLaD.WLDf_a = -0.7
        a07_VAL.PLaD.WLDw_a = -0.7
        a07_VAL.PLaD.WLD_numat = S235.nu
        ' The left plate starts from the finished right-plate settings, including dx, thickness
        ' and welds. Only the PosH of both p0 and p1 then changes to left.
        a07_VAL.PLaG = a07_VAL.PLaD
        a07_VAL.PLaG.p0.num = 1
        a07_VAL.PLaG.p0.PosH = e_PosH.left
        a07_VAL.PLaG.p0.typ = e07_PA_typ.PA_aile
        a07_VAL.PLaG.p0.PosV = e_PosV.Dessus
        a07_VAL.PLaG.p1.num = 99
        a07_VAL.PLaG.p1.PosH = e_PosH.left
        a07_VAL.PLaG.p1.typ = e07_PA_typ.PA_aile
        a07_VAL.PLaG.p1.PosV = e_PosV.Dessous
        a07_VAL.Sym_Pla = True
        a07_VAL.Sym_Jar = True
        '--------------------------------------------------------------------
        '  information sur le boulonnage
        '--------------------------------------------------------------------
        DecompCfgStr("BOU", "HR 10.9", False, nprg)
        ' xac(1) and xas(2) are read straight after DecompCfgStr splits the BOU setting, whose
        ' fallback is "HR 10.9", so keep them right after that call.
        a07_VAL.BouFic = xac(1)
        a07_VAL.BouClasse.ClasBou = xas(2)
        a07_VAL.BouDia.diabou = 14
        a07_VAL.BouJeu = CST_RIEN

        '-------------------- Depart de barre: valeurs par defaut
        A7RBo1 = New t07_RenBouExt(0)
        A7RBo1.numat_ini = numat_S235

        ' barre: exposant D
        '-----------------------
        Ax1 = "IPE" : RBedf = 300
        ' CARR, NuProf and PRO are used below as filled by this call for an IPE 300 section.
        Call profcar_metre(Ax1, RBedf, NuProf, CARR, PRO, 0)
        a07_BAR.FinMode = e07_FinPouMode.FinPouMode_PenteLng
        a07_BAR.PouD.TypPou = e07_TypPou.e07_TypPou_Cst
        a07_BAR.PouD.nurev = 0
        a07_BAR.PouD.PENTE = -0.1            'Pente par défaut
        a07_BAR.PouD.numat = nuMatAcier
        a07_BAR.PouD.sec.car = CARR
        a07_BAR.PouD.sec.nuprf = NuProf
        a07_BAR.PouD.sec.pro = PRO
        a07_BAR.PouD.JarretSup.typ = e07_TypJarret.JarretAucun
        a07_BAR.PouD.JarretSup.lng = 1.0
        a07_BAR.PouD.JarretSup.sec.car = CARR
        a07_BAR.PouD.JarretSup.sec.nuprf = NuProf
        a07_BAR.PouD.JarretSup.sec.pro = PRO
        ' The lower item copies the upper one only after its type, length and section are set, so
        ' new upper fields must be assigned above this line.
        a07_BAR.PouD.JarretInf = a07_BAR.PouD.JarretSup
        a07_BAR.PouD.RenAileSup.typ = e07_RenAile_Typ.RenAile_Typ_Ajouter
        a07_BAR.PouD.RenAileSup.e_ini = 0.000
        a07_BAR.PouD.RenAileSup.b_ini = 0.000
        a07_BAR.PouD.RenAileSup.L_ini = 0.000
        a07_BAR.PouD.RenAileSup.l = 0.000
        a07_BAR.PouD.RenAileSup.numat_ini = numat_S235
        ' As with JarretInf, RenAileInf takes every RenAileSup value set above.
        a07_BAR.PouD.RenAileInf = a07_BAR.PouD.RenAileSup
        a07_BAR.PouD.RenBouExtSup.setFrom(A7RBo1)
        a07_BAR.PouD.RenBouExtInf.setFrom(A7RBo1)

        ' barre: exposant G
        '-----------------------
        a07_BAR.ModePouG = 0
        ' PouG is copied from the complete PouD, then only its slope sign flips: -0.1 becomes 0.1.
        a07_BAR.PouG.setFrom(a07_BAR.PouD)
        a07_BAR.PouG.PENTE = 0.1            'Pente par défaut
    End Sub

    Private Sub pATT()
        ' ----------------------------------------------------------
        ' classe attache
        ' ----------------------------------------------------------
        Dim n As Integer
        n = 1
        xass = ATT_info(n).noe_X : yass = ATT_info(n).noe_Y
        ' If either coordinate is unset, both are reset. For example, X = 2.5 with Y = CST_RIEN
        ' gives (0, 0). Both assignments after Then belong to the single-line If.
        If xass = CST_RIEN Or yass = CST_RIEN Then xass = 0.0 : yass = 0.0
    End Sub

End Module
