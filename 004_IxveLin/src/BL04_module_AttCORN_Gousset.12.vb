Partial Module BL04_module_AttCORN_Gousset

    ' An option the forms write as a number (-1/0) or as a Boolean text (True/False).
    Private Function CfgBool(ByVal s As String) As Boolean
        CfgBool = (UCase(Trim(s)) = "TRUE") Or (Val(s) <> 0)
    End Function

    ''' <summary>
    ''' Default data of the gusset joint, before a file, the link file or BL4_Init fill it: the
    ''' records with their arrays, S235 everywhere, 8.8 bolts, a 10 mm gusset, the weld.
    ''' </summary>
    Public Sub BL04_Data_Def()
        Dim nuCls As Short, nudiag As Short
        Att04 = New t_ATT04(0)
        ReDim LD_axe(A04_MAXDIAG), LD_axe_trv(A04_MAXDIAG), ang_diag_prim(A04_MAXDIAG)
        uLong_Renamed = 0.001
        nuCls = BouCls2nuCLS(8.8, False)
        WELD_Init(Att04.weld)
        Att04.PGOU_e = 0.01
        Att04.PGOU_numat = numat_S235
        Att04.prim_numat = numat_S235
        Att04.NbBouMini = 2
        Att04.memb1_bou_ini.NuQual = nuCls
        Att04.memb2_bou_ini.NuQual = nuCls
        For nudiag = 1 To 3
            Att04.diag(nudiag).numat = numat_S235
            Att04.diag(nudiag).bou_ini.NuQual = nuCls
        Next nudiag
    End Sub

    ''' <summary>
    ''' Options of the gusset joint kept in the INI section ML_ATT04 by its dialogs (display
    ''' options, print options, automatic check).
    ''' </summary>
    Public Sub BL04_Load_Cfg()
        OptAffAtt_Gcfg(e_JType.AngleGusset)
        A04_Elev_PGOU_ini = GCfgInt(nprg, "PGOU.INI", 0) <> 0

        DecompCfgStr("OPT_OLD", "-1 -1 -1", False, nprg)
        A04_BOU_Dist = CfgBool(xac(1))
        A04_Diag_TxTrv = CfgBool(xac(2))
        A04_BOU_Lib = CfgBool(xac(3))

        DecompCfgStr("ELEV.SBOU", "0 -1", False, nprg)
        A04_Elev_SBOU_axe = CfgBool(xac(1))
        A04_Elev_SBOU_trou = CfgBool(xac(2))
        DecompCfgStr("ELEV.SCOT", "0 0 0 0", False, nprg)
        A04_Elev_SBOU_cotX = CfgBool(xac(1))
        A04_Elev_SGOU_cotX = CfgBool(xac(2))
        A04_Elev_SBOU_cotY = CfgBool(xac(3))
        A04_Elev_SGOU_cotY = CfgBool(xac(4))
        A04_ElevS_axeNE = GCfgInt(nprg, "ELEV_S.AXE_NE", 0) <> 0
        A04_ElevS_axeTq = GCfgInt(nprg, "ELEV_S.AXE_TQ", 0) <> 0
        A04_GOU_LinBloc = GCfgInt(nprg, "ELEVGOU_BLOC", 0) <> 0

        DecompCfgStr("DON", "True", False, nprg)
        ED04_BouDon = CfgBool(xac(1))
        DecompCfgStr("RES", "-1 -1 True True", False, nprg)
        ED04_Recap = CShort(CfgBool(xac(1)))
        ED04_Detail = CShort(CfgBool(xac(2)))
        ED04_Points = CfgBool(xac(3))
        ED04_Weld = CfgBool(xac(4))

        ElevGOU_Gcfg(e_JType.AngleGusset, A04_ElevPGOU)
    End Sub

    ''' <summary>
    ''' Reads a gusset joint file (*.BLF04, or *.BLS04 presets merged into the data in hand, or
    ''' the old *.BL4 in mm): GEN, PRIM, DIAG_1 to DIAG_3, CMB and CBA, as BL04_Save writes them.
    ''' Unless NoLoadAll, the joint is then calculated and drawn.
    ''' </summary>
    Public Sub BL04_load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, _
                         Optional ByRef NoLoadAll As Boolean = False, Optional ByRef Merge As Boolean = False)
        Dim cle As String = "", avers As String = "", averd As Single
        Dim nufic, nudiag, nucas, ires As Short
        Dim coefDim As Single = 1
        Dim w As String = ""
        Dim lecteur As String = "", chemin As String = "", ext As String = ""

        If Not FichierExiste(f, True) Then Exit Sub
        If Not Merge Then
            init_données_prog(True, False)
            BL04_Data_Def()
        End If
        ATT_typ = e_JType.AngleGusset
        uLong_Renamed = 0.001
        ' The old format gives its lengths in mm.
        If StrRight(f, ".BL4", False) Then coefDim = 0.001

        SetCurrentCursor(Cursors.WaitCursor)
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try
        InputLine1(nufic, cle, avers, averd)
        Input(nufic, TitreAttache)
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "GEN" : LectGEN_gosub(nufic, coefDim, w, NoLoadAll)
                Case "PRIM" : LecPrim_gosub(nufic)
                Case "DIAG_1", "DIAG_2", "DIAG_3"
                    nudiag = CShort(Right(xac(1), 1))
                    LecDiag_gosub(nudiag, nufic, coefDim, nucas)
                Case "CMB"
                    If NoLoadAll Then PasserLignes_JusquA(nufic, "FIN") Else CBU_InputFile(nufic, ires)
                Case "CBA"
                    If NoLoadAll Then PasserLignes_JusquA(nufic, "FIN") Else CmbAuto_InputFile(nufic)
                Case ""
            End Select
        Loop
        Catch
            SetCurrentCursor(Cursors.Default)
            Throw
        Finally
        FileClose(nufic)
        End Try
        If nbAtt = 0 Then nbAtt = 1
        If ires > 0 Then affmsg(-300, CStr(ires), "", "", "")
        ATT_nbbar = Att04.nbre_diag + 1

        ' Only the joint's own files become the current file and enter the recent list; drives A:
        ' and B: and the standard folder are not kept as the working folder.
        If (StrRight(f, ".BLF04", False) Or StrRight(f, ".BL4", False)) And Not Merge Then
            fic = f
            DecompNomFic(f, lecteur, chemin, ficref, ext)
            If SaveName_LastNames Then
                saveder(f)
                maincaption(f)
                If lecteur <> "A:" And lecteur <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    disc = lecteur & chemin
                    savDisc("")
                End If
            End If
            ' The display options saved beside the file, when they are to be loaded with it.
            If OptAffAtt(e_JType.AngleGusset).AutoLoad Then
                w = StrDelRight(f, 5) & "BLG04"
                If FichierExiste(w, False) Then BL04_OPTGRA_Load(w)
            End If
        End If

        If Not NoLoadAll Then
            BL04_calcul()
            redess()
        End If
        SetCurrentCursor(Cursors.Default)
    End Sub

    ''' <summary>
    ''' Display options of the gusset joint (*.BLG04), as BL04_OPTGRA_save writes them: its ELEV
    ''' lines, the gusset lines ELEV.GOU, and the options all joints share.
    ''' </summary>
    Public Sub BL04_OPTGRA_Load(ByVal f As String)
        Dim s As String
        Dim nuo As Short

        ' A bare name is looked for in the standard folder, then beside the program.
        If Not FichierExiste(f, False) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f, False) Then f = dSTANDARD & f Else f = dprg & f
        End If
        If Not FichierExiste(f, False) Then affmsg(-19, f, "", "", "") : Exit Sub

        nuo = FreeFile()
        FileOpen(nuo, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not EOF(nuo)
            s = LineInput(nuo)
            remplace(s, ",", ".", -1)
            s = Trim(s)
            If Not StrLeft(s, "'", False) And s > "" Then
                DecompLineInput(s, " ")
                xac(1) = UCase(xac(1))
                Select Case xac(1)
                    Case "ELEV.GOU"
                        ElevGOU_OPTGRA_Load(A04_ElevPGOU)
                    Case "ELEV"
                        Select Case xac(2)
                            Case "PGOU_INI" : A04_Elev_PGOU_ini = (xai(3) <> 0)
                            Case "SBOU"
                                A04_Elev_SBOU_axe = (xai(3) <> 0)
                                A04_Elev_SBOU_trou = (xai(4) <> 0)
                            Case "SCOT"
                                A04_Elev_SBOU_cotX = (xai(3) <> 0)
                                A04_Elev_SGOU_cotX = (xai(4) <> 0)
                                A04_Elev_SBOU_cotY = (xai(5) <> 0)
                                A04_Elev_SGOU_cotY = (xai(6) <> 0)
                            Case "S.AXE_NE" : A04_ElevS_axeNE = (xai(3) <> 0)
                            Case "S.AXE_TQ" : A04_ElevS_axeTq = (xai(3) <> 0)
                            Case "GOU_BLOC" : A04_GOU_LinBloc = (xai(3) <> 0)
                            Case "TXTWLD" : A04_txt_PWLD = Replace(xac(3), "_", " ")
                        End Select
                    Case Else
                        OPTGRA_Load_Cmn(e_JType.AngleGusset)
                End Select
            End If
        Loop
        FileClose(nuo)
        OptAff_FileName = f
        If MnuDer_FicAFF Then saveder(f)
    End Sub

    ''' <summary>
    ''' Results of the gusset joint into the link file (*.UTI) of the structure: the joint's data
    ''' block (options, gusset, primary, each secondary member and its bolts), its result, its
    ''' bolts and plates.
    ''' </summary>
    Public Sub BL04_SaveUTI()
        Dim nuatt, attNUM, nudiag As Short
        If Not FichierExiste(ficlia, False) Then Exit Sub

        For nuatt = 1 To nbAtt
            delBlocUTI(ficlia, "???_ATT", ATT_info(nuatt).att_num)
        Next nuatt

        savUTI_nufic = FreeFile()
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
        savUTI_NbColN = 10
        A04_Métré_LstBou()
        A04_Métré_LstSec()

        For nuatt = 1 To nbAtt
            attNUM = ATT_info(nuatt).att_num
            savUTI_nulin = 0
            ' 3 lines, the weld's 3, the primary's 2 and 3 for each secondary member.
            DecBlocUTI(savUTI_nufic, "DON_ATT", 3 + 3 + 2 + 3 * Att04.nbre_diag, savUTI_NbColN, 2, attNUM)
            savUTI_WLin("OPT_CAL", "", Att04.DeformationGenante, Att04.NbBouMini, CShort(Att04.PGOU_NoVerifPince), CShort(Att04.FiletageNoCis), _
                        Att04.PGOU_BlockShearing, Att04.L_BlockShearing, Att04.nbre_diag)
            savUTI_WLin("GOUSSET", NomMateriau(Att04.PGOU_numat), Att04.PGOU_e, Att04.PGOU_lng, Att04.PGOU_h, Att04.PGOU_dx_avant, Att04.PGOU_dx_arriere, _
                        Att04.PGOU_PostTrait, Att04.PGOU_PostTrait_LstBord, Att04.PGOU_txtrv, Att04.PGOU_txPDIA, Att04.PGOU_txWPOT)
            savUTI_WLin("TXTRV", "", Att04.Max_TxTrv, Att04.memb_txtrv_max, Att04.nberr)
            BLUTI_SaveWELD("WLD", Att04.weld)
            savUTI_WSec("PSEC", Att04.prim_section)
            savUTI_WLin("PRIM", NomMateriau(Att04.prim_numat), Att04.prim_angle, CShort(Att04.PSEC_Tourne), _
                        Att04.memb1_bou_cal.nbre, Att04.memb1_bou_cal.diabou, Att04.memb2_bou_cal.nbre, Att04.memb2_bou_cal.diabou)
            For nudiag = 1 To Att04.nbre_diag
                With Att04.diag(nudiag)
                    savUTI_WSec("DSEC" & nudiag, .section)
                    savUTI_WLin("DIAG" & nudiag, NomMateriau(.numat), .angle, .POsition, .jeu_prim, .PGOU_Débord, CShort(.TourneSec))
                    savUTI_WLin("DBOU" & nudiag, "", .bou_cal.nbre, .bou_cal.diabou, .bou_cal.pince1, .bou_cal.ecart, .bou_cal.pince2, .bou_cal.trusq, .bou_res.Max_TxTrv)
                End With
            Next nudiag
            savUTIRES(e_JType.AngleGusset, attNUM, Att04.Max_TxTrv, Att04.nberr = 0 And Att04.Max_TxTrv <= 1, Att04.nberr)
            ATT_Métré_LstBou_SaveUTI(attNUM)
            ATT_Métré_LstSec_SaveUTI(attNUM)
        Next nuatt

        FileClose(savUTI_nufic)
    End Sub

End Module
