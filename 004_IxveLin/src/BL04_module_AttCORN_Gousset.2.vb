' Stores, computes and draws the bolted connection of a chord member and its diagonals.
' BL04_SaveBou, savDIAG_gosub and the two BL04_LoadBou routines write and read bolt-row settings
' as keyed text lines. BL04_cal_bou_memb builds the chord gauge line Att04.memb_LineTq and appends
' every chord bolt to Att04.bou through aff_bou_gosub. BL04_graph_membrure reads that gauge line,
' so the calculation must run before drawing. The drawing then calls BL04_graph_diag for each
' diagonal, and that routine draws the failure lines, labels and dimensions, all driven by Att04,
' l_axe and the OA display options.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Module BL04_module_AttCORN_Gousset



    '==========================================================
    Private Sub savDIAG_gosub(ByRef blf As Boolean, ByRef nudiag As Short, ByRef nusav As Short)
        ' The With block is opened, but each field is still reached through the full
        ' Att04.diag(nudiag) path; only the final BOU call uses the With shortcut.
        With Att04.diag(nudiag)
            ' With blf False only the JEU line and the bolt block are written, so angle, turn
            ' flag, material, position and section are left out.
            If blf Then
                COMMUN.PrintLine(nusav, "  ANGLE " & COMMUN.ChgComma(Att04.diag(nudiag).angle))

                COMMUN.PrintLine(nusav, "  TOURNE " & CStr(CShort(Att04.diag(nudiag).TourneSec)))

                ' Only diagonals after the first get a DIAG1 line; CShort of a Boolean gives -1
                ' for True and 0 for False.
                If nudiag > 1 Then
                    COMMUN.PrintLine(nusav, "  DIAG1  " & CStr(CShort(Att04.diag(nudiag).CopieDiag1)))
                End If
                COMMUN.PrintLine(nusav, "  MAT " & COMMUN.NomMateriau(Att04.diag(nudiag).numat))
                COMMUN.PrintLine(nusav, "  POSITION " & CStr(Att04.diag(nudiag).POsition))
                METAL.SaveSec(nusav, "SECTION", Att04.diag(nudiag).section, False)
            End If

            ' Both values are joined into one string before ChgComma, so the line carries two
            ' numbers separated by a space.
            COMMUN.PrintLine(nusav, "  JEU " & COMMUN.ChgComma(Att04.diag(nudiag).jeu_prim & " " & Att04.diag(nudiag).PGOU_Débord))

            ' Writes nothing when the bolt grade number is zero or negative (see BL04_SaveBou).
            BL04_SaveBou(nusav, "BOU", .bou_ini)
        End With
    End Sub
    '==========================================================
    Private Sub BL04_LoadBou_1(ByRef bou As t_bl4_bou)
        'ligne attache BOU
        With bou
            ' Reads a positional record only when its second word is DIST; positions 3 to 9 map to
            ' the fields in the same order BL04_SaveBou writes them.
            Select Case xac(2)
                Case "DIST"
                    .pince1 = xad(3)
                    .nbre = xai(4)
                    .ecart = xad(5)
                    .pince2 = xad(6)
                    .diabou = xai(7)             '9/02/2001
                    ' The grade is read back through BouCls2nuCLS, the reverse of the
                    ' Clas(NuQual).ClasBou lookup used when saving.
                    .NuQual = METAL.BouCls2nuCLS(xas(8))
                    .trusq = xad(9)
            End Select
        End With
    End Sub
    '==========================================================
    Private Sub BL04_LoadBou_2(ByRef k As String, ByRef bou As t_bl4_bou)
        'saisie attache
        With bou
            ' Each key sets one field from the value in position 2; these are the same keys
            ' BL04_SaveBou writes after the "BOU." prefix, and an unknown key changes nothing.
            Select Case k
                Case "P1"
                    .pince1 = xad(2)
                Case "NX"
                    .nbre = xai(2)
                Case "EX"
                    .ecart = xad(2)
                Case "P2"
                    .pince2 = xad(2)
                Case "DIA"
                    .diabou = xai(2)             '9/02/2001
                Case "MAT"
                    .NuQual = METAL.BouCls2nuCLS(xas(2))
                Case "TQ"
                    .trusq = xad(2)
            End Select
        End With
    End Sub
    '==========================================================
    Private Sub BL04_SaveBou(ByRef nusav As Short, ByRef key As String, ByRef bou As t_bl4_bou)
        Dim k As String
        ' A bolt row with no grade is treated as empty and produces no lines at all.
        If bou.NuQual <= 0 Then Exit Sub
        ' Example: key "BOU" gives the prefix "  BOU.", so the first line reads "  BOU.P1  "
        ' followed by the edge distance.
        k = "  " & key & "."
        COMMUN.PrintLine(nusav, k & "P1  " & COMMUN.ChgComma(bou.pince1))
        COMMUN.PrintLine(nusav, k & "NX  " & CStr(bou.nbre))
        COMMUN.PrintLine(nusav, k & "EX  " & COMMUN.ChgComma(bou.ecart))
        COMMUN.PrintLine(nusav, k & "P2  " & COMMUN.ChgComma(bou.pince2))
        COMMUN.PrintLine(nusav, k & "DIA " & CStr(bou.diabou))
        ' The grade number is turned back into its class text so the file holds the class, not the
        ' index.
        COMMUN.PrintLine(nusav, k & "MAT " & CStr(METAL.Clas(bou.NuQual).ClasBou))
        COMMUN.PrintLine(nusav, k & "TQ  " & COMMUN.ChgComma(bou.trusq))
    End Sub

    '=======================
    Public Sub BL04_graph_membrure()
        '=======================

        Dim angRAD As Single
        Dim c, s As Single
        Dim d_EclatEP As Single
        Dim nq, i As Short
        Dim dbou As Single
        Dim dtrou As Single
        Dim rot As t_AffRot
        Dim lpp As Single
        Dim ptmp As Math2d.point2D
        Dim ptq As Math2d.point2D
        Dim drot As Math2d.vecteur2D
        Dim d As Single
        Dim pB() As Math2d.point2D
        Dim ndeb As Short
        Dim nfin As Short
        Dim Lx(10) As Single
        Dim Ly(10) As Single
        Dim LxE(10) As Single
        Dim LxE1(10) As Single
        Dim sec As METAL.Tprof
        Dim j As Short
        Dim NbrVert As Short
        Dim Org1, ndir As Short
        Dim ca As Single
        Dim pt As Math2d.point2D
        Dim pbou As Math2d.point2D
        Dim pLine As Math2d.t_line2d
        Dim Org As Short
        Dim largSEC_diag1 As Single
        Dim PosRel10 As Single

        ' d_EclatEP stays 0 unless the exploded elevation is on; it then shifts every chord offset
        ' and bolt.
        d_EclatEP = 0
        If OA.Elev_Eclatée Then d_EclatEP = OA.Elev_Eclatée_DistP

        dbou = Att04.memb1_bou_cal.diabou / 1000
        dtrou = Att04.memb1_bou_cal.DiaTrou

        ' Circle radius for the bolt holes is half the hole diameter.
        Dim shdtrou As Single = dtrou / 2

        '-----Axe de l'attache
        If OA.Axe And OA.Elev_Axe_P Then
            ' The axis pen depends on whether the chord bolt ratio is above 1.
            PEN_set(penAXE, Att04.memb1_bou_res.L_txtrv > 1)
            GDrawStyle_Axe()
            GlineL(l_axe)
            GDrawStyle(COMMUN.e_drawstyle.plein)
        End If

        '-----Cote totale------------
        TraitTx(Att04.memb1_bou_res.L_txtrv + IIf(Att04.MEMB_PbPince, 200, 0), BarTrait)

        '-----elevation primaire
        nq = CShort(BL04_PSEC_rot()) '22/1/11
        ' The profile is chosen by the rotation code, so the drawn edges follow the same
        ' orientation used in BL04_cal_bou_memb.
        sec = BL04_PSEC_pro(nq)

        ' Fills Lx with ndeb visible edge offsets and Ly with nfin hidden-edge offsets across the
        ' chord.
        SecCst_Elev(sec.typ, sec, ndeb, Lx, OA.ElevP_LigneCaché, nfin, Ly, True)
        ' Example: Lx(1) = 0.05, d_EclatEP = 0.1, sgn_yl = 1 gives LxE1(1) = -0.05, so the whole
        ' outline slides off the axis.
        For i = 1 To ndeb
            LxE1(i) = (Lx(i) - d_EclatEP * sgn_yl)
        Next
        For i = 1 To nfin
            LxE(i) = (Ly(i) - d_EclatEP * sgn_yl)
        Next

        ' drot is the exploded shift as a vector normal to the chord axis. Example: prim_angle
        ' 0, d_EclatEP 0.1, sgn_yl 1 gives drot = (0, -0.1). drot is set whether or not the chord
        ' bar is shown, since the bolts below always add it.
        angRAD = D2R(Att04.prim_angle)
        s = Sin(angRAD)
        c = Cos(angRAD)
        drot.x = d_EclatEP * sgn_yl * s
        drot.y = -d_EclatEP * sgn_yl * c

        ' With the chord bar masked, its lines, hidden edges and section sketch are skipped, but
        ' the bolts below are still drawn.
        If Not OA.Elev_mskBAR_P Then
            Dessin_Ligne(l_axe.Deb, l_axe.fin, ndeb, LxE1, False, False, 0, 0, False, 0, False, 0)

            If OA.ElevP_LigneCaché Then
                GDrawWidth1()
                GDrawStyle(COMMUN.e_drawstyle.Tiret)

                For i = 1 To nfin
                    ' Each hidden edge is drawn as a dashed parallel to the chord axis at its
                    ' shifted offset.
                    pLine = Parall_Line2d_Line2d(l_axe, LxE(i))
                    GlineL(pLine)
                Next
                GDrawStyle(COMMUN.e_drawstyle.plein)
            End If

            ' ca is fixed at 0.1, so the Case Is >= 0 branch places the section sketch beyond the
            ' axis start, measured from fin toward Deb.
            ca = 0.1
            If OA.Elev_AffSec_P And ca <> 0 Then
                ' Example: profile width b = 0.08 gives d = -(0.1 + 0.04) = -0.14, so the sketch
                ' clears the section by 0.1 past half its width.
                d = -(ca + Att04.prim_section.pro.b / 2)
                Select Case ca
                    Case Is >= 0
                        pt = (Point_axelocal_2pt(l_axe.fin, l_axe.Deb, d, 0))
                    Case Is < 0
                        pt = (Point_axelocal_2pt(l_axe.Deb, l_axe.fin, d, 0))
                End Select
                ' The sketch gets the same explode shift as the chord lines.
                pt = Pt_add_v(pt, drot, 1)
                SecL_rabattue(pt, Att04.prim_section.pro, Att04.prim_angle, e_pos_l.both, True, BL04_PSEC_rot(), Att04.memb1_bou_res.L_txtrv)
            End If
        End If

        '-----------------BOULONS DIAGONALES
        For j = 1 To Att04.nbre_diag
            ' Each diagonal draws its own bolts, outline, labels and dimensions.
            BL04_graph_diag(j)
        Next

        '------------------BOU MEMB SECONDAIRES
        PEN_set(penBOU, Att04.memb2_bou_res.B_txtrv_max > 1)
        ' Secondary bolts run backward from the gauge line start: -pince2, -pince2-ecart, and so
        ' on, matching BL04_cal_bou_memb.
        d = -Att04.memb2_bou_cal.pince2
        For i = 1 To Att04.memb2_bou_cal.nbre
            ' The extra zero arguments keep the points on the gauge line itself.
            pbou = Point_axelocal_2pt(Att04.memb_LineTq.Deb, Att04.memb_LineTq.fin, d, 0)
            pbou = Pt_add_v(pbou, drot, 1)

            ' Only the hole circle is drawn; its size comes from the chord bolt hole, even for the
            ' secondary row.
            Gcercle(pbou.x, pbou.y, shdtrou)
            d -= Att04.memb2_bou_cal.ecart
        Next

        '------------------BOU MEMB PRIMAIRES
        PEN_set(penBOU, Att04.memb1_bou_res.B_txtrv_max > 1)
        ' Primary bolts run forward: pince1 = 0.04, ecart = 0.06, nbre = 3 gives 0.04, 0.10, 0.16.
        d = Att04.memb1_bou_cal.pince1
        For i = 1 To Att04.memb1_bou_cal.nbre
            pbou = Point_axelocal_2pt(Att04.memb_LineTq.Deb, Att04.memb_LineTq.fin, d, 0)
            pbou = Pt_add_v(pbou, drot, 1)

            Gcercle(pbou.x, pbou.y, shdtrou)
            d += Att04.memb1_bou_cal.ecart
        Next

        ' Labels are placed from the first and last shifted edge offsets, the outer edges of the
        ' chord outline.
        BL04_Graph_P_label(LxE1(1), LxE1(ndeb))
        Exit Sub
    End Sub

    '===============
    Private Sub BL04_cal_bou_memb()
        '===============
        Dim dbou, dtrou As Single
        Dim angRAD As Single
        Dim d As Single
        Dim dTQmemb As Single
        Dim i As Short
        Dim ndeb As Short
        Dim nfin As Short
        Dim Lx(10) As Single
        Dim Ly(10) As Single
        Dim sec As METAL.Tprof
        Dim shdtrou As Single
        Dim nq As Short
        Dim j As Short
        Dim pbou As Math2d.point2D
        Dim nbou As Short

        '---Elevation primaire
        nq = CShort(BL04_PSEC_rot()) '22/1/11
        ' Same profile and rotation as the drawing, without hidden lines, so Lx matches the drawn
        ' visible edges.
        sec = BL04_PSEC_pro(nq)
        SecCst_Elev(sec.typ, sec, ndeb, Lx, False, nfin, Ly, False)

        ' dbou is in metres (diameter / 1000); dtrou is stored unchanged with each bolt.
        dbou = Att04.memb1_bou_cal.diabou / 1000
        dtrou = Att04.memb1_bou_cal.DiaTrou
        shdtrou = dtrou / 2
        angRAD = Math2d.D2R(Att04.prim_angle)
        ' Only for a section whose type has absolute value 7 is the gauge line moved off the axis;
        ' it is measured inward from the first or last edge, depending on nq.
        If Abs(sec.typ) = 7 Then
            If nq Then
                ' Example: Lx(1) = -0.05, trusq = 0.03 gives dTQmemb = -0.02.
                dTQmemb = Lx(1) + Att04.memb1_bou_cal.trusq
            Else
                dTQmemb = Lx(ndeb) - Att04.memb1_bou_cal.trusq
            End If
        Else
            dTQmemb = 0
        End If


        ' The gauge line is the chord axis shifted by dTQmemb; BL04_graph_membrure places its
        ' bolts along this stored line.
        Att04.memb_LineTq = Math2d.Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, dTQmemb)
        ' Moving Deb to the foot of pEpure makes every bolt distance count from that point, in
        ' both directions.
        Att04.memb_LineTq.Deb = Math2d.ProjPtLine(Att04.memb_LineTq, pEpure)

        '-----BOU MEMB PRIMAIRES
        nbou = Att04.nbre_diag + 1
        ' ndeb is reused as a running bolt index passed ByRef, so primary bolts get 1..n1 and
        ' secondary bolts continue from n1+1.
        ndeb = 0
        ' The primary row group number nbou is one past the diagonal count, which keeps it apart
        ' from the diagonal groups.
        d = Att04.memb1_bou_cal.pince1
        For i = 1 To Att04.memb1_bou_cal.nbre
            pbou = Math2d.Point_axelocal_2pt(Att04.memb_LineTq.Deb, Att04.memb_LineTq.fin, d)

            ' Each call appends one record to Att04.bou and advances ndeb.
            aff_bou_gosub(ndeb, nbou, dbou, dtrou, angRAD, pbou)
            d += Att04.memb1_bou_cal.ecart
        Next
        '-----BOU MEMB secondaires
        PEN_set(penBOU, Att04.memb2_bou_res.B_txtrv_max > 1)
        ' Secondary bolts go the other way from Deb, with the same spacing rule as the drawing.
        d = -Att04.memb2_bou_cal.pince2
        For i = 1 To Att04.memb2_bou_cal.nbre
            pbou = Math2d.Point_axelocal_2pt(Att04.memb_LineTq.Deb, Att04.memb_LineTq.fin, d)

            aff_bou_gosub(ndeb, nbou, dbou, dtrou, angRAD, pbou)
            d -= Att04.memb2_bou_cal.ecart
        Next

        Exit Sub
    End Sub

    '=================================================================================================
    Private Sub aff_bou_gosub(ByRef ndx As Short, ByRef nugrpBOU As Short, ByRef dia As Single, ByRef dtr As Single, ByRef angRAD As Single, ByRef pbou As Math2d.point2D)
        '=================================================================================================
        Att04.nbou = Att04.nbou + 1
        ' ndx is ByRef, so the caller's counter moves with each stored bolt.
        ndx = ndx + 1
        With Att04
            ' Att04.nbou was just increased, so this fills the next free slot; nothing here resets
            ' it.
            With .bou(.nbou)
                .nuelt = nugrpBOU
                .IndeX = ndx
                .dia = dia
                .dtr = dtr
                .ang = angRAD
                .pos = Math2d.e_PosSurPoly2d.int_poly
                .xg = pbou.x
                .yg = pbou.y
                ' Every chord bolt gets the same ratio, the chord maximum, rather than its own
                ' value.
                .txtrv = Att04.memb_txtrv_max
            End With
        End With
    End Sub

    '=======================
    Private Sub BL04_graph_diag(ByRef nudiag As Short)
        '=======================
        Dim pbou As Math2d.point2D
        Dim shdtrou, dbou, ang, c, s, omega1, d As Single
        Dim xcota As New GRAPH.t_NewCotation(0)
        Dim exporg As Single
        Dim dETdbou As Single
        Dim d_Eclat As Single
        Dim dbou_max As Single
        Dim nq As Short
        Dim i As Short
        Dim ndeb As Short
        Dim nfin As Short
        Dim Lx(10) As Single
        Dim Ly(10) As Single
        Dim sec As METAL.Tprof
        Dim nbou As Short
        Dim ptm(50) As Math2d.point2D
        Dim nmax As Short
        Dim allonge As Boolean
        Dim mm As Single
        Dim locfix As Boolean
        Dim cod As Short
        Dim pt0 As Math2d.point2D
        Dim angRAD As Single
        Dim s45_2 As Single
        Dim pt As Math2d.point2D
        Dim d_pt As Single
        Dim d_pd As Single
        Dim slm As Single
        Dim slmo As Single
        Dim ndir As Short
        Dim camo As Single
        Dim ca As Single
        Dim largSEC_diag1 As Single
        Dim epth As Single
        Dim NbrCar As Short
        Dim sTexte(5) As String
        Dim ca1 As Single
        Dim largSEC As Single
        Dim lptm As Short
        Dim pdep As Single
        Dim Org As Short
        Dim z1 As Single
        Dim NbrVert As Short
        Dim Org1 As Short
        Dim dx As Single
        Dim ptmoy As Math2d.point2D
        Dim mil As Math2d.vecteur2D
        Dim pts As COMMUN.Tcercle
        Dim drayon As Single
        Dim pTQ As Math2d.t_line2d
        Dim pLdia As Math2d.t_line2d
        Dim l_diag As Math2d.t_line2d
        Dim axeTQ As Math2d.t_line2d
        Dim xdeb As Single
        Dim PosTdiag As Single
        Dim TourneSec As Boolean
        Dim j As Short
        Dim Lalim As Single
        Dim hcar As Single 'hauteur du caractere	
        Dim pPrim As Math2d.point2D
        Dim pSec As Math2d.point2D
        Dim TxDeb As Single
        Dim TxFin As Single
        Dim PosTdiaT As Boolean
        Dim PosTSEC As Single
        Dim forg As GRAPH.e_Periph_graph
        Dim typSec As METAL.e_SectionForm
        Dim lpp As Single
        Dim txt As String
        Dim lorg As Short
        Dim dmax As Single
        Dim dmin As Single

        ' d_Eclat is the secondary explode distance; it is 0 when the exploded view is off.
        d_Eclat = 0
        If OA.Elev_Eclatée Then d_Eclat = OA.Elev_Eclatée_DistS

        ' dbou is the diameter in metres; shdtrou holds the full hole diameter and drayon is its
        ' half.
        With Att04.diag(nudiag)
            dbou = (.bou_cal.diabou / 1000)
            shdtrou = .bou_cal.DiaTrou

            drayon = shdtrou / 2

            l_diag = LD_axe(nudiag)
            ' The diagonal end is shifted by -d_Eclat measured from fin toward Deb, so the
            ' exploded view moves the drawn axis end.
            l_diag.fin = Point_axelocal_2pt(l_diag.fin, l_diag.Deb, -d_Eclat)

            '-----Axe de la diagonale
            If OA.Axe Then
                PEN_set(penAXE, .bou_res.L_txtrv > 1)
                If OA.Elev_Axe_S Then GlineL(l_diag)

                '-----------------Axe NE et TQ (equerres)
                If Att04.diag(nudiag).section.pro.typ = METAL.e_SectionForm.L Then
                    ' Leg axes are drawn only for angle sections, each behind its own switch, and
                    ' the style is reset to solid afterwards.
                    GDrawStyle(COMMUN.e_drawstyle.Tiret_Point_Point)
                    If A04_ElevS_axeNE Then GlineL(Att04.diag(nudiag).ANE_axe)
                    If A04_ElevS_axeTq Then GlineL(Att04.diag(nudiag).TQ_axe)
                End If
                GDrawStyle(COMMUN.e_drawstyle.plein)
            End If

            Dim allongeSEC As Boolean

            ' The section is drawn lengthened unless it sits behind.
            allongeSEC = .POsition <> e_pos_l.derriere

            'VARIABLE = TRUE SI ON DOIT TOURNER LA SECTION DE 180 DEGRés
            '    EX   L A CHEVAL si diag en co
            TourneSec = .TourneSec
            ' A diagonal past 90 degrees flips the stored turn flag: angle 120 with TourneSec
            ' False gives True and Org = 180.
            If Abs(.angle) > 90 Then TourneSec = Not TourneSec

            Org = IIf(TourneSec, 180, 0)

            ' Failure lines show only when block shear mode is not 1, the block was found and its
            ' display is on, and either this diagonal is highlighted or nothing is.
            If Att04.PGOU_BlockShearing <> 1 Then
                If (ALLUM_nudiag = nudiag And allumDIAG Or ALLUM_nudiag = 0) AndAlso (.BlocTrouve And A04_GOU_LinBloc) Then
                    Gcolor(ColorTranslator.ToOle(Color.Black))
                    ' A block ratio above 1 switches from black to the ruin colour.
                    If .BlocTxTrv > 1 Then
                        GColRuin()
                    End If
                    ' Both failure lines are drawn from the same first bolt point PBOU1.
                    GussetFailureLine_Draw(1, .Line1, .PBOU1)
                    GussetFailureLine_Draw(2, .Line2, .PBOU1)
                End If
            End If

            typSec = .section.pro.typ
            ' A channel placed on both sides is never turned; a turned angle section passes its
            ' type negated to SecCst_Elev.
            Select Case typSec
                Case METAL.e_SectionForm.C
                    If .POsition = e_pos_l.both Then Org = 0 : TourneSec = False
                Case METAL.e_SectionForm.L
                    If TourneSec Then typSec = -typSec
            End Select


            '-----Elevation secondaire
            SecCst_Elev(typSec, .section.pro, ndeb, Lx, OA.ElevS_LigneCaché, nfin, Ly, allongeSEC)

            ' The bar length tick uses the diagonal's own ratio and edge-distance flag.
            TraitTx(.bou_res.L_txtrv, BarTrait, .pb_pince)

            '-----------------BOULONS SUR DIAG
            If ALLUM_nudiag = nudiag AndAlso (Att04.nbre_diag > 1 And gperiph() = GRAPH.e_Periph_graph.ecran) Then GDrawWidth(-2)

            ' LIgne DE boulons sur diag
            If Not OA.Elev_mskBAR_S Then
                ' The diagonal's outer edges start dx_deb + d_Eclat along the axis.
                Dessin_Ligne(l_diag.Deb, l_diag.fin, ndeb, Lx, True, False, Att04.diag(nudiag).dx_deb + d_Eclat, 0, False, 0, False, 0)
                '-----Ligne de caché
                If OA.ElevS_LigneCaché Then
                    GDrawWidth1()
                    GDrawStyle(COMMUN.e_drawstyle.Tiret)
                    Dessin_Ligne(l_diag.Deb, l_diag.fin, nfin, Ly, False, False, Att04.diag(nudiag).dx_deb + d_Eclat, 0, False, 0, False, 0)

                    GDrawStyle(COMMUN.e_drawstyle.plein)
                End If

                '-----Affichage dessin SECONDAIRE
                If OA.Elev_AffSec_S Then
                    ' The section sketch sits at a distance of five section heights, measured from
                    ' the diagonal end back toward its start.
                    pt = (Point_xlocalrapport_2pt(l_diag.fin, l_diag.Deb, (-5 * Att04.diag(nudiag).section.pro.h)))
                    SecL_rabattue(pt, Att04.diag(nudiag).section.pro, Att04.diag(nudiag).angle, Att04.diag(nudiag).POsition, Att04.diag(nudiag).POsition = e_pos_l.both, Org, Att04.diag(nudiag).bou_res.L_txtrv)
                End If
            End If

            '-----Points des libellés
            pLdia = Parall_Line2d_2pt2d(l_diag.Deb, l_diag.fin, Lx(1))
            ' pPrim and pSec are the axis-end points on the first and last edge lines and anchor
            ' the two labels.
            pPrim = pLdia.fin
            pLdia = Parall_Line2d_2pt2d(l_diag.Deb, l_diag.fin, Lx(ndeb))
            pSec = pLdia.fin
            axeTQ = .TQ_axe
            ' dmax and dmin take the two outer edge offsets in either order.
            dmax = Math2d.maxi(Lx(1), Lx(ndeb))
            dmin = Math2d.mini(Lx(1), Lx(ndeb))
            PosTdiag = .dx_deb
            angRAD = D2R(Att04.diag(nudiag).angle)
            CMN_PTQ_ATT.GCsizeTXT(0)

            '-----Boulons sur l'axe de trusquinage
            PosTdiag += .bou_cal.pince1 - .bou_cal.ecart
            ' PosTdiag was set back by one spacing, so adding ecart first puts bolt 1 at dx_deb +
            ' pince1. Example: 0.02, 0.03, 0.05, nbre 2 gives 0.05 and 0.10.
            For i = 1 To .bou_cal.nbre
                PosTdiag += .bou_cal.ecart
                pbou = Point_axelocal_2pt(axeTQ.Deb, axeTQ.fin, PosTdiag)
                PEN_set(penBOU, Att04.diag(nudiag).bou_res.B_txtrv_max > 1)
                ' The explode shift is applied along the diagonal angle, after the position on the
                ' gauge line.
                pbou = Pt_add_pol(pbou, d_Eclat, angRAD, True)
                If A04_Elev_SBOU_trou Then Gcercle(pbou.x, pbou.y, drayon)
                Gtrait(TxtTrait)
            Next
            ' Adding pince2 makes the axis end the last bolt plus the end distance, 0.13 in the
            ' example above; the dimensions below use this shortened line.
            PosTdiag += .bou_cal.pince2
            l_diag.fin = Point_axelocal_2pt(l_diag.Deb, l_diag.fin, PosTdiag)

            '-----Libellés de la diagonale
            If Abs(.angle) > 90 Then
                ' Example: angle 135 gives text direction -45 and origin code 4; angle 30 gives 30
                ' and 6.
                lorg = 4
                gldir(Abs(.angle) - 180)
            Else
                lorg = 6
                gldir(.angle)
            End If
            glorg(lorg)
            GmoveP(pPrim)
            Gtrait(TxtTrait)
            If .bou_res.Max_TxTrv > 1 Then Gtrait(TraitRuin)

            txt = ""
            If OA.Elev_NomSec_S Then
                ' A "2" prefix marks a diagonal placed on both sides.
                txt = IIf(.POsition = e_pos_l.both, "2", "") & METAL.LibelléSection(.section, False, 1, 1000, False, -1)
            End If
            If OA.Elev_nudiag Then txt = txt & " diag" & CStr(nudiag)
            If A04_Diag_TxTrv <> 0 Then txt = txt & " tx=" & RTF_module.Format_TX(.bou_res.Max_TxTrv, False)
            ' A string compares greater than "" only when not empty, so an empty label is skipped.
            If txt > "" Then glabel(txt)

            txt = ""
            If A04_BOU_Lib <> 0 Then txt = LibelléBoulons_Court(.bou_cal)
            If A04_BOU_Dist <> 0 Then txt = txt & " " & LibelléBoulons_Dist(.bou_cal)
            If txt > "" Then
                ' 10 - lorg turns origin 4 into 6 and 6 into 4, so the bolt label sits opposite
                ' the section label.
                glorg(10 - lorg)
                GmoveP(pSec)
                glabel(txt)
            End If

            '-----------------Cotation --------------
            '---Cotation Parallèle au diag---
            If Not OA.Elev_mskBAR_S And OA.AffCota Then
                ' lpp is the distance from the edge line to the dimension line; the GNewCotation
                ' offsets below come from it.
                lpp = 0.05

                'Cotation selon X
                If A04_Elev_SBOU_cotX Then
                    ' X dimension points are the start point followed by each bolt, using the same
                    ' spacing rule as the drawn bolts.
                    pTQ = Parall_Line2d_2pt2d(l_diag.Deb, l_diag.fin, (Lx(1) - lpp))
                    PosTdiag = .dx_deb + d_Eclat
                    lptm = 1
                    ptm(1) = Point_axelocal_2pt(axeTQ.Deb, axeTQ.fin, PosTdiag)
                    ' Same one-spacing step back as in the drawing loop, so ptm(2) is the first
                    ' bolt.
                    PosTdiag += .bou_cal.pince1 - .bou_cal.ecart
                    For i = 1 To .bou_cal.nbre
                        PosTdiag += .bou_cal.ecart
                        lptm += 1
                        ptm(lptm) = Point_axelocal_2pt(axeTQ.Deb, axeTQ.fin, PosTdiag)
                    Next
                    xcota = pt_NewCotation(pTQ.Deb, pTQ.fin, lptm, ptm)
                    GNewCotation(xcota, lpp - 0.02, 0.01, -1, OptAffAtt(ATT_typ).LngCotaCourt, 0)
                End If

                'Cotation selon Y
                If A04_Elev_SBOU_cotY And .section.pro.typ = METAL.e_SectionForm.L Then
                    lptm = 2
                    PosTdiag = .dx_deb + d_Eclat
                    ' ptm(2) is the last bolt: dx_deb + d_Eclat + pince1 + ecart·(nbre-1).
                    PosTdiag += .bou_cal.pince1 + .bou_cal.ecart * (.bou_cal.nbre - 1)
                    ptm(2) = Point_axelocal_2pt(axeTQ.Deb, axeTQ.fin, PosTdiag)
                    pLdia = Parall_Line2d_2pt2d(l_diag.Deb, l_diag.fin, Lx(1))
                    ' ptm(3) and ptm(1) are the last bolt projected onto the first and last edge
                    ' lines; the dimension line runs between them at offset lpp.
                    ptm(3) = ProjPtLine(pLdia, ptm(2))
                    pLdia = Parall_Line2d_2pt2d(l_diag.Deb, l_diag.fin, Lx(ndeb))
                    ptm(1) = ProjPtLine(pLdia, ptm(2))
                    pTQ = Parall_Line2d_2pt2d(ptm(1), ptm(3), lpp)
                    ' With lptm = 2, only ptm(1) and ptm(2) are dimensioned; a turned section
                    ' measures from the first edge instead of the last.
                    If .TourneSec Then ptm(1) = ptm(3)
                    xcota = pt_NewCotation(pTQ.Deb, pTQ.fin, lptm, ptm)

                    GNewCotation(xcota, lpp - 0.02, 0.01, -1, OptAffAtt(ATT_typ).LngCotaCourt, 0)
                End If
            End If

        End With   'Att04.diag(nudiag)

    End Sub


    '==========================================================
    Private Sub GussetFailureLine_Draw(ByVal nulin As Short, ByVal Line As t_GussetFailureLine, ByVal PBou1 As Math2d.point2D)
        '==========================================================
        GDrawStyle(COMMUN.e_drawstyle.Point)
        ' A dotted line joins the failure line point to the first bolt, then the style returns to
        ' solid.
        GDrawWidth(1)
        GmoveP(Line.P)
        GdrawP(PBou1)
        GDrawStyle(COMMUN.e_drawstyle.plein)

        'num line
        glorg(e_lorg.mil_milieu)
        ' The label "L1" or "L2" is centred at the midpoint between the bolt and the line point.
        GmoveMilieu(PBou1, Line.P)
        glabel("L" & CStr(nulin))
    End Sub
End Module
