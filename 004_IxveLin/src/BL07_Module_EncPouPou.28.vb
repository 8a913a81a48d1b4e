Partial Module BL07_Module_EncPouPou

#Region "BL07_calcul"

    ''' <summary>
    ''' Gives the joint's data their declared sizes (t07_val has no constructor of its own).
    ''' </summary>
    Private Sub BL07_Alloc()
        If a07_VAL.bou Is Nothing Then ReDim a07_VAL.bou(A07_MAXBOU)
        If a07_VAL.lsterr Is Nothing Then ReDim a07_VAL.lsterr(255)
        If a07_VAL.MaxNfo Is Nothing Then ReDim a07_VAL.MaxNfo(20)
        If a07_VAL.MaxEff Is Nothing Then ReDim a07_VAL.MaxEff(20, 3)
        If a07_VAL.GrpBou Is Nothing Then
            ReDim a07_VAL.GrpBou(A07_MAXGRPBOU)
            For i As Short = 0 To A07_MAXGRPBOU
                a07_VAL.GrpBou(i) = New t07_GrpBou(0)
            Next
        End If
        If a07_VAL.PLaD.WldF Is Nothing Then a07_VAL.PLaD = New t07_Platine(0)
        If a07_VAL.PLaG.WldF Is Nothing Then a07_VAL.PLaG = New t07_Platine(0)
        If a07_BAR.PouD.Aile Is Nothing Then a07_BAR.PouD = New t07_Poutre(0)
        If a07_BAR.PouG.Aile Is Nothing Then a07_BAR.PouG = New t07_Poutre(0)
        If a07_PA Is Nothing Then ReDim a07_PA(a07_MAX_PA)
        If NiEff Is Nothing Then
            ReDim NiEff(50) : ReDim NiConseil(50) : ReDim NiFormul1(50) : ReDim NiFormul2(50)
            ReDim Ni4Eff(50) : ReDim Ni4Formul1(50) : ReDim Ni4Formul2(50)
        End If
    End Sub

    ''' <summary>
    ''' Unit vector of a beam, from the joint to its far end, and its length. The right beam runs
    ''' in its own direction; the left one is given in the same terms turned half a turn, so equal
    ''' slopes on both sides make a symmetric ridge (the left slope 0.1 goes down to the left).
    ''' </summary>
    Private Sub BL07_Pou_Dir(ByRef pou As t07_Poutre, ByVal d As Boolean, ByRef u As Math2d.point2D, ByRef lng As Single)
        Dim dx, dy As Single
        Select Case a07_BAR.FinMode
            Case e07_FinPouMode.FinPouMode_AngLng
                dx = Cos(D2R(pou.ang)) : dy = Sin(D2R(pou.ang)) : lng = pou.lng_Ini
                If Not d Then dx = -dx : dy = -dy
            Case e07_FinPouMode.FinPouMode_PenteLng
                dx = 1 : dy = pou.PENTE : lng = pou.lng_Ini
                If Not d Then dx = -dx : dy = -dy
            Case e07_FinPouMode.FinPouMode_DxDy
                dx = pou.FinDx : dy = pou.FinDy
                If Not d Then dx = -dx : dy = -dy
                lng = Sqrt(dx * dx + dy * dy)
            Case e07_FinPouMode.FinPouMode_XY
                dx = pou.FinX - xass : dy = pou.FinY - yass
                lng = Sqrt(dx * dx + dy * dy)
        End Select
        Dim n As Single = Sqrt(dx * dx + dy * dy)
        If n = 0 Then dx = IIf(d, 1, -1) : dy = 0 : n = 1
        u = Math2d.xy2p(dx / n, dy / n)
        ' pou.ang keeps the beam's own angle, in the half-turned terms for the left beam.
        pou.ang = IIf(d, angle_degré(u.x, u.y), angle_degré(-u.x, -u.y))
        If lng <= 0 Then lng = 1
        pou.lng = lng
    End Sub

    ''' <summary>
    ''' Plate plane through the joint point: vertical (0), square to the right beam (1) or along the
    ''' bisector of the two beams (2, square to the right beam when they are in line). Its direction
    ''' points up, the way the abscissa X of the anchor points grows.
    ''' </summary>
    Private Sub BL07_Axes(ByRef uD As Math2d.point2D, ByRef uG As Math2d.point2D)
        Dim ax, ay As Single
        Select Case a07_BAR.dirPLA
            Case 0 : ax = 0 : ay = 1
            Case 2
                ax = uD.x + uG.x : ay = uD.y + uG.y
                If Sqrt(ax * ax + ay * ay) < 0.000001 Then ax = -uD.y : ay = uD.x
            Case Else : ax = -uD.y : ay = uD.x
        End Select
        If ay < 0 Or (ay = 0 And ax < 0) Then ax = -ax : ay = -ay
        a07_BAR.angPLA = angle_degré(ax, ay)
        A07_P0 = Math2d.xy2p(xass, yass)
        A07_DIRPLA = Math2d.xy2p(xass + ax, yass + ay)
        A07_PlaPlan.Deb = A07_P0
        A07_PlaPlan.fin = A07_DIRPLA
    End Sub

    ''' <summary>
    ''' A face of the beam, offset o across its axis: from the plate plane to the far end for the
    ''' right beam (d), the other way for the left one. X is its abscissa on the plate.
    ''' </summary>
    Private Function BL07_Face(ByRef pou As t07_Poutre, ByVal d As Boolean, ByRef u As Math2d.point2D, ByRef n As Math2d.point2D,
                               ByVal o As Single, ByRef X As Single) As Math2d.t_line2d
        Dim l As Math2d.t_line2d
        Dim a As Math2d.point2D = Math2d.xy2p(pou.L_axePOU.Deb.x + n.x * o, pou.L_axePOU.Deb.y + n.y * o)
        Dim b As Math2d.point2D = Math2d.xy2p(a.x + u.x * pou.lng, a.y + u.y * pou.lng)
        l.Deb = a : l.fin = b
        Dim p As Math2d.point2D = Math2d.Pt_Intersection_2lignes(A07_PlaPlan, l, False)
        X = P_local(A07_P0, A07_DIRPLA, p, False).x
        If d Then
            l.Deb = p : l.fin = b
        Else
            l.Deb = b : l.fin = p
        End If
        Return l
    End Function

    ''' <summary>
    ''' Geometry of one beam at the plate: its axis and work line, its two flanges (Aile 1 on top,
    ''' Aile 2 below, faces cut on the plate plane), its web between them, a flange reinforcement
    ''' added on the outer face of either flange (or the flange itself replaced by it), and the
    ''' anchor points of every face for the plates and bolt groups.
    ''' </summary>
    Private Sub BL07_Pou_Geom(ByRef pou As t07_Poutre, ByVal d As Boolean, ByRef u As Math2d.point2D)
        Dim n As Math2d.point2D = Math2d.xy2p(-u.y, u.x)
        ' n is the beam's upper side.
        If n.y < 0 Or (n.y = 0 And n.x < 0) Then n = Math2d.xy2p(-n.x, -n.y)
        Dim h As Single = pou.sec.pro.h
        Dim tf As Single = pou.sec.pro.tf
        Dim tw As Single = pou.sec.pro.tw
        Dim b As Single = pou.sec.pro.b
        Dim fy As Single = Materiau(IIf(pou.numat > 0, pou.numat, nuMatAcier)).fy
        Dim yAxe As Single = pou.SecDy - pou.SecPosY * h / 2
        Dim angP As Single = Abs(Asin(Abs(u.x * (A07_DIRPLA.y - A07_P0.y) - u.y * (A07_DIRPLA.x - A07_P0.x))))
        If angP < 0.01 Then angP = 0.01
        Dim coté As CONSTANT.e_PosH = IIf(d, CONSTANT.e_PosH.right, CONSTANT.e_PosH.left)
        Dim p As Math2d.point2D
        Dim pFin As Math2d.point2D

        pou.PlaPlan = A07_PlaPlan
        pou.L_epure.Deb = A07_P0
        pou.L_epure.fin = Math2d.xy2p(A07_P0.x + u.x * pou.lng, A07_P0.y + u.y * pou.lng)
        pou.L_axePOU.Deb = Math2d.xy2p(A07_P0.x + n.x * yAxe, A07_P0.y + n.y * yAxe)
        pou.L_axePOU.fin = Math2d.xy2p(pou.L_axePOU.Deb.x + u.x * pou.lng, pou.L_axePOU.Deb.y + u.y * pou.lng)
        If d Then
            pou.L_axePOU.Deb = Math2d.Pt_Intersection_2lignes(A07_PlaPlan, pou.L_axePOU, False)
        Else
            Dim q As Math2d.point2D = Math2d.Pt_Intersection_2lignes(A07_PlaPlan, pou.L_axePOU, False)
            pou.L_axePOU.Deb = pou.L_axePOU.fin : pou.L_axePOU.fin = q
        End If
        ' BL07_Face offsets from the axis start, which must lie on the axis line: rebuild it from
        ' the plate point.
        Dim axe As Math2d.t_line2d = pou.L_axePOU
        pou.L_axePOU.Deb = Math2d.xy2p(A07_P0.x + n.x * yAxe, A07_P0.y + n.y * yAxe)

        pou.NbAile = 2
        For a As Short = 1 To 2
            Dim s As Single = IIf(a = 1, 1, -1)
            With pou.Aile(a)
                .e = tf : .b = b : .fy = fy
                .es = tf / Sin(angP)
                ' ang is the flange's slope off square to the plate (0 when square).
                .ang = PI / 2 - angP
                .cal = True : .ren = False : .ren_ajouté = False
                .Lsup = BL07_Face(pou, d, u, n, IIf(a = 1, h / 2, -h / 2 + tf), .Xsup)
                .Linf = BL07_Face(pou, d, u, n, IIf(a = 1, h / 2 - tf, -h / 2), .Xinf)
                .Laxe = BL07_Face(pou, d, u, n, s * (h / 2 - tf / 2), .Xaxe)
                .CDeb = Not d : .CFin = d
            End With
        Next
        pou.NbCal = 2

        ' The beam's web, between the inner faces of its flanges.
        AmeSimple(pou, fy, tw, d)
        With pou.Ame(1)
            .Xsup = pou.Aile(1).Xinf
            .Xinf = pou.Aile(2).Xsup
            .Xaxe = (.Xsup + .Xinf) / 2
        End With

        ' Flange reinforcement, on the outer face.
        With pou.RenAileSup
            If .e > 0 Then
                If .typ = e07_RenAile_Typ.RenAile_Typ_Ajouter Then
                    InsertAile1(pou)
                    pou.Aile(1) = pou.Aile(2)
                    pou.Aile(1).Linf = BL07_Face(pou, d, u, n, h / 2, pou.Aile(1).Xinf)
                    Gen_RenAileSup(pou, 1, p, d, .l, pFin, .e / Sin(angP))
                    pou.Aile(1).ren = True : pou.Aile(1).ren_ajouté = True
                Else
                    pou.Aile(1).ren = True
                End If
                pou.Aile(1).e = .e : pou.Aile(1).es = .e / Sin(angP) : pou.Aile(1).b = .b
                pou.Aile(1).fy = Materiau(IIf(.numat > 0, .numat, nuMatAcier)).fy
                pou.Aile(1).Xsup = P_local(A07_P0, A07_DIRPLA, IIf(d, pou.Aile(1).Lsup.Deb, pou.Aile(1).Lsup.fin), False).x
                pou.Aile(1).Xaxe = (pou.Aile(1).Xsup + pou.Aile(1).Xinf) / 2
            End If
        End With
        With pou.RenAileInf
            If .e > 0 Then
                Dim k As Short = pou.NbAile
                If .typ = e07_RenAile_Typ.RenAile_Typ_Ajouter Then
                    pou.NbAile = pou.NbAile + 1
                    k = pou.NbAile
                    pou.Aile(k) = pou.Aile(k - 1)
                    pou.Aile(k).Lsup = BL07_Face(pou, d, u, n, -h / 2, pou.Aile(k).Xsup)
                    Gen_RenAileInf(pou, k, p, d, .l, pFin, .e / Sin(angP))
                    pou.Aile(k).ren = True : pou.Aile(k).ren_ajouté = True
                Else
                    pou.Aile(k).ren = True
                End If
                pou.Aile(k).e = .e : pou.Aile(k).es = .e / Sin(angP) : pou.Aile(k).b = .b
                pou.Aile(k).fy = Materiau(IIf(.numat > 0, .numat, nuMatAcier)).fy
                pou.Aile(k).Xinf = P_local(A07_P0, A07_DIRPLA, IIf(d, pou.Aile(k).Linf.Deb, pou.Aile(k).Linf.fin), False).x
                pou.Aile(k).Xaxe = (pou.Aile(k).Xsup + pou.Aile(k).Xinf) / 2
            End If
        End With
        ' The beam's outer faces at the plate, for the groups over and under it.
        BL07_Stock_PA(IIf(d, pou.Aile(1).Lsup.Deb, pou.Aile(1).Lsup.fin), e07_PA_typ.PA_Poutre, CONSTANT.e_PosV.Dessus, 0, coté)
        BL07_Stock_PA(IIf(d, pou.Aile(pou.NbAile).Linf.Deb, pou.Aile(pou.NbAile).Linf.fin), e07_PA_typ.PA_Poutre, CONSTANT.e_PosV.Dessous, 0, coté)
        ' Haunches under or over the beam at the plate.
        BL07_Jarret(pou, pou.JarretInf, d, u, n, angP, False)
        BL07_Jarret(pou, pou.JarretSup, d, u, n, angP, True)
        pou.NbCal = pou.NbAile
        pou.derNDXaile = pou.NbAile

        ' Anchor points: each flange face and axis, the beam axis and the work point.
        For a As Short = 1 To pou.NbAile
            With pou.Aile(a)
                BL07_Stock_PA(IIf(d, .Lsup.Deb, .Lsup.fin), e07_PA_typ.PA_aile, CONSTANT.e_PosV.Dessus, a, coté)
                BL07_Stock_PA(IIf(d, .Laxe.Deb, .Laxe.fin), e07_PA_typ.PA_aile, CONSTANT.e_PosV.middle, a, coté)
                BL07_Stock_PA(IIf(d, .Linf.Deb, .Linf.fin), e07_PA_typ.PA_aile, CONSTANT.e_PosV.Dessous, a, coté)
            End With
        Next
        BL07_Stock_PA(IIf(d, axe.Deb, axe.fin), e07_PA_typ.PA_Poutre, CONSTANT.e_PosV.middle, 0, coté)
        BL07_Stock_PA(A07_P0, e07_PA_typ.PA_Epure, CONSTANT.e_PosV.middle, 0, coté)
    End Sub

    ''' <summary>
    ''' A haunch under (sup False) or over the beam at the plate: its flange runs from the plate, Hpla
    ''' away from the beam's outer flange face, to Hfin away from it at the haunch length, where it
    ''' is cut square to the beam (JAR_Step0, JAR_CoupeFin); it becomes the last (or first) flange,
    ''' with its web against the beam's flange.
    ''' </summary>
    Private Sub BL07_Jarret(ByRef pou As t07_Poutre, ByRef Jar As t07_Jarret, ByVal d As Boolean, ByRef u As Math2d.point2D,
                            ByRef n As Math2d.point2D, ByVal angP As Single, ByVal sup As Boolean)
        Dim h As Single
        If d Then POUD_Jar(h, Jar) Else POUG_Jar(h, Jar)
        If Jar.typ = e07_TypJarret.JarretAucun Or Jar.lng <= 0 Then Exit Sub
        If pou.NbAile >= a07_MAX_AILE Then Exit Sub

        Dim nupou As Short = IIf(sup, 1, -1)
        Dim k As Short
        Dim l As Math2d.t_line2d
        Dim pfin, p, pPLApou, pPLA As Math2d.point2D
        Dim PlanFin As Math2d.t_line2d
        Dim tf As Single = Jar.sec.pro.tf
        Dim tw As Single = Jar.sec.pro.tw
        Dim es As Single = tf / Sin(angP)
        Dim fy As Single = Materiau(IIf(pou.numat > 0, pou.numat, nuMatAcier)).fy

        If sup Then
            InsertAile1(pou) : InsertAme1(pou)
            k = 1
            l = pou.Aile(2).Lsup
        Else
            pou.NbAile = pou.NbAile + 1 : pou.NbAme = pou.NbAme + 1
            k = pou.NbAile
            l = pou.Aile(k - 1).Linf
        End If
        ' The flange line is taken with its plate end first, whichever beam it belongs to.
        If Not d Then Dim t As Math2d.point2D = l.Deb : l.Deb = l.fin : l.fin = t
        JAR_Step0(True, pfin, l, pou, p, pPLApou, pPLA, Jar.hdeb, nupou, Jar.lng, PlanFin, n.x, n.y, Jar.hfin, k, es, Jar.sec.pro.b)

        ' The outer face of the haunch flange, then its inner face and axis toward the beam.
        Dim w As Math2d.t_line2d
        w.Deb = pPLA : w.fin = pfin
        Dim wx As Single = pfin.x - pPLA.x, wy As Single = pfin.y - pPLA.y
        Dim wl As Single = Sqrt(wx * wx + wy * wy)
        If wl = 0 Then wl = 1
        Dim m As Math2d.point2D = Math2d.xy2p(-wy / wl, wx / wl)
        If (m.x * n.x + m.y * n.y) * nupou > 0 Then m = Math2d.xy2p(-m.x, -m.y)
        Dim wi, wa As Math2d.t_line2d
        wi.Deb = Math2d.xy2p(pPLA.x + m.x * tf, pPLA.y + m.y * tf) : wi.fin = Math2d.xy2p(pfin.x + m.x * tf, pfin.y + m.y * tf)
        wa.Deb = Math2d.xy2p(pPLA.x + m.x * tf / 2, pPLA.y + m.y * tf / 2) : wa.fin = Math2d.xy2p(pfin.x + m.x * tf / 2, pfin.y + m.y * tf / 2)
        wi.Deb = Math2d.Pt_Intersection_2lignes(A07_PlaPlan, wi, False)
        wa.Deb = Math2d.Pt_Intersection_2lignes(A07_PlaPlan, wa, False)

        With pou.Aile(k)
            .e = tf : .fy = fy : .ang = PI / 2 - angP : .ren_ajouté = False
            If sup Then
                .Lsup = w : .Linf = wi
            Else
                .Linf = w : .Lsup = wi
            End If
            .Laxe = wa
            JAR_CoupeFin(pou, k, p, True, PlanFin)
            .Xsup = P_local(A07_P0, A07_DIRPLA, .Lsup.Deb, False).x
            .Xinf = P_local(A07_P0, A07_DIRPLA, .Linf.Deb, False).x
            .Xaxe = P_local(A07_P0, A07_DIRPLA, .Laxe.Deb, False).x
            ' The left beam's lines run toward the plate.
            If Not d Then
                Dim t As Math2d.point2D
                t = .Lsup.Deb : .Lsup.Deb = .Lsup.fin : .Lsup.fin = t
                t = .Linf.Deb : .Linf.Deb = .Linf.fin : .Linf.fin = t
                t = .Laxe.Deb : .Laxe.Deb = .Laxe.fin : .Laxe.fin = t
            End If
        End With

        ' Its web, from the beam's flange to the haunch flange.
        Dim a As Short = IIf(sup, 1, pou.NbAme)
        With pou.Ame(a)
            .e = tw : .fy = fy
            .CDeb = Not d : .CFin = d
            If sup Then
                .Lsup = pou.Aile(1).Linf : .Linf = pou.Aile(2).Lsup
                .Xsup = pou.Aile(1).Xinf : .Xinf = pou.Aile(2).Xsup
            Else
                .Lsup = pou.Aile(k - 1).Linf : .Linf = pou.Aile(k).Lsup
                .Xsup = pou.Aile(k - 1).Xinf : .Xinf = pou.Aile(k).Xsup
            End If
            .Xaxe = (.Xsup + .Xinf) / 2
        End With
    End Sub

    ''' <summary>
    ''' A plate between its two anchor points, each moved by its offset along the plate; its ends
    ''' are then anchor points for the bolt groups.
    ''' </summary>
    Private Sub BL07_Pla_Geom(ByRef pla As t07_Platine, ByRef pou As t07_Poutre, ByVal d As Boolean)
        Dim x0, x1 As Single
        Dim coté As CONSTANT.e_PosH = IIf(d, CONSTANT.e_PosH.right, CONSTANT.e_PosH.left)
        Dim i0 As Short = BL07_RecherchePA(pla.p0)
        Dim i1 As Short = BL07_RecherchePA(pla.p1)
        If i0 > 0 Then x0 = a07_PA(i0).X + pla.P0_dx Else x0 = pou.Aile(1).Xsup
        If i1 > 0 Then x1 = a07_PA(i1).X + pla.P1_dx Else x1 = pou.Aile(pou.NbAile).Xinf
        pla.Xsup = Math.Max(x0, x1)
        pla.Xinf = Math.Min(x0, x1)
        pla.lng = pla.Xsup - pla.Xinf
        pla.numat = IIf(pla.numat_ini > 0, pla.numat_ini, IIf(pou.numat > 0, pou.numat, nuMatAcier))
        ' iPA0 and iPA1 are the plate's own ends (its P0 and P1 sides), where the welds, bolt
        ' checks and drawing read its limits.
        pla.iPA0 = BL07_Stock_PA(Point_axelocal_2pt(A07_P0, A07_DIRPLA, x0, 0), e07_PA_typ.PA_Platine, IIf(x0 >= x1, CONSTANT.e_PosV.Dessus, CONSTANT.e_PosV.Dessous), 0, coté)
        pla.iPA1 = BL07_Stock_PA(Point_axelocal_2pt(A07_P0, A07_DIRPLA, x1, 0), e07_PA_typ.PA_Platine, IIf(x0 >= x1, CONSTANT.e_PosV.Dessous, CONSTANT.e_PosV.Dessus), 0, coté)
    End Sub

    ''' <summary>
    ''' Bolt rows of the groups, by abscissa on the plate, from the group's start point (Origine 0
    ''' from Point1, 1 from Point2) toward the other: at a constant spacing, a number of rows, the
    ''' fewest rows whose spacing stays within DistMax, a list of (count, spacing), or a list of
    ''' abscissas.
    ''' </summary>
    Private Sub BL07_Bou_Gen()
        Dim ndxBOU As Short
        Dim ndxbougrp(A07_MAXGRPBOU) As Short
        Dim stopGenBou As Boolean
        Dim eps As Single = 0.001
        Dim xa, xb, sens, lg, x As Single
        Dim n As Short

        a07_VAL.NbBou = 0
        For g As Short = 1 To a07_VAL.NbGrpBou
            With a07_VAL.GrpBou(g)
                Dim i0 As Short = BL07_RecherchePA(.p0)
                Dim i1 As Short = BL07_RecherchePA(.p1)
                If i0 = 0 Or i1 = 0 Then
                    BL07_AjErr("GrpBou" & CStr(g), "point d'accroche introuvable")
                    Continue For
                End If
                If .Origine = 0 Then
                    xa = a07_PA(i0).X + .P0_dx : xb = a07_PA(i1).X + .P1_dx
                Else
                    xa = a07_PA(i1).X + .P1_dx : xb = a07_PA(i0).X + .P0_dx
                End If
                sens = IIf(xb >= xa, 1, -1)
                lg = Abs(xb - xa)
                Select Case .RepartMode
                    Case e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                        If .dist > 0 Then
                            x = 0
                            Do While x <= lg + eps And Not stopGenBou
                                BOU_Stock(xa + sens * x, eps, ndxBOU, ndxbougrp, g, stopGenBou)
                                x = x + .dist
                            Loop
                        Else
                            BOU_Stock(xa, eps, ndxBOU, ndxbougrp, g, stopGenBou)
                        End If
                    Case e07_Bou_RepartMode.a07_BouRepartMode_NbBou, e07_Bou_RepartMode.a07_BouRepartMode_DistMax
                        If .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_NbBou Then
                            n = Math.Max(.NbBou, CShort(1))
                        ElseIf .DistMax > 0 Then
                            n = CShort(Ceiling(lg / .DistMax - eps)) + 1
                        Else
                            n = 2
                        End If
                        For k As Short = 0 To n - 1
                            If stopGenBou Then Exit For
                            BOU_Stock(xa + sens * IIf(n > 1, lg * k / (n - 1), 0), eps, ndxBOU, ndxbougrp, g, stopGenBou)
                        Next
                        .dist = IIf(n > 1, lg / (n - 1), 0)
                        .NbBou = n
                    Case e07_Bou_RepartMode.a07_BouRepartMode_LstDist
                        x = 0
                        BOU_Stock(xa, eps, ndxBOU, ndxbougrp, g, stopGenBou)
                        For j As Short = 1 To .nLstE
                            For k As Short = 1 To .LstE_N(j)
                                If stopGenBou Then Exit For
                                x = x + .LstE_D(j)
                                BOU_Stock(xa + sens * x, eps, ndxBOU, ndxbougrp, g, stopGenBou)
                            Next
                        Next
                    Case e07_Bou_RepartMode.a07_BouRepartMode_LstX
                        For j As Short = 1 To .nLstE
                            If stopGenBou Then Exit For
                            BOU_Stock(xa + sens * .LstE_D(j), eps, ndxBOU, ndxbougrp, g, stopGenBou)
                        Next
                End Select
            End With
        Next
    End Sub

    ''' <summary>
    ''' Calculation of the bolted beam-to-beam end plate joint, in the order of the other joints:
    ''' data prepared (sections, plates, reinforcements), extreme forces, geometry of both beams and
    ''' their plates, bolt rows, then for each beam the weakest oblique section, welds, bolt
    ''' stiffeners, bolt forces and pivots, section and load case checks; the joint's ratio is the
    ''' largest of the plates' and the object that gives it is kept.
    ''' </summary>
    Public Sub BL07_calcul()
        Dim uD, uG As Math2d.point2D
        Dim lng As Single

        BL07_Alloc()
        pATT()
        ini_OA()
        a07_VAL.nberr = 0
        MsgRaid_NoBouExt_ini = False
        a07_VAL.txtrv = 0 : a07_VAL.txtrv_obj = "" : a07_VAL.txtrv_pou = 0

        BL07_sections_mmTOm()
        BL07_Bou_Fic()
        Mat_RenAile(a07_BAR.PouD.RenAileSup, a07_VAL.PLaD.numat_ini, a07_BAR.PouD.numat)
        Mat_RenAile(a07_BAR.PouD.RenAileInf, a07_VAL.PLaD.numat_ini, a07_BAR.PouD.numat)
        Mat_RenAile(a07_BAR.PouG.RenAileSup, a07_VAL.PLaG.numat_ini, a07_BAR.PouG.numat)
        Mat_RenAile(a07_BAR.PouG.RenAileInf, a07_VAL.PLaG.numat_ini, a07_BAR.PouG.numat)
        If a07_VAL.Sym_Pla Then
            a07_VAL.PLaG.setFrom(a07_VAL.PLaD)
            a07_VAL.PLaG.p0.PosH = CONSTANT.e_PosH.left
            a07_VAL.PLaG.p1.PosH = CONSTANT.e_PosH.left
        End If

        EffMax()

        ' Geometry of both beams on the plate plane, then anchors, plates and bolts.
        BL07_Pou_Dir(a07_BAR.PouD, True, uD, lng)
        BL07_Pou_Dir(a07_BAR.PouG, False, uG, lng)
        BL07_Axes(uD, uG)
        a07_PA_n = 0
        BL07_Pou_Geom(a07_BAR.PouD, True, uD)
        BL07_Pou_Geom(a07_BAR.PouG, False, uG)
        BL07_Pla_Geom(a07_VAL.PLaD, a07_BAR.PouD, True)
        BL07_Pla_Geom(a07_VAL.PLaG, a07_BAR.PouG, False)
        BL07_Bou_Gen()
        BL07_Bou_Tri()
        BL07_Bou_GenPA()
        BL07_Bou_VerifDIST()

        ' The bolt's own tension capacity opens each bolt's list of limits (NiEff(0)).
        BL07_Bou_MaxEff0()
        BL07_Calcul_Side(a07_BAR.PouD, a07_VAL.PLaD, 1, "PouD")
        BL07_Calcul_Side(a07_BAR.PouG, a07_VAL.PLaG, -1, "PouG")
    End Sub

    ''' <summary>
    ''' The bolts' class and diameter from their file, as BL09 reads them: the stress in t/m²
    ''' (kg/mm² in the file), the diameters in m and the area in m² (mm and mm² in the file); a
    ''' clearance given replaces the file's hole.
    ''' </summary>
    Private Sub BL07_Bou_Fic()
        LireFicBou(a07_VAL.BouFic, False)
        If BOU_VerifClass(a07_VAL.BouClasse.ClasBou, a07_VAL.BouClasse) Then
            a07_VAL.BouClasse.sig = a07_VAL.BouClasse.sig * 1000
        Else
            BL07_AjErr("#-615#", "Classe " & a07_VAL.BouClasse.ClasBou & " inconnue dans fichier " & a07_VAL.BouFic)
            a07_VAL.BouClasse.sig = 0
        End If
        If Not BOU_VerifDiam(a07_VAL.BouDia.diabou, a07_VAL.BouDia, 0.001) Then
            BL07_AjErr("#-615#", "Diamètre " & a07_VAL.BouDia.diabou & " inconnu dans fichier " & a07_VAL.BouFic)
        End If
        If a07_VAL.BouJeu > 0 Then a07_VAL.BouDia.DiaTrou = a07_VAL.BouDia.diabou / 1000 + a07_VAL.BouJeu
    End Sub

    ''' <summary>
    ''' One beam side: oblique section, welds, bolt stiffeners, bolt forces, pivots and load cases
    ''' (BL07_Calcul_BOU), then the sections; the side's largest ratio goes into the joint's.
    ''' </summary>
    Private Sub BL07_Calcul_Side(ByRef pou As t07_Poutre, ByRef pla As t07_Platine, ByVal coté As Short, ByVal nom As String)
        Dim d As Boolean = (coté = 1)
        Dim nubar As Short = IIf(d, 1, 2)
        pla.N0max = 0
        pou.Nmax91 = 0
        BL07_Calcul_Pou_SectionBiaise(pou, pla)
        If a07_VAL.Calcul_Wld Then BL07_Calcul_Soudures(pla, pou, coté)
        BL07_Calcul_RenBouExt(pou, pou.RenBouExtSup, pou.Aile(1).e, pla, 1, coté)
        BL07_Calcul_RenBouExt(pou, pou.RenBouExtInf, pou.Aile(pou.NbAile).e, pla, -1, coté)
        BL07_Calcul_Collision_Bou_Ailes(pou, d)
        ' The forces act in the plate's axes; the angle between beam and plate turns them in the
        ' load case checks of BL07_Calcul_BOU.
        BOLERO1.ang = D2R(a07_BAR.angPLA - pou.ang)
        BL07_Calcul_BOU(pou, pla, coté, nubar)

        If a07_VAL.VerifSecRDM Then BL07_Calcul_SectionRDM(pla, pou, nom)
        If a07_VAL.Verif_PLA_soudable Then Verif_PLA_soudable(pou, pla)

        If pla.N0txtrv > a07_VAL.txtrv Then
            a07_VAL.txtrv = pla.N0txtrv : a07_VAL.txtrv_obj = nom : a07_VAL.txtrv_pou = coté
        End If
        If pla.WLD_tx > a07_VAL.txtrv Then
            a07_VAL.txtrv = pla.WLD_tx : a07_VAL.txtrv_obj = pla.WLD_Tx_Obj : a07_VAL.txtrv_pou = coté
        End If
        If pla.secRDM_tx > a07_VAL.txtrv Then
            a07_VAL.txtrv = pla.secRDM_tx : a07_VAL.txtrv_obj = nom : a07_VAL.txtrv_pou = coté
        End If
    End Sub

#End Region

End Module
