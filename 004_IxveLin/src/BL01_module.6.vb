' Reads a joint data file into shared module state, prints and saves beam and plate data, resets
' that state, writes control options and draws plate and reinforcement geometry. BL01_Load checks
' that the file exists, reinitialises program data, opens the file and reads its first line. It
' then hands the open file to LecNewformat, which reads the title and dispatches each following
' header line to a section reader. typ_enc1, set from POT and ACR headers, is read again by
' PrnTrav to choose the member title. The save routines write keyword lines, and BL01_Save_Pla has
' two layouts selected by SaveBL01_ForAS.
Imports Microsoft.VisualBasic.Compatibility

Partial Module BL01_module

    ' Name of the data file being read, used in load messages.
    Private ficLecture As String = ""

    ''' <summary>
    ''' nl arrives at 1 and is advanced once for the title and once per header line, so messages can
    ''' point at a file line. Sections not read by the loop itself are read by the called readers
    ''' from the same open file number.
    ''' </summary>
    Private Sub LecNewformat(ByRef nufic As Short, ByRef nl As Short, ByRef npr As Short, ByRef erro As Short, ByRef car As Tcar, ByRef NbCmb_ignorées As Short)
        '===================================================================
        'Lecture fichier nouveau format
        '===================================================================
        Dim c As String
        Dim n As Short

        ' The joint's title is read before the section loop. nl counts file lines for error
        ' messages.
        Input(nufic, TitreAttache)

        nl = nl + 1
        ' Default joint layout, kept unless a POT or ACR header changes it.
        typ_enc1 = e_typ_enc1.POUPOU

        ' Both plates get the current bolt file before any section is read, and again after a GEN
        ' section, so they follow whatever ficbou holds after the general data.
        plg.ficbou = ficbou
        Pld.ficbou = ficbou

        Do While EOF(nufic) = False

            ' After this read, xac(1) holds the header that is tested below. The choice depends
            ' only on its first three characters, except that the exact header "POT\POU" gives
            ' POTPOU and any other POT header gives POUPOT.
            LectDecode(nufic, True, False)

            nl = nl + 1
            c = Left(xac(1), 3)
            If c = "GEN" Then
                '-------------------------------------
                LectGEN(nufic, nl)

                plg.ficbou = ficbou
                Pld.ficbou = ficbou

            ElseIf c = "POT" Then
                '-------------------------------------
                If xac(1) = "POT\POU" Then typ_enc1 = e_typ_enc1.POTPOU _
                         Else typ_enc1 = e_typ_enc1.POUPOT
                LectPot(nufic, nl, npr, erro, car)

            ElseIf c = "ACR" Then
                '-------------------------------------
                typ_enc1 = e_typ_enc1.POUPOT
                ' An ACR section forces the POUPOT layout and switches column continuity away from
                ' the CONTINU value that BL01_raz sets.
                Pcontinu = e_ColumnContinuity.ACR
                LectAcr(nufic, nl, npr, erro, car)

            ElseIf c = "TRA" Then
                '-------------------------------------
                Dim cel As String
                ' The first letter of the second token picks the left (G) or right (D) set of
                ' variables. With any other letter nothing is read here, and the loop goes on to
                ' the next line.
                cel = Left(xac(2), 1)
                If cel = "G" Then
                    ' Left-side beam: the same loader as the D branch, given the left profile,
                    ' angle, reinforcement, plate, effort and material variables.
                    BL01_Load_Tra(nufic,
                              tggam,
                              tgref,
                              BOLERO1.gtrag,
                              BOLERO1.btrag,
                              trag,
                              dyG,
                              angg,
                              Reng,
                              plg,
                              BOLERO1.effg,
                              tg_numat)

                ElseIf cel = "D" Then
                    BL01_Load_Tra(nufic,
                                  tdgam,
                                  tdref,
                                  BOLERO1.gtrad,
                                  BOLERO1.btrad,
                                  trad,
                                  dyd,
                                  angD,
                                  Rend,
                                  Pld,
                                  BOLERO1.effd,
                                  td_numat)
                End If

            ElseIf c = "CMB" Then
                '-------------------------------------
                CBU_Module.CBU_InputFile(nufic, NbCmb_ignorées)

            ElseIf c = "CBA" Then
                '-------------------------------------
                CmbAuto_Module.CmbAuto_InputFile(nufic)

            ElseIf c = "" Then
                '-------------------------------------
            Else
                ' An unknown header is reported with the file name, the line count and the header
                ' text, and reading continues. Blank headers fall through silently.
                n = -62
                MsgBatch_Add(msgout(n, ficLecture, nl, xac(1)))
            End If

        Loop

        ' One summary message is issued after the loop if CBU_InputFile counted any ignored
        ' combinations.
        If NbCmb_ignorées > 0 Then
            n = -300
            MsgBatch_Add(msgout(n, NbCmb_ignorées))
        End If

        ' Automatic combinations are loaded only after every section has been read.
        CmbAuto_Charger()

        FileClose(nufic)
    End Sub

    ''' <summary>
    ''' Returns without a message if f does not exist. SaveName_LastNames controls whether the file
    ''' is recorded as the last used name and window caption.
    ''' </summary>
    Public Sub BL01_Load(f As String, Optional ByRef SaveName_LastNames As Boolean = True)
        '---------------------------------------------------------------------------------
        Dim nufic As Short
        Dim e As Short
        Dim titre As String = "", DateSauve As String = ""
        Dim ver As Single
        Dim erro As Short
        Dim nl As Short, npr As Short
        Dim car As Tcar
        Dim PV As String, local As String
        Dim lect As String = ""
        Dim NbCmb_ignorées As Short

        PV = ""
        local = ""

        'NOM DU FICHIER DE DONNEES
        '------------------------
        If Not FichierExiste(f) Then Exit Sub

        '-------------------------------------------------
        init_données_prog(True, False)
        '-------------------------------------------------

        If Not BL_Liaison_ADM.ModeBatch Then
            SetCurrentCursor(Cursors.WaitCursor)
        End If

        'OUVERTURE FICHIER
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Input)
        ' Kept for the error messages built in LecNewformat.
        ficLecture = f

        ' On any exception the file is closed and the cursor is restored before the exception is
        ' rethrown, so the caller still receives it.
        Try
            'DATE ET VERSION
            InputLine1(nufic, titre, DateSauve, ver)

            ' The first line was consumed by InputLine1, hence the start at 1. ATT_typ is set
            ' before sections are read, and PrnTrav tests it later.
            nl = 1
            ATT_typ = e_JType.enc

            LecNewformat(nufic, nl, npr, erro, car, NbCmb_ignorées)
        Catch
            FileClose(nufic)
            If Not BL_Liaison_ADM.ModeBatch Then
                SetCurrentCursor(Cursors.Default)
            End If
            Throw
        End Try
        FileClose(nufic)

        If Not BL_Liaison_ADM.ModeBatch Then
            ' Only names that StrRight matches against ".BLF01" become the current file, and only
            ' outside batch mode.
            If StrRight(f, ".BLF01") Then
                fic = f
                DecompNomFic(f, lect, local, ficref, PV)
                If SaveName_LastNames Then
                    saveder(f)
                    maincaption(f)
                    ' Drives A: and B: and paths under dSTANDARD are not remembered as the working
                    ' directory.
                    If lect <> "A:" And lect <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
                        disc = lect & local
                        savDisc("")
                    End If
                End If
            End If

            SetCurrentCursor(Cursors.Default)
        End If

    End Sub


    ''' <summary>
    ''' Ty = 1 prints "PARTIEL" and any other value prints "COMPLET". The label, type text and
    ''' thickness go through the shared s and v arrays into format i27.
    ''' </summary>
    Public Sub PrnRaid(ByRef r As String, ByRef rd As Traid)
        'Impression raidisseur
        Dim sty As String

        sty = "COMPLET"
        If rd.Ty = 1 Then sty = "PARTIEL"
        s(1) = r
        s(2) = sty
        v(3) = rd.ep
        PrintLine(Nued, usin(i27))
    End Sub

    ''' <summary>
    ''' Fills the shared s and v arrays for one beam or column and prints them either as an RTF
    ''' table row (uRTF) or as text lines through the usin formats. The text mode also prints
    ''' stiffeners and the extended reinforcement.
    ''' </summary>
    Private Sub PrnTrav(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine,
                        ByRef c As String,
                        ByRef gam As String,
                        ByRef ref As Single,
                        ByRef gtra As Short,
                        ByRef tra As Tprof,
                        ByRef dy As Single,
                        ByRef ang As Single,
                        ByRef ren As TRen,
                        ByRef pla As Tpla)
        'IMPRESSION TRAVERSES
        Dim g As String, num As Short, tra_quelmat As String, i As Short
        g = ""
        '-----
        If gam > "" Then g = GamRef2Str(gam, ref)
        tra_quelmat = ""
        ' A positive grade number is converted implicitly to text; zero leaves the grade blank.
        If gtra > 0 Then tra_quelmat = gtra
        'Title
        Select Case typ_enc1
            Case e_typ_enc1.POUPOT
                '---------------------
                s(1) = "POUTRE " & c
            Case e_typ_enc1.POUPOU
                '---------------------
                s(1) = "POUTRE"
            Case e_typ_enc1.POTPOU
                '---------------------
                s(1) = "POTEAU"

        End Select

        s(2) = tra_quelmat

        ' The material is chosen by side, except that a column-beam layout on an enc joint uses
        ' the column material.
        num = IIf(c = "G", tg_numat, td_numat)
        If ATT_typ = e_JType.enc And typ_enc1 = e_typ_enc1.POTPOU Then num = poto_numat
        If num > 0 Then g = g & " " & NomMateriau(num)

        s(3) = g
        '-----
        v(4) = tra.h
        v(5) = tra.b
        v(6) = tra.tw
        v(7) = tra.tf
        v(8) = tra.r
        '-----
        v(9) = dy
        '-----
        If uRTF Then
            RTFtab_init_Text()
            RTFtab_text(1) = s(1) & IIf(gtra > 0, " " & gtra, "")
            RTFtab_text(2) = g
            '-----
            For i = 4 To 9
                ' Values v(4) to v(9) go to table columns 3 to 8, divided by 1000; for example, a
                ' height of 300 is written as 0.3.
                RTFtab_val(i - 1, v(i) / 1000)
            Next i
            '------------
            If BL1_AffPente = 2 Then
                RTFtab_val(9, D2R(ang))
            Else
                RTFtab_val(9, System.Math.Tan(D2R(ang)))
            End If
            '------------
            RTFtab_WriteLine(rtf, True)
        Else
            v(10) = ang
            PrintLine(Nued, usin(i25))
        End If
        '-----
        If Not uRTF Then
            ' Stiffeners are printed only in text mode. The lower one is labelled as reinforcement
            ' when a reinforcement section height exists.
            If pla.rdsup.ep > 0 Then
                PrnRaid("poteau sem sup trav", pla.rdsup)
            End If
            If pla.rdinf.ep > 0 Then
                If ren.sec.h > 0 Then
                    PrnRaid("poteau sem renf inf", pla.rdinf)
                Else

                    PrnRaid("poteau sem inf trav", pla.rdinf)

                End If

            End If
        End If

        'RENFORT LONG
        If ren.sec.h > 0 And ren.lng > 0 Then
            ' The long reinforcement is printed only when both its section height and its length
            ' are positive.
            If uRTF Then
                RTFtab_init_Text()
                RTFtab_text(1) = "Renfort Long=" & VB6.Format(ren.lng / 1000, "", vbSunday, vbFirstJan1) & "m"
                RTFtab_val(3, ren.sec.h / 1000)
                RTFtab_WriteLine(rtf, True)
            Else
                v(1) = ren.sec.h
                v(2) = ren.lng
                PrintLine(Nued, usin(i26))

                If ren.rdt.ep > 0 Then
                    PrnRaid("ame traverse", ren.rdt)
                End If
            End If
        End If

        If Not uRTF Then
            'Epaisseur renfort etendue
            If pla.ers > 0 Then
                ' Extended reinforcement line: width b - 20 and length 2*b; for b = 200 this gives
                ' 180 and 400.
                v(1) = tra.b - CSng(20)
                v(2) = pla.ers
                v(3) = 2 * tra.b
                PrintLine(Nued, usin(i28))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each group is written only when its leading value is positive, but the bolt file and name
    ''' lines and SOU_TRA_PLA are always written. SaveBL01_ForAS packs plate and bolt values on one
    ''' line each and shifts Y by half the beam height divided by the cosine of the angle; for
    ''' example, h = 400 with cosine 1 writes Y - 200.
    ''' </summary>
    Private Sub BL01_Save_Pla(ByRef nu As Short, ByRef pla As Tpla, SaveBL01_ForAS As Boolean, tra As Tprof, ang As Single)
        'SAUVEGARDE FORMAT NORMAL
        '------------------------

        If pla.e > 0 Then
            If SaveBL01_ForAS Then
                PrintLine(nu, "  PLA " & ChgComma(pla.e, pla.b, pla.h, pla.Y - tra.h / 2 / System.Math.Cos(D2R(ang))))
            Else
                PrintLine(nu, "  PLA.E " & ChgComma(pla.e))
                PrintLine(nu, "  PLA.B " & ChgComma(pla.b))
                PrintLine(nu, "  PLA.H " & ChgComma(pla.h))
                PrintLine(nu, "  PLA.Y " & ChgComma(pla.Y))
            End If
        End If

        If pla.Nf > 0 Then
            PrintLine(nu, "  FIL " & ChgComma(pla.Nf, pla.s, pla.sp))
        End If

        If pla.sr1.a > 0 Then
            PrintLine(nu, "  BOU TRA " & ChgComma(pla.sr1.a, pla.sr1.s, pla.sr1.n))
        End If

        If pla.sr2.a > 0 Then
            PrintLine(nu, "  BOU REN " & ChgComma(pla.sr2.a, pla.sr2.s, pla.sr2.n))
        End If

        If pla.bou.diabou > 0 Then
            If SaveBL01_ForAS Then
                PrintLine(nu, "  BOU DIA " & ChgComma(pla.bou.diabou) & " " & ChgComma(pla.cla.ClasBou) & " " & ChgComma(pla.bou.DiaTrou))
            Else
                PrintLine(nu, "  BOU.DIA " & ChgComma(pla.bou.diabou))
                PrintLine(nu, "  BOU.CLS " & ChgComma(pla.cla.ClasBou))
                PrintLine(nu, "  BOU.DTR " & ChgComma(pla.bou.DiaTrou))
            End If
        End If

        If SaveBL01_ForAS Then
            PrintLine(nu, "  BOU FIC " & pla.ficbou & " " & pla.libbou)
        Else
            PrintLine(nu, "  BOU.FIC " & pla.ficbou)
            PrintLine(nu, "  BOU.LIB " & pla.libbou)
        End If

        BL01_Save_Raid(nu, "POT TRA SUP ", pla.rdsup)
        BL01_Save_Raid(nu, "POT TRA INF ", pla.rdinf)

        ' The two values are joined with a space before ChgComma, so they are passed as one
        ' string.
        PrintLine(nu, "  SOU_TRA_PLA " & ChgComma(pla.eww & " " & pla.ewf))

        If pla.srxs.a > 0 Then
            PrintLine(nu, "  BOU EXT SUP " & ChgComma(pla.srxs.a))
        End If

        If pla.rxs.b > 0 Then
            PrintLine(nu, "  RAI PLA SUP " & ChgComma(pla.rxs.b, pla.rxs.e, pla.rxs.l))
        End If

        '------------------------------------------------------------
        If pla.srxi.a > 0 Then
            PrintLine(nu, "  BOU EXT INF " & ChgComma(pla.srxi.a))
        End If

        If pla.rxi.b > 0 Then
            PrintLine(nu, "  RAI PLA INF " & ChgComma(pla.rxi.b, pla.rxi.e, pla.rxi.l))
        End If

        '------------------------------------------------------------
        If pla.src.a > 0 Then
            PrintLine(nu, "  BOU INF " & ChgComma(pla.src.a))
        End If

        If pla.ers > 0 Then
            PrintLine(nu, "  REN SEM INF " & ChgComma(pla.ers))
        End If

    End Sub

    ''' <summary>
    ''' Writes nothing when the thickness is zero or negative. c must end with a space, because the
    ''' numbers follow it directly.
    ''' </summary>
    Private Sub BL01_Save_Raid(ByRef nu As Short, ByRef c As String, ByRef rd As Traid)
        'SAUVEGARDE Raidisseur
        '---------------------

        If rd.ep > 0 Then
            PrintLine(nu, "  RAI " & c & ChgComma(rd.ep, rd.Ty, rd.ew))
        End If

    End Sub

    Private Sub BL01_Save_Tra(ByRef nu As Short, ByRef gam As String, ByRef ref As Single, ByRef tra As Tprof, ByRef dy As Single, ByRef ang As Single, ByRef ren As TRen)
        'SAUVEGARDE FORMAT NORMAL
        '------------------------
        '------------------
        Dim au As TRen
        '------------------
        If gam > "" Then
            PrintLine(nu, "  PRO " & gam & " " & ref)
        Else
            If tra.h > 0 Then PrintLine(nu, "  I " & ChgComma(tra.h, tra.tw, tra.b, tra.tf, tra.r))
        End If
        PrintLine(nu, "  ANG " & ChgComma(ang))

        If dy <> 0 Then
            PrintLine(nu, "  DY " & ChgComma(dy))
        End If

        PrintLine(nu, "  REN INF " & ChgComma(ren.lng, ren.sec.h))

        ' Without a reinforcement section, the stiffener written comes from the local au instead
        ' of ren.rdt.
        If ren.sec.h > 0 Then
            BL01_Save_Raid(nu, "TRA ", ren.rdt)
        Else
            BL01_Save_Raid(nu, "TRA ", au.rdt)
        End If

    End Sub

    ''' <summary>
    ''' Copies the flange width, web thickness, root radius and flange thickness of the profile into
    ''' the reinforcement. Its height and length are left unchanged.
    ''' </summary>
    Public Sub testren(ByRef tra As Tprof, ByRef ren As TRen)

        ren.sec.b = tra.b

        ren.sec.tw = tra.tw
        ren.sec.r = tra.r
        ren.tf = tra.tf
    End Sub

    ''' <summary>
    ''' Restores continuity to CONTINU, clears acro, the profile name and reference, and the 20-by-2
    ''' tables from index 1 upward, then zeroes the web stiffener settings.
    ''' </summary>
    Public Sub BL01_raz()
        Dim i As Short, k As Short
        '=======================================================================
        Pcontinu = e_ColumnContinuity.CONTINU
        'RAZ

        yacro = 0
        nacro = 0
        acro = Nothing
        agam = ""
        aref = 0

        For i = 1 To 20
            nzz(i) = 0
            For k = 1 To 2
                d(i, k) = 0
                dnzz(i, k) = 0
                dnz2(i, k) = 0
            Next k
        Next i

        ENC_RaidAme_Type = 0
        EpRaidAme = 0
        DgRaidAme = 0

    End Sub

    ''' <summary>
    ''' Nine options are joined by spaces in a fixed order under the key OPT.CTRL.BOU.
    ''' </summary>
    Public Sub WcfgENCAS_CTRL_B()
        '=====================
        WCfgStr(nprg, "OPT.CTRL.BOU", CTRLB_PV & " " & CTRLB_Diagn & " " & CTRLB_Y & " " & CTRLB_TRV & " " & CTRLB_visible & " " & CTRLB_AutoHeight & " " & ENCAS_BouOrdi_AffVerif & " " & CTRLB_FORMUL1 & " " & CTRLB_FORMUL2)
    End Sub

    Public Sub WcfgENCAS_CTRL_A()
        '=====================
        WCfgStr(nprg, "OPT.CTRL.ASS", CTRLA_visible & " " & CTRLA_AffConseils & " " & CTRLA_AffValCalcul)
    End Sub

    ''' <summary>
    ''' Draws the plate outline with a sloped top edge and spaces bolts evenly about its mid-height.
    ''' The bolt count is stored in ENC_PlaqAmePot_Nbouchon.
    ''' </summary>
    Public Sub Elev_PlaqAmePot()
        '===================================================================================
        'Ame potelet par position des boulons de la plaque
        '===================================================================================
        Dim k As Short, nb As Short
        Dim xb(5), yb(5) As Single
        Dim hpla As Single, hb As Single, ybase As Single
        'PLAQUE AME POTELET
        xb(1) = -ENC_PlaqAmePot_Larg / 2 : yb(1) = ENC_PlaqAmePot_Yinf
        xb(2) = -xb(1) : yb(2) = yb(1)
        ' The top corners follow y = Ysup + x*PenteSup, so a nonzero slope tilts the top edge.
        ' Point 5 repeats point 1 to close the outline.
        xb(3) = xb(2) : yb(3) = ENC_PlaqAmePot_Ysup + xb(2) * ENC_PlaqAmePot_PenteSup
        xb(4) = xb(1) : yb(4) = ENC_PlaqAmePot_Ysup + xb(4) * ENC_PlaqAmePot_PenteSup
        xb(5) = xb(1) : yb(5) = yb(1)
        ' With a single plate the outline is dashed; the style is changed to Point after the
        ' outline and set to plein at the end.
        If ENC_PlaqAmePot_Nbre = 1 Then GDrawStyle(e_drawstyle.Tiret)
        Gcourbe(5, xb, yb)
        If ENC_PlaqAmePot_Nbre = 1 Then GDrawStyle(e_drawstyle.Point)
        hpla = ENC_PlaqAmePot_Ysup - ENC_PlaqAmePot_Yinf
        '-------------------------------------------------
        nb = CShort(hpla / 200)
        If nb > 0 Then
            'Position ybase du 1er boulon
            hb = hpla / nb
            ' For a height of 500, nb = 2 gives hb = 250, and the first bolt sits 125 below
            ' mid-height, so the bolts are centred.
            ybase = (ENC_PlaqAmePot_Ysup + ENC_PlaqAmePot_Yinf) / 2 - (nb - 1) * hb / 2
            For k = 1 To nb
                Gcercle(0, ybase, 20)
                ybase = ybase + hb
            Next
        End If
        ENC_PlaqAmePot_Nbouchon = nb

        If ENC_PlaqAmePot_Nbre = 1 Then GDrawStyle(e_drawstyle.plein)
    End Sub

    ''' <summary>
    ''' When xENC_Aff_DebRenf is set, the line is clipped to the vertical x = xlim before drawing.
    ''' sens 1 keeps the part left of xmax; otherwise the part right of xmin is kept.
    ''' </summary>
    Public Sub CoupeRenf_GLine(ByVal xdeb As Single, ByVal ydeb As Single, ByVal xfin As Single, ByVal yfin As Single)
        Dim deltax, deltay, m, xlim As Single

        'Si la ligne est en dehors ==> pas de trace.
        'Sinon, calcul intersection avec la ligne xmin ou xmax.

        deltax = xfin - xdeb
        deltay = yfin - ydeb

        If xENC_Aff_DebRenf Then
            If CoupeRenf_sens = 1 Then
                'a gauche ==> xmax
                xlim = CoupeRenf_xmax
                ' If both ends are beyond the limit, nothing is drawn. An end lying exactly on
                ' xlim matches no branch, so the line is drawn unchanged.
                If xdeb > xlim And xfin > xlim Then Exit Sub
                If xdeb < xlim And xfin < xlim Then
                    'Rien à changer
                ElseIf xdeb < xlim And xfin > xlim Then
                    ' Only crossing segments reach the slope, so deltax is never zero here. For
                    ' (0,0)-(10,5) with xlim 4: m = 0.5, so the end becomes (4,2).
                    m = deltay / deltax
                    yfin = ydeb + m * (xlim - xdeb)
                    xfin = xlim
                ElseIf xdeb > xlim And xfin < xlim Then
                    m = deltay / deltax
                    ' ydeb - m*(xdeb - xlim) is the y value on the line at x = xlim.
                    ydeb = ydeb - m * (xdeb - xlim)
                    xdeb = xlim
                End If

            Else
                'a droite ==> xmin
                xlim = CoupeRenf_xmin
                ' Mirror of the xmax case: segments entirely left of xmin are dropped, and
                ' crossing ones are cut at xmin.
                If xdeb < xlim And xfin < xlim Then Exit Sub
                If xdeb > xlim And xfin > xlim Then
                    'Rien à changer
                ElseIf xdeb > xlim And xfin < xlim Then
                    m = deltay / deltax
                    yfin = ydeb + m * (xlim - xdeb)
                    xfin = xlim
                ElseIf xdeb < xlim And xfin > xlim Then
                    m = deltay / deltax
                    ydeb = ydeb - m * (xdeb - xlim)
                    xdeb = xlim
                End If

            End If

        End If

        GLine(xdeb, ydeb, xfin, yfin)

    End Sub

End Module
