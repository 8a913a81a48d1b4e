' Builds the gusset plate outline for a corner connection where diagonals meet a primary member
' (chord or column). BL04_calcul_diag works in a transverse frame tied to the primary axis. It
' sets the primary face and gusset edge lines, places each diagonal's bolts along a setting-out
' line, and appends two outline points per diagonal to Att04.PGOU. BL04_cal_gousset reads those
' points and the edge values, so it needs the diagonal routine to have run first; it extends the
' outline along the gusset edge, reshapes the polygon and checks the bolts against it. Shared
' counters such as Att04.nbou, Att04.PGOU_np, xl_mini and xl_maxi are appended to or widened here,
' never reset.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports System.Int16
Imports ML_GRAPH
Imports Microsoft.VisualBasic.Compatibility.VB6


Partial Module BL04_module_AttCORN_Gousset

    ''' <summary>
    ''' Computes, for each diagonal, its axis, its start distance from the primary face, its bolt
    ''' positions and two gusset points, writing them into Att04 and module-level lines.
    ''' </summary>
    Private Sub BL04_calcul_diag()
        Dim t, angl, lng, DXdeb, DXM, DX2, elt_tq_y, dia, dtr As Single
        Dim LD_tq As Math2d.t_line2d
        Dim LD_tq_pt(10) As Single
        Dim LD_tq_pt_x(10) As Single
        Dim l_par As Math2d.t_line2d
        Dim epa As Single
        Dim rayon As Single
        Dim nseg As Short
        Dim infini As Boolean
        Dim p1, p2 As Math2d.point2D
        Dim npt, ipt As Short

        ' appeller avant les diagonales car calcul sgn_yl par losange
        Math2d.PlnTrv_2pt(LP_axe.Deb, LP_axe.fin)
        COMMUN.plntrv_type = COMMUN.e_plntrv.xy
        Dim ni As Short

        Dim ipr As Short
        ' Only the height of this primary section is used, and only in the chord case.
        Dim section As METAL.Tprof = BL04_PSEC_pro(BL04_PSEC_rot())

        For ni = 1 To Att04.nbre_diag
            angl = Att04.diag(ni).angle
            lng = Att04.diag(ni).LNG_epure
            ' Each diagonal axis starts at the common point pEpure and runs LNG_epure along its
            ' global angle; its end is also taken into the transverse frame, so ang_diag_prim is
            ' the angle relative to the primary axis.
            LD_axe(ni).Deb = pEpure
            LD_axe(ni).fin = Math2d.Pt_add_pol(pEpure, lng, angl, False)
            LD_axe_trv(ni).Deb = pEpure
            LD_axe_trv(ni).fin = Math2d.pt_xyg2trv(LD_axe(ni).fin, False, False)
            ang_diag_prim(ni) = Math2d.angle_radian(LD_axe_trv(ni).fin.x, LD_axe_trv(ni).fin.y)
        Next

        ' The side is taken from the first diagonal only: Larg_Prim 200 with that diagonal below
        ' the axis gives sgn_yl -1 and yl_mat -100; an end exactly on the axis gives 0 for both.
        sgn_yl = Sign(LD_axe_trv(1).fin.y)
        yl_mat = Larg_Prim * sgn_yl / 2

        ' For a chord the gusset edge is the opposite face and the gusset also spans the section
        ' height; for a column it is the near face with no extra length; any other type leaves
        ' both values unchanged.
        Select Case prim_type
            Case e04_prim_type.membrure
                yl_bord_gousset = -yl_mat
                lg_bord_gousset = section.h * sgn_yl
            Case e04_prim_type.poteau
                yl_bord_gousset = yl_mat
                lg_bord_gousset = 0
        End Select
        ' Two points one unit apart on the edge are enough, since this line only serves for
        ' intersections.
        L_bord_gousset.Deb = Math2d.pt_trv2xyg(Math2d.xy2p(-1, yl_bord_gousset), True, True)
        L_bord_gousset.fin = Math2d.pt_trv2xyg(Math2d.xy2p(1, yl_bord_gousset), True, True)
        LP_mat.Deb.x = -lng_prim
        LP_mat.Deb.y = yl_mat
        LP_mat.fin.x = lng_prim
        LP_mat.fin.y = LP_mat.Deb.y
        LP_mat.Deb = Math2d.pt_trv2xyg(LP_mat.Deb, False, False)
        LP_mat.fin = Math2d.pt_trv2xyg(LP_mat.fin, False, False)

        For ni = 1 To Att04.nbre_diag

            angl = ang_diag_prim(ni)
            ipr = ni

            epa = Att04.diag(ipr).section.pro.h / 2
            ' Distance along the diagonal to clear the primary face plus jeu_prim, then the
            ' member's half-depth: yl_mat 100, jeu_prim 10, sgn_yl 1 and 45° give 110/0.707 =
            ' 155.6, plus 30/1 for a half-depth of 30, so dx_deb is 185.6. A zero angle would
            ' divide by zero, so it gets 0.
            If angl <> 0 Then
                DXdeb = (yl_mat + Att04.diag(ipr).jeu_prim * sgn_yl) / Sin(angl)
                elt_tq_y = Abs(epa / Tan(angl))
                Att04.diag(ipr).dx_deb = DXdeb + elt_tq_y
            Else
                Att04.diag(ipr).dx_deb = 0
            End If
            rayon = Att04.diag(ipr).PGOU_Débord
            dia = Att04.diag(ipr).bou_cal.diabou / 1000
            dtr = Att04.diag(ipr).bou_cal.DiaTrou
            DX2 = dtr / 2

            LD_tq = LD_axe(ni)
            ' The turned flag flips for diagonals beyond 90° either way; a C placed on both sides
            ' is never treated as turned, and a turned L is drawn with its form code negated.
            infini = Att04.diag(ipr).TourneSec
            If Abs(Att04.diag(ipr).angle) > 90 Then infini = Not infini
            nseg = 0
            If infini Then nseg = 180
            Dim typ As METAL.e_SectionForm = Att04.diag(ipr).section.pro.typ
            Select Case typ
                Case METAL.e_SectionForm.C
                    If Att04.diag(ipr).POsition = BL04_module_AttCORN_Gousset.e_pos_l.both Then
                        nseg = 0
                        infini = False
                    End If
                Case METAL.e_SectionForm.L
                    If infini Then
                        typ *= -1
                    End If
            End Select
            Select Case Att04.diag(ipr).section.pro.typ
                Case METAL.e_SectionForm.L
                    ' For an L the line ANE_y sits epa less iy/WelYs off the axis, mirrored when
                    ' turned; other forms stay on the axis.
                    DXM = epa - Att04.diag(ipr).section.car.iy / Att04.diag(ipr).section.car.WelYs
                    If infini Then DXM = -DXM
                Case Else
                    DXM = 0
            End Select

            Att04.diag(ipr).ANE_y = DXM
            ' SecCst_Elev fills npt offsets in LD_tq_pt; the first and last are later taken as the
            ' section's outer edges.
            GRAPH.SecCst_Elev(typ, Att04.diag(ipr).section.pro, npt, LD_tq_pt, False, ipt, LD_tq_pt_x, False)

            l_par = Math2d.Parall_Line2d_2pt2d(LD_tq.Deb, LD_tq.fin, LD_tq_pt(1))
            p1 = l_par.fin
            l_par = Math2d.Parall_Line2d_2pt2d(LD_tq.Deb, LD_tq.fin, LD_tq_pt(npt))
            p2 = l_par.fin

            'Calcul ref
            If Att04.diag(ipr).section.pro.typ = METAL.e_SectionForm.L Then
                ' An L is bolted trusq in from its edge, on the side given by the turned flag;
                ' other forms are bolted on the axis.
                If infini Then
                    DXM = -epa + Att04.diag(ipr).bou_cal.trusq
                Else
                    DXM = epa - Att04.diag(ipr).bou_cal.trusq
                End If
            Else
                DXM = 0
            End If

            ' The start of ANE_axe is moved onto the gusset edge, so the line begins where it
            ' meets that edge.
            Att04.diag(ipr).ANE_axe = Math2d.Parall_Line2d_2pt2d(LD_tq.Deb, LD_tq.fin, Att04.diag(ipr).ANE_y)
            Att04.diag(ipr).ANE_axe.Deb = Math2d.Pt_Intersection_2lignes(Att04.diag(ipr).ANE_axe, L_bord_gousset, False)

            Dim l_axe As Math2d.t_line2d
            l_axe = Math2d.Parall_Line2d_2pt2d(LD_tq.Deb, LD_tq.fin, DXM)
            Att04.diag(ipr).TQ_axe = l_axe
            Att04.diag(ipr).TQ_y = DXM

            Dim XM, lngref As Single
            ' XM and lngref are the outer offsets on each side, used for the gusset strip width.
            XM = Math2d.maxi(LD_tq_pt(1), LD_tq_pt(npt))
            lngref = Math2d.mini(LD_tq_pt(1), LD_tq_pt(npt))

            'Calcul cordonnées des boulons et des goussets
            DX2 = Att04.diag(ipr).dx_deb
            t = Math2d.D2R(Att04.diag(ni).angle)
            ' Starting one spacing back puts the first bolt at dx_deb + pince1: dx_deb 185.6,
            ' pince1 40, ecart 70 and three bolts give 225.6, 295.6 and 365.6.
            DX2 += Att04.diag(ipr).bou_cal.pince1 - Att04.diag(ipr).bou_cal.ecart
            Dim bx As Short
            Dim jp, np As Short
            Dim p0 As Math2d.point2D
            bx = 0
            For jp = 1 To Att04.diag(ipr).bou_cal.nbre
                DX2 = DX2 + Att04.diag(ipr).bou_cal.ecart
                p0 = Math2d.Point_axelocal_2pt(l_axe.Deb, l_axe.fin, DX2, 0)
                If jp = 1 Then Att04.diag(ni).PBOU1 = p0
                ' Bolts are stored only while Att04.bou has room; extra ones still advance DX2,
                ' and bx counts stored bolts only.
                If Att04.nbou < UBound(Att04.bou) Then
                    Att04.nbou += 1
                    bx += 1
                    np = Att04.nbou
                    Att04.bou(np).nuelt = ni
                    Att04.bou(np).IndeX = bx
                    Att04.bou(np).dia = dia
                    Att04.bou(np).dtr = dtr
                    Att04.bou(np).ang = t
                    Att04.bou(np).pos = Math2d.e_PosSurPoly2d.int_poly
                    Att04.bou(np).xg = p0.x
                    Att04.bou(np).yg = p0.y
                    Att04.bou(np).txtrv = Att04.diag(ni).bou_res.B_txtrv_max
                End If
            Next
            ' After the last bolt, pince2 gives the strip end (365.6 + 40 = 405.6 in the example),
            ' and LD_tq is cut there.
            DX2 += Att04.diag(ipr).bou_cal.pince2
            LD_tq.fin = Math2d.Point_axelocal_2pt(LD_tq.Deb, LD_tq.fin, DX2, 0)

            Dim DXg As Single
            DXg = XM
            ' Positive PGOU_Débord widens past the section offset, negative sets a fixed
            ' half-width of -rayon/2 about the axis, and zero uses the section offsets; rayon -100
            ' gives +50 and -50.
            Select Case rayon
                Case 0
                Case Is > 0
                    DXg = XM + rayon
                Case Is < 0
                    DXg = -rayon / 2
            End Select
            Dim l As Math2d.t_line2d
            l = Math2d.Parall_Line2d_2pt2d(LD_tq.Deb, LD_tq.fin, DXg)

            ' Each strip point at the cut end is paired in PGOU_dir with its start point, so the
            ' strip edge line can be rebuilt later.
            Att04.PGOU_np += 1
            Att04.PGOU(Att04.PGOU_np) = l.fin
            Att04.PGOU_dir(Att04.PGOU_np) = l.Deb
            DXg = lngref
            Select Case rayon
                Case 0
                Case Is > 0
                    DXg = lngref - rayon
                Case Is < 0
                    DXg = rayon / 2
            End Select
            l = Math2d.Parall_Line2d_2pt2d(LD_tq.Deb, LD_tq.fin, DXg)

            Att04.PGOU_np += 1
            Att04.PGOU(Att04.PGOU_np) = l.fin
            Att04.PGOU_dir(Att04.PGOU_np) = l.Deb
        Next ni

    End Sub

    ''' <summary>
    ''' Turns the strip points into the final gusset polygon and checks the bolts; it uses the
    ''' points, edge line and edge values from BL04_calcul_diag.
    ''' </summary>
    Private Sub BL04_cal_gousset()
        Dim np As Short
        Dim t_key(40) As Short
        Dim ptt As Math2d.point2D
        Dim t_pt(40), t_pt_dir(40) As Math2d.point2D
        Dim dy As Single
        Dim t_pt_vx(40) As Single
        Dim ip As Short

        ' The frame is reset to origin 0,0 at the primary angle before points are taken into it.
        Math2d.plntrv_p.x = 0
        Math2d.plntrv_p.y = 0
        Math2d.plntrv_angle = Att04.prim_angle

        For np = 1 To Att04.PGOU_np
            t_pt(np) = Math2d.pt_xyg2trv(Att04.PGOU(np), True, True)
            t_pt_dir(np) = Att04.PGOU_dir(np)
            ip = np
            t_pt_vx(np) = t_pt(np).x
            t_key(np) = np
            xl_mini = Math2d.mini(xl_mini, t_pt(ip).x)
            xl_maxi = Math2d.maxi(xl_maxi, t_pt(ip).x)
        Next np

        Dim l_primL As Math2d.t_line2d
        Dim isindL As Boolean

        ' Each strip edge is extended to the gusset edge so the gusset covers the whole strip;
        ' parallel lines, flagged by isindL, add nothing.
        For np = 1 To Att04.PGOU_np
            l_primL = Math2d.c_2point2d_line2d(Att04.PGOU(np), Att04.PGOU_dir(np))
            ptt = Math2d.Pt_Intersection_2lignes(L_bord_gousset, l_primL, isindL)
            If isindL = False Then
                ptt = Math2d.pt_xyg2trv(ptt, True, True)
                xl_mini = Math2d.mini(xl_mini, ptt.x)
                xl_maxi = Math2d.maxi(xl_maxi, ptt.x)
            End If
        Next np

        xl_mini += Att04.PGOU_dx_avant
        xl_maxi += Att04.PGOU_dx_arriere

        ' For a chord, lg_bord_gousset is height times sgn_yl, so dy is the height when sgn_yl is
        ' ±1. Two raised corners then bracket the edge points in walking order (maxi-high, maxi,
        ' mini, mini-high for dy > 0); for a column dy is 0 and only the two edge points are
        ' added.
        dy = lg_bord_gousset * sgn_yl
        If dy > 0 Then
            Att04.PGOU_np += 1
            Att04.PGOU(Att04.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xl_maxi, yl_bord_gousset + lg_bord_gousset), True, True)
        End If
        Att04.PGOU_np += 1
        Att04.PGOU(Att04.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xl_maxi, yl_bord_gousset), True, True)
        If dy < 0 Then
            Att04.PGOU_np += 1
            Att04.PGOU(Att04.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xl_maxi, yl_bord_gousset + lg_bord_gousset), True, True)
            Att04.PGOU_np += 1
            Att04.PGOU(Att04.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xl_mini, yl_bord_gousset + lg_bord_gousset), True, True)
        End If
        Att04.PGOU_np += 1
        Att04.PGOU(Att04.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xl_mini, yl_bord_gousset), True, True)
        If dy > 0 Then
            Att04.PGOU_np += 1
            Att04.PGOU(Att04.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xl_mini, yl_bord_gousset + lg_bord_gousset), True, True)
        End If

        ' The point set is enveloped and reordered, then copied as PGOU_INI, the outline before
        ' post-treatment.
        Math2d.ENV_Polygon(Att04.PGOU_np, Att04.PGOU)
        Math2d.Polygon_Arranger(Att04.PGOU_np, Att04.PGOU, -1, True)
        Att04.PGOU_INI_np = Att04.PGOU_np
        For ip = 1 To Att04.PGOU_np
            Att04.PGOU_INI(ip) = Att04.PGOU(ip)
        Next

        ' Optional post-treatment removes listed edges or replaces the outline by its enclosing
        ' rectangle at the primary angle.
        Select Case Att04.PGOU_PostTrait
            Case RENFORTPROF_GOUSSET.e_PostTrait.Aucune
            Case RENFORTPROF_GOUSSET.e_PostTrait.SupprBord
                Math2d.Polygon_SupprBords(Att04.PGOU_np, Att04.PGOU, Att04.PGOU_PostTrait_LstBord)
            Case RENFORTPROF_GOUSSET.e_PostTrait.EnvRectangle
                Math2d.Polygon_RectangleEnv(Att04.PGOU_np, Att04.PGOU, Att04.prim_angle)
        End Select
        Math2d.Polygon_RectangleMax(Att04.PGOU_np, Att04.PGOU, Att04.prim_angle, Att04.PGOU_lng, Att04.PGOU_h)

        Dim bbn, dpMax, dpm As Short

        ' Three counts come back: bolts outside the gusset, edge distances too small, and
        ' collisions; each non-zero count adds error #-613#, and any of them sets PGOU_PbPince.
        BL_GRAPH.Verif_Bou_Gousset(Att04.PGOU_np, Att04.PGOU, Att04.nbou, Att04.bou, Att04.PGOU_NoVerifPince, dpm, dpMax, bbn)
        ' pour verification gousset
        If dpm > 0 Then BL04_AjErr("#-613#", dpm & " boulons en dehors du gousset principal")
        If dpMax > 0 Then BL04_AjErr("#-613#", dpMax & " pinces principales trop faibles")
        If bbn > 0 Then BL04_AjErr("#-613#", bbn & " Collisions")
        If (dpm Or dpMax Or bbn) <> 0 Then
            Att04.PGOU_PbPince = True
        End If
        ' The block check runs only when PGOU_BlockShearing is False.
        If Att04.PGOU_BlockShearing = False Then
            BL04_Calcul_PGOU_VerifBloc()
        End If

    End Sub


End Module
