' Draws a bolted tube-to-plate connection in three projections and adds dimension chains to the
' side view. VueCoté moves the tube section and plate contours to the side-view origin, then draws
' bolt holes either on a circle or in two straight rows. When dimensions are enabled it calls
' CotV_BouH, CotH_BouV and VueCoté_Cot_BrdR; these write the dimension positions xcot and ycot
' back through ByRef, so later calls reuse them. Persp extrudes the tube, plates and bolts between
' x offsets, and VueElev_gosub draws the elevation, using Elev_Tube_gosub for the tube edges.
' Every routine reads the bolt layout from the shared Att09 record and the display switches from
' OA and OptAffAtt(9), and sets its pen or text size before the primitive that uses it.
Option Strict Off
Option Explicit On

Imports IxveLin.Calcul_Attaches_Planchers
Imports IxveLin.GRAPH
Imports IxveLin.CMN_PTQ_ATT
Imports IxveLin.METAL

Partial Module BL09_Module_AttTUBE_Brides
    '---------------------------------------------------------------------------------------------------------------------
    '____       _           _
    '|  _ \ _ __(_)_   ____| |_ ___
    '| |_) | '__| \ \ / / _` __/ _ \
    '|  __/| |  | |\ V / (_| ||  __/
    '|_|   |_|  |_| \_/ \__,_|\___|
    '
    '---------------------------------------------------------------------------------------------------------------------

    '---------------------------------------------------------------------------------------------------------------------
    '


    Public Sub VueCoté(ByRef xcot As Single, ByRef BRDh As Single, ByRef SECpen As t_trait, ByRef TUBcon As t_contour, ByRef BRDcon As t_contour, ByRef BRDpen As t_trait, ByRef circ As Boolean,
                       ByRef TUBb As Single, ByRef rtr As Single, ByRef AfCot As Boolean, ByRef TUBh As Single, ByRef ycot As Single, ByRef decalageCota As Single,
                       ByRef BRDb As Single, ByRef BOUpen As t_trait)

        '---------------------------------------------------------------------------
        'Vue de COTE de la poutre avec la platine de renfort et les boulons
        '
        '          plan de coupe
        '
        '                     |
        '
        '            [==================]
        ' +----+     |   |  +---------+     +----+
        ' |    |     |   |  |         |  ()===L)|  <<< boulon
        ' |    |<----|------|---------|----L)===|  (.........>> rtr
        ' |    |     |   |  |         |  ()===L)|  <<< boulon
        ' +----+     |   |  +---------+     +----+
        '            |<->|
        '             e1
        '            |<-------------->|
        '               taille poutre
        '
        '---------------------------------------------------------------------------

        Dim grp As New GRAPH.t_NewCotation(0) 'constructeur par defaut

        'pen cota ext à -1
        'pen cota int à 1
        'Pen Ligne poutre à 2
        'Pen Ligne boulon à 3
        'pen Ligne axe à 4

        Dim i As Short, N As Short
        ' rbou is the radius of the bolt circle; pas and alfa are the angular step and the current
        ' angle, in radians.
        Dim rbou As Single
        Dim pas As Single, alfa As Single
        Dim dx As Single, dy As Single

        ' xv and yv are the side-view origin, and every contour and circle below is placed
        ' relative to it.
        Dim xv As Single = VueCote.X
        Dim yv As Single
        yv = VueCote.Y

        ' When the tube is masked, only the plate and bolts are drawn; the section line and the
        ' tube contour are skipped.
        If Not A09_VueBRD_MasquerTUBE Then
            '
            'Track Section
            Gtrait(SECpen)
            'Track Container
            Contour_Déplacer(TUBcon, xv, yv)
            Gcontour(TUBcon)
        End If



        Gtrait(BRDpen)
        Contour_Déplacer(BRDcon, xv, yv)
        ' Track Container
        Gcontour(BRDcon)

        ' With no bolts nothing more is drawn, which also keeps the angular step below from
        ' dividing by zero.
        If Att09.NbBou > 0 Then
            Gtrait(BOUpen)

            ' circ selects a ring of NbBou holes around the tube; otherwise the holes are laid in
            ' two parallel rows chosen by BrdR_Bou_Pos.
            If circ Then
                ' tracer les boulons
                ' calcul du pas
                pas = 2 * 3.14159265358979 / Att09.NbBou

                ' Holes sit BOU_e1 beyond the tube's half width. With TUBb = 0.2 and BOU_e1 = 0.05
                ' the radius is 0.15, and with NbBou = 4 the step is pi/2, so holes land at
                ' (0.15,0), (0,0.15), (-0.15,0) and (0,-0.15) from the origin.
                rbou = TUBb / 2 + Att09.BOU_e1
                alfa = 0
                For i = 1 To Att09.NbBou

                    dx = rbou * Math.Cos(alfa)
                    dy = rbou * Math.Sin(alfa)

                    Gcercle(xv + dx, yv + dy, rtr)

                    alfa = alfa + pas

                Next

                ' For the ring layout, the dimension helpers mark positions at the tube edges plus
                ' BOU_e1 rather than working them out from the hole angles.
                If AfCot Then
                    'Cota à ajouter vertical

                    If OA.VPLA_bou_cotV Then
                        ' CotV_BouH sets xcot to the right of the plate, and VueCoté_Cot_BrdR then
                        ' uses that value for its plate-height points.
                        CotV_BouH(TUBh, BRDh, BRDb, decalageCota, xcot, xv, yv)
                    End If

                    ' CotH_BouV overwrites ycot with a position above the plate before ycot is
                    ' passed on.
                    If OA.VPLA_bou_CotH Then
                        CotH_BouV(TUBh, BRDh, BRDb, decalageCota, ycot, xv, yv)
                    End If

                    ' The plate's overall height and width are drawn last and receive the xcot and
                    ' ycot values set just above.
                    VueCoté_Cot_BrdR(BRDh, BRDb, decalageCota, ycot, xv, yv, xcot)
                End If

            Else
                Select Case Att09.BrdR_Bou_Pos

                    ' Two horizontal rows, one above and one below the tube, each holding
                    ' BrdR_Bou_Nb holes centred on xv.
                    Case e09_bou_pos.dessus_dessous
                        For N = -1 To 1 Step 2
                            ' The starting offset centres the row. With BrdR_Bou_Nb = 3 and
                            ' BrdR_Bou_dist = 0.1, dx starts at -0.1 and the holes fall at -0.1, 0
                            ' and 0.1.
                            dx = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                            ' N = -1 gives the row below and N = 1 the row above, each BOU_e1 past
                            ' the tube's half height.
                            dy = (TUBh / 2 + Att09.BOU_e1) * N

                            For i = 1 To Att09.BrdR_Bou_Nb
                                Gcercle(xv + dx, yv + dy, rtr)
                                dx = dx + Att09.BrdR_Bou_dist
                            Next
                        Next

                        If AfCot Then
                            'Cota à ajouter vertical

                            If OA.VPLA_bou_cotV Then
                                CotV_BouH(TUBh, BRDh, BRDb, decalageCota, xcot, xv, yv)
                            End If

                            If OA.VPLA_bou_CotH Then
                                ' dy is reused here as the running x offset of each hole along the
                                ' horizontal chain.
                                dy = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                                ' This is the same ycot that CotH_BouV computes, so the chain sits
                                ' decalageCota above the plate's top edge.
                                ycot = yv + BRDh / 2 + decalageCota

                                ' Slot 0 is unused. The chain fills slots 1 to BrdR_Bou_Nb + 2, so
                                ' the bolt count must keep that within the array's upper bound of
                                ' 100.
                                Dim pts2d(100) As Math2d.point2D, nb As Short
                                Dim ligneCota As Math2d.t_line2d
                                Dim p1, p2 As Short

                                p1 = 1
                                pts2d(p1).x = xv - BRDb / 2
                                pts2d(p1).y = ycot
                                ' The chain runs from the left plate edge, through each hole x in
                                ' order, to the right plate edge; for three holes nb ends at 5.
                                nb = 1
                                For i = 1 To Att09.BrdR_Bou_Nb
                                    nb = nb + 1
                                    p2 = nb
                                    pts2d(p2).x = xv + dy
                                    pts2d(p2).y = ycot
                                    dy += Att09.BrdR_Bou_dist
                                Next
                                nb = nb + 1
                                p2 = nb
                                pts2d(p2).x = xv + BRDb / 2
                                pts2d(p2).y = ycot
                                ' Two points on the line y = ycot give the horizontal direction
                                ' along which the dimension is measured.
                                ligneCota.Deb = xy2p(0, ycot)
                                ligneCota.fin = xy2p(1, ycot)
                                grp.setFrom(GRAPH.pt_NewCotation(ligneCota.Deb, ligneCota.fin, nb, pts2d))
                                Dim cs As Single
                                ' Text size is set just before drawing, as four times the
                                ' attachment's dimension size option.
                                cs = 4 * OptAffAtt(9).Cota_Csize
                                Gcsize(cs, 0.6!)
                                ' This chain uses a fixed offset of 0.01, while the helper
                                ' routines derive their offset from decalageCota.
                                GNewCotation(grp, 0.01, 0.01, -1, OptAffAtt(9).LngCotaCourt, 4)
                            End If

                            VueCoté_Cot_BrdR(BRDh, BRDb, decalageCota, ycot, xv, yv, xcot)

                        End If

                    ' Two vertical columns, left and right of the tube, each holding BrdR_Bou_Nb
                    ' holes centred on yv.
                    Case e09_bou_pos.gauche_droit
                        For N = -1 To 1 Step 2
                            dy = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                            ' N = -1 gives the left column and N = 1 the right, each BOU_e1 past
                            ' the tube's half width.
                            dx = (TUBb / 2 + Att09.BOU_e1) * N

                            For i = 1 To Att09.BrdR_Bou_Nb
                                Gcercle(xv + dx, yv + dy, rtr)
                                dy = dy + Att09.BrdR_Bou_dist
                            Next
                        Next

                        If AfCot Then
                            'Cota à ajouter vertical

                            If OA.VPLA_bou_cotV Then
                                Dim pts2d(100) As Math2d.point2D, nb As Short
                                Dim ligneCota As Math2d.t_line2d
                                Dim p1, p2 As Short

                                dy = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                                ' The chain sits decalageCota to the right of the plate and runs
                                ' from the bottom edge, through each hole, to the top edge.
                                xcot = xv + BRDb / 2 + decalageCota

                                p1 = 1
                                pts2d(p1).x = xcot
                                pts2d(p1).y = yv - BRDh / 2
                                nb = 1
                                For i = 1 To Att09.BrdR_Bou_Nb
                                    nb = nb + 1
                                    pts2d(nb).x = xcot
                                    pts2d(nb).y = yv + dy
                                    dy += Att09.BrdR_Bou_dist
                                Next
                                nb = nb + 1
                                p2 = nb
                                pts2d(p2).x = xcot
                                pts2d(p2).y = yv + BRDh / 2
                                ' Vertical reference direction, the counterpart of the horizontal
                                ' one used for the top chain.
                                ligneCota.Deb = xy2p(xcot, 0)
                                ligneCota.fin = xy2p(xcot, 1)
                                grp.setFrom(GRAPH.pt_NewCotation(ligneCota.Deb, ligneCota.fin, nb, pts2d))
                                Dim cs As Single
                                cs = 4 * OptAffAtt(9).Cota_Csize
                                Gcsize(cs, 0.6!)
                                ' 1 segment et 2 points
                                GNewCotation(grp, 0.01, 0.01, -1, OptAffAtt(9).LngCotaCourt, 2)
                            End If

                            If OA.VPLA_bou_CotH Then
                                ' Passing TUBb makes the two marked positions the column x offsets
                                ' ±(TUBb/2 + BOU_e1).
                                CotH_BouV(TUBb, BRDh, BRDb, decalageCota, ycot, xv, yv)
                            End If

                            VueCoté_Cot_BrdR(BRDh, BRDb, decalageCota, ycot, xv, yv, xcot)

                        End If

                End Select
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds a four-point horizontal chain at ycot: left plate edge, left hole line, right hole
    ''' line, right plate edge. With BRDb = 0.4, TUBb = 0.2 and BOU_e1 = 0.05, the x offsets from xv
    ''' are -0.2, -0.15, 0.15 and 0.2.
    ''' </summary>
    Public Sub CotH_BouV(ByRef TUBb As Single, ByRef BRDh As Single, ByRef BRDb As Single, ByRef decalageCota As Single, ByRef ycot As Single, ByRef xv As Single, ByRef yv As Single)
        Dim grp As New GRAPH.t_NewCotation(0)
        Dim cs, e, offs As Single
        Dim ligneCota As Math2d.t_line2d
        Dim pts2d(100) As Math2d.point2D, nb As Short

        '
        'repere // à la poutre centré au milieu de l'axe du boulon
        '
        '  ycot          xv-b/2     -e-TUbb/2     +e+TUBb/2   xv+b/2
        '    +------------+<---------->+<--------->+----------+
        '                                                    /
        '    <------------>                                  /
        '      offs                                        /
        '              -------- décalage cota -----------
        '

        nb = 4
        e = Att09.BOU_e1
        ' ycot goes back to the caller through ByRef and is reused for the plate dimensions.
        ycot = yv + BRDh / 2 + decalageCota

        pts2d(1).x = xv - BRDb / 2
        pts2d(1).y = ycot

        pts2d(2).x = xv - TUBb / 2 - e
        pts2d(2).y = ycot

        pts2d(3).x = xv + TUBb / 2 + e
        pts2d(3).y = ycot

        pts2d(4).x = xv + BRDb / 2
        pts2d(4).y = ycot

        ligneCota.Deb = xy2p(0, ycot)
        ligneCota.fin = xy2p(1, ycot)

        grp.setFrom(GRAPH.pt_NewCotation(ligneCota.Deb, ligneCota.fin, nb, pts2d))

        cs = 4 * OptAffAtt(9).Cota_Csize
        Gcsize(cs, 0.6!)

        ' The offset handed to GNewCotation is derived from decalageCota, so it moves with the
        ' chain's distance from the plate.
        offs = decalageCota - 0.04
        GNewCotation(grp, offs, 0.01, -1, OptAffAtt(9).LngCotaCourt, 4)

    End Sub

    ''' <summary>
    ''' Vertical counterpart, with four points at x = xcot: plate bottom, lower hole row, upper hole
    ''' row, plate top. With BRDh = 0.4, TUBh = 0.2 and BOU_e1 = 0.05, the y offsets are -0.2,
    ''' -0.15, 0.15 and 0.2, and xcot is returned through ByRef.
    ''' </summary>
    Public Sub CotV_BouH(ByRef TUBh As Single, ByRef BRDh As Single, ByRef BRDb As Single, ByRef decalageCota As Single, ByRef xcot As Single, ByRef xv As Single, ByRef yv As Single)
        Dim grp As New GRAPH.t_NewCotation(0)
        Dim cs, e, offs As Single
        Dim ligneCota As Math2d.t_line2d
        Dim pts2d(100) As Math2d.point2D, nb As Short
        ' cs cx cy nb angl offs

        '
        'repere // à la poutre centré au milieu de l'axe du boulon
        '

        '                   offs
        '                <------------>
        '
        ' xcot                                xv+b/2
        '   +            earriere  +----------+
        '                          /yv+ht/2  /
        '                         /          /
        '                        /          /yv-ht/2
        '                       /          /
        '                      /e1        /
        '                     /<-------->/
        '            décalage cota    ^- e1+ht/2
        '    <-------------->/
        '

        nb = 4
        e = Att09.BOU_e1
        xcot = xv + BRDb / 2 + decalageCota

        pts2d(1).x = xcot
        pts2d(1).y = yv - BRDh / 2

        pts2d(2).x = xcot
        pts2d(2).y = yv - TUBh / 2 - e

        pts2d(3).x = xcot
        pts2d(3).y = yv + TUBh / 2 + e

        pts2d(4).x = xcot
        pts2d(4).y = yv + BRDh / 2

        ligneCota.Deb = xy2p(xcot, 0)
        ligneCota.fin = xy2p(xcot, 1)

        grp.setFrom(GRAPH.pt_NewCotation(ligneCota.Deb, ligneCota.fin, nb, pts2d))

        cs = 4 * OptAffAtt(9).Cota_Csize
        Gcsize(cs, 0.6!)

        offs = decalageCota - 0.02
        GNewCotation(grp, offs, 0.01, -1, OptAffAtt(9).LngCotaCourt, 2)

    End Sub

    ''' <summary>
    ''' Draws the plate's overall height and width as two-point dimensions, each only when its OA
    ''' switch is on.
    ''' </summary>
    Public Sub VueCoté_Cot_BrdR(ByRef BRDh As Single, ByRef BRDb As Single, ByRef decalageCota As Single, ByRef ycot As Single, ByRef xv As Single, ByRef yv As Single, ByRef xcot As Single)
        Dim grp As New GRAPH.t_NewCotation(0)
        Dim cs, offs As Single
        Dim ligneCota As Math2d.t_line2d
        Dim pts2d(100) As Math2d.point2D, nb As Short
        Dim p1, p2 As Short

        'Cota à ajouter
        '

        '         Cota Verticale
        '             offs          Cota Horizontale
        '           <------->       <-------->
        ' xcot +---------------------------------+
        '      |               |y+BRDh/2    xv+b/2
        '      |               |             |
        '      |     yv  +-----|-------------+
        '      |               |
        '      |               |
        '      +---------------------------------+
        '          <-->        |y-BRDh/2
        '      décalage cota
        '
        '


        If OA.VPLA_pla_CotV Then
            nb = 2
            p1 = 1
            ' The two height points take the incoming xcot, which CotV_BouH may have set. xcot is
            ' then reassigned to the plate's left side, and only that new value positions the
            ' reference line.
            pts2d(p1).x = xcot
            pts2d(p1).y = yv - BRDh / 2

            p2 = 2
            pts2d(p2).x = xcot
            pts2d(p2).y = yv + BRDh / 2

            xcot = xv - BRDb / 2 - decalageCota

            ligneCota.Deb = xy2p(xcot, 0)
            ligneCota.fin = xy2p(xcot, 1)

            grp.setFrom(GRAPH.pt_NewCotation(ligneCota.Deb, ligneCota.fin, nb, pts2d))

            cs = 4 * OptAffAtt(9).Cota_Csize
            Gcsize(cs, 0.6!)

            offs = decalageCota - 0.02
            GNewCotation(grp, offs, 0.01, -1, OptAffAtt(9).LngCotaCourt, 8)
        End If

        If OA.VPLA_pla_CotH Then
            nb = 2
            ' The width dimension sits decalageCota below the plate's bottom edge, and ycot is
            ' returned changed.
            ycot = yv - BRDh / 2 - decalageCota

            p1 = 1
            pts2d(p1).x = xv - BRDb / 2
            pts2d(p1).y = ycot

            p2 = 2
            pts2d(p2).x = xv + BRDb / 2
            pts2d(p2).y = ycot

            ligneCota.Deb = xy2p(0, ycot)
            ligneCota.fin = xy2p(1, ycot)

            grp.setFrom(GRAPH.pt_NewCotation(ligneCota.Deb, ligneCota.fin, nb, pts2d))
            cs = 4 * OptAffAtt(9).Cota_Csize
            Gcsize(cs, 0.6!)
            GNewCotation(grp, 0.01, 0.01, -1, OptAffAtt(9).LngCotaCourt, 6)
        End If

    End Sub

    ''' <summary>
    ''' Draws the tube, both plates and each bolt as 3D extrusions along x with the same detail
    ''' TUB_DC. The plates span 0 to ±e, and the bolts span -e to e through both plates.
    ''' </summary>
    Public Sub Persp(ByRef TUBb As Single, ByRef TUBh As Single, ByRef circ As Boolean, ByRef TUBpen As t_trait, ByRef TUB_DC As t_DétailContour, ByRef TUBcon As t_contour, ByRef BOUpen As t_trait, ByRef BouCon0 As t_contour, ByRef e As Single, ByRef BRDcon As t_contour, ByRef BRDpen As t_trait, ByRef BOUcon As t_contour)
        Dim pas_cercle As Single
        Dim engleCover As Short
        Dim ang, r, x, y As Single
        Dim N, i As Short

        Gtrait(TUBpen)

        ' For the tube stubs, the left one (N = -1) runs from -e to -(e + BarS_amorce). pas is
        ' then switched, so the right one runs from e to e + BarP_amorce.
        Dim pas = OA.BarS_amorce
        For N = -1 To 1 Step 2
            Gcontour3D_x0x1(TUBcon, e * N, (e + pas) * N, TUBpen, TUB_DC, False, True, 2)
            pas = OA.BarP_amorce
        Next

        'brides

        Gtrait(BRDpen)
        For N = -1 To 1 Step 2
            Gcontour3D_x0x1(BRDcon, 0, e * N, BRDpen, TUB_DC, False, False, 2)
        Next

        ' engleCover is 1 when hidden lines are shown for the perspective and 0 otherwise; it is
        ' passed only to the bolt extrusions.
        engleCover = IIf(OptAffAtt(9).Pers_LigneCaché = False, 0, 1)
        If circ Then

            ' Same ring layout as the side view: NbBou holes at radius TUBb/2 + BOU_e1, starting
            ' at angle 0.
            pas_cercle = 2 * 3.14159265358979 / Att09.NbBou
            r = TUBb / 2 + Att09.BOU_e1
            ang = 0
            For i = 1 To Att09.NbBou

                x = r * Math.Cos(ang)
                y = r * Math.Sin(ang)

                ' Each bolt starts from BouCon0 before its own offset is applied.
                BOUcon.setFrom(BouCon0)
                Contour_Déplacer(BOUcon, x, y)
                Gcontour3D_x0x1(BOUcon, -e, e, BOUpen, TUB_DC, False, False, engleCover)
                ang = ang + pas_cercle
            Next i

        Else
            Select Case Att09.BrdR_Bou_Pos

                Case e09_bou_pos.dessus_dessous
                    For N = -1 To 1 Step 2
                        ' The row layout matches VueCoté: holes centred on x = 0 and spaced
                        ' BrdR_Bou_dist, with rows at y = ±(TUBh/2 + BOU_e1).
                        x = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                        y = (TUBh / 2 + Att09.BOU_e1) * N
                        For i = 1 To Att09.BrdR_Bou_Nb
                            BOUcon.setFrom(BouCon0)
                            Contour_Déplacer(BOUcon, x, y)
                            Gcontour3D_x0x1(BOUcon, -e, e, BOUpen, TUB_DC, False, False, engleCover)
                            x = x + Att09.BrdR_Bou_dist
                        Next
                    Next

                Case e09_bou_pos.gauche_droit
                    For N = -1 To 1 Step 2
                        ' Columns sit at x = ±(TUBb/2 + BOU_e1), with holes centred on y = 0.
                        y = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                        x = (TUBb / 2 + Att09.BOU_e1) * N
                        For i = 1 To Att09.BrdR_Bou_Nb
                            BOUcon.setFrom(BouCon0)
                            Contour_Déplacer(BOUcon, x, y)
                            Gcontour3D_x0x1(BOUcon, -e, e, BOUpen, TUB_DC, False, False, engleCover)
                            y = y + Att09.BrdR_Bou_dist
                        Next
                    Next

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Draws the elevation: axis stubs, tube outer edges and optional dashed inner edges, the
    ''' section name, the two plates as rectangles, then bolt axis and hole lines. Masking flags
    ''' remove the left or right side independently.
    ''' </summary>
    Private Sub VueElev_gosub(ByRef rtr As Single, ByRef TUBh As Single, ByRef TUBtf As Single, ByRef circ As Boolean, ByRef BOUpen As t_trait, ByRef BRDh As Single, ByRef e As Single, ByRef BRDpen As t_trait)
        Dim rp As Single
        Dim N, i, NC As Short
        Dim txt As String
        Dim x, y As Single
        Dim xs, xd As Single

        Dim xv As Single = VueElev.X
        Dim yv As Single
        yv = VueElev.Y

        If OptAffAtt(9).Elev_Axe_P And OptAffAtt(9).Axe Then
            PEN_set(penAXE, False, False)
            ' The axis stubs match the tube stub lengths that Elev_Tube_gosub draws on each side.
            If Not OA.Elev_mskBAR_S Then GLine(xv - OA.BarS_amorce, yv, xv, yv)
            If Not OA.Elev_mskBAR_P Then GLine(xv, yv, xv + OA.BarP_amorce, yv)
        End If

        GDrawStyle(e_drawstyle.plein)
        Gtrait(BarTrait)

        ' Outer edges lie at ±TUBh/2 and dashed inner edges at ±(TUBh/2 - TUBtf); for example,
        ' TUBh = 0.2 and TUBtf = 0.01 give ±0.09.
        rp = TUBh / 2
        Elev_Tube_gosub(xv, e, yv, rp)

        If OptAffAtt(9).ElevP_LigneCaché Then
            rp = TUBh / 2 - TUBtf
            GDrawStyle(e_drawstyle.Tiret)
            GDrawWidth1()
            Elev_Tube_gosub(xv, e, yv, rp)
            ' The solid style is restored so that the plates drawn next are not dashed.
            GDrawStyle(e_drawstyle.plein)
        End If

        If OptAffAtt(9).Elev_NomSec_P Then
            Gtrait(TxtTrait)
            txt = METAL.LibelléSection(Att09.sec, False, 1, 1000, False, -1)
            ' The label goes to the right, above the tube, unless VPLA_Pos is 1 or that side is
            ' masked. It then goes to the left if that side is shown; otherwise it is not drawn.
            If OA.VPLA_Pos <> 1 And Not OA.Elev_mskBAR_P Then
                gmove(xv + 0.05, yv + TUBh / 2)
                glorg(e_lorg.inf_gauche)
                glabel(txt)
            ElseIf Not OA.Elev_mskBAR_S Then
                gmove(xv - 0.05, yv + TUBh / 2)
                glorg(e_lorg.inf_droite)
                glabel(txt)
            End If
        End If

        '
        'platine de renfort
        '
        Gtrait(BRDpen)
        rp = BRDh / 2
        For N = -1 To 1 Step 2

            ' Each plate is a rectangle from xv to xv ± e, BRDh high, and is skipped when its side
            ' is masked.
            If ((N = -1) And Not A09_Elev_mskPLAg) Or
               ((N = 1) And Not A09_Elev_mskPLAd) Then
                Grectangle(xv, xv + e * N, yv - rp, yv + rp, 0, 0)
            End If
        Next

        ' xs and xd are the left and right plate faces, or 0 on a masked side, so hole lines stop
        ' at xv there. Axis lines reach twice as far, to ±2e.
        xs = IIf(A09_Elev_mskPLAg = True, 0, -e)
        xd = IIf(A09_Elev_mskPLAd = True, 0, e)

        '--------------------------------------------------
        '
        '    B O U L O N S
        '
        '--------------------------------------------------
        i = 0

        ' The ring layout draws no bolts in this view.
        If circ Then
            '
            '------------------
            '    circulaire
            '------------------
            '

        Else

            Select Case Att09.BrdR_Bou_Pos

                Case e09_bou_pos.dessus_dessous
                    '
                    '---------------------------
                    '    Dessus / dessous
                    '---------------------------
                    '

                    'axes --------------------------------------
                    If A09_ElevBou_axes Then
                        PEN_set(penAXE, False, False)

                        For N = -1 To 1 Step 2
                            ' One axis line per row, at the same y as that row's holes in the side
                            ' view.
                            y = (TUBh / 2 + Att09.BOU_e1) * N
                            GLine(xv + 2 * xs, yv + y, xv + 2 * xd, yv + y)
                        Next

                        GDrawStyle(e_drawstyle.plein)
                    End If

                    'trous --------------------------------------
                    If A09_ElevBou_trous Then

                        Gtrait(BOUpen)
                        GDrawStyle(e_drawstyle.Tiret)
                        GDrawWidth1()

                        For N = -1 To 1 Step 2
                            For NC = -1 To 1 Step 2
                                ' Each row gets two dashed lines, at the hole centre ± rtr,
                                ' spanning only the plate thickness.
                                y = (TUBh / 2 + Att09.BOU_e1) * N + rtr * NC
                                GLine(xv + xs, yv + y, xv + xd, yv + y)
                            Next
                        Next

                        GDrawStyle(e_drawstyle.plein)
                    End If


                Case e09_bou_pos.gauche_droit
                    '
                    '---------------------------
                    '    Gauche / droit
                    '---------------------------
                    '
                    'axes --------------------------------------
                    If A09_ElevBou_axes Then
                        PEN_set(penAXE, False, False)

                        ' One axis line per bolt in the column, centred on yv and spaced
                        ' BrdR_Bou_dist.
                        y = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                        For i = 1 To Att09.BrdR_Bou_Nb
                            GLine(xv + 2 * xs, yv + y, xv + 2 * xd, yv + y)
                            y = y + Att09.BrdR_Bou_dist
                        Next

                        GDrawStyle(e_drawstyle.plein)
                    End If

                    'trous --------------------------------------
                    If A09_ElevBou_trous Then
                        Gtrait(BOUpen)
                        GDrawStyle(e_drawstyle.Tiret)
                        GDrawWidth1()

                        y = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                        For i = 1 To Att09.BrdR_Bou_Nb
                            For NC = -1 To 1 Step 2
                                GLine(xv + xs, yv + y + rtr * NC, xv + xd, yv + y + rtr * NC)
                            Next
                            y = y + Att09.BrdR_Bou_dist
                        Next

                        GDrawStyle(e_drawstyle.plein)
                    End If

            End Select

        End If

    End Sub


    ''' <summary>
    ''' Draws the two tube edges at yv ± H2 on each unmasked side, from the plate face at xv ± e out
    ''' to that side's stub length. For example, e = 0.02 and BarP_amorce = 0.3 give right-side
    ''' lines from xv + 0.02 to xv + 0.3.
    ''' </summary>
    Private Sub Elev_Tube_gosub(ByRef xv As Single, ByRef e As Single, ByRef yv As Single, ByRef H2 As Single)
        Dim pas, x As Single
        Dim N, NC As Short
        '
        ' V O I L E
        '
        '   xv           pas      xd
        '    +<------------------>+
        '    |                    |
        '    |    +------------+  |
        '    |    |            |  |---------yv+HB/2
        '    |    |            |  |---------yv-HB/2
        '    |    |            |  |
        '    |    +------------+  |
        '    |                    |
        '    |                    |
        '    +<------------------>+

        pas = OA.BarS_amorce
        For N = -1 To 1 Step 2
            If ((N = -1) And Not OA.Elev_mskBAR_S) Or
               ((N = 1) And Not OA.Elev_mskBAR_P) Then

                x = xv + e * N

                For NC = -1 To 1 Step 2
                    gmove(x, yv + H2 * NC)
                    gdraw(xv + pas * N, yv + H2 * NC)
                Next
            End If
            ' After the left side, the step switches to the right-side stub length.
            pas = OA.BarP_amorce
        Next


    End Sub

    '---------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------

    Public Sub BL09_Graph_LstErr()

        'Liste des erreurs
        BL_GRAPH.BL_Graph_LstErr(Att09.nberr, Att09.lsterr, OptAffAtt(9).Aff_NbErr)

    End Sub


    ''' <summary>
    ''' Adds one message, tagged with its location, to this attachment's error counter and list
    ''' through BOLERO1.BL_AjErr; BL09_Graph_LstErr later draws that same list.
    ''' </summary>
    Private Sub BL09_AjErr(ByRef lieu As String, msgerr As String)

        BOLERO1.BL_AjErr(lieu, msgerr, Att09.nberr, Att09.lsterr)

    End Sub

End Module
