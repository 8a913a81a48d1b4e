' Reads a BL06 definition file into the shared Eclisse structure and the attachment tables, and
' checks bolt end distances in a bolt result list. BL06_load opens the file, reads a header line
' and a title, then loops over the lines decoded by LectDecode into the shared xac, xai and xas
' arrays. Each section keyword hands the open file number and the running line counter nlf to a
' section reader, which consumes lines up to its FIN and returns control to the main loop. After
' reading, ATT_typ is chosen from the plate flags, and files with a BLF06 or BLF23 extension
' update the recent-file list, the caption, the drive and an associated BLG06 file. The two checks
' flag bolts whose end distance is too short or too long and add one message per failing bolt.
Partial Module BL06_module_Eclissage

#Region "LOAD"

    ''' <summary>
    ''' Without Merge, program data is cleared and group counts, plate flags and coating numbers are
    ''' reset before reading; with Merge, existing data is kept and the scrap-count message is not
    ''' shown. NoLoad_All skips only some entries (coordinates, nodes, efforts, bar, section,
    ''' material, CMB/CBA blocks), not the plate or bolt sections.
    ''' </summary>
    Sub BL06_load(ByRef f As String,
                  Optional ByRef SaveName_LastNames As Boolean = True,
                  Optional ByRef NoLoad_All As Boolean = False,
                  Optional ByRef Merge As Boolean = False)

        Dim Err_ScrapNum As Short

        Dim Version_BLF As String = ""

        Dim VERSION_date As String = ""

        Dim VERSION As Single
        Dim coefDim As Single

        Dim ext As String
        Dim lettre As String
        Dim nomficref As String

        Dim nufic As Short
        Dim nlf As Short
        Dim nuatt As Short

        Dim wBoulFile As String = ""

        Dim nugrp As Short

        ext = ""
        lettre = ""
        nomficref = ""

        ' A missing file returns before anything is reset.
        If Not COMMUN.FichierExiste(f, True) Then Exit Sub

        If Not Merge Then
            BOLERO1.init_données_prog(True, False)
            BL06_Data_Def()        ' redimensionnement de la structure de données

            ' fic, which the unknown-keyword messages report, is only updated for these two
            ' extensions.
            If StrRight(f, ".BLF06", False) Or StrRight(f, ".BLF23", False) Then fic = f
        End If

        ' Provisional value; the final type is chosen after the loop from PLi and PLe.
        ATT_typ = e_JType.Splice1

        BOLERO1.ATT_nbbar = 2
        ' Group counts start at zero because the group readers only raise them with maxi, so after
        ' a fresh load they match the groups found in the file.
        If Merge = False Then
            ' CBU:
            Eclisse.BouAme_NbGrp = 0
            Eclisse.BouAil_NbGrp = 0
            ' PLanche :
            Eclisse.PLi = False
            Eclisse.PLe = False
            Eclisse.PLa_pos = 0
            Eclisse.POU_nurev = 0

            Eclisse.PLA_nurev = 0
            Eclisse.PLi_nurev = 0
            Eclisse.PLe_nurev = 0
        End If

        COMMUN.SetCurrentCursor(Cursors.WaitCursor)
        ' The file number is released in the Finally block, whatever happens while reading.
        nufic = FreeFile()

        COMMUN.FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try
        InputLine1(nufic, Version_BLF, VERSION_date, VERSION)

        coefDim = 1
        ' Files whose date reads below 2006.07 get their section dimensions scaled by 0.001, e.g.
        ' "2005.12" gives Val 2005.12 < 2006.07, so coefDim = 0.001; Val takes only the leading
        ' numeric part.
        If Val(VERSION_date) < 2006.07 Then coefDim = 0.001
        nuatt = 1

        ' The header and title lines are already consumed, hence nlf starts at 2 for the error
        ' messages.
        Input(nufic, TitreAttache)
        nlf = 2
        Do Until EOF(nufic)

            ' Field 1 of xac holds the keyword; xai and xas give the same fields as integers and
            ' singles.
            Call LectDecode(nufic, True, False)
            nlf = nlf + 1

            'lecture EN-tete de BL
            If Not StrLeft(xac(1), "'", False) Then
                ' Lines whose keyword starts with an apostrophe are comments and are ignored.
                Select Case xac(1)
                    Case ""         ' on saute ce cas

                    Case "GEN"      ' commentaires et données générales
                        BL06_Load_GEN(nuatt, nufic, nlf, NoLoad_All, wBoulFile)

                    Case "POU"
                        BL06_Load_Pou(nuatt, nufic, NoLoad_All, nlf, coefDim)

                    Case "PLA"  'Plaque d'ame
                        BL06_Load_Ame(nufic, nlf, coefDim)

                    Case "BOU_AME"  'Bouclonnerie plaque d'âme
                        ' nugrp is shared by reference by both bolt readers and keeps the last
                        ' group number read.
                        BL06_Load_BouAME(nufic, nlf, nugrp)

                    Case "BOU_AILE"  'Bouclonnerie répartition ailes
                        BL06_Load_BouAile(nufic, nlf, nugrp)

                    Case "PLE"  'plat externe
                        ' PLE and PLI share one reader, and the outer or inner plate fields are
                        ' passed by reference; the presence flag passed last is the one that
                        ' decides ATT_typ after the loop.
                        BL06_Load_AttAile(nufic, nlf, Eclisse.PLe_sec, Eclisse.PLe_numat, Eclisse.PLe_long_ini, Eclisse.PLe_long_cal, Eclisse.PLe_nurev, coefDim, Eclisse.PLe)

                    Case "PLI" 'Plat interne
                        BL06_Load_AttAile(nufic, nlf, Eclisse.PLi_sec, Eclisse.PLi_numat, Eclisse.PLi_long_ini, Eclisse.PLi_long_cal, Eclisse.PLi_nurev, coefDim, Eclisse.PLi)

                    Case "CMB"
                        If Not NoLoad_All Then
                            CBU_Module.CBU_InputFile(nufic, Err_ScrapNum)
                        Else
                            ' When skipping, lines are consumed up to FIN so the main loop resumes
                            ' at the next section.
                            COMMUN.PasserLignes_JusquA(nufic, "FIN")
                        End If

                    Case "CBA"
                        If Not NoLoad_All Then
                            CmbAuto_Module.CmbAuto_InputFile(nufic)
                        Else
                            COMMUN.PasserLignes_JusquA(nufic, "FIN")
                        End If


                    Case "ATT.NUM"
                        ' Sets the attachment index used by the following EFF1/EFF2 lines.
                        nuatt = xai(2)

                    Case "EFF1"
                        'indexation des efforts pour l'inventaire du massif
                        nbAtt = CShort(mini(maxi(nuatt, nbAtt), 40))
                        ' nbAtt grows to cover nuatt but is capped at 40, e.g. nuatt 3 with nbAtt
                        ' 1 gives 3, and nuatt 45 gives 40 while its efforts are not loaded.
                        If 0 < nuatt And nuatt <= 40 Then
                            ATT_Load_eff(nuatt, e_ColumPos.part1)
                        End If

                    Case "EFF2"
                        'indexation des efforts pour l'inventaire du massif
                        nbAtt = CShort(mini(maxi(nuatt, nbAtt), 40))
                        If 0 < nuatt And nuatt <= 40 Then
                            ATT_Load_eff(nuatt, e_ColumPos.part2)
                        End If

                    Case Else
                        ' Unknown keywords are reported with file, line number and keyword, and
                        ' reading goes on.
                        affmsg(-62, fic, CStr(nlf), xac(1), "")

                End Select
            End If
        Loop
        ' Splice2 is used only when neither the inner nor the outer plate flag is set.
        If Not Eclisse.PLi And Not Eclisse.PLe Then
            ATT_typ = e_JType.Splice2
        Else
            ATT_typ = e_JType.Splice1
        End If

        ' Err_ScrapNum is filled by CBU_InputFile while reading a CMB section.
        If Err_ScrapNum > 0 And Not Merge Then
            affmsg(-300, CStr(Err_ScrapNum), "", "", "")
        End If

        Catch
            ' The cursor reset at the end is not reached on an exception, so it is restored here
            ' before rethrowing.
            COMMUN.SetCurrentCursor(Cursors.Default)
            Throw
        Finally
        FileClose(nufic)
        End Try
        ' Reached only after a read without exception, and only for the two definition-file
        ' extensions.
        If StrRight(f, ".BLF06", False) Or StrRight(f, ".BLF23", False) Then
            fic = f
            ' Splits f into its drive part ext, letter, ficref and nomficref.
            DecompNomFic(f, ext, lettre, ficref, nomficref)

            '* mise à jour de la dernière listes
            If MnuDer_FicBLF Then
                saveder(f)
                maincaption(f)

                '* mise à jour du disque standard
                If ext <> "A:" And ext <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    ' Reached only when the drive is neither A: nor B: and f does not start with
                    ' dSTANDARD, compared in upper case.
                    disc = ext & lettre
                    savDisc("")
                End If
            End If

            If OptAffAtt(e_att_eff.Eclisse).AutoLoad Then
                'chargement automatique du fichier blg s'il existe et s'il n'est pas chargé
                wBoulFile = StrDelRight(f, 5) & "BLG06"
                ' The name drops the last five characters of f, e.g. "X.BLF23" becomes "X.BLG06";
                ' the file is loaded whenever it exists.
                If FichierExiste(wBoulFile, False) Then
                    BL06_OPTGRA_Load(wBoulFile)
                End If
            End If
        End If

        COMMUN.SetCurrentCursor(Cursors.Default)
    End Sub

    ''' <summary>
    ''' Reads web-plate bolt data until FIN, which returns control to BL06_load, or until end of
    ''' file.
    ''' </summary>
    Private Sub BL06_Load_BouAME(ByRef nufic As Short, ByRef nlf As Short, ByRef nugrp As Short)

        Do Until EOF(nufic)

            Call LectDecode(nufic, True, False)
            nlf = nlf + 1

            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)

                    Case "FIC"
                        Eclisse.BouFic = xac(2)

                    Case "CLS"
                        Eclisse.BouCls = xas(2)

                    Case "SYMX"
                        Eclisse.BouAME_SymX = (xai(2) <> 0)

                    Case "DIA"
                        Eclisse.BouAme_Dia = xai(2)

                    Case "JEU"
                        Eclisse.BouAme_Jeu = xas(2)

                    Case "N_GR"
                        Eclisse.BouAme_NbGrp = xai(2)

                    ' String range test on the keyword; the group number is the text after "GR",
                    ' e.g. "GR2" gives 2.
                    Case "GR1" To "GR" & CStr(2)
                        nugrp = CShort(Mid(xac(1), 3))
                        ' A group line can raise the count above the value read from N_GR, never
                        ' lower it.
                        Eclisse.BouAme_NbGrp = maxi(Eclisse.BouAme_NbGrp, nugrp)
                        BL06_LoadGrpBou(Eclisse.BouAME(nugrp), nlf)

                    Case ""     ' on saute ce cas

                    Case "FIN"
                        Exit Sub

                    Case Else
                        affmsg(-62, fic, CStr(nlf), xac(1), "")

                End Select
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Same structure as the web-plate bolt reader, applied to the flange bolt fields.
    ''' </summary>
    Private Sub BL06_Load_BouAile(ByRef nufic As Short, ByRef nlf As Short, ByRef nugrp As Short)

        Do Until EOF(nufic)

            Call LectDecode(nufic, True, False)
            nlf = nlf + 1

            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)

                    Case "DIA"
                        Eclisse.BouAil_Dia = xai(2)

                    Case "JEU"
                        Eclisse.BouAil_Jeu = xas(2)

                    Case "SYMX"
                        Eclisse.BouAIL_SymX = (xai(2) <> 0)

                    Case "N_GR"
                        Eclisse.BouAil_NbGrp = xai(2)

                    Case "GR1" To "GR" & CStr(2)
                        nugrp = CShort(Mid(xac(1), 3))
                        Eclisse.BouAil_NbGrp = maxi(Eclisse.BouAil_NbGrp, nugrp)
                        BL06_LoadGrpBou(Eclisse.BouAIL(nugrp), nlf)

                    Case ""     ' on saute ce cas

                    Case "FIN"
                        Exit Sub

                    Case Else
                        affmsg(-62, fic, CStr(nlf), xac(1), "")

                End Select
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Defaults are set before reading so files without an OPT_CAL line still get friction 0.3,
    ''' class Courante and no collision tolerance; FIN leaves the loop.
    ''' </summary>
    Private Sub BL06_Load_GEN(ByRef nuatt As Short, ByRef nufic As Short, ByRef nlf As Short, ByRef NoLoad_All As Boolean, ByRef w As String)

        nuatt = 1
        Eclisse.DeformationGenante = False
        Eclisse.coef_frot = 0.3
        Eclisse.ClasseAttHR = e_ClasseAtt.Courante

        Eclisse.Verif_MaxDistance = 0
        Eclisse.Filetage_NoCis = False
        Eclisse.NoTest_MaxEdgeX = True
        Eclisse.ProfilesCollisionTolerance = 0

        Do Until EOF(nufic)

            Call LectDecode(nufic, True, False)
            nlf = nlf + 1

            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)

                    Case "FICBOU"
                        Eclisse.BouFic = xac(2)

                    Case "CLSBOU"
                        Eclisse.BouCls = xas(2)

                    Case "OPT_CAL"
                        Eclisse.DeformationGenante = (xai(2) <> 0)
                        ' The distance is stored as a positive value whatever its sign in the
                        ' file.
                        Eclisse.Verif_MaxDistance = Math.Abs(xai(3))
                        Eclisse.Filetage_NoCis = (xai(4) <> 0)
                        Eclisse.ProfilesCollisionTolerance = xas(5)
                        Eclisse.coef_frot = xas(6)
                        ' A zero or negative friction coefficient falls back to 0.3.
                        If Eclisse.coef_frot <= 0 Then Eclisse.coef_frot = 0.3
                        Eclisse.ClasseAttHR = xai(7)
                        ' Any class value other than Soignée or Courante is read as Courante.
                        If Eclisse.ClasseAttHR <> e_ClasseAtt.Soignée And Eclisse.ClasseAttHR <> e_ClasseAtt.Courante Then
                            'ancienne version
                            Eclisse.ClasseAttHR = e_ClasseAtt.Courante
                        End If

                        Eclisse.NoTest_MaxEdgeX = xai(8)

                    Case "XY" 'coordonnées du trou
                        If Not NoLoad_All Then Lire__gen_xy()

                    Case "NOEUD"
                        If Not NoLoad_All Then ATT_info(1).noe_num = xai(2)

                    Case "EFF"
                        If Not NoLoad_All Then ATT_Load_eff(nuatt, e_ColumPos.part1)

                    Case ""     ' on saute ce cas

                    Case "FIN"
                        Exit Do

                    Case Else
                        ' w is the caller's wBoulFile buffer, reused here; ATT. keywords go to the
                        ' current attachment, others to the common GEN reader.
                        w = xac(1)
                        If wStrLeft(w, "ATT.") Then
                            ATT_Load_INFO(w, nuatt)
                        Else
                            BL_LoadGen_Cmn(NoLoad_All, e_JType.Splice1)
                        End If
                End Select
            End If
        Loop

        ' Restores attachment 1 as the default for the sections that follow.
        nuatt = 1
    End Sub

    ''' <summary>
    ''' Reads the profile section; ATT.NUM here also updates nbAtt with the same 40 cap as the main
    ''' loop.
    ''' </summary>
    Private Sub BL06_Load_Pou(ByRef nuatt As Short, ByRef nufic As Short, ByRef NoLoad_All As Boolean, ByRef nlf As Short, ByRef coefDim As Single)

        nuatt = 1
        Do Until EOF(nufic)
            Call LectDecode(nufic, True, False)
            nlf = nlf + 1

            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)
                    Case "ATT.NUM"
                        nuatt = xai(2)
                        nbAtt = CShort(mini(maxi(nuatt, nbAtt), 40))

                    Case "BARRE_D"
                        If Not NoLoad_All Then
                            ' Bar data goes to bar 2 of attachment 1.
                            ATT_Load_INFObar(ATT_info(1).bar(2))
                        End If

                    Case "MAT"
                        If Not NoLoad_All Then Eclisse.POU_numat = NuMaterio(xac(2), True, -2147484)

                    Case "REV"
                        If Not NoLoad_All Then Eclisse.POU_nurev = REV_Name2nu(xac(2), True)

                    Case "SECTION"
                        If Not NoLoad_All Then LoadSec_m(Eclisse.POU_sec, "", 0, 2, coefDim)

                    ' EFF and EFF2 fill part 2 of the efforts, EFF1 part 1.
                    Case "EFF", "EFF2"
                        If 0 < nuatt And nuatt <= 40 Then
                            If Not NoLoad_All Then ATT_Load_eff(nuatt, e_ColumPos.part2)
                        End If

                    Case "EFF1"
                        If 0 < nuatt And nuatt <= 40 Then
                            If Not NoLoad_All Then ATT_Load_eff(nuatt, e_ColumPos.part1)
                        End If

                    Case "JEU"
                        ' The gap is read even when NoLoad_All is set.
                        Eclisse.jeu = xas(2)

                    Case ""     ' on saute ce cas

                    Case "FIN"
                        Exit Sub

                    Case Else
                        affmsg(-62, fic, CStr(nlf), xac(1), "")
                End Select
            End If

        Loop
    End Sub

    ''' <summary>
    ''' Reads the web plate section; unlike the profile reader, it ignores NoLoad_All.
    ''' </summary>
    Private Sub BL06_Load_Ame(ByRef nufic As Short, ByRef nlf As Short, ByRef coefDim As Single)

        Do Until EOF(nufic)
            Call LectDecode(nufic, True, False)
            nlf = nlf + 1

            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)
                    Case "MAT"
                        Eclisse.PLA_numat = NuMaterio(xac(2), True, -2147484)

                    Case "REV"
                        Eclisse.PLA_nurev = REV_Name2nu(xac(2), True)

                    Case "POS"
                        Eclisse.PLa_pos = xai(2)

                    Case "SECTION"
                        LoadSec_m(Eclisse.PLA_sec, "", 0, 2, coefDim)

                    Case "LONG_INI"
                        Eclisse.PLA_long_ini = xas(2)

                    Case "LONG_CAL"
                        Eclisse.PLa_long_cal = xas(2)

                    Case "Y"
                        Eclisse.PLI_x = xas(2)

                    Case ""     ' on saute ce cas

                    Case "FIN"
                        Exit Sub

                    Case Else
                        affmsg(-62, fic, CStr(nlf), xac(1), "")

                End Select
            End If
        Loop
    End Sub

