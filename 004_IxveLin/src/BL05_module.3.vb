' Loads a tube-joint data file into the shared don5 record, sets that record's defaults, and reads
' the module's display and default options from configuration. BL05_Load opens the file, reads a
' header line and a title, then hands each keyword section to a reader (LecPrim, LecPlatine,
' Opt_cal and others). Each reader calls LectDecode once per line, takes its values from xac, xai,
' xas or xad by position, and returns on "FIN". BL5_Init takes its plate defaults from the O5_
' values that BL05_Data_Def reads from configuration, so those defaults match the configuration
' only after BL05_Data_Def has run. After reading, BL05_Load bounds the stiffener count, records
' the file name and runs the calculation unless NoLoadAll is set.
Partial Module BL05_module
    'Vérifié le 12/12/2006


    Private Sub LecPrim(ByRef NoLoadAll As Boolean, ByRef nufic As Short)
        ' Each pass decodes one line, and token 1 is the keyword. With NoLoadAll only the gusset
        ' line is applied, so the member's material, rotation, angle, section and forces are left
        ' as they are.
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "GOUSSET"
                    don5.gous_e = xad(2)
                    don5.Plat_numat = xai(3)
                    don5.gous_asoud_ini = xad(4)
                Case "MAT"
                    If Not NoLoadAll Then
                        ' The material is found by the name in token 2.
                        don5.prim_numat = NuMaterio(xac(2), False, -2147484)
                    End If
                Case "TOURNE_SEC"
                    If Not NoLoadAll Then
                        don5.prim_tourne = xai(2) <> 0
                    End If
                ' These numbering keywords are accepted and ignored, so they do not reach the
                ' unknown-keyword message.
                Case "NUM_PRIM", "NUM_MEMB1", "NUM_MONT", "NUM_MEMB2"
                Case "ANGLE"
                    If Not NoLoadAll Then
                        don5.prim_angle = xas(2)
                    End If
                Case "SECTION"
                    If Not NoLoadAll Then
                        LoadSec_mm(don5.prim_section, "", 0, 2)
                    End If
                Case "EFF"
                    If Not NoLoadAll Then
                        Lire__eff(effg)
                    End If
                Case ""
                Case "FIN"
                    Exit Do
                ' An unknown keyword shows message -62 with the file name and the keyword, and
                ' reading goes on with the next line.
                Case Else
                    affmsg(-62, fic, "", xac(1), "")
            End Select
        Loop
    End Sub

    Private Sub LecPlatine(ByRef NoLoadAll As Boolean, ByRef nufic As Short)
        Dim i As Short
        ' This flag is cleared even under NoLoadAll, so it ends True only when a TETE_POTEAU line
        ' is read without NoLoadAll.
        don5.Poteau_Coupe = False
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "TETE_POTEAU"
                    If Not NoLoadAll Then
                        don5.Poteau_Coupe = True
                    End If
                Case "DIM"
                    ' Plate dimensions, bolts, stiffeners and gussets are read whatever NoLoadAll
                    ' is.
                    don5.Plat_E_ini = xas(2)
                    don5.Plat_B_ini = xas(3)
                    don5.Plat_H_ini = xas(4)
                    don5.Plat_numat = xai(5)
                Case "DEBORD"
                    don5.Plat_débord_sup = xas(2)
                    don5.Plat_débord_inf = xas(3)
                Case "BOU_1"
                    don5.bou_cls = xas(2)
                    don5.BOU_Dia = xas(3)
                    don5.Bou_dy_ini = xas(4)
                Case "BOU_2"
                    don5.bou_pinf_ini = xas(2)
                    don5.bou_psup_ini = xas(3)
                Case "RAID_POT"
                    ' Each RAID_ keyword fills its own stiffener record from tokens 2 to 5 of the
                    ' line just decoded.
                    BL05_Load_Raid(don5.RaidPot)
                Case "RAID_PLA_SUP"
                    BL05_Load_Raid(don5.RaidPlaSup)
                Case "RAID_PLA_INF"
                    BL05_Load_Raid(don5.RaidPlaInf)
                Case "RAID_PLA_BOU_CENTR"
                    BL05_Load_Raid(don5.RaidPlaBouCent)
                Case "RAID_POT_BOU_CENTR"
                    BL05_Load_Raid(don5.RaidPotBouCent)
                Case "POS_RAID"
                    don5.PosRaidPlaInf = xas(2)
                    don5.PosRaidPlaSup = xas(3)
                    don5.PosRaidPotInf = xas(4)
                    don5.PosRaidPotSup = xas(5)
                    don5.NRaidPot = xai(6)
                Case "GOUSSET"
                    don5.gous_e = xas(2)
                    don5.gous_b_ini = xas(3)
                    don5.gous_asoud_ini = xas(4)
                Case "G_COIN_SUP"
                    don5.G_Coin_sup_x = xas(2)
                    don5.G_Coin_sup_y = xas(3)
                Case "G_COIN_INF"
                    don5.G_Coin_inf_x = xas(2)
                    don5.G_Coin_inf_y = xas(3)
                Case "BOU_CNTR"
                    don5.bou_centraux_ajust = xai(2)
                    don5.bou_centraux_nb = xai(3)
                    don5.bou_centraux_dx = xas(4)
                Case "BOU_CNTR_DIST"
                    ' Distances start at token 2 and go into entries 1 upward. The loop stops
                    ' before the index reaches the array's upper bound, so with an upper bound of
                    ' 10 at most entries 1 to 9 are filled, and extra tokens are dropped.
                    For i = 1 To xi - 1
                        If i >= UBound(don5.bou_centraux_dist, 1) Then Exit For
                        don5.bou_centraux_dist(i) = xas(i + 1)
                    Next
                Case ""
                Case "FIN"
                    Exit Do
                Case Else
                    affmsg(-62, fic, "", xac(1), "")
            End Select
        Loop
    End Sub

    Private Sub Opt_cal(ByRef nufic As Short)
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            ' Only NOETUB_OPT_CALCUL is used here. Other keywords are skipped without a message
            ' because there is no Case Else.
            Select Case xac(1)
                Case "NOETUB_OPT_CALCUL"
                    BL5_OptCal_NoVerifElément = xai(2)
                Case ""
                Case "FIN"
                    Exit Do
            End Select
        Loop
    End Sub

    Public Sub BL05_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoadAll As Boolean = False)
        Dim version As Single
        Dim nErrCmb, nbDiagLus As Short
        Dim chemin As String
        Dim donVide As t_don5
        Dim ext As String
        Dim prog As String = ""
        Dim dateVer As String = ""
        donVide = New t_don5(0)
        chemin = ""
        Dim nuDiag, nufic As Short
        Dim lecteur As String = ""
        ext = ""

        ' A missing file returns before any state or the cursor is changed.
        If Not FichierExiste(f, True) Then Exit Sub
        init_données_prog(True, False)
        BL5_Init(1, e5_typatt.e5_att_plat_faitage, False, True)
        ' BL5_Init runs with form 1, no redraw and a full reset, and then don5 is replaced by the
        ' record built from New t_don5(0). Fields that the file does not set therefore keep that
        ' record's values, not BL5_Init's.
        don5 = donVide
        ATT_typ = e_JType.Tube
        SetCurrentCursor(Cursors.WaitCursor)
        ' The outer Try puts the default cursor back even if reading, name handling or the
        ' calculation throws.
        Try
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' The inner Try closes the file before the name handling and the calculation, and also
        ' when a reader throws.
        Try
        InputLine1(nufic, prog, dateVer, version)
        ' The diagonal angle mode starts as local before the sections are read.
        don5.mode_angle_diag = e_mode_angle.local
        Input(nufic, TitreAttache)
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "GEN"
                    LectGEN(NoLoadAll, nufic)
                ' This is a string range from "DIAG_1" to "DIAG_2", and the last character of the
                ' keyword gives the diagonal number, 1 or 2.
                Case "DIAG_" & 1 To "DIAG_" & 2
                    nuDiag = CShort(Right(xac(1), 1))
                    LecDiag(NoLoadAll, nufic, nuDiag, nbDiagLus)
                Case "PRIM", "MONT", "MONTANT"
                    LecPrim(NoLoadAll, nufic)
                Case "PLATINE"
                    LecPlatine(NoLoadAll, nufic)
                Case "CMB"
                    ' Under NoLoadAll the combination lines are skipped up to their "FIN", so the
                    ' main loop picks up again at the next section keyword.
                    If Not NoLoadAll Then
                        CBU_InputFile(nufic, nErrCmb)
                    Else
                        PasserLignes_JusquA(nufic, "FIN")
                    End If
                Case "CBA"
                    If Not NoLoadAll Then
                        CmbAuto_InputFile(nufic)
                    Else
                        PasserLignes_JusquA(nufic, "FIN")
                    End If
                Case "OPT_CAL"
                    ' Calculation options are read even under NoLoadAll.
                    Opt_cal(nufic)
                Case ""
            End Select
        Loop
        ' A stiffener count below 1 takes the number of diagonals, for example 0 becomes 2 when
        ' nbre_diag is 2. Anything above 2 is cut to 2, so 3 becomes 2.
        If don5.NRaidPot < 1 Then don5.NRaidPot = don5.nbre_diag
        If don5.NRaidPot > 2 Then don5.NRaidPot = 2
        ' Errors counted while reading the combinations are reported once, as a single count.
        If nErrCmb > 0 Then
            affmsg(-300, CStr(nErrCmb), "", "", "")
        End If
        Finally
            FileClose(nufic)
        End Try

        ' Only files ending in .BLF05 or .BL5 become the current file and are split into drive,
        ' path, name and extension.
        If StrRight(f, ".BLF05", False) Or StrRight(f, ".BL5", False) Then
            fic = f
            DecompNomFic(f, lecteur, chemin, ficref, ext)
            If MnuDer_FicBLF Then
                saveder(f)
                maincaption(f)
                ' The folder is saved as the working folder only when the drive is not A: or B:
                ' and the path is not under dSTANDARD.
                If lecteur <> "A:" And lecteur <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    disc = lecteur & chemin
                    savDisc("")
                End If
            End If
        End If
        If Not NoLoadAll Then
            ' The calculation runs only after a full load, and NoLoadAll skips it.
            BL05_calcul(Nothing)
        End If
        Finally
            SetCurrentCursor(Cursors.Default)
        End Try
    End Sub

    ''' <summary>
    ''' This reads tokens 2 to 5 of the line LectDecode decoded last, so it must be called right
    ''' after the RAID line is decoded.
    ''' </summary>
    Public Sub BL05_Load_Raid(ByRef r As t5_raid)
        r.e = xas(2)
        r.b_ini = xas(3)
        r.H_ini = xas(4)
        r.asoud_ini = xas(5)
    End Sub

    Public Sub BL5_Init(ByRef form_memb As Short, Optional ByRef TypAtt As e5_typatt = e5_typatt.e5_att_plat_faitage, Optional ByRef fRedess As Boolean = True, Optional ByRef ResetAll As Boolean = True)
        Dim secDiag, secPrim As t_section
        Dim tourne As Boolean

        ' ResetAll reinitialises the program data before the defaults below are set.
        If ResetAll Then
            init_données_prog(True, False)
        End If
        ATT_typ = e_JType.Tube
        uLong_Renamed = 0.001

        ' form_memb picks the sections. Form 1 gives an HEA 100 member with CAR 70 diagonals, form
        ' 3 gives a REC 100 member turned with CAR 70 diagonals, and form 4 gives RON 102 and RON
        ' 76. Any other value shows a message and leaves both sections as declared.
        Select Case form_memb
            Case 1
                profcar_mm("HEA", 100, secPrim.nuprf, secPrim.car, secPrim.pro, 0)
                profcar_mm("CAR", 70, secDiag.nuprf, secDiag.car, secDiag.pro, 0)
            Case 3
                profcar_mm("REC", 100, secPrim.nuprf, secPrim.car, secPrim.pro, 0)
                tourne = True
                profcar_mm("CAR", 70, secDiag.nuprf, secDiag.car, secDiag.pro, 0)
            Case 4
                profcar_mm("RON", 102, secPrim.nuprf, secPrim.car, secPrim.pro, 0)
                profcar_mm("RON", 76, secDiag.nuprf, secDiag.car, secDiag.pro, 0)
            Case Else
                MsgBox("section membrure non prévue")
        End Select

        don5.excentr = 0
        don5.RaidPlaSup.e = 0
        don5.RaidPlaInf.e = 0
        don5.RaidPlaBouCent.e = 0
        don5.RaidPotBouCent.e = 0
        don5.PosRaidPlaInf = 0
        don5.PosRaidPlaSup = 0
        don5.PosRaidPotInf = 0
        don5.PosRaidPotSup = 0
        don5.mode_angle_diag = e_mode_angle.local
        don5.Plat_numat = 0
        don5.TypAtt = TypAtt
        don5.TypPla = e5_typpla.PlatRect
        don5.Plat_B_ini = 0
        don5.Plat_E_ini = 10
        don5.RaidPot.e = 10
        don5.RaidPot.H_ini = 0
        don5.RaidPot.asoud_ini = -0.7
        don5.NRaidPot = 2
        don5.Plat_débord_inf = 50
        don5.Plat_débord_sup = 50
        don5.bou_psup_ini = -1.5
        don5.bou_pinf_ini = -1.5
        don5.bou_centraux_nb = 0
        don5.bou_centraux_ajust = e_alignt_vertical.MILIEU
        don5.bou_centraux_dx = 0
        don5.Poteau_Coupe = True
        don5.bou_cls = 8.8
        don5.BOU_Dia = 12
        don5.prim_section = secPrim
        don5.prim_numat = nuMatAcier
        don5.diag(1).numat = nuMatAcier
        don5.diag(2).numat = nuMatAcier
        don5.Soud_numat = NuMaterio("E36", False, -2147484)
        don5.nbre_diag = 2

        ' Both plate types use one diagonal and the plate, gusset and bolt defaults read by
        ' BL05_Data_Def. The faîtage type and the poteau type each take their own set of values.
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_poteau, e5_typatt.e5_att_plat_faitage
                don5.nbre_diag = 1
                don5.prim_angle = 90
                don5.Plat_numat = O5_nuMatDef_PlatRect
                don5.gous_e = 0
                don5.gous_b_ini = -2
                don5.G_Coin_inf_x = 0
                don5.G_Coin_sup_x = 0
                don5.bou_cls = O5Plat_Bou_Cls
                If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
                    don5.Plat_E_ini = O5_EDef_Plat_Fai
                    don5.Plat_B_ini = O5_BDef_Plat_Fai
                    don5.gous_e = O5_EGDef_Plat_Fai
                    don5.gous_b_ini = O5_BGDef_Plat_Fai
                    don5.G_Coin_inf_x = O5_GCoinInfDef_Plat_Fai
                    don5.G_Coin_inf_y = 0
                    don5.G_Coin_sup_x = O5_GCoinSupDef_Plat_Fai
                    don5.G_Coin_sup_y = 0
                    don5.BOU_Dia = O5PlatFai_Bou_Dia
                Else
                    don5.Plat_E_ini = O5_EDef_Plat_Pot
                    don5.Plat_B_ini = O5_BDef_Plat_Pot
                    don5.gous_e = O5_EGDef_Plat_Pot
                    don5.gous_b_ini = O5_BGDef_Plat_Pot
                    don5.G_Coin_inf_x = O5_GCoinInfDef_Plat_Pot
                    don5.G_Coin_inf_y = 0
                    don5.G_Coin_sup_x = O5_GCoinSupDef_Plat_Pot
                    don5.G_Coin_sup_y = 0
                    don5.BOU_Dia = O5PlatPot_Bou_Dia
                End If
                don5.gous_asoud_ini = -0.7
        End Select

        don5.prim_tourne = tourne
        With don5.diag(1)
            .angle = 45
            .section = secDiag
            .tourne = False
        End With
        ' The second diagonal starts as a copy of the first, and then only its angle is changed to
        ' 135.
        don5.diag(2) = don5.diag(1)
        don5.diag(2).angle = 135

        ' For plate types this step overrides the values above. The joint ends with two diagonals
        ' at global angles -10 and -50, and the second diagonal gets a CAR 50 section.
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_poteau, e5_typatt.e5_att_plat_faitage
                don5.prim_angle = 90
                don5.nbre_diag = 2
                don5.mode_angle_diag = e_mode_angle._global
                don5.diag(1).angle = -10
                With don5.diag(2)
                    .angle = -50
                    profcar_mm("CAR", 50, .section.nuprf, .section.car, .section.pro, 0)
                End With
        End Select

        If fRedess Then
            ' The view is zoomed only when fRedess is set.
            cmdZoom(0, False)
        End If
    End Sub

    Public Sub BL05_Load_Cfg()
        OptAffAtt_Gcfg(e_JType.Tube)
        ' Each DecompCfgStr reads one named configuration entry, or its default string, into xai
        ' and xas, and values are then taken by position. For example, OPT_ED_RES with its default
        ' "-1 -1 0" gives -1, -1 and 0 for the first three options.
        DecompCfgStr("OPT_ED_RES", "-1 -1 0", False, nprg)
        BL5_EdRes_EffMaxElt = xai(1)
        O5_EdRes_Recap = xai(2)
        BL5_EdRes_Calcul = xai(3)
        BL5_EdRes_EffMaxCmb = xai(4)

        ' The extra spaces in this default still give four -1 flags.
        DecompCfgStr("OPT_AFF", "-1 -1 -1    -1", False, nprg)
        BL5_affsec_diag = xai(1)
        BL5_affsec_memb = xai(2)
        BL5_Aff_TxTrv = xai(3)
        BL5_Aff_ElevPlat = xai(4)

        DecompCfgStr("OPT_AFF2", "100 100 100", False, nprg)
        BL5_D_SecDiag = xas(1)
        BL5_D_SecMemb = xas(2)
        BL5_D_ElevPla = xas(3)

        DecompCfgStr("OPT_AFF3", "-1 -1", False, nprg)
        BL5_AffMemb_NomSec = xai(1)
        BL5_AffDiag_NomSec = xai(2)

        DecompCfgStr("OPT_AFF_COTA", "40 -1 -1", False, nprg)
        BL5_Cot_Dist = xas(1)
        BL5_COT_BOU = xai(2)
        BL5_COT_PLA = xai(3)

        ' This reads whether a default file is used, and its name, for this joint family.
        Load_DefaultFile_Names("MELODY_ATTACHES_TUBES", O5_UseDefaultFile, O5_DefaultFileName)
    End Sub

    Public Sub BL05_Data_Def()
        Dim i As Short
        don5 = New t_don5(0)
        res5 = New t_res5(0)
        res5.memb = New t_barre_treillis(0)
        res5.ResRuineMemb = New t_res_ruine(0)
        ' The result arrays run from 0 to MAX5_NDIAG, and each element is built separately.
        For i = 0 To MAX5_NDIAG
            res5.barre(i) = New t_barre_treillis(0)
            res5.ResRuineBarre(i) = New t_res_ruine(0)
        Next
        ' This resizes the per-combination arrays to MAXMAX and builds each R5max entry in the
        ' next line.
        ReDim R5max(MAXMAX), lstcmb(MAXMAX), CodeCas(MAXMAX), ef5(MAXMAX, 3), exc(80, 3), excMAX(5, 3)
        For i = 0 To MAXMAX : R5max(i) = New t_R5max(0) : Next
        ReDim lng_bar(MAX5_NDIAG), LD_axe(MAX5_NDIAG), LD_axe_trv(MAX5_NDIAG), ang_diag_prim(MAX5_NDIAG)
        ReDim ang_diag_global(MAX5_NDIAG), sgn_yl(MAX5_NDIAG), yl_mat(MAX5_NDIAG)

        DecompCfgStr("OPT_CALCUL", "", False, nprg)
        BL5_OptCal_NoVerifElément = xai(1)

        ' Only the second token of DEFAUT is used, which gives a nut-to-weld clearance of 5 by
        ' default.
        DecompCfgStr("DEFAUT", "0 5", False, nprg)
        O5_jeu_ecrou_soud = xas(2)

        ' The default plate material is read as a number, which defaults to numat_S235.
        DecompCfgStr("DEFAUT_PLAT", CStr(numat_S235), False, nprg)
        O5_nuMatDef_PlatRect = xai(1)

        ' Each pair of plate defaults gives the thickness first and the width second.
        DecompCfgStr("DEFAUT_PLAT_POT", "20 0", False, nprg)
        O5_EDef_Plat_Pot = xas(1)
        O5_BDef_Plat_Pot = xas(2)

        DecompCfgStr("DEFAUT_PLAT_FAI", "15", False, nprg)
        O5_EDef_Plat_Fai = xas(1)
        O5_BDef_Plat_Fai = xas(2)

        ' The gusset defaults are thickness, width, upper corner and lower corner, in that order,
        ' and BL5_Init uses them for plate joints.
        DecompCfgStr("DEFAUT_PLAT_POT_GOUS", "0 -1 20 20", False, nprg)
        O5_EGDef_Plat_Pot = xas(1)
        O5_BGDef_Plat_Pot = xas(2)
        O5_GCoinSupDef_Plat_Pot = xas(3)
        O5_GCoinInfDef_Plat_Pot = xas(4)

        DecompCfgStr("DEFAUT_PLAT_FAI_GOUS", "0 -1 20 20", False, nprg)
        O5_EGDef_Plat_Fai = xas(1)
        O5_BGDef_Plat_Fai = xas(2)
        O5_GCoinSupDef_Plat_Fai = xas(3)
        O5_GCoinInfDef_Plat_Fai = xas(4)

        ' The bolt class and diameters default to 8.8, 12 for poteau plates and 18 for faîtage
        ' plates.
        DecompCfgStr("DEFAUT_BOU_PLAT", CStr(8.8), False, nprg)
        O5Plat_Bou_Cls = xas(1)

        DecompCfgStr("DEFAUT_BOU_PLAT_POT", CStr(12), False, nprg)
        O5PlatPot_Bou_Dia = xas(1)

        DecompCfgStr("DEFAUT_BOU_PLAT_FAI", CStr(18), False, nprg)
        O5PlatFai_Bou_Dia = xas(1)
    End Sub

    Public Function BL5_TitreHaut_cartouche() As String
        Dim titre As String = ""
        ' The title is " Noeud n" when node number Noe is positive and empty otherwise.
        If Noe > 0 Then
            titre = " Noeud " & CStr(Noe)
        End If
        BL5_TitreHaut_cartouche = titre
    End Function

End Module
