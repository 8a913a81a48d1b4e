' Reads a bolt-connection definition and its general options from keyword-per-line text files,
' loads stored display and edition settings into module-level globals, and builds a default bolt
' group. Each reader decodes one line or one config entry into the shared xac, xai, xad and xas
' arrays and reads its fields right after, before the next decode call refills them. Most values
' land in the shared a07_VAL record or in A07_ and ED07_ globals. Both file readers stop at a FIN
' keyword or at end of file and report unknown keywords.
Imports IxveLin.CONSTANT
Partial Module BL07_Module_EncPouPou
    ''' <summary>
    ''' Config section name passed to every DecompCfgStr, GCfgInt and GCfgLst call here; only the
    ''' two standard-file names at the end are stored under Prog instead.
    ''' </summary>
    Private Const nprg As String = "ML_ATT07"
#Region "Cfg"

#End Region
    ''' <summary>
    ''' Reads bolt keywords from the already open file nufic until FIN or end of file. On return, l
    ''' holds the text after the first word of the last line read, i the position of its first
    ''' space, and nlf has grown by one per line read, comments and blank lines included.
    ''' </summary>
    Public Sub LectBou(ByRef nufic As Integer, ByRef l As String, ByRef i As Short, ByRef nlf As Integer)
        Dim wcles As String
        Dim wval As String

        While Not EOF(nufic)
            l = LineInput(nufic)
            RemplaceComma(l)
            ' Decoding works on an uppercased, trimmed copy, so the keywords below are matched in
            ' uppercase while l keeps the raw text.
            wcles = UCase(Trim(l))
            wval = " "
            DecompLineInput(wcles, wval)
            l = Trim(l)
            ' Drops the first word: for "DIA 16", i is 4 and l becomes "16"; a line without a
            ' space leaves l empty.
            i = InStr(l, " ")
            If i > 0 Then
                l = Trim(Mid(l, i))
            Else
                l = ""
            End If
            nlf = nlf + 1
            ' The keyword is dispatched only when StrLeft returns False for the first token
            ' against an apostrophe; otherwise the line only counts toward nlf.
            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)
                    Case "DIA"
                        a07_VAL.BouDia.diabou = xai(2)
                    Case "TOL"
                        a07_VAL.BouJeu = xad(2)
                    Case "SYM"
                        ' Any nonzero integer turns symmetry on; only 0 turns it off.
                        a07_VAL.BouSym = xai(2) <> 0
                    Case "FILE_V"
                        ' FILE_V carries three fields in order: the count, the initial inner
                        ' distance, then the inner-to-outer distance.
                        a07_VAL.NbFileV = xai(2)
                        a07_VAL.FileV_DistInt_ini = xad(3)
                        a07_VAL.FileV_dIntExt = xad(4)
                    Case "FICBOU"
                        a07_VAL.BouFic = xac(2)
                    Case "CLSBOU"
                        a07_VAL.BouClasse.ClasBou = xas(2)
                    ' A blank keyword just moves to the next line. FIN stops reading so the caller
                    ' continues from the line after it.
                    Case "" : Continue While
                    Case "FIN"
                        Exit While
                    Case Else
                        ' Message -62 is given the file, the current line count and the keyword;
                        ' reading then goes on with the next line.
                        affmsg(-62, fic, CStr(nlf), xac(1), "")
                End Select
            End If
        End While
    End Sub
    ''' <summary>
    ''' Reads the general section. Unlike LectBou, LectDecode both reads and decodes each line.
    ''' Keywords not listed here are handed to the attachment loader or to the common loader. w
    ''' returns the last such keyword.
    ''' </summary>
    Public Sub LectGEN(ByRef nufic As Integer, ByRef l As String, ByRef i As Short, ByRef nlf As Integer, ByRef NoLoad_All As Short, ByRef w As String, ByRef nuatt As Short)
        While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)

                    Case "OPT.GENBOU"
                        ' Same three fields as the OPT.GENBOU config entry in BL07_Load_Cfg,
                        ' shifted by one because field 1 here is the keyword.
                        A07_OptGenBou_tri = xai(2)
                        A07_SupprBouCollision = xai(3) <> 0
                        A07_EpsBouCollision = xad(4)

                    Case "OPT.MSG"
                        A07_MsgDétailCollision = xai(2) <> 0
                        A07_MsgRappelsConstructifs = xai(3) <> 0

                    Case "DIR_PLA"
                        a07_BAR.dirPLA = xai(2)
                        a07_BAR.angPLA = xad(3)

                    Case "OPT_CAL"
                        a07_VAL.AtmosProtégée = xai(2) <> 0
                        ' Field 3 is not read. A friction value of zero or below, or a missing one
                        ' that decodes as zero, is replaced by 0.3.
                        a07_VAL.coef_frot = xas(4)
                        If a07_VAL.coef_frot <= 0 Then a07_VAL.coef_frot = 0.3
                        a07_VAL.ClasseAttHR = xai(5)
                        ' Any class value other than Soignée or Courante falls back to Courante,
                        ' so later code sees only these two.
                        If a07_VAL.ClasseAttHR <> e_ClasseAtt.Soignée And
                            a07_VAL.ClasseAttHR <> e_ClasseAtt.Courante Then
                            a07_VAL.ClasseAttHR = e_ClasseAtt.Courante
                        End If
                        a07_VAL.LimGdHaut = xai(6)

                    Case "OPT_CAL.WLD"
                        a07_VAL.Calcul_Wld = (xai(2) <> 0)

                    Case "OPT_CAL.SEC_RDM"
                        a07_VAL.VerifSecRDM = xai(2) <> 0
                        a07_VAL.VerifSecRDM_WithExtStiffeners = xai(3) <> 0

                    Case "VERIF.PLA_SOUDABLE"
                        a07_VAL.Verif_PLA_soudable = xai(2) <> 0

                    Case "OPT_CAL.ART91"
                        a07_VAL.art91 = xai(2)

                    Case "XY"
                        ' NoLoad_All is tested with bitwise Not on a Short, so only -1 skips the
                        ' coordinate load; 0 lets it run. The same applies to EFF.
                        If Not NoLoad_All Then BOLERO1.Lire__gen_xy()

                    Case "EFF"
                        If Not NoLoad_All Then Lire__eff(effd)

                    Case "REN_BOU_EXT"
                        a07_VAL.RenBouExt_chanfrein = xad(2)

                    Case "OPT_SYM.REN_BOU_EXT"
                        a07_VAL.Sym_RenBouExt = xai(2) <> 0

                    Case "OPT_SYM.REN_AIL"
                        a07_VAL.Sym_RenAile = xai(2) <> 0

                    Case "OPT_SYM.PLA"
                        a07_VAL.Sym_Pla = xai(2) <> 0

                    Case "OPT_SYM.JAR"
                        a07_VAL.Sym_Jar = xai(2) <> 0

                    Case "" : Continue While
                    Case "FIN"
                        Exit While
                    Case Else
                        w = xac(1)
                        ' Keywords beginning with ATT. go to ATT_Load_INFO with the attachment
                        ' number. Every other unknown keyword is passed to the shared loader for
                        ' the Enc_PouPou joint type.
                        If wStrLeft(w, "ATT.") Then
                            ATT_Load_INFO(w, nuatt)
                        Else
                            BL_LoadGen_Cmn(NoLoad_All, e_JType.Enc_PouPou)
                        End If

                End Select
            End If
        End While
    End Sub
    ''' <summary>
    ''' Reads back what BL07_Recu_PA writes for the view key (section nprg, keys OptAff_key.PA_*).
    ''' </summary>
    Private Sub BL07_Load_Cfg_AffPA(ByRef key As String, ByRef affPA As t07_AffPA)
        ' Four flags; the default turns only PlanD on.
        DecompCfgStr("OptAff_" & key & ".PA_Plans", "0 0 -1 0", False, nprg)
        affPA.PlanJ = xai(1) <> 0
        affPA.PlanG = xai(2) <> 0
        affPA.PlanD = xai(3) <> 0
        affPA.Used = xai(4) <> 0

        ' Seven flags; the default turns on Aile, AxePou and pla.
        DecompCfgStr("OptAff_" & key & ".PA_LIN", "-1 0 -1 -1 0 0 0", False, nprg)
        affPA.Aile = xai(1) <> 0
        affPA.AxeAile = xai(2) <> 0
        affPA.AxePou = xai(3) <> 0
        affPA.pla = xai(4) <> 0
        affPA.pou = xai(5) <> 0
        affPA.bou = xai(6) <> 0
        affPA.Epure = xai(7) <> 0

        DecompCfgStr("OptAff_" & key & ".PA_TXT", "", False, nprg)
        affPA.nu = xai(1) <> 0
        affPA.xg = xai(2) <> 0
        affPA.yg = xai(3) <> 0
        affPA.xl = xai(4) <> 0
        affPA.nuAILE = xai(5) <> 0
        affPA.dimAILE = xai(6) <> 0
    End Sub
    Public Sub BL07_Load_Cfg()
        Dim wfic As String

        ' Display names indexed by repartition mode. The count is one past LstX, so five names
        ' give a count of 5 when the modes run from 0 to 4.
        A07_LstRepartMode(e07_Bou_RepartMode.a07_BouRepartMode_DistCst) = "DistCst"
        A07_LstRepartMode(e07_Bou_RepartMode.a07_BouRepartMode_NbBou) = "NbBou"
        A07_LstRepartMode(e07_Bou_RepartMode.a07_BouRepartMode_DistMax) = "DistMax"
        A07_LstRepartMode(e07_Bou_RepartMode.a07_BouRepartMode_LstDist) = "LstDist"
        A07_LstRepartMode(e07_Bou_RepartMode.a07_BouRepartMode_LstX) = "LstX"
        A07_NbRepartMode = e07_Bou_RepartMode.a07_BouRepartMode_LstX + 1

        ' Each setting is read as an integer and, for flags, converted by testing it against zero;
        ' -1 defaults mean on.
        DecompCfgStr("ED_TAB.GRPBOU", -1, False, nprg)
        ED07_grpbou = xai(1)

        DecompCfgStr("ED_WLD", "", False, nprg)
        ED07_WLD = xai(1) <> 0

        DecompCfgStr("ED_PIV", "", False, nprg)
        ED07_Pivots = xai(1) <> 0

        DecompCfgStr("ED_RES.RECAP", "-1", False, nprg)
        ED07_ResRecap = xai(1) <> 0

        DecompCfgStr("ED_VBOU", "", False, nprg)
        ED07_vbou = xai(1) <> 0

        '........................................................................................tableaux
        DecompCfgStr("ED_TABBOU1", -1, False, nprg)
        ED07_tabbou1 = xai(1) <> 0
        DecompCfgStr("ED_TABBOU1.NOTA", "", False, nprg)
        ED07_TabBou1_Notas = xai(1) <> 0
        DecompCfgStr("ED_TABBOU2", -1, False, nprg)
        ED07_tabbou2 = xai(1) <> 0
        DecompCfgStr("ED_TABBOU2.NOTA", "", False, nprg)
        ED07_TabBou2_Notas = xai(1) <> 0
        DecompCfgStr("ED_TABBOU3", -1, False, nprg)
        ED07_tabbou3 = xai(1) <> 0
        DecompCfgStr("ED_TABBOU3.NOTA", "", False, nprg)
        ED07_TabBou3_Notas = xai(1) <> 0

        DecompCfgStr("ED_TABBOU1.COL", "-1 -1 -1 -1  0 0 0", False, nprg)
        ED07_tabbou1_XL = xai(1) <> 0
        ED07_tabbou1_pb = xai(2) <> 0
        ED07_tabbou1_grp = xai(3) <> 0
        ED07_tabbou1_nuPA = xai(4) <> 0
        ED07_tabbou1_XPlaSUP = xai(5) <> 0
        ED07_tabbou1_XPlaINF = xai(6) <> 0
        ED07_tabbou1_XPivSUP = xai(7) <> 0
        ED07_tabbou1_XPivINF = xai(8) <> 0

        DecompCfgStr("ED_TABBOU2.COL0", "-1 -1", False, nprg)
        ED07_tabbou2_DINF_nubou = xai(1) <> 0
        ED07_tabbou2_DINF_nugrp = xai(2) <> 0

        ' Nine column flags for table 2 in list order. The default turns on type, XPiv, N1ini,
        ' N1F0 and N1cal and leaves N1F1, N1F2, reduc and MZcal off.
        GCfgLstInt(nprg, "ED_TABBOU2.COL", "-1 -1 -1 -1  0 0 0 -1 0",
                   ED07_tabbou2_DINF_type, ED07_tabbou2_DINF_XPiv, ED07_tabbou2_DINF_N1ini,
                   ED07_tabbou2_DINF_N1F0, ED07_tabbou2_DINF_N1F1, ED07_tabbou2_DINF_N1F2, ED07_tabbou2_DINF_reduc,
                   ED07_tabbou2_DINF_N1cal, ED07_tabbou2_DINF_MZcal, 0)

        DecompCfgStr("ED_TABBOU3.COL0", "-1 -1", False, nprg)
        ED07_tabbou3_DSUP_nubou = xai(1) <> 0
        ED07_tabbou3_DSUP_nugrp = xai(2) <> 0
        ' Same layout and defaults as table 2, applied to the table 3 columns.
        GCfgLstInt(nprg, "ED_TABBOU3.COL", "-1 -1 -1 -1  0 0 0 -1 0",
                   ED07_tabbou3_DSUP_type, ED07_tabbou3_DSUP_xPiv, ED07_tabbou3_DSUP_N1ini, ED07_tabbou3_DSUP_N1F0,
                   ED07_tabbou3_DSUP_N1F1, ED07_tabbou3_DSUP_N1F2, ED07_tabbou3_DSUP_reduc, ED07_tabbou3_DSUP_N1cal, ED07_tabbou3_DSUP_MZcal, 0)


        DecompCfgStr("ED_TAB.PA", "", False, nprg)
        ED07_tabPA = xai(1)
        DecompCfgStr("ED_PA_XPIV", "-1 -1", False, nprg)
        ED07_PA_colXpivINF = xai(1) <> 0
        ED07_PA_colXpivSUP = xai(2) <> 0
        DecompCfgStr("ED_SECPLA", "-1 0", False, nprg)
        ED07_SecPlaD = xai(1)
        ED07_SecPlag = xai(2)
        DecompCfgStr("ED_D.MINMAX", "", False, nprg)
        ED07_DistMinMax = xai(1) <> 0

        '===================================================================================OPTIONS
        DecompCfgStr("OPT.GENBOU", "", False, nprg)
        A07_OptGenBou_tri = xai(1)
        A07_SupprBouCollision = xai(2) <> 0
        A07_EpsBouCollision = xad(3)
        GCfgLstBln(nprg, "OPT.MSG", "-1 -1", A07_MsgDétailCollision, A07_MsgRappelsConstructifs, False, False, False, False, False)
        GCfgLstBln(nprg, "OPT.STD", "0", A07_Haunch_in_StandardFiles, False, False, False, False, False, False)

        With a07_VAL
            .Calcul_Wld = GCfgInt(nprg, "CAL.WLD", -1) <> 0
            GCfgLstInt(nprg, "CAL.SEC_RDM", "-1 0", .VerifSecRDM, .VerifSecRDM_WithExtStiffeners, 0, 0, 0, 0, 0, 0, 0, 0)
            .Verif_PLA_soudable = (GCfgInt(nprg, "VERIF.PLA_SOUDABLE", 0) <> 0)
        End With

        ' The default is built from the current friction value, so a value already read from a
        ' file is kept when the config has no entry. The same 0.3 floor as in LectGEN applies, and
        ' LimGdHaut defaults to 2.
        DecompCfgStr("OPT.CAL", "0 " & a07_VAL.coef_frot & " 2", False, nprg)
        a07_VAL.coef_frot = xas(2)
        If a07_VAL.coef_frot <= 0 Then a07_VAL.coef_frot = 0.3
        a07_VAL.LimGdHaut = xai(3)

        ' Default made from the current bolt file and class, so an absent entry leaves them
        ' unchanged.
        DecompCfgStr("BOU", a07_VAL.BouFic & " " & a07_VAL.BouClasse.ClasBou, False, nprg)
        a07_VAL.BouFic = xac(1)
        a07_VAL.BouClasse.ClasBou = xas(2)
        '===================================================================================AFFICHAGE

        DecompCfgStr("AFF.PA", "", False, nprg)
        A07_AffPointAccroch = xai(1)
        DecompCfgStr("AFF.NOERR_POUG", "-1", False, nprg)
        A07_NoErrPouG = xai(1) <> 0
        DecompCfgStr("OptAff_Plat.Cot_Debords", "-1 -1 -1 -1", False, nprg)
        A07_Pla_Debordsup_Cot = xai(1)
        A07_Pla_Debordinf_Cot = xai(2)

        ' One record per view, indexed 0 to 2; the edition settings go to a separate record.
        BL07_Load_Cfg_AffPA("Elev", A07_AffPA(0))
        BL07_Load_Cfg_AffPA("Plat", A07_AffPA(1))
        BL07_Load_Cfg_AffPA("Pers", A07_AffPA(2))
        BL07_Load_Cfg_AffPA("Edit", A07_edPA)
        DecompCfgStr("OptAff_Elev.BOU", "-1 -1 -1", False, nprg)
        A07_ElevBou_axes = xai(1)
        A07_ElevBou_trous = xai(2)
        A07_ElevBou_Cotations = xai(3)

        DecompCfgStr("OptAff_Nota.D_BOU", "", False, nprg)
        BL07_NotasBOU_D_MzSup = xai(1) <> 0
        BL07_NotasBOU_D_Mzinf = xai(2) <> 0
        BL07_NotasBOU_D_nx = xai(3) <> 0

        DecompCfgStr("OptAff_Nota.G_BOU", "", False, nprg)
        BL07_NotasBOU_G_MzSup = xai(1) <> 0
        BL07_NotasBOU_G_Mzinf = xai(2) <> 0
        BL07_NotasBOU_G_nx = xai(3) <> 0


        BL_GRAPH.OptAffAtt_Gcfg(e_JType.Enc_PouPou)

        wfic = "Faitages"
        ' Offers "Faitages" as the default only when that .BLF07 file exists in dSTANDARD;
        ' otherwise the default is empty. The stored setting, when present, takes precedence
        ' either way.
        If Not My.Computer.FileSystem.FileExists(dSTANDARD & wfic & ".BLF07") Then wfic = ""
        UTI2_A07_Fic_Faitages = GCfgStr(Prog, "UTI2_A07_FIC.FAITAGES", wfic, False)

        wfic = "Autres"
        If Not My.Computer.FileSystem.FileExists(dSTANDARD & wfic & ".BLF07") Then wfic = ""
        UTI2_A07_Fic_Autres = GCfgStr(Prog, "UTI2_A07_FIC.AUTRES", wfic, False)
    End Sub

    ''' <summary>
    ''' Builds a new group in DistMax mode with both spacings at 0.1 and two bolts, spanning from a
    ''' point on flange 2 to a point on flange 1.
    ''' </summary>
    Public Function BL07_GrpBouDEF() As t07_GrpBou

        Dim grpBou As New t07_GrpBou(0)
        With grpBou
            .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_DistMax
            .DistMax = 0.1
            .dist = 0.1
            .NbBou = 2

            .Origine = 0
            ' Start point: upper side, right, of PA_aile 2, shifted by +0.03.
            .P0_dx = 0.03
            .p0.typ = e07_PA_typ.PA_aile
            .p0.PosV = e_PosV.Dessus
            .p0.num = 2
            .p0.PosH = e_PosH.right
            ' End point: lower side, right, of PA_aile 1, shifted by -0.03, the mirror of the
            ' start offset.
            .P1_dx = -0.03
            .p1.typ = e07_PA_typ.PA_aile
            .p1.PosV = e_PosV.Dessous
            .p1.num = 1
            .p1.PosH = e_PosH.right

        End With

        Return grpBou

    End Function

End Module