#End Region

#Region "VERIF"
    ''' <summary>
    ''' For each bolt, Q1 = 0.8 * |VxNx + VxMz| * QuotePart_Q1 / (e * fy), and the distance (X -
    ''' xbord) * sensx must be at least Q1. Example: e = 10, fy = 235, force 4700 gives Q1 = 3760 /
    ''' 2350 = 1.6, so a distance of 1.2 flags the bolt.
    ''' </summary>
    Private Sub BL06_VerifPinceXmin_Q1(ByRef e As Single, ByRef fy As Single,
                                       ByRef NbBou As Short,
                                       ByRef BouLst() As t6_ResBou,
                                       ByRef xbord As Single,
                                       ByRef BoltGrpName As String, ByRef PartName As String,
                                       Optional ByRef sensx As Short = 1,
                                       Optional ByRef QuotePart_Q1 As Single = 1)
        'PINCE PARTIES
        'verif de la pince la + courte pour ne pas incurver la barre
        ' la plus courte => pince la + grande en Y ET effort en x maxi
        Dim nu As Short
        Dim Q1 As Single
        ' A zero thickness or fy would divide by zero, so nothing is checked.
        If e = 0 Or fy = 0 Then Exit Sub
        Dim cy As Single = 0.8 / e / fy * QuotePart_Q1
        Dim EfX As Single
        Dim x As Single
        For nu = 1 To NbBou
            EfX = Math.Abs(BouLst(nu).VxNx + BouLst(nu).VxMz)
            Q1 = cy * EfX
            x = BouLst(nu).X - xbord
            'le test ci-dessous est fait pour x <= 0, donc flexion ok si Q1x <= xBoul-xbord
            If x * sensx < Q1 Then
                BouLst(nu).pb_pince = True
                BL06_AjErr(BoltGrpName, "#-612# " & nu & " pince(Q1) non respectée par rapport à l'extrémité de " & PartName & " : " _
                                & Format_DIM(x * sensx, False, e_ZeroMode.formated) & "<" & Format_DIM(Q1, False, e_ZeroMode.formated) & "=0.8*Q1x/e/fy")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Finds the smallest distance from xbord over all bolts and, if it exceeds PinceMax by more
    ''' than 0.0001, flags every bolt at that distance. Example: xbord 0, bolts at 50 and 80,
    ''' PinceMax 40 flags bolt 1; with no bolts, nothing is flagged.
    ''' </summary>
    Private Sub BL06_VerifPinceXmax(ByRef NbBou As Short,
                                    ByRef BouLst() As t6_ResBou,
                                    ByRef PinceMax As Single,
                                    ByRef xbord As Single,
                                    ByRef BoltGrpName As String, ByRef PartName As String, ByRef wPinceMax As String)
        ' PINCE PARTIE
        Dim nu As Short
        Dim pInceX As Single
        Dim pInceXmin As Single
        Dim test As Boolean
        Dim nuPIna As Short
        '==========================================
        'PINCE MAXI PAR RAPPORT AU DERNIER
        'recherche du PInceX min sur tous les boulons
        For nu = 1 To NbBou
            pInceX = Math.Abs(xbord - BouLst(nu).X)
            ' test makes the first bolt initialise the minimum.
            If test = False Or pInceX < pInceXmin Then
                nuPIna = nu
                pInceXmin = pInceX
                test = True
            End If
        Next

        ' comparaison au pInce max
        If pInceXmin > PinceMax + 0.0001 Then
            For nu = 1 To NbBou
                pInceX = Math.Abs(xbord - BouLst(nu).X)
                ' The distance is recomputed exactly as before, so bolts tied at the minimum are
                ' all flagged.
                If pInceX = pInceXmin Then
                    BouLst(nu).pb_pince = True
                    BL06_AjErr(BoltGrpName, "boulon " & nu & " PinceX/" & PartName & " : " _
                        & Format_DIM(pInceXmin, False, e_ZeroMode.formated) & ">" & Format_DIM(PinceMax, False, e_ZeroMode.formated) & wPinceMax)
                End If
            Next
        End If
    End Sub

#End Region


End Module
