Option Strict Off
Option Explicit On

''' <summary>
''' Type 11, welded tube joints: defaults, start-up settings, the connection file (*.BLF11) as
''' BL11_save writes it, the display options (*.BLG11), template codes and the link file.
''' </summary>
Partial Module BL11_Module_AttTUBE_Soudés

    ''' <summary>
    ''' Configuration section under which every default of this module is read and kept (GCfgStr,
    ''' GcfgSng, GCfgInt, DecompCfgStr).
    ''' </summary>
    Private Const nprg As String = "ML_ATT11"

    ''' <summary>Notes of the drawing: also list the article of the norm that each check applies.</summary>
    Public A11_AffNotas_ArtNorme As Short

    ''' <summary>
    ''' Gives Att11 its arrays and the joint the program starts with: an IPE 300 chord, two square
    ''' tube braces at 45° and 135°, the calculation options last chosen in the form.
    ''' </summary>
    Public Sub BL11_Data_Def()
        Dim i As Short
        With Att11
            ' Arrays dimensioned to 2 hold indices 0 to 2; the braces are addressed as 1 and 2,
            ' yet the loop below gives every slot from 0 to 2 its own freshly built t_res_ruine
            ' and t_barre_treillis.
            ReDim .diag(2)
            ReDim .barre(2)
            ReDim lng_bar(2), LD_axe(2), LD_axe_trv(2), ang_diag_prim(2), ang_diag_global(2), sgn_yl(2), yl_mat(2)
            For i = 0 To 2
                .diag(i).ResRuineBarre = New BL05_module.t_res_ruine(0)
                .barre(i) = New BL05_module.t_barre_treillis(0)
            Next i
            .ResRuineMemb = New BL05_module.t_res_ruine(0)
            .memb = New BL05_module.t_barre_treillis(0)
            ReDim .VerifK(80)
            ReDim .MaxNfo(20)
            ReDim .MaxEff(20, 2, 3), .MaxEf0(20, 2, 3)
            ReDim .NuArticle(16)
            ReDim .lsterr(20)
            .MaxNb = 0
            .nberr = 0
            .txtrv = 0

            ' The chord's range and reference come from the configuration, IPE and 300 when
            ' absent; profcar_metre fills number, characteristics and profile of sec_ini, and
            ' P_SEC starts as a copy of it.
            profcar_metre(GCfgStr(nprg, "PRIM.GAM", "IPE"), GcfgSng(nprg, "PRIM.REF", 300), .sec_ini.nuprf, .sec_ini.car, .sec_ini.pro)
            .P_SEC = .sec_ini
            .P_numat = nuMatAcier
            .P_nurev = 0
            .P_tourne = False
            .prim_angle = 0
            .exc_ini = 0

            .nbdiag = 2
            For i = 1 To 2
                With .diag(i)
                    ' Each brace reads the same two keys, so both start with one section, by
                    ' default TCARF 1003; their angles are then set apart.
                    profcar_metre(GCfgStr(nprg, "DIAG.GAM", "TCARF"), GcfgSng(nprg, "DIAG.REF", 1003), .sec_ini.nuprf, .sec_ini.car, .sec_ini.pro)
                    .sec = .sec_ini
                    .numat = nuMatAcier
                    .tourne = False
                End With
            Next i
            .diag(1).angle = 45
            .diag(2).angle = 135

            ' The form keeps the last options as "rule no-check angle20" (CStr of the Booleans).
            DecompCfgStr("OPT_CALCUL", "0 False False", False, nprg)
            ' DecompCfgStr has split the stored string into xai and xac; a flag counts as set when
            ' its word is TRUE in any case or a nonzero number, so "0 True 0" gives SBAR_NoVerif
            ' True and AngleJusqà20deg False.
            .Regle = xai(1)
            .SBAR_NoVerif = (UCase(xac(2)) = "TRUE" Or Val(xac(2)) <> 0)
            .AngleJusqà20deg = (UCase(xac(3)) = "TRUE" Or Val(xac(3)) <> 0)
        End With
        ' ATT_nbbar follows the brace count here and again after loading a file.
        ATT_nbbar = Att11.nbdiag
    End Sub

    ''' <summary>
    ''' A new joint whose chord has the given form: I (rolled section), K (rectangular tube) or
    ''' O (circular tube, whose braces must then be circular too).
    ''' </summary>
    Public Sub BL11_Init(ByVal forme As METAL.e_SectionForm)
        Dim i As Short
        ATT_typ = e_JType.TubeSoudure
        BL11_Data_Def()
        With Att11
            Select Case forme
                Case METAL.e_SectionForm.K
                    profcar_metre("TRECF", 2005, .sec_ini.nuprf, .sec_ini.car, .sec_ini.pro)
                Case METAL.e_SectionForm.O
                    profcar_metre("TRONF", 2194, .sec_ini.nuprf, .sec_ini.car, .sec_ini.pro)
                    ' A circular chord forces circular braces as well; K changes only the chord.
                    For i = 1 To 2
                        profcar_metre("TRONF", 2194, .diag(i).sec_ini.nuprf, .diag(i).sec_ini.car, .diag(i).sec_ini.pro)
                        .diag(i).sec = .diag(i).sec_ini
                    Next i
            End Select
            ' P_SEC was copied from sec_ini inside BL11_Data_Def, before the form replaced the
            ' section, so it is copied again.
            .P_SEC = .sec_ini
        End With
    End Sub

    Public Sub BL11_Load_Cfg()
        ' Common display options of the joint type first, then this type's own note setting, 0
        ' when not configured.
        OptAffAtt_Gcfg(e_JType.TubeSoudure)
        A11_AffNotas_ArtNorme = GCfgInt(nprg, "NOTA.ART_NORME", 0)
    End Sub

    ''' <summary>
    ''' Reads a file written by BL11_save. Merge keeps the joint in memory and lays the file's
    ''' values over it (presets); NoLoad_All keeps the members, their sections and forces.
    ''' </summary>
    Public Sub BL11_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, _
            Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)
        Dim version As Single
        Dim lib1 As String = "", lib2 As String = "", Nomfic As String = ""
        Dim lud As String = "", fi As String = "", ext As String = ""
        Dim numfic, nuprim, nudiag, nuatt As Short

        If Not FichierExiste(f, True) Then Exit Sub
        ' Without Merge the program data are reset and an I-chord joint is built, so any key
        ' absent from the file keeps its default; with Merge the joint in memory keeps every value
        ' the file does not name.
        If Not Merge Then
            init_données_prog(True, False)
            BL11_Init(METAL.e_SectionForm.I)
        End If
        ATT_typ = e_JType.TubeSoudure
        ' The wait cursor is restored in the Catch before the exception is rethrown, and at the
        ' end of a normal load; Finally closes the file in both cases.
        SetCurrentCursor(Cursors.WaitCursor)

        numfic = FreeFile()
        FileOpen(numfic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try
        ' First line: two labels and a version; the second holds the joint title, taken only when
        ' not merging.
        InputLine1(numfic, lib1, lib2, version)
        Input(numfic, Nomfic)
        If Not Merge Then TitreAttache = Nomfic

        ' nuatt is reset to 1 after each PRIM and DIAG block, so an ATT.NUM given in one block
        ' never carries over to the next.
        nuatt = 1
        Do While Not EOF(numfic)
            LectDecode(numfic, True, False)
            If StrLeft(xac(1), "'") Then Continue Do
            Select Case xac(1)
                Case "GEN"
                    Do While Not EOF(numfic)
                        LectDecode(numfic, True, False)
                        Select Case xac(1)
                            Case "NBR_DIAG"
                                ' The brace count is clamped to 1..2: a stored 3 loads as 2, a 0
                                ' as 1.
                                If Not NoLoad_All Then Att11.nbdiag = Math2d.mini(Math2d.maxi(xai(2), 1), 2)
                            Case "OPT_CAL"
                                Select Case xac(2)
                                    Case "REGLE" : Att11.Regle = xai(3)
                                    Case "SEC_NOVERIF" : Att11.SBAR_NoVerif = (xai(3) <> 0)
                                    Case "ANG20DEG" : Att11.AngleJusqà20deg = (xai(3) <> 0)
                                End Select
                            Case "EXC" : Att11.exc_ini = xas(2)
                            ' Blank lines are skipped and FIN ends the GEN block; any other
                            ' non-comment key goes to the loader shared by all joint types.
                            Case "", "FIN" : If xac(1) = "FIN" Then Exit Do
                            Case Else
                                If Not StrLeft(xac(1), "'") Then BL_LoadGen_Cmn(NoLoad_All, e_JType.TubeSoudure)
                        End Select
                    Loop
                Case "PRIM"
                    Do While Not EOF(numfic)
                        LectDecode(numfic, True, False)
                        If xac(1) = "FIN" Then Exit Do
                        ' With NoLoad_All the block is still read up to its FIN so the file
                        ' position stays in step; only its values are ignored.
                        If NoLoad_All Then Continue Do
                        Select Case xac(1)
                            Case "MAT" : Att11.P_numat = NuMaterio(xac(2), False, -2147484)
                            Case "ANGLE" : Att11.prim_angle = xas(2)
                            Case "SECTION" : LoadSec_m(Att11.sec_ini, "", 0, 2, 1)
                            Case "TOURNE" : Att11.P_tourne = (xai(2) <> 0)
                            Case "ATT.NUM" : nuatt = xai(2)
                            Case "EFF01", "EFF02"
                                ' EFF0k case N V M: the chord forces at side k.
                                If 0 < nuatt And nuatt <= 40 And 0 < xai(2) And xai(2) <= MAXCAS Then
                                    nbAtt = Math2d.maxi(nuatt, nbAtt)
                                    For i As Short = 1 To 3
                                        ATT_info(nuatt).eff0(CShort(Right(xac(1), 1)), xai(2), i) = xas(2 + i)
                                    Next i
                                End If
                        End Select
                    Loop
                    nuatt = 1
                Case "DIAG_1", "DIAG_2"
                    ' The digit ending the block key is the brace index, 1 or 2.
                    nudiag = CShort(Right(xac(1), 1))
                    Do While Not EOF(numfic)
                        LectDecode(numfic, True, False)
                        If xac(1) = "FIN" Then Exit Do
                        If NoLoad_All Then Continue Do
                        With Att11.diag(nudiag)
                            Select Case xac(1)
                                Case "ANGLE" : .angle = xas(2)
                                Case "MAT" : .numat = NuMaterio(xac(2), False, -2147484)
                                Case "SECTION" : LoadSec_m(.sec_ini, "", 0, 2, 1)
                                Case "TOURNE" : .tourne = (xai(2) <> 0)
                                Case "ATT.NUM" : nuatt = xai(2)
                                Case "EFF"
                                    ' EFF case N: the brace's axial force.
                                    If 0 < nuatt And nuatt <= 40 And 0 < xai(2) And xai(2) <= MAXCAS Then
                                        nbAtt = Math2d.maxi(nuatt, nbAtt)
                                        ATT_info(nuatt).eff(nudiag, xai(2), 1) = xad(3)
                                    End If
                            End Select
                        End With
                    Loop
                    nuatt = 1
                Case "CMB"
                    ' With NoLoad_All, combination blocks are skipped up to their FIN instead of
                    ' being read; nuprim is filled by CBU_InputFile and, when positive, reported
                    ' once the file is closed.
                    If Not NoLoad_All Then CBU_InputFile(numfic, nuprim) Else PasserLignes_JusquA(numfic, "FIN")
                Case "CBA"
                    If Not NoLoad_All Then CmbAuto_InputFile(numfic) Else PasserLignes_JusquA(numfic, "FIN")
            End Select
        Loop
        Catch
            SetCurrentCursor(Cursors.Default)
            Throw
        Finally
        FileClose(numfic)
        End Try
        If nuprim > 0 Then affmsg(-300, CStr(nuprim), "", "", "")
        ATT_nbbar = Att11.nbdiag

        ' Only a file ending in .BLF11 becomes the current file and can take part in the
        ' recent-files list and caption.
        If StrRight(f, ".BLF11", False) Then
            fic = f
            DecompNomFic(f, lud, fi, ficref, ext)
            If MnuDer_FicBLF Then
                saveder(f)
                maincaption(f)
                ' Files on A: or B: or under dSTANDARD never become the working folder.
                If (lud <> "A:") And (lud <> "B:") And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    disc = lud & fi
                    savDisc("")
                End If
            End If
            If OptAffAtt(e_JType.TubeSoudure).AutoLoad Then
                ' StrDelRight drops the five letters of the extension and keeps the dot, so
                ' X.BLF11 looks for X.BLG11 beside it.
                Nomfic = StrDelRight(f, 5) & "BLG11"
                If FichierExiste(Nomfic, False) Then BL11_OPTGRA_Load(Nomfic)
            End If
        End If
        ' The joint is recalculated only when its members were loaded.
        If Not NoLoad_All Then BL11_calcul()
        SetCurrentCursor(Cursors.Default)
    End Sub

    ''' <summary>
    ''' Display options (*.BLG11): the common lines, and NOTA ARTNORME. A bare name is looked for
    ''' in dSTANDARD and then in dprg.
    ''' </summary>
    Public Sub BL11_OPTGRA_Load(ByVal f As String)
        Dim dcp As Boolean
        Dim a As String
        ' Only a bare name, with no drive colon or backslash, is searched for: dSTANDARD first,
        ' dprg otherwise.
        If Not FichierExiste(f) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f) Then f = dSTANDARD & f Else f = dprg & f
        End If
        If Not FichierExiste(f) Then
            affmsg(-19, f)
            Exit Sub
        End If
        Dim nufic As Short = FreeFile()
        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not EOF(nufic)
            a = LineInput(nufic)
            ' Commas become dots so that decimals written either way are read alike.
            remplace(a, ",", ".")
            a = Trim(a)
            If StrLeft(a, "'") Or a = "" Then Continue Do
            DecompLineInput(a)
            ' A key ending in "*" means asterisks in its value stand for spaces: "TXT* a*b" is
            ' read as key TXT, value "a b".
            If StrRight(xac(1), "*") Then
                remplace(xac(2), "*", " ")
                xac(1) = Left(xac(1), Len(xac(1)) - 1)
            End If
            xac(1) = UCase(xac(1))
            Select Case xac(1)
                ' A DIV line can set dcp, which asks for a redraw and zoom reset after the whole
                ' file is read.
                Case "DIV" : BL_GRAPH.OPTGRA_Load_LineDiv(dcp)
                Case "PEN" : BL_GRAPH.OPTGRA_Load_LinePen()
                Case "NOTA"
                    If UCase(xac(2)) = "ARTNORME" Then A11_AffNotas_ArtNorme = xai(3)
                Case Else : BL_GRAPH.OPTGRA_Load_Cmn(e_JType.TubeSoudure)
            End Select
        Loop
        FileClose(nufic)
        OptAff_FileName = f
        If MnuDer_FicAFF Then saveder(f)
        If dcp Then
            redess()
            GRAPH.ZoomInit(False)
        End If
    End Sub

    Public Sub BL11_OPTGRA_save(ByRef f As String)
        Dim nufic As Short = FreeFile()
        FileOpen(nufic, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' The NOTA ARTNORME line written after the common lines is what BL11_OPTGRA_Load reads
        ' back into A11_AffNotas_ArtNorme.
        BL_GRAPH.OPTGRA_Save_Cmn(nufic, e_JType.TubeSoudure, "")
        PrintLine(nufic, "NOTA ARTNORME " & CStr(A11_AffNotas_ArtNorme))
        FileClose(nufic)
    End Sub

    ''' <summary>
    ''' Codes of the title-block templates (the caller has removed "T11_"): PRIM.* for the chord,
    ''' DIAGn.* for brace n, and the joint's own values. An unknown code is returned unchanged.
    ''' </summary>
    Public Function BL11_TplCodes(ByRef c As String) As String
        Dim MTC As String = c
        Dim n As Short
        ' The cases compare c without its prefix (PRIM.SEC is matched as SEC), so wStrLeft leaves
        ' c with the prefix dropped; an unmatched PRIM code that starts with MAT. is handed on
        ' with its rest.
        If wStrLeft(c, "PRIM.") Then
            Select Case c
                Case "SEC" : MTC = LibelléSection(Att11.sec_ini, False, 1, 1000, False, -1)
                Case "MAT" : MTC = NomMateriau(Att11.P_numat)
                Case "ANGLE" : MTC = valROT(D2R(Att11.prim_angle))
                Case "TX" : MTC = RTF_module.valTX(Att11.memb_txtrv_max)
                Case Else
                    If wStrLeft(c, "MAT.") Then MTC = METAL.TplCode_Mat(c, Att11.P_numat)
            End Select
        ElseIf c Like "DIAG#.*" Then
            n = Val(Mid(c, 5, 1))
            If 1 <= n And n <= Att11.nbdiag Then
                With Att11.diag(n)
                    Select Case Mid(c, 7)
                        Case "SEC" : MTC = LibelléSection(.sec_ini, False, 1, 1000, False, -1)
                        Case "MAT" : MTC = NomMateriau(.numat)
                        Case "ANGLE" : MTC = valROT(D2R(.angle))
                        Case "TX" : MTC = RTF_module.valTX(.txtrv)
                    End Select
                End With
            Else
                MTC = ""
            End If
        ElseIf wStrLeft(c, "OPT.AFF_") Then
            MTC = BL_GRAPH.OptAffAtt_TplCodes(c)
        Else
            Select Case c
                Case "NBDIAG" : MTC = CStr(Att11.nbdiag)
                Case "FORME" : MTC = BL11_formeATT()
                Case "EXC" : MTC = valDIM(Att11.exc, False, False)
                Case "TITRE_STRUCTURE" : MTC = TitreStructure
                Case "TITRE_ATTACHE" : MTC = TitreAttache
                Case "NBERR" : MTC = CStr(Att11.nberr)
                Case "TXTRV" : MTC = RTF_module.FormatTX(Att11.txtrv)
            End Select
        End If
        BL11_TplCodes = MTC
    End Function

    ''' <summary>
    ''' Writes the joint to the link file, in the blocks BLUTI_Load11 and BLUTI_Load11_Aff read
    ''' back (CAL1, NOTA, the GEN.* display options), and its result.
    ''' </summary>
    Public Sub BL11_SaveUTI()
        Dim iatt, iell As Short
        ' Nothing is written without a link file; the joint is recalculated first so the saved
        ' result matches the data.
        If FichierExiste(ficlia, False) = False Then Exit Sub
        BL11_calcul()

        ' The old blocks of every attachment are deleted before the new ones are appended, so a
        ' save never leaves two blocks for one attachment.
        For iatt = 1 To nbAtt
            DelBlocUTI(ficlia, "???_ATT", ATT_info(iatt).att_num)
        Next iatt
        savUTI_nufic = FreeFile()
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append)
        For iell = 1 To nbAtt
            iatt = ATT_info(iell).att_num
            savUTI_NbColN = 5
            DecBlocUTI(savUTI_nufic, "DON_ATT", 1, savUTI_NbColN, 2, iatt)
            savUTI_nulin = 0
            ' CAL1 fields in order: no-check flag, initial and computed eccentricity, rule, 20°
            ' flag; CShort turns True into -1 and False into 0.
            BL_Liaison_UTI.savUTI_WLin("CAL1", "", CShort(Att11.SBAR_NoVerif), Att11.exc_ini, Att11.exc, Att11.Regle, CShort(Att11.AngleJusqà20deg))
            ' Result line: the joint's ratio, a pass flag that holds only when no error was
            ' listed, and the error count.
            BL_Liaison_UTI.savUTIRES(e_JType.TubeSoudure, iatt, Att11.txtrv, Att11.nberr = 0, Att11.nberr)
            If OptAffAtt(e_JType.TubeSoudure).AutoSave Then
                savUTI_NbColN = 10
                ' One NOTA line and the 25 lines of OptAffAtt_SaveUTI.
                DecBlocUTI(savUTI_nufic, "AFF_ATT", 26, savUTI_NbColN, 2, iatt)
                savUTI_nulin = 0
                BL_Liaison_UTI.savUTI_WLin("NOTA", "", A11_AffNotas_ArtNorme)
                OptAffAtt_SaveUTI()
            End If
        Next iell
        FileClose(savUTI_nufic)
    End Sub
End Module
