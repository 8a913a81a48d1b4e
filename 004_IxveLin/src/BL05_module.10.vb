' Computes, for each load case in R5max, the normal stresses in a rectangular plate section with
' Nb bar rows at heights don5.bou_x, then draws the stress diagrams, builds the load-case forces
' and prints failure ratios and combination labels. BL5_CalculEfforts registers one case or
' combination in CodeCas and stores its forces in res5. BL05_calcul_PlatRect_equilibre reads ef5
' for cases 1 to R5_NbMax. For each case it tries a fully compressed section, then Tout_tendue,
' then Partiel, which scans candidate compression zones through ZoneSupComp. Compression is
' negative and tension positive, so a case whose assumed state gives the wrong sign, or for which
' no neutral axis is found, stays instable. BL5_Dessin_Contrainte reads R5max through max_sub and
' Aff_numax, so it must run after the stresses are computed.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Module BL05_module

    ''' <summary>
    ''' Treats the whole section as cracked in tension, so only the Nb bars of area As2 carry load.
    ''' The bars' centroid and second moment give SigInf and SigSup at the bottom and top faces by
    ''' n/A ± M·v/I, and each bar gets n/A plus the bending term at its own distance from the
    ''' centroid. Example: bars at 50 and 250 with As2 = 100 give y_cdg_fil = 150, aire = 200 and
    ''' inertie = 100·(100²+100²) = 2 000 000.
    ''' </summary>
    Private Sub Tout_tendue(ByVal numax As Short, _
ByRef y_cdg_fil As Single, ByRef aire As Single, ByRef As2 As Single, ByRef Nb As Short, _
ByRef v_fil_inf As Single, ByRef v_fil_sup As Single, ByRef inertie As Single, _
ByRef n As Single, ByRef M As Single)

            Dim ib As Short

            With R5max(numax)
                ' Assumed state, reset to instable below if any bar would be compressed.
                .Etat = e_etat_section.tout_tendue
                y_cdg_fil = 0.0#
                aire = As2 * Nb
                For ib = 1 To Nb
                    y_cdg_fil = y_cdg_fil + don5.bou_x(ib)
                Next
                y_cdg_fil = y_cdg_fil / Nb
                v_fil_inf = y_cdg_fil
                v_fil_sup = don5.Plat_H - y_cdg_fil
                inertie = 0.0#
                For ib = 1 To Nb
                    inertie = inertie + (y_cdg_fil - don5.bou_x(ib)) ^ 2
                Next
                inertie = inertie * As2
                .y0 = 0
                .SigInf = n / aire + M / (inertie / v_fil_inf)
                .SigSup = n / aire - M / (inertie / v_fil_sup)
                For ib = 1 To Nb
                    .SigBou(ib) = n / aire
                    ' A bar lying exactly on the centroid has no bending term, and skipping it
                    ' also avoids dividing inertie by a zero distance.
                    If y_cdg_fil <> don5.bou_x(ib) Then
                        .SigBou(ib) = .SigBou(ib) + M / (inertie / (y_cdg_fil - don5.bou_x(ib)))
                    End If
                    ' Bars cannot take compression in this model, so one negative bar stress
                    ' invalidates the all-tension assumption and the caller falls back to Partiel.
                    If .SigBou(ib) < 0 Then .Etat = e_etat_section.instable
                Next
            End With
    End Sub
    '**********************************************************************************************
    'on cherche la profondeur de la zone comprimée supérieure pour que la contrainte
    'dans chaque barre est plus grende que Asig2 à l'ELS
    '**********************************************************************************************
    Private Sub ZoneSupComp(ByRef trouve As Boolean, ByVal precision As Double, _
ByRef nuZone As Short, ByRef yZoneSup As Single, ByRef yZoneInf As Single, ByRef h As Single, _
ByRef yb() As Single, ByRef y0sup As Single, ByRef y0inf As Single, ByRef M1 As Single, _
ByRef M As Single, ByRef n As Single, ByRef S_yt As Single, ByRef S_yt2 As Single, _
ByRef nt As Short, ByRef c0 As Single, ByRef C1 As Single, ByRef c2 As Single, ByRef c3 As Single, ByRef b_contact As Single, _
ByRef Y As Single, ByRef f As Single, ByRef finf As Single, ByRef fsup As Single, _
ByRef As2 As Single, ByRef y0 As Single, _
ByRef SigB As Single, ByRef Fb As Single, _
ByRef nr As Single, ByRef Mr As Single, ByRef SigA() As Single, ByRef SigAmax As Single)

            ' Tests one candidate position for the neutral axis. Zone nuZone lies between bar
            ' nuZone and bar nuZone+1, using the top face for 0 and the bottom face for Nb, so the
            ' boundaries assume yb is ordered from the top down. The nt bars below the zone are in
            ' tension, and the concrete above forms a triangular block of width b_contact and
            ' depth y0 from the top face. Example: h = 300, yb = 250, 50 and nuZone = 1 give y0 in
            ' [50, 250].
            Dim ib As Short
            If nuZone = 0 Then
                yZoneSup = h
            Else
                yZoneSup = yb(nuZone)
            End If
            If nuZone = Nb Then
                yZoneInf = 0
            Else
                yZoneInf = yb(nuZone + 1)
            End If
            y0sup = h - yZoneInf
            y0inf = h - yZoneSup

            ' M1 shifts M by n·h/2, the arm between mid-height and a face; the cubic coefficients
            ' below are written with M1 rather than M.
            M1 = M - n * h / 2 'moment arbitraire

            ' S_yt and S_yt2 are the sum and the sum of squares of the heights of the tensioned
            ' bars only, indices Nb - nt + 1 to Nb.
            S_yt = 0.0#
            S_yt2 = 0.0#
            For ib = Nb - nt + 1 To Nb
                S_yt = S_yt + yb(ib)
                S_yt2 = S_yt2 + yb(ib) * yb(ib)
            Next
            ' c3 to c0 are the coefficients of the cubic in y0 whose root balances force and
            ' moment between the concrete block and the tensioned bars; they are evaluated in
            ' Horner form at both zone ends below.
            c3 = n * b_contact / 6.0#
            c2 = -b_contact / 2.0# * (n * h + M1)
            C1 = -As2 * (n * S_yt + nt * M1)
            c0 = As2 * n * (h * S_yt - S_yt2) + As2 * M1 * (nt * h - S_yt)


            Y = y0inf
            f = ((c3 * Y + c2) * Y + C1) * Y + c0
            finf = f
            Y = y0sup
            f = ((c3 * Y + c2) * Y + C1) * Y + c0
            fsup = f

            ' A sign change between the zone ends brackets a root, which Equation3_MéthodeMilieu
            ' searches with the given precision and 1000 as its last argument. Without a sign
            ' change this zone is skipped and trouve keeps the value passed in.
            If Math.Sign(finf) <> Math.Sign(fsup) Then
                y0 = Equation3_MéthodeMilieu _
                (c3, c2, C1, c0, y0inf, y0sup, precision, 1000)
                ' The root is accepted only if it lies inside this zone's range, so a root
                ' belonging to a neighbouring zone does not set trouve.
                If y0inf <= y0 And y0 <= y0sup Then
                    trouve = True
                    ' Force equilibrium fixes SigB: the concrete resultant y0·b_contact/2·SigB
                    ' plus the bar forces, each proportional to its distance below the neutral
                    ' axis, must equal n.
                    SigB = n * y0 / (y0 ^ 2 * b_contact / 2 - As2 * (nt * (h - y0) - S_yt))
                    ' Fb is the resultant of the triangular concrete block acting y0/3 below the
                    ' top face; nr and Mr then add each bar's force and its moment about
                    ' mid-height to it.
                    Fb = SigB * y0 * b_contact / 2.0#
                    nr = Fb
                    Mr = -Fb * (h / 2 - y0 / 3)
                    ' Bars above the neutral axis keep zero stress; only the nt bars below get a
                    ' value, linear in their distance h - y0 - yb below the axis.
                    For ib = 1 To Nb
                        SigA(ib) = 0.0#
                    Next
                    For ib = Nb - nt + 1 To Nb
                        SigA(ib) = -SigB / y0 * (h - y0 - yb(ib))
                        nr = nr + SigA(ib) * As2
                        Mr = Mr + SigA(ib) * As2 * (h / 2 - yb(ib))
                    Next

                    ' SigAmax is the same linear law taken at the bottom face, where yb = 0.
                    SigAmax = -SigB / y0 * (h - y0)

                End If
            End If

    End Sub
    '**********************************************************************************************
    'calcul des contraintes dans une section
    'partiellement tendue (béton n'ayant pas une resistance en traction)
    'armature supérieure et inférieure
    '**********************************************************************************************
    Private Sub Partiel(ByRef inversion As Boolean, _
ByVal numax As Short, ByRef trouve As Boolean, ByVal precision As Double, _
ByRef nuZone As Short, ByRef yZoneSup As Single, ByRef yZoneInf As Single, ByRef h As Single, _
ByRef yb() As Single, ByRef y0sup As Single, ByRef y0inf As Single, ByRef M1 As Single, _
ByRef M As Single, ByRef n As Single, ByRef S_yt As Single, ByRef S_yt2 As Single, _
ByRef nt As Short, ByRef c0 As Single, ByRef C1 As Single, ByRef c2 As Single, ByRef c3 As Single, ByRef b_contact As Single, _
ByRef Y As Single, ByRef f As Single, ByRef finf As Single, ByRef fsup As Single, _
ByRef As2 As Single, ByRef y0 As Single, _
ByRef SigB As Single, ByRef Fb As Single, _
ByRef nr As Single, ByRef Mr As Single, ByRef SigA() As Single, ByRef SigAmax As Single)

            ' Finds the partially cracked state. The section is flipped when M is negative so the
            ' search always assumes compression at the top, zones are tried through ZoneSupComp
            ' until one holds the neutral axis, and the result is mapped back to the original
            ' orientation in R5max(numax). M is ByRef, so a negative caller moment comes back
            ' negated.
            Dim ib As Short

            '*********************inversion de la section*************
            If M > 0.0# Then 'la section est orienté normalement: 
                'partiel_comprimée_sup ouverture en bas des fissures
                R5max(numax).Etat = e_etat_section.partiel_comprimée_sup
                inversion = False
                For ib = 1 To Nb
                    yb(ib) = don5.bou_x(ib)
                Next

            ElseIf M < 0.0# Then
                'partiel_comprimée_inf ouverture en bas des fissures
                R5max(numax).Etat = e_etat_section.partiel_comprimée_inf
                ' In the flipped section bar ib is original bar Nb - ib + 1 at height h minus its
                ' original height, keeping yb in top-down order. Example: h = 300 and bou_x = 250,
                ' 50 give yb = 250, 50 for the reversed bars. If M is exactly zero neither branch
                ' runs, so yb and Etat keep their previous contents.
                inversion = True 'on inverse la section
                M = -M
                For ib = 1 To Nb
                    yb(ib) = h - don5.bou_x(Nb - ib + 1)
                Next
            End If

            '*********************calcul des contraintes*************
            trouve = False
            ' Zones are tried from the top face downward and the first accepted root wins, so nt
            ' goes from Nb tensioned bars down to none.
            For nuZone = 0 To Nb
                nt = Nb - nuZone
                ZoneSupComp(trouve, precision, nuZone, yZoneSup, yZoneInf, h, _
            yb, y0sup, y0inf, M1, M, n, S_yt, S_yt2, nt, c0, C1, c2, c3, b_contact, _
            Y, f, finf, fsup, As2, y0, SigB, Fb, nr, Mr, SigA, SigAmax)
                If trouve Then Exit For
            Next

            With R5max(numax)
                If trouve = True Then
                    .SigInf = SigAmax
                    .SigSup = SigB
                    ' Undo the flip: bar stresses are written back in reverse order and the face
                    ' stresses swapped, since the flipped bottom face is the original top.
                    If inversion Then
                        For ib = 1 To Nb
                            .SigBou(Nb - ib + 1) = SigA(ib)
                        Next
                        Math2d.swap(.SigInf, .SigSup)
                    Else
                        For ib = 1 To Nb
                            .SigBou(ib) = SigA(ib)
                        Next
                    End If
                    .y0 = y0
                    .n = n
                Else 'instable
                    ' No zone bracketed a root inside its own range, so no partially cracked
                    ' equilibrium was found for this case.
                    .Etat = e_etat_section.instable
                End If
            End With

        End Sub

    '**********************************************************************************************
    'calcul des contraintes dans une section
    'tout compirmée
    '**********************************************************************************************
    Public Sub BL05_calcul_PlatRect_equilibre()

            ' Many of these locals are scratch buffers handed ByRef to the helpers, and yb and
            ' SigA are sized for at most 10 bars.
            Dim B As Single, Bv As Single, Iy As Single, S_yt As Single, HC1 As Single, HC2 As Single, HC3 As Single, HC4 As Single, H As Single, XX As Single, Ys_mX As Single, A1 As Single, A2 As Single
            Dim n As Single, M As Single, Nb As Short, Mv As Single, h_prim As Single
            Dim trouve As Boolean
            Dim yb() As Single
            Dim Y0 As Single
            Dim y As Single
            Dim ib As Short, i As Short, it As Short, inx As Short
            Dim Es As Single
            Dim yinf As Single, ysup As Single
            Dim Ybarre As Single

            Dim N1 As Single, M1 As Single, S_yt2 As Single, HC0 As Single, HC21 As Single, fx As Single, fsup As Single, finf As Single
            Dim as2 As Single, yi As Single, yr As Single
            Dim y1 As Single, fiy As Single

            Dim sigb2 As Single
            Dim A_sigb As Single
            Dim dn As Single
            Dim dM As Single
            Dim v_fil_sup As Single
            Dim v_fil_inf As Single
            Dim sig_tfi As Single
            Dim nt As Short
            Dim nr As Single, Mr As Single
            Dim trouve1 As Boolean
            Dim SigA(10) As Single, SigA_max As Single, Fb As Single
            Dim nuZone As Short, sigbmax As Single, inversion As Boolean
            Dim yZoneSup As Single, yZoneInf As Single
            Dim Ys As Single, fi As Single, fmin As Single
            Dim Igz As Single, Stz As Single

            Dim y0sup As Single, y0inf As Single
            Dim Seg As Single, Sac As Single
            Dim bMax As Single
            Dim zone As Short

            ReDim yb(10)

            ' The bearing width is capped by the primary section width when the plate is attached
            ' to a column.
            B = don5.Plat_B
            If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
                B = Math2d.mini(B, don5.prim_section.pro.b)
            End If

            Nb = don5.bou_nb

            H = don5.Plat_H
            h_prim = don5.prim_section.pro.h / 2
            ' as2 is the area used for each bar row in the stress models: Bou_surf times
            ' BridR_Bou_Nb.
            as2 = don5.Bou_surf * don5.BridR_Bou_Nb
            XX = don5.Pla_XLmin - don5.Plat_débord_inf
            For i = 1 To R5_NbMax
                N1 = ef5(i, 1) * 1000 'Newton
                M1 = ef5(i, 3) * 1000 * 1000
                With R5max(i)
                    ' Each case starts instable and is upgraded only by a check that succeeds.
                    .Etat = e_etat_section.instable
                    .n = N1
                    .M = M1
                End With
                ' A normal force below -1 counts as compression. When the eccentricity |M/N| is
                ' under H/6 the resultant lies in the middle third, so the whole rectangle is
                ' compressed and n/A ± M/W applies. Example: B = 200, H = 300, N = -100000 and M =
                ' 2000000 give e = 20 < 50, SigInf = -1.667 + 0.667 = -1.0 and SigSup = -2.333.
                If N1 < -1 Then
                    If Math.Abs(M1 / N1) < H / 6 Then
                        Bv = B * H ^ 2 / 6
                        S_yt = B * H
                        With R5max(i)
                            .Etat = e_etat_section.tout_comprimée
                            For ib = 1 To Nb
                                .SigBou(Nb - ib + 1) = 0
                            Next
                            .SigInf = N1 / S_yt + M1 / Bv
                            .SigSup = N1 / S_yt - M1 / Bv
                            ' Any positive face stress contradicts the all-compressed assumption.
                            If .SigInf > 0 Or .SigSup > 0 Then .Etat = e_etat_section.instable
                            .y0 = 0
                        End With
                    End If
                End If

                ' Under tension the all-tension model is used when there are exactly two bar rows
                ' or the eccentricity is under H/6; otherwise, or if a bar goes into compression,
                ' Partiel is tried next.
                If R5max(i).Etat = e_etat_section.instable And N1 > 0 Then 'si la section est partiellement tendue on verifie que tout est en dépression
                    If Nb = 2 Or M1 / N1 < H / 6 Then 'le béton que a une resistance en traction non négligable
                        Tout_tendue(i, Ys_mX, S_yt, as2, Nb, v_fil_inf, v_fil_sup, Iy, N1, M1)
                    End If
                End If
                ' Partiel runs for anything still instable, including compressed cases with large
                ' eccentricity and cases whose normal force lies between -1 and 0.
                If R5max(i).Etat = e_etat_section.instable Then
                    Call Partiel(trouve, i, inversion, 0.001, nuZone, yZoneSup, yZoneInf, H, yb, y0sup, y0inf, M, M1, N1, S_yt, S_yt2, nt, HC0, HC1, HC2, HC3, B, Ys, fx, finf, fsup, as2, y0, sigb2, Fb, nr, Mr, SigA, SigA_max)
                End If
            Next i
          
    End Sub

    ''' <summary>
    ''' Widens Min and Max with the two face stresses of one case, skipping instable cases. The
    ''' caller's starting values are kept, so starting from zero the range always includes zero.
    ''' </summary>
    Private Sub max_sub(ByVal numax As Short, _
  ByRef Min As Single, ByRef max As Single)

            With R5max(numax)
                If .Etat <> e_etat_section.instable Then
                    Min = Math2d.mini(Min, .SigInf)
                    Min = Math2d.mini(Min, .SigSup)
                    max = Math2d.maxi(max, .SigInf)
                    max = Math2d.maxi(max, .SigSup)
                End If
            End With
    End Sub

    ''' <summary>
    ''' Maps a stress X and a height Y to drawing coordinates. X becomes -(X·Ech + dX)·sgn_yl(1), so
    ''' the sign of sgn_yl(1) mirrors the diagram, and Y is only shifted by dy. Example: X = 2, Ech
    ''' = 100, dX = 50 and sgn_yl(1) = 1 give X = -250.
    ''' </summary>
    Private Sub chg_sub(ByRef X As Single, ByRef Y As Single, _
  ByVal Ech As Single, ByVal dX As Single, ByVal dy As Single)

            X = -X * Ech * sgn_yl(1) - dX * sgn_yl(1)
            Y = Y + dy

    End Sub

    ''' <summary>
    ''' Writes the bottom-face stress, multiplied by 1000, as a label anchored at its point at
    ''' height 0.
    ''' </summary>
    Private Sub aff_si(ByRef X As Single, ByRef Y As Single, _
ByVal Ech As Single, ByVal dX As Single, ByVal dy As Single, ByVal si As Single)

            X = si : Y = 0
            chg_sub(X, Y, Ech, dX, dy)
            GRAPH.gmove(X, Y)
            GRAPH.glorg(CONSTANT.e_lorg.sup_milieu)
            GRAPH.glabel(RTF_module.valPRS(si * 1000))

    End Sub

    ''' <summary>
    ''' Writes the top-face stress, multiplied by 1000, as a label at height h with the inf_milieu
    ''' anchor.
    ''' </summary>
    Private Sub Aff_ss(ByRef X As Single, ByRef Y As Single, _
ByVal Ech As Single, ByVal dX As Single, ByVal dy As Single, ByVal ss As Single, ByVal h As Short)

            X = ss : Y = h
            chg_sub(X, Y, Ech, dX, dy)
            GRAPH.gmove(X, Y)
            GRAPH.glorg(CONSTANT.e_lorg.inf_milieu)
            GRAPH.glabel(RTF_module.valPRS(ss * 1000))

    End Sub

    Private Sub Aff_numax(ByVal numax As Short, _
ByRef X As Single, ByRef Y As Single, ByVal Ech As Single, ByVal dX As Single, ByVal dy As Single, ByRef si As Single, ByRef ss As Single, ByVal h As Short, ByRef y0 As Single, ByRef s As Single, _
ByRef si_max As Single, ByRef ss_max As Single, ByRef sb_max() As Single)

            ' Draws the face-stress outline of one case from the axis to SigInf at the bottom and
            ' SigSup at the top. When both values are positive the outline is dotted. With mixed
            ' signs it is solid up to the neutral axis height y0 and dotted beyond, and the style
            ' stays set for the caller to reset. If a face stress is exactly zero, no branch
            ' matches and no outline is drawn.
            Dim ib As Short

            'on trace le diagramme de l'axe neutre
            GRAPH.gldir(0.0#)
            GRAPH.PEN_set(COMMUN.penEFP, False, False)
            With R5max(numax)
                si = .SigInf
                ss = .SigSup
                y0 = .y0
                ' For partiel_comprimée_sup, y0 is a depth from the top and is converted here to a
                ' height from the bottom.
                If .Etat = e_etat_section.partiel_comprimée_sup Then y0 = h - y0
                If si < 0 And ss < 0 Then
                    X = 0 : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gmove(X, Y)
                    X = si : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = ss : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = 0 : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                ElseIf si > 0 And ss > 0 Then
                    GRAPH.GDrawWidth(1)
                    GRAPH.GDrawStyle(e_drawstyle.Point)
                    X = 0 : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gmove(X, Y)
                    X = si : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = ss : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = 0 : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                ElseIf si < 0 And ss > 0 Then
                    X = 0 : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gmove(X, Y)
                    X = si : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = 0 : Y = y0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    GRAPH.GDrawWidth(1)
                    GRAPH.GDrawStyle(e_drawstyle.Point)
                    X = ss : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = 0 : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                ElseIf si > 0 And ss < 0 Then
                    X = 0 : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gmove(X, Y)
                    X = ss : Y = h
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = 0 : Y = y0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    GRAPH.GDrawWidth(1)
                    GRAPH.GDrawStyle(e_drawstyle.Point)
                    X = si : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                    X = 0 : Y = 0
                    chg_sub(X, Y, Ech, dX, dy)
                    GRAPH.gdraw(X, Y)
                End If
                ' si_max and ss_max keep the lowest face stresses across calls, and sb_max keeps
                ' the largest stress of each bar, for the summary labels.
                si_max = Math2d.mini(si_max, si)
                ss_max = Math2d.mini(ss_max, ss)

                'on trace le diagrammes des contraintes dans les boutons
                GRAPH.PEN_set(COMMUN.penEFP, False, False)
                For ib = 1 To don5.bou_nb
                    s = .SigBou(ib)
                    sb_max(ib) = Math2d.maxi(sb_max(ib), s)
                    ' Bars with zero stress, such as those above the neutral axis, get no line.
                    If s <> 0.0# Then
                        Y = don5.bou_x(ib)
                        X = 0
                        chg_sub(X, Y, Ech, dX, dy)

                        GRAPH.gmove(X, Y)
                        Y = don5.bou_x(ib)
                        X = s
                        chg_sub(X, Y, Ech, dX, dy)
                        GRAPH.gdraw(X, Y)
                    End If
                Next
            End With

    End Sub

    '**********************************************************************************************
    'Dessin des contraintes
    '**********************************************************************************************
    Public Sub BL5_Dessin_Contrainte(ByRef Xnumax As Short)

            ' With Xnumax = -1 every case is drawn overlaid; otherwise only that case is drawn,
            ' with its own face labels. The range from max_sub fixes the scale so that the full
            ' stress range spans 300 drawing units. Example: Smin = -5 and Smax = 1 give Ech = 50.
            Dim dy As Single, dX As Single, Ech As Single
            Dim h As Short, ib As Short, ob As Short
            Dim ss As Single, si As Single
            Dim y0 As Single
            Dim s As Single
            Dim r As Short
            Dim sig(20) As Single
            Dim Smin As Single, Smax As Single
            Dim si_max As Single, ss_max As Single
            Dim sgn As Short
            Dim X As Single, Y As Single
            Dim numax As Short

            ' sgn picks label anchor code 2 or 8 from the sign of sgn_yl(1), the same sign that
            ' mirrors the drawing in chg_sub.
            sgn = CShort(IIf(sgn_yl(1) < 0, 2, 8))
            'recherche de la contrainte minimale et de la
            'contrainte maximale
            If Xnumax = -1 Then
                For numax = 1 To R5_NbMax
                    max_sub(numax, Smin, Smax)
                Next
            Else
                numax = Xnumax
                max_sub(numax, Smin, Smax)
            End If
            h = CShort(don5.Plat_H)
            If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
                'Plate-forme de faitage
                dy = 0.0#
            Else
                dy = don5.prim_section.pro.h / 2
            End If
            dX = don5.Pla_XLmin - don5.Plat_débord_inf
            ' A zero range, for instance when every case is instable, would divide by zero, so
            ' nothing is drawn.
            If Smax - Smin = 0.0# Then Exit Sub
            Ech = 300 / (Smax - Smin)

            If Xnumax = -1 Then
                For numax = 1 To R5_NbMax
                    Aff_numax(numax, X, Y, Ech, dy, dX, si, ss, h, y0, s, si_max, ss_max, sig)
                Next
            Else
                Aff_numax(numax, X, Y, Ech, dy, dX, si, ss, h, y0, s, si_max, ss_max, sig)
                If si > 0.0# Then aff_si(X, Y, Ech, dy, dX, si)
                If ss > 0.0# Then Aff_ss(X, Y, Ech, dy, dX, ss, h)
            End If
            ' Solid style is restored after any dotted segments, then the extreme face stresses
            ' gathered over the drawn cases are labelled.
            GRAPH.GDrawStyle(e_drawstyle.plein)
            If si_max <> 0.0# Then
                si = si_max
                aff_si(X, Y, Ech, dy, dX, si)
            End If
            If ss_max <> 0.0# Then
                ss = ss_max
                Aff_ss(X, Y, Ech, dy, dX, ss, h)
            End If

            'on trace le diagrammes des contraintes dans les boutons
            For ob = 1 To don5.bou_nb
                s = sig(ob)
                ' Only bars with a positive maximum stress are labelled, shifted 10 units along
                ' the mirrored axis.
                If s > 0.0# Then
                    Y = don5.bou_x(ob)
                    X = s
                    chg_sub(X, Y, Ech, dy, dX)

                    GRAPH.glorg(CType(sgn, e_lorg))
                    X = X - 10 * sgn_yl(1)
                    GRAPH.gmove(X, Y)
                    GRAPH.glabel(RTF_module.valPRS(s * 1000))
                End If
            Next
    End Sub

    ''' <summary>
    ''' Reads the text for nu from imag, keeps the part before the first colon and passes it with s1
    ''' to usinS. nu is ByRef and comes back overwritten with the colon position, or 0 if there is
    ''' none.
    ''' </summary>
    Public Function B5usinS(ByRef nu As Short, ByRef s1 As String) As String

            Dim s As String

            s = imag(nu, False, False)
            nu = InStr(s, ":")
            If nu > 0 Then s = Left(s, nu - 1)
            B5usinS = usinS(s, s1, "", "", "", "")

    End Function

    ''' <summary>
    ''' Stores the normal force, moment and bar forces of one case or combination at the new index
    ''' R5_NbMax. Base 0 is ignored, and an entry already in CodeCas is not added twice. Base below
    ''' -1000 is combination -Base - 1000 with coefficients from CBU_Get_CoefsMat. Any other
    ''' negative Base is the single case -Base, read directly. A positive Base takes its
    ''' coefficients from GetCoef.
    ''' </summary>
    Public Sub BL5_CalculEfforts(ByRef nucmb As t_NewNuCmb)

            Dim i As Short, ib As Short
            Dim s As String
            Dim cas As Short
            Dim IP(80) As Single
            Dim ctt As Single
            Dim eff(2) As Single
            Dim n As Short
            Dim EffortNormal As Single
            Dim moment As Single

            If nucmb.Base = 0 Then Exit Sub
            For n = 1 To R5_NbMax
                If SameNewNuCmb(CodeCas(n), nucmb) Then Exit Sub
            Next
            R5_NbMax = R5_NbMax + 1
            CodeCas(R5_NbMax) = nucmb
            If nucmb.Base < -1000 Then
                cas = -nucmb.Base - 1000
                CBU_Get_CoefsMat(cas, IP)
            Else
                If nucmb.Base < 0 Then
                    cas = -nucmb.Base
                    EffortNormal = CType(BOLERO1.effg(cas, 1), Single)
                    moment = CType(BOLERO1.effg(cas, 3), Single)
                    For ib = 1 To NbBarre
                        eff(ib) = CType(BOLERO1.effd(cas, ib), Single)
                    Next
                    GoTo suite1
                Else
                    nucmb.GetCoef(IP)
                End If
            End If
            EffortNormal = 0
            moment = 0
            For ib = 1 To NbBarre
                eff(ib) = 0
            Next
            ' Superposition: each force is the sum of coefficient times case result over the 80
            ' cases, skipping zero coefficients. Example: IP(3) = 1.35 and IP(5) = 1.5 give
            ' EffortNormal = 1.35·effg(3,1) + 1.5·effg(5,1).
            For cas = 1 To 80
                ctt = IP(cas)
                If ctt <> 0 Then
                    EffortNormal = EffortNormal + ctt * BOLERO1.effg(cas, 1)
                    moment = moment + ctt * BOLERO1.effg(cas, 3)
                    For ib = 1 To NbBarre
                        eff(ib) = eff(ib) + ctt * BOLERO1.effd(cas, ib)
                    Next
                End If
            Next
suite1:
            ' Forces are scaled by 1000 and moments by 1000·1000, the same factors applied to ef5
            ' in BL05_calcul_PlatRect_equilibre.
            res5.memb.EffortNormal(R5_NbMax) = EffortNormal * 1000
            res5.memb.moment(R5_NbMax) = moment * 1000 * 1000
            For ib = 1 To NbBarre
                res5.barre(ib).EffortNormal(R5_NbMax) = eff(ib) * 1000
            Next

    End Sub

    'impression d'une ruine
    '***************************
    Private Sub PrintValRuine(ByRef pRRuine As t_res_ruine, ByRef nuruine As Short, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)

            ' Prints one failure ratio. txRuine = -1 means the ratio is derived as |ValRuine| /
            ' ValMaxRuine when that limit is positive. Example: 0.012 over 0.010 gives 1.2, which
            ' is above 1 and adds the !!!!! marker. A zero ratio only calls rtfSTL and returns.
            Dim alerte As String
            Dim coefc As Single
            Dim ruine As Single
            Dim ruinem As Single, coeft As Single
            Dim ifact As Short
            ruine = pRRuine.txRuine(nuruine)
            ruinem = pRRuine.ValRuine(nuruine)
            coeft = pRRuine.ValMaxRuine(nuruine)
            If ruine = -1 And coeft > 0 Then
                ruine = Math.Abs(ruinem) / coeft
            End If
            If ruine = 0.0# Then
                rtfSTL(rtf, 1)
                Exit Sub
            End If
            alerte = CStr(IIf(ruine > 1, "!!!!!", ""))
            ' Values of kinds fr_n, fr_v, fr_M and fr_S are multiplied by 1000 for display, while
            ' fr_NoUNIT values are passed unscaled. Each branch fills the shared v and s arrays
            ' before calling rtfPusin with its message number.
            coefc = 1000
            Select Case pRRuine.fRuine(nuruine)
                Case t_fRuine.fr_nul
                    rtfSTL(rtf, 1)
                Case t_fRuine.fr_NoUNIT
                    v(1) = ruinem
                    v(2) = coeft
                    v(3) = ruine
                    s(4) = alerte
                    rtfPusin(rtf, 347, True)
                Case t_fRuine.fr_n
                    v(1) = ruinem * coefc
                    v(2) = coeft * coefc
                    v(3) = ruine
                    s(4) = alerte
                    rtfPusin(rtf, 348, True)
                Case t_fRuine.fr_v
                    v(1) = ruinem * coefc
                    v(2) = coeft * coefc
                    v(3) = ruine
                    s(4) = alerte
                    rtfPusin(rtf, 349, True)
                Case t_fRuine.fr_AssBug
                    s(1) = alerte
                    rtfPusin(rtf, 350, True)
                Case t_fRuine.fr_M
                    v(1) = ruinem * coefc
                    v(2) = coeft * coefc
                    v(3) = ruine
                    s(4) = alerte
                    rtfPusin(rtf, 351, True)
                Case t_fRuine.fr_S
                    v(1) = ruinem * coefc
                    v(2) = coeft * coefc
                    v(3) = ruine
                    s(4) = alerte
                    rtfPusin(rtf, 352, True)
            End Select

    End Sub

    '**********************************************************************************************
    'affichage des cas et des combinaisons
    '**********************************************************************************************
    Private Sub PrnNuCmb(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nucmb As t_NewNuCmb)
            ' Prints the label of a case or combination using the same Base encoding as
            ' BL5_CalculEfforts. A combination shows its name from ncmb, or its number if the name
            ' is empty; a single case shows its number; a positive Base shows the stored Name.
            ' Each branch sets the shared s(1) before calling usin, and Base 0 prints nothing.
            Dim cas As Short
            With nucmb
                If .Base < -1000 Then
                    cas = -.Base - 1000
                    s(1) = ncmb(cas)
                    If s(1) = "" Then s(1) = CStr(cas)
                    rtfPRINT(rtf, usin("cmb &"), False, False, False)
                ElseIf .Base < 0 Then
                    s(1) = CStr(-nucmb.Base)
                    rtfPRINT(rtf, usin("cas &"), False, False, False)
                ElseIf .Base > 0 Then
                    s(1) = nucmb.Name
                    rtfPRINT(rtf, usin("&"), False, False, False)
                End If
            End With
    End Sub

End Module
