' Edits the Aile and Ame records of a t07_Poutre passed by reference and derives checking values
' from them. Some routines rebuild and trim an Aile's Lsup, Linf and Laxe lines against PlaPlan or
' an end plane, and others shift or reset the Aile and Ame arrays. The end reinforcement is sized
' as a polygon from the plate and the outermost Aile lines. AileCAL is filled from Aile, merging
' reinforced end pairs, and the collision check then reads AileCAL and Ame to flag overlapping
' bolts of a07_VAL. State is shared through ByRef arguments and module-level values such as
' BL01_module.Xinf, a07_VAL, MsgRaid_NoBouExt_ini and the A07_Msg switches.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports System.Math


Partial Module BL07_Module_EncPouPou

    ''' <summary>
    ''' Starts from Lsup of Aile(nuAILE), trims it where it meets PlaPlan and cuts it to length lr
    ''' from that end. It then derives Linf and Laxe from the shortened Lsup by offsets of -es and
    ''' -es/2. The free end of the reinforcement is returned in pFinRenAile.
    ''' </summary>
    Private Sub Gen_RenAileInf(ByRef pou As t07_Poutre, _
                  ByRef nuAILE As Short, _
                  ByRef p As Math2d.point2D, _
                  ByRef d As Boolean, _
                  ByRef lr As Single, _
                  ByRef pFinRenAile As Math2d.point2D, _
                  ByRef es As Single)

        With pou
            Dim a As Integer = nuAILE
            ' d selects the end touching PlaPlan: Deb when d is True, fin otherwise; the same
            ' choice is repeated for Linf below.
            p = Math2d.Pt_Intersection_2lignes(.PlaPlan, .Aile(a).Lsup, False)

            ' Fin de coupe de l'aile inf
            If d Then
                .Aile(a).Lsup.Deb = p
            Else
                .Aile(a).Lsup.fin = p
            End If


            ' renforcement parallèle au bout de l'aile inférieure
            ' ---------------------------------------------------
            If d Then
                ' The other end is placed at local abscissa lr on the axis running from the
                ' trimmed end toward the old end, so the line keeps its direction but is cut to
                ' length lr.
                .Aile(a).Lsup.fin = Math2d.Point_axelocal_2pt _
                    (.Aile(a).Lsup.Deb, .Aile(a).Lsup.fin, lr, 0)
                pFinRenAile = .Aile(a).Lsup.fin

            Else
                .Aile(a).Lsup.Deb = Math2d.Point_axelocal_2pt _
                    (.Aile(a).Lsup.fin, .Aile(a).Lsup.Deb, lr, 0)
                pFinRenAile = .Aile(a).Lsup.Deb

            End If

            ' Linf is rebuilt from the already shortened Lsup, so it inherits the lr length before
            ' its own PlaPlan end is re-trimmed just below.
            .Aile(a).Linf = Math2d.Parall_Line2d_Line2d _
                                    (.Aile(a).Lsup, -es)

            p = Math2d.Pt_Intersection_2lignes(.PlaPlan, .Aile(a).Linf, False)

            ' Fin de coupe de l'aile inf
            If d Then
                .Aile(a).Linf.Deb = p
            Else
                .Aile(a).Linf.fin = p
            End If


            .Aile(a).Laxe = Math2d.Parall_Line2d_Line2d _
                    (.Aile(a).Lsup, -es / 2)

            ' Laxe itself is not trimmed here; this last intersection only reaches the caller
            ' through the ByRef p.
            p = Math2d.Pt_Intersection_2lignes(.PlaPlan, .Aile(a).Laxe, False)

            ' Both end-cut flags are cleared on this Aile.
            .Aile(a).CDeb = False
            .Aile(a).CFin = False

        End With

    End Sub

    ''' <summary>
    ''' Mirror of Gen_RenAileInf that starts from Linf and offsets toward Lsup with +es and +es/2.
    ''' In the end, p again holds the PlaPlan point on Laxe.
    ''' </summary>
    Private Sub Gen_RenAileSup(ByRef pou As t07_Poutre, _
                  ByRef nuAILE As Short, _
                  ByRef p As Math2d.point2D, _
                  ByRef d As Boolean, _
                  ByRef lr As Single, _
                  ByRef pFinRenAile As Math2d.point2D, _
                  ByRef es As Single)

        With pou
            Dim a As Integer = nuAILE

            p = Math2d.Pt_Intersection_2lignes(.PlaPlan, .Aile(a).Linf, False)

            ' Fin de coupe de l'aile inf
            If d Then
                .Aile(a).Linf.Deb = p
            Else
                .Aile(a).Linf.fin = p
            End If


            ' renforcement parallèle au bout de l'aile supérieure
            ' -------------------------------------------------
            If d Then
                .Aile(a).Linf.fin = Math2d.Point_axelocal_2pt _
                    (.Aile(a).Linf.Deb, .Aile(a).Linf.fin, lr, 0)
                pFinRenAile = .Aile(a).Linf.fin

            Else
                .Aile(a).Linf.Deb = Math2d.Point_axelocal_2pt _
                    (.Aile(a).Linf.fin, .Aile(a).Linf.Deb, lr, 0)
                pFinRenAile = .Aile(a).Linf.Deb

            End If


            ' Lsup is derived from the shortened Linf, so both faces share the lr length before
            ' the PlaPlan trim at the d end.
            .Aile(a).Lsup = Math2d.Parall_Line2d_Line2d _
                                    (.Aile(a).Linf, es)

            p = Math2d.Pt_Intersection_2lignes(.PlaPlan, .Aile(a).Lsup, False)

            ' Fin de coupe de l'aile Sup
            If d Then
                .Aile(a).Lsup.Deb = p
            Else
                .Aile(a).Lsup.fin = p
            End If

            .Aile(a).Laxe = Math2d.Parall_Line2d_Line2d _
                    (.Aile(a).Linf, es / 2)

            p = Math2d.Pt_Intersection_2lignes(.PlaPlan, .Aile(a).Laxe, False)

            .Aile(a).CDeb = False
            .Aile(a).CFin = False

        End With

    End Sub

    ''' <summary>
    ''' Prepares the geometry used by the JAR steps. It picks the end of l chosen by d and finds
    ''' where l meets PlaPlan (kept in p and pPLApou). It then computes the point pPLA shifted along
    ''' PlaPlan, and builds JAR_PlanFin at distance JAR_L from that meeting point. Finally it resets
    ''' the Aile(nuAILE) properties.
    ''' </summary>
    Private Sub JAR_Step0(ByRef d As Boolean, _
              ByRef pfin As Math2d.point2D, _
              ByRef l As Math2d.t_line2d, _
              ByRef pou As t07_Poutre, _
              ByRef p As Math2d.point2D, _
              ByRef pPLApou As Math2d.point2D, _
              ByRef pPLA As Math2d.point2D, _
              ByRef JAR_Hpla As Single, _
              ByRef JAR_nupou As Short, _
              ByRef JAR_L As Single, _
              ByRef JAR_PlanFin As Math2d.t_line2d, _
              ByRef dxg1 As Single, _
              ByRef dyg1 As Single, _
              ByRef JAR_Hfin As Single, _
              ByRef nuAILE As Short, _
              ByRef JAR_es As Single, _
              ByRef JAR_b As Single)


        ' Détermine le bout "inférieur "
        '-------------------------------
        If d Then
            ' Bout de l'aile inf
            pfin = l.fin
        Else
            ' Bout de l'aile sup
            pfin = l.Deb
        End If

        p = Math2d.Pt_Intersection_2lignes(pou.PlaPlan, l, False)

        pPLApou = p
        With pou.PlaPlan
            ' Stores the local x of p along PlaPlan in the module-level BL01_module.Xinf, which
            ' other code can read afterwards.
            BL01_module.Xinf = Math2d.P_local(.Deb, .fin, p, False).x

            ' The offset grows with JAR_nupou: for Xinf = 40, JAR_Hpla = 15 and JAR_nupou = 2,
            ' pPLA lies at local x 70 on PlaPlan.
            pPLA = Math2d.Point_axelocal_2pt _
            (pou.PlaPlan.Deb, pou.PlaPlan.fin, BL01_module.Xinf + (JAR_Hpla * JAR_nupou), 0)
        End With

        ' pfin is moved to distance JAR_L from the PlaPlan point, on the side of the chosen end of
        ' l.
        pfin = Math2d.Point_axelocal_2pt(p, pfin, JAR_L, 0)
        JAR_PlanFin.Deb = pfin
        JAR_PlanFin.fin = pfin

        Math2d.P0_add(JAR_PlanFin.fin, dxg1, dyg1)

        ' pfin is then shifted along the same direction by JAR_Hfin*JAR_nupou: with dxg1 = 0.6,
        ' dyg1 = 0.8, JAR_Hfin = 10 and JAR_nupou = 2 the shift is (12, 16).
        Math2d.P0_add _
        (pfin, dxg1 * JAR_Hfin * JAR_nupou, dyg1 * JAR_Hfin * JAR_nupou)

        ' The Aile is marked as calculated and not reinforced, and takes its es and b from the JAR
        ' values.
        With pou.Aile(nuAILE)
            .ren = False
            .es = JAR_es
            .b = JAR_b
            .cal = True
            .CDeb = False
            .CFin = False
        End With

    End Sub

    ''' <summary>
    ''' Trims Linf, Laxe and Lsup of Aile(nuAILE) at JAR_PlanFin. With d True it cuts fin, which is
    ''' the end opposite to the one Gen_RenAile trims at PlaPlan for the same d. On exit, p holds
    ''' the Lsup cut point.
    ''' </summary>
    Private Sub JAR_CoupeFin(ByRef pou As t07_Poutre, _
                  ByRef nuAILE As Short, _
                  ByRef p As Math2d.point2D, _
                  ByRef d As Boolean, _
                  ByRef JAR_PlanFin As Math2d.t_line2d)

        With pou
            Dim a As Integer = nuAILE
            p = Math2d.Pt_Intersection_2lignes(JAR_PlanFin, .Aile(a).Linf, False)

            ' Fin de coupe de l'aile inf
            If d Then
                .Aile(a).Linf.fin = p
            Else
                .Aile(a).Linf.Deb = p
            End If

            p = Math2d.Pt_Intersection_2lignes(JAR_PlanFin, .Aile(a).Laxe, False)

            ' Fin de coupe de l'aile Axe
            If d Then
                .Aile(a).Laxe.fin = p
            Else
                .Aile(a).Laxe.Deb = p
            End If

            ' Fin de coupe de l'aile Sup
            p = Math2d.Pt_Intersection_2lignes(JAR_PlanFin, .Aile(a).Lsup, False)
            If d Then
                .Aile(a).Lsup.fin = p
            Else
                .Aile(a).Lsup.Deb = p
            End If

        End With


    End Sub


    ''' <summary>
    ''' Makes room at index 1 by copying entries upward from the top down, so each entry is copied
    ''' before it is overwritten. For example, with NbAile = 3 the copies are 3→4, 2→3 and 1→2.
    ''' Aile(1) still holds its old data until the caller replaces it. The Aile array must have room
    ''' for NbAile+1 entries.
    ''' </summary>
    Private Sub InsertAile1(ByRef pou As t07_Poutre)
        ' Insertion d'une aile sup fictive
        With pou
            Dim n As Short = .NbAile
            For i As Short = n To 1 Step -1
                .Aile(i + 1) = .Aile(i)
            Next
            .NbAile = .NbAile + 1
        End With
    End Sub


    ''' <summary>
    ''' Same top-down shift for Ame, leaving Ame(1) as a copy of the new Ame(2) for the caller to
    ''' overwrite.
    ''' </summary>
    Private Sub InsertAme1(ByRef pou As t07_Poutre)
        ' Insertion d'une âme fictive
        With pou
            Dim n As Short = .NbAme
            For i As Short = n To 1 Step -1
                .Ame(i + 1) = .Ame(i)
            Next
            .NbAme = .NbAme + 1
        End With
    End Sub


    ''' <summary>
    ''' Reduces the beam to a single Ame between Aile(1).Linf and Aile(2).Lsup, so both of those
    ''' lines must already be built. d sets exactly one of CDeb or CFin, depending on which end the
    ''' cut lies.
    ''' </summary>
    Private Sub AmeSimple(ByRef pou As t07_Poutre, _
                          ByRef fy As Single, _
                          ByRef ea As Single, _
                          ByRef d As Boolean)

        With pou
            .NbAme = 1
            Dim i As Integer = 1
            .Ame(i).fy = fy
            .Ame(i).e = ea
            .Ame(i).CDeb = Not d
            .Ame(i).CFin = d
            .Ame(i).Lsup = .Aile(1).Linf
            .Ame(i).Linf = .Aile(2).Lsup
        End With
    End Sub

    ''' <summary>
    ''' Sizes the end reinforcement: thickness, material, height h and length lng, then a 4- or
    ''' 5-point polygon with its area s and its extent LngTout. pos = 1 works from Aile(1).Lsup and
    ''' pos = -1 from Aile(NbCal).Linf. coté = -1 starts from the other end of that line.
    ''' </summary>
    Private Sub BL07_Calcul_RenBouExt _
            (ByRef pou As t07_Poutre, ByRef ren As t07_RenBouExt, ByRef eDefo As Single, _
            ByRef pla As t07_Platine, ByRef pos As Short, ByRef coté As Short)
        Const _no As Short = 89
        Dim a, b, c, d, e, X, f, g, h, i, j, k, p As Single
        Dim msg As String, m, n, q As Short
        Dim P1, P2, P3, P4, Pc, P5 As Math2d.point2D

        msg = COMMUN.msgout(_no, "", "", "")
        a = a07_VAL.RenBouExt_chanfrein

        With ren
            .e = .e_ini

            ' e_ini = -1 means the default thickness eDefo is used. A result of zero or less
            ' clears all outputs and leaves the routine early.
            If .e = -1 Then .e = eDefo

            If .e <= 0 Then
                .h = 0
                .lng = 0
                .e = 0
                .b = 0

                .Np = 0
                .s = 0
                .LngTout = 0

                Exit Sub
            End If


            Select Case pos
                Case 1
                    If Not pla.BouExtSup_exist Then
                        MsgRaid_NoBouExt(msg)
                    End If
                Case -1
                    If Not pla.BouExtInf_exist Then
                        MsgRaid_NoBouExt(msg)
                    End If
            End Select

            .numat = .numat_ini

            ' numat_ini = -1 takes the beam material and 0 takes the plate material; any other
            ' value is kept as given.
            Select Case .numat
                Case -1
                    .numat = pou.numat
                Case 0
                    .numat = pla.numat
            End Select

            ' Without a given height, h is the gap from the plate edge to the outermost Aile. For
            ' example, with pla.Xsup = 300, pla.Xinf = -300 and Aile Xsup/Xinf of 200/-200, pos =
            ' 1 gives 300-200 = 100 and pos = -1 gives -200-(-300) = 100. For pos = 0, .h is left
            ' unchanged.
            If .H_ini <= 0 Then
                f = pla.Xsup
                g = pla.Xinf
                If f < g Then swap(f, g)

                h = pou.Aile(1).Xsup
                i = pou.Aile(pou.NbCal).Xinf
                If h < i Then swap(h, i)

                Select Case pos
                    Case 1
                        If pou.Aile(1).ren_ajouté And A07_MsgRappelsConstructifs Then
                            BL07_AjErr(msg, 86) 'il y a des renforts au bout d'aile, donc Ha=Hrenf
                        End If
                        .h = f - h
                    Case -1
                        If pou.Aile(pou.NbCal).ren_ajouté And A07_MsgRappelsConstructifs Then
                            BL07_AjErr(msg, 86) 'il y a des renforts au bout d'aile, donc Ha=Hrenf
                        End If
                        .h = i - g
                    Case 0
                End Select
            Else
                .h = .H_ini
            End If

            .lng = .lng_Ini
            ' A length of 0, or -2147484.0F, defaults to 2*h. Any other negative value is a
            ' multiple of h, so lng_Ini = -1.5 with h = 100 gives 150, which then raises message
            ' 93.
            Select Case .lng
                Case 0, -2147484.0F
                    .lng = 2 * .h

                Case Is < 0
                    .lng = -.lng * .h

            End Select

            If .lng < 2 * .h And A07_MsgRappelsConstructifs Then
                BL07_AjErr(msg, 93) 'Longueur renforcement < 2 fois la hauteur
            End If

            Select Case pos
                Case 1

                    m = 1
                    P1 = pou.Aile(m).Lsup.Deb
                    P2 = pou.Aile(m).Lsup.fin
                Case -1

                    n = pou.NbCal
                    P1 = pou.Aile(n).Linf.Deb
                    P2 = pou.Aile(n).Linf.fin
            End Select

            If coté = -1 Then
                SWAP_P2D(P1, P2)
            End If
            ' P2 is moved to distance lng from P1 along the chosen Aile line; (b, c) is that
            ' vector.
            P2 = Math2d.Point_axelocal_2pt(P1, P2, .lng, 0)

            b = P2.x - P1.x
            c = P2.y - P1.y

            d = a07_BAR.angPLA

            ' P3 lies at distance h*pos from P1 in direction angPLA, so the sign of pos puts the
            ' polygon on either side of the line. P4 comes from P3 moved by (b, c) and then passed
            ' with P2 through Point_proj_pt_2pt. The width .b is the distance from P2 to that P4.
            P3 = pt_add_pol(P1, .h * pos, d, False)
            P4 = pt_add(P3, b, c)
            P4 = Math2d.Point_proj_pt_2pt(P3, P4, P2, -99999, -99999)
            .b = GetDistance(P2, P4)

            ' A chanfrein of 0 gives a plain 4-point polygon. -2147484.0F becomes -0.5, and a
            ' negative value is a fraction of b: a = -0.5 with b = 80 gives a cut of 40.
            If a <> 0 Then

                If a = -2147484.0F Then a = -0.5
                If a < 0 Then a = -a * .b
                ' Each cut is capped by the edge it lies on: Pc falls back to P2 and P4 to P3 when
                ' a is too long.
                If a < .b Then
                    Pc = Math2d.Point_axelocal_2pt(P4, P2, a, 0)
                Else
                    Pc = P2
                End If

                If a < GetDistance(P4, P3) Then
                    P4 = Math2d.Point_axelocal_2pt(P4, P3, a, 0)
                Else
                    P4 = P3
                End If

                .Np = 5
                .p(5) = Pc
            Else
                .Np = 4
            End If
            .p(1) = P2
            .p(2) = P1
            .p(3) = P3
            .p(4) = P4

            ' The absolute value makes the area independent of the winding order of P2, P1, P3, P4
            ' and Pc.
            .s = Abs(AireSgnPoly2D(.p, .Np))

            ' Each vertex is passed to Point_proj_pt_2pt against the P1-P2 line, and the value it
            ' writes into p is tracked. k keeps the smallest and X the largest, so LngTout = X - k
            ' is the polygon's extent along that line.
            For q = 1 To .Np
                Math2d.Point_proj_pt_2pt(P1, P2, .p(q), p, -99999)
                If q = 1 Then
                    k = p
                    X = p
                Else
                    k = mini(k, p)
                    X = maxi(X, p)
                End If
            Next
            .LngTout = X - k
            ' chanfrein stores the cut after conversion, for example 40 rather than -0.5.
            .chanfrein = a
        End With
    End Sub

    ''' <summary>
    ''' Adds message 38 under the name nom at most once while MsgRaid_NoBouExt_ini stays True, and
    ''' only when A07_MsgRappelsConstructifs is on.
    ''' </summary>
    Private Sub MsgRaid_NoBouExt(ByRef nom As String)
        Const _no As Short = 38
        'renforcement de bout d'âme donné en epaisseur,
        'mais aucun boulon d'extrémité défini. L'epaisseur doit être fournie par l'épaisseur défaut des boulons d'extrémités ou celle des boulons de la platine.
        If A07_MsgRappelsConstructifs = True Then
            If MsgRaid_NoBouExt_ini = False Then
                MsgRaid_NoBouExt_ini = True
                BL07_AjErr(nom, _no)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills AileCAL from Aile, capping each width at pla.b. A reinforced first or last Aile is
    ''' merged with its neighbour through fusion. Nus starts at 0 and counts the entries written.
    ''' For example, NbCal = 6 with both ends reinforced gives AileCAL = fusion(1,2), Aile(3),
    ''' Aile(4), fusion(5,6), so NbAileCAL = 4.
    ''' </summary>
    Private Sub BL07_Calcul_Pou_SectionBiaise(ByRef pou As t07_Poutre, ByRef pla As t07_Platine)

        'cette fonction est appelée pour trouver la section biaise la plus faible.
        'on retient pour chaque aile, l'epaisseur soudée la minimale
        'et la largeur de l'aile la plus faible.
        'attention dans le cas de renforts de bouts d'aile, la section biaise
        'ne prend en compte ni les renforts, ni le pli de bout d'aile.
        Dim i, ifin, a, b As Short, Nus As Short, Nuinf As Short

        If pou.Aile(1).ren_ajouté Then
            ifin = 3
            a = 1
            b = a + 1
            fusion(pou, Nus, a, pla, b)
        Else
            ifin = 1  'a traiter à part
        End If


        ' When the last Aile is reinforced, the copy stops two short, so that Aile(NbCal-1) and
        ' Aile(NbCal) are only used in the merge below.
        If pou.Aile(pou.NbCal).ren_ajouté Then
            i = pou.NbCal - 2
        Else
            i = pou.NbCal
        End If

        For a = ifin To i Step 1
            Nus = Nus + 1
            pou.AileCAL(Nus) = pou.Aile(a)
            pou.AileCAL(Nus).b = mini(pou.AileCAL(Nus).b, pla.b)
        Next


        If pou.Aile(pou.NbCal).ren_ajouté Then
            a = pou.NbCal - 1
            b = pou.NbCal
            fusion(pou, Nus, a, pla, b)
        End If

        pou.NbAileCAL = Nus

    End Sub


    ''' <summary>
    ''' Appends to AileCAL one Aile made from Aile(iSUP) and Aile(iINF), after incrementing nAILE.
    ''' Thicknesses e and es add up. The width is the smaller of the two widths, each already capped
    ''' at pla.b.
    ''' </summary>
    Private Sub fusion(ByRef pou As t07_Poutre, ByRef nAILE As Short, ByRef iSUP As Short, _
                       ByRef pla As t07_Platine, ByRef iINF As Short)

        Dim bsup, binf As Single
        Dim FySup, bsupSOUD As Single
        Dim FyIns, binfSOUD As Single

        nAILE = nAILE + 1

        Dim aileSoud As t07_Aile

        bsup = mini(pou.Aile(iSUP).b, pla.b)
        bsupSOUD = bsup * pou.Aile(iSUP).e * pou.Aile(iSUP).fy

        binf = mini(pou.Aile(iINF).b, pla.b)
        binfSOUD = binf * pou.Aile(iINF).e * pou.Aile(iINF).fy

        With aileSoud
            .b = mini(binf, bsup)
            .cal = True

            .e = pou.Aile(iSUP).e + pou.Aile(iINF).e
            ' fy is weighted so that b*e*fy equals the sum of both parts. For example, 200*10*235
            ' + 150*8*355 = 896000, divided by 18*150 gives about 331.85.
            .fy = (binfSOUD + bsupSOUD) / (.e * .b)

            .es = pou.Aile(iSUP).es + pou.Aile(iINF).es
            .Xsup = pou.Aile(iSUP).Xsup
            .Xinf = pou.Aile(iINF).Xinf
            .Xaxe = (.Xsup + .Xinf) / 2

            ' The outer faces come from the outer parts; Laxe joins the midpoints of their
            ' matching ends.
            .Lsup = pou.Aile(iSUP).Lsup
            .Linf = pou.Aile(iINF).Linf
            .Laxe.Deb = Math2d.Pt_milieu(pou.Aile(iSUP).Lsup.Deb, pou.Aile(iINF).Linf.Deb)
            .Laxe.fin = Math2d.Pt_milieu(pou.Aile(iSUP).Lsup.fin, pou.Aile(iINF).Linf.fin)
        End With

        pou.AileCAL(nAILE) = aileSoud

    End Sub
    'Calcul de la collision des boulons avec les ailes

    Private Sub BL07_Calcul_Collision_Bou_Ailes(ByRef pou As t07_Poutre, ByRef d As Boolean)
        ' Flags bolts whose band X±l overlaps, for each calculated AileCAL, the Aile band, then
        ' its weld band, then the key band near PlaPlan. It then compares each Ame's and each end
        ' reinforcement's welded thickness with the room left between bolt rows. AileCAL must be
        ' filled beforehand.
        Dim i, j, ib As Short
        Dim a, e, g, h, k, l As Single
        Dim p, q, r, s, t, v As Single
        Dim m As Boolean
        Dim msg_na, msg_na2 As String
        Dim p1, p2 As Math2d.point2D
        Dim best As Math2d.t_line2d

        ' l is the largest of the three half-sizes, so the test band covers the widest of the
        ' bolt, key and washer.
        l = a07_VAL.BouDia.diabou / 2000
        l = maxi(l, a07_VAL.BouDia.DiaCle / 2)
        l = maxi(l, a07_VAL.BouDia.DiaRond / 2)
        With pou

            'On rentre pas ici pour AlOm
            msg_na = IIf(d, " PouD", " PouG")

            ' best is parallel to PlaPlan at EpRond+Hcle, on the side chosen by d, and gives where
            ' the key reaches each Aile.
            g = a07_VAL.BouDia.EpRond + a07_VAL.BouDia.Hcle
            If d Then g = -g
            best = Math2d.Parall_Line2d_Line2d(.PlaPlan, g)

            For i = 1 To .NbAileCAL
                j = i
                If .AileCAL(j).cal Then 'AlOm
                    m = False

                    t = .AileCAL(j).Xsup
                    p = .AileCAL(j).Xinf

                    ' The weld band widens [Xinf, Xsup] by Esoud_inf below and Esoud_sup above.
                    v = t + .AileCAL(j).Esoud_sup
                    q = p - .AileCAL(j).Esoud_inf


                    p2 = Math2d.Pt_Intersection_2lignes(best, .AileCAL(j).Lsup, False)
                    p1 = Math2d.Pt_Intersection_2lignes(best, .AileCAL(j).Linf, False)

                    ' e and a are the local x positions along A07_DIRPLA of the key line's cuts on
                    ' Linf and Lsup, swapped so that e ≤ a.
                    a = Math2d.P_local(A07_P0, A07_DIRPLA, p2, False).x

                    e = Math2d.P_local(A07_P0, A07_DIRPLA, p1, False).x

                    If e > a Then swap(e, a)
                    For ib = 1 To a07_VAL.NbBou

                        'boulon / aile
                        r = a07_VAL.bou(ib).X + l
                        s = a07_VAL.bou(ib).X - l
                        ' Two bands are disjoint only if one lies wholly beyond the other. For
                        ' example, a bolt at X = 50 with l = 12 spans [38, 62] and hits an Aile
                        ' spanning [60, 80].
                        If s > t Or r < p Then GoTo SUITE1
                        a07_VAL.bou(ib).Collision = True
                        m = True
                        a07_VAL.nbColliBOU += 1
                        If A07_MsgDétailCollision Then
                            msg_na2 = msg_na & " aile" & i
                            BL07_AjErr(msg_na2, "Collision aile-Boulon" & ib)
                        End If

SUITE1:
                        'boulon / soudure
                        If a07_VAL.bou(ib).Collision Then GoTo SUITE2
                        If s > v Or r < q Then GoTo SUITE2
                        a07_VAL.bou(ib).Collision = True
                        m = True
                        a07_VAL.nbColliBOU += 1
                        If A07_MsgDétailCollision Then
                            msg_na2 = msg_na & " aile" & i
                            BL07_AjErr(msg_na2, "Collision soudure-Boulon" & ib)
                        End If
SUITE2:
                        'boulon / clé

                        If a07_VAL.bou(ib).Collision Then GoTo SUITE3
                        If s > a Or r < e Then GoTo SUITE3
                        a07_VAL.bou(ib).Collision = True
                        m = True
                        a07_VAL.nbColliCLE += 1
                        If A07_MsgDétailCollision Then
                            msg_na2 = msg_na & " aile" & i
                            BL07_AjErr(msg_na2, "Collision clé-Boulon" & ib)
                        End If
SUITE3:
                    Next ib
                    ' Records whether any bolt hit this AileCAL entry.
                    .AileCAL(j).Collision = m 'AlOm
                End If
            Next i

            'calcul de la collision des boulons avec les ames

            h = a07_VAL.FileV_DistInt - 2 * l 'dispo pour soudure

            ' For example, with FileV_DistInt = 100 and l = 12 the room is 76, and an Ame with e =
            ' 10 and Esoud = 6 needs 22, so it does not collide.
            For i = 1 To .NbAme
                j = i
                k = .Ame(j).e + 2 * .Ame(j).Esoud

                If k > h Then 'AlOm
                    msg_na2 = msg_na & " ame" & i
                    BL07_AjErr(msg_na2, "Collision soudure avec boulons")
                    .Ame(j).Collision = True
                End If

            Next i

            ' End reinforcements are checked only when they have a thickness, and they are
            ' reported without setting any Collision flag.
            If .RenBouExtInf.e <> 0 Then

                k = .RenBouExtInf.e + 2 * .RenBouExtInf.Esoud

                If k > h Then 'AlOm
                    msg_na2 = msg_na & " RenBouExtInf"
                    BL07_AjErr(msg_na2, "Collision soudure avec boulons")
                End If
            End If
            If .RenBouExtSup.e <> 0 Then

                k = .RenBouExtSup.e + 2 * .RenBouExtSup.Esoud

                If k > h Then  'AlOm
                    msg_na2 = msg_na & " RenBouExtSup"
                    BL07_AjErr(msg_na2, "Collision soudure avec boulons")
                End If
            End If
        End With


    End Sub

End Module
