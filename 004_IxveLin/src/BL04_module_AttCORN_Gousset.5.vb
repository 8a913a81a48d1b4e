Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility
Partial Module BL04_module_AttCORN_Gousset 

    Private Sub BL04_Calcul_PGOU_VerifBloc()
        '--- vérification de l'arrachement de bloc au niveau de l'assemblage poteau-Gousset
        '       - déclaration des variables propres
        Dim Deb_jj As Integer
        Dim e_f As Single
        Dim diamTROU As Single
        Dim PbouAXEdiag As point2D
        Dim ax1 As t_line2d
        Dim ax2 As t_line2d
        Dim pINF As point2D
        Dim dINF As Single
        Dim aINF As Single
        Dim pSUP As point2D
        Dim dSUP As Single
        Dim aSUP As Single
        Dim flag_ok As Boolean
        Dim DIMdiam1 As String
        Dim Fy As Single
        Dim dist As Single
        Dim dist1 As Single
        Dim dist2 As Single
        Dim ii As Short
        Dim jj As Short
        Dim J As Short
        Dim d As Single, ang As Single
        Dim PAXE As point2D, P2__ As point2D
        Dim p1__ As point2D
        Dim PROJ As point2D
        Dim valSIGV2 As Single
        Dim valSIGV1 As Single
        Dim F As Single
        Dim fmt As String

        Deb_jj = 1

        '--- test d'arrachement de bloc pour chaque diagonale concourante
        For jj = Deb_jj To Att04.nbre_diag
            With Att04.diag(jj)
                '---- PbouAXEdiag : position du boulon extérieur de la diagonale
                '---- PAXE : point sur l'axe de la diagonale, situé à 1 cm de ce dernier
                PbouAXEdiag = Att04.diag(jj).PBOU1
                ' This gives a reference direction along the diagonal, used to sign the angle of
                ' each candidate point.
                PAXE = Pt_add_pol(PbouAXEdiag, 1, Att04.diag(jj).angle, False)

                '---- ax1 : axe de la ligne de ruine 1
                ax1.Deb = Pt_add_pol(PbouAXEdiag, 2, Att04.diag(jj).angle + 90, False)
                ax1.fin = Pt_add_pol(PbouAXEdiag, 2, Att04.diag(jj).angle - 90, False)

                '---- initialisations
                .BlocTrouve = False

                ' The -1 sentinels are relied on by testPROJ_gosub and by the "> 0" test further
                ' down.
                dINF = -1 : dSUP = -1

                For ii = 1 To Att04.PGOU_np
                    ' The last vertex links back to the first, so the outline is treated as
                    ' closed.
                    J = IIf(ii = Att04.PGOU_np, 1, ii + 1)
                    p1__ = Att04.PGOU(ii)
                    P2__ = Att04.PGOU(J)
                    ' The first candidate is the foot of the perpendicular from the bolt to this
                    ' edge.
                    PROJ = Point_proj_pt_2pt(p1__, P2__, PbouAXEdiag, -99999, -99999)
                    testPROJ_gosub(d, PROJ, p1__, P2__, ang, PbouAXEdiag, PAXE, dINF, dSUP, aSUP, aINF, pSUP, pINF)

                    '---- ax2 : axe de la ligne de ruine 2
                    ax2.Deb = p1__
                    ax2.fin = P2__
                    ' The second candidate is where the transverse line crosses the edge, kept
                    ' only when the two segments meet.
                    PROJ = pt_inter_2seg(ax1, ax2, flag_ok)
                    If flag_ok Then
                        testPROJ_gosub(d, PROJ, p1__, P2__, ang, PbouAXEdiag, PAXE, dINF, dSUP, aSUP, aINF, pSUP, pINF)
                    End If
                Next ii
                '------ résistance de la ligne de ruine et traction associée
                '       --> sera fonction de la géométrie du gousset (longueur lng1 l2)
                '           donc du nbre de boulon car de leur disposition dans le gousset

                '           - on reconstitue la longueur lngdiag (langteur de la ligne 1)
                '           - on applique from N.EN 50341-3-14 2012 § NB.10
                If dINF > 0 And dSUP > 0 Then
                    e_f = Att04.PGOU_e
                    Fy = Materiau(Att04.PGOU_numat).fy

                    '-- valorisation de la structure BlocDiag_----------------------------------
                    .BlocTrouve = True
                    .Line1.P = pINF
                    .Line1.Ang = aINF
                    .Line1.Lng = dINF
                    '--- initialisation
                    .Line1.d = 0
                    .Line1.F = 0
                    .Line1.Anet = 0

                    .Line2.P = pSUP
                    .Line2.Ang = aSUP
                    .Line2.Lng = dSUP
                    '--- initialisation
                    .Line2.d = 0
                    .Line2.F = 0
                    .Line2.Anet = 0

                    '--------Ligne 1 ---------Calcul des contraintes de Ligne 1
                    If .MaxEff.MaxFx > 0 Then
                        '-- ENV 1993-1-8 table 3.2  e1 = d0/2 (distance du centre du boulon au bord du gousset
                        '                                      dans la direction orthogonale à l'axe de la ligne 1)
                        diamTROU = .bou_cal.DiaTrou / 2
                        '------ dist1 = e1 + 0.5*p1
                        dist1 = Abs((diamTROU + (dINF - diamTROU) / 2) * Sin(aINF))
                        DIMdiam1 = FormatDIM(diamTROU)
                        fmt = "(Rtr+(lng-Rtr)/2)*Sin|ang|"
                        .Line1.d = dist1
                        .Line1.d_f1 = fmt
                        .Line1.d_f2 = "(" & DIMdiam1 & "+(" & valDIM(.Line1.Lng, False, False) & "-" & DIMdiam1 & ")/2)*Sin(" & valROT(Abs(.Line1.Ang)) & ")"

                        dist2 = Abs((diamTROU + (dSUP - diamTROU) / 2) * Sin(aSUP))
                        .Line2.d = dist2
                        .Line2.d_f1 = fmt
                        .Line2.d_f2 = "(" & DIMdiam1 & "+(" & valDIM(.Line2.Lng, False, False) & "-" & DIMdiam1 & ")/2)*Sin(" & valROT(Abs(.Line2.Ang)) & ")"

                        '---- calcule des efforts en tenant compte de l'angle de la diagonale
                        F = .MaxEff.MaxFx
                        dist = dist2 + dist1

                        '---- Ligne 1 
                        '-------- calcul de FRliNE1 (résistance de la ligne 1 à la traction )
                        '------ An = (lng - R(ou d0)/2)*e1
                        '----- si An=0 alors Line1.F reste à 0 
                        If (dist2 + dist1) * (dINF - diamTROU) * e_f Then
                            .Line1.F = F * dist2 / dist
                            .Line1.F_f1 = "MaxFx*d2/(d1+d2)"
                            .Line1.F_f2 = valEFP(F, False) & "*" & valDIM(dist2, False, False) & "/" & valDIM(dist, False, False)
                            '----- calcul de la section nette Anet :
                            '       A : (hg-n*d0)*t + (PROF-hg) * 2*a
                            '       B : (lng - R(ou d0)/2)*e1
                            .Line1.Anet = (.Line1.Lng - diamTROU) * e_f
                            .Line1.An_f1 = "(lng-Rtr)*e"
                            .Line1.An_f2 = "(" & valDIM(.Line1.Lng, False, False) & "-" & DIMdiam1 & ")*" & valDIM(e_f, False, False)

                            '------ contraintes NEt au point P
                            '           direction longitudinale (père diagonale)
                            .Line1.Sxx = .Line1.F / .Line1.Anet * Sin(.Line1.Ang)
                            .Line1.Sxx_f1 = "F/Anet*Sin(Ang)"
                            .Line1.Sxx_f2 = valEFP(.Line1.F, False) & "/" & valSEC(.Line1.Anet) & "*Sin(" & valROT(.Line1.Ang) & ")"

                            '------ contraintes NEt au point P
                            '           direction transversale (la même !)
                            .Line1.Sxy = .Line1.F / .Line1.Anet * Cos(.Line1.Ang)
                            .Line1.Sxy_f1 = "F/Anet*Cos(Ang)"
                            .Line1.Sxy_f2 = valEFP(.Line1.F, False) & "/" & valSEC(.Line1.Anet) & "*Cos(" & valROT(.Line1.Ang) & ")"

                            valSIGV1 = VonMises(.Line1.Sxx, .Line1.Sxy, 0)
                        Else
                            valSIGV1 = 9999999
                        End If

                        '--------Ligne 2
                        '-------- calcul de FRliNE2 (résistance de la ligne 2 à la traction )
                        '------ An = (lng - R(ou d0)/2)*e1
                        '----- si An=0 alors Line2.F reste à 0 
                        If (dist2 + dist1) * (dSUP - diamTROU) * e_f Then
                            .Line2.F = F * dist1 / dist
                            .Line2.F_f1 = "MaxFx*d1/(d1+d2)"
                            .Line2.F_f2 = valEFP(F, False) & "*" & valDIM(dist1, False, False) & "/" & valDIM(dist, False, False)
                            '----- calcul de la section nette Anet :
                            '       A : (hg-n*d0)*t + (PROF-hg) * 2*a
                            '       B : (lng - R(ou d0)/2)*e1
                            .Line2.Anet = (.Line2.Lng - diamTROU) * e_f
                            .Line2.An_f1 = "(lng-Rtr)*e"
                            .Line2.An_f2 = "(" & valDIM(.Line2.Lng, False, False) & "-" & DIMdiam1 & ")*" & valDIM(e_f, False, False)

                            '------ contraintes NEt au point P
                            '           direction longitudinale (père diagonale)
                            .Line2.Sxx = .Line2.F / .Line2.Anet * Sin(.Line2.Ang)
                            .Line2.Sxx_f1 = "F/Anet*Sin(Ang)"
                            .Line2.Sxx_f2 = valEFP(.Line2.F, False) & "/" & valSEC(.Line2.Anet) & "*Sin(" & valROT(.Line2.Ang) & ")"

                            '------ contraintes NEt au point P
                            '           direction transversale (la même !)
                            .Line2.Sxy = .Line2.F / .Line2.Anet * Cos(.Line2.Ang)
                            .Line2.Sxy_f1 = "F/Anet*Cos(Ang)"
                            .Line2.Sxy_f2 = valEFP(.Line2.F, False) & "/" & valSEC(.Line2.Anet) & "*Cos(" & valROT(.Line2.Ang) & ")"

                            valSIGV2 = VonMises(.Line2.Sxx, .Line2.Sxy, 0)
                        Else
                            valSIGV2 = 9999999
                        End If

                        '------ on retient le maxi -------------
                        .BlocSigV = maxi(valSIGV1, valSIGV2)
                        ' Utilisation is the Von Mises stress over Fy/gamma_M0. With 300 against
                        ' 355/1.0 it is ≈ 0.85.
                        .BlocTxTrv = .BlocSigV / (Fy / gamma_M0)
                        If .BlocTxTrv > 1 Then
                            BL04_AjErr("Gousset", "Arrachement bloc, taux=" & Format_TX(.BlocTxTrv, False))
                        End If
                        ' This is a running maximum over all diagonals and is not reset in this
                        ' routine.
                        Att04.PGOU_txtrv = maxi(Att04.PGOU_txtrv, .BlocTxTrv)


                    End If

                End If '--- If dINF > 0 And dSUP > 0 Then

            End With '---- With Att04.diag(JJ)
        Next jj '--- For JJ = Deb_jj To Att04.nbre_diag

    End Sub

    ''' <summary>
    ''' Arguments are matched by position, so the caller's dINF/aINF/pINF arrive here as
    ''' dSUP/aSUP/pSUP and the reverse. Positive-angle hits therefore fill the caller's INF line,
    ''' negative ones its SUP line.
    ''' </summary>
    Private Sub testPROJ_gosub(ByRef d As Single, ByRef PROJ As point2D, ByRef b1 As point2D, _
                            ByRef b2 As point2D, ByRef angRAD As Single, ByRef p0 As point2D, ByRef pDIR As point2D, _
                            ByRef dSUP As Single, ByRef dINF As Single, ByRef aINF As Single, ByRef aSUP As Single, ByRef pINF As point2D, ByRef pSUP As point2D)
        With PROJ
            If PtSurSeg2D(PROJ, b1, b2, 0.001) = e_PosSurSeg.Pt_Sur_Seg Then
                angRAD = Angle_3points(p0, PROJ, pDIR, True, 0, 0)
                ' A zero angle means the point lies on the diagonal axis itself, including the
                ' bolt position, and would give neither side.
                If Abs(angRAD) > 0.0001 Then 'pour éviter les cas où le Pini est confondu avec Pproj
                    d = GetDistance(p0, PROJ)
                    Select Case angRAD
                        Case 0 To 1.5717963!
                            ' -1 marks "nothing found yet". After that, only a strictly shorter
                            ' distance replaces the kept point, so each side keeps its nearest
                            ' edge hit.
                            If (d < dSUP Or dSUP = -1) Then
                                dSUP = d : aSUP = angRAD : pSUP = PROJ
                            End If
                        Case -1.5717963! To 0
                            If (d < dINF Or dINF = -1) Then
                                dINF = d : aINF = angRAD : pINF = PROJ
                            End If
                    End Select
                End If
            End If
        End With
    End Sub
    Private Sub BL04_graph_gousset()
        Dim Option_cotation As BL_GRAPH.t_OptAffGOUSSET

        '--- option d'affichage de la gousset seule ou avec âme ou proplatine
        Option_cotation = New BL_GRAPH.t_OptAffGOUSSET

        ' The initial outline, with numbered edges, is drawn only after post-processing of an
        ' initialised elevation.
        If A04_Elev_PGOU_ini And Att04.PGOU_PostTrait > 0 Then
            Dim TRsvg As GRAPH.t_trait
            ' The line style is saved and restored, so the thin width set here only affects the
            ' initial outline.
            TRsvg = PlaTrait
            PlaTrait.DrawWidth = 1
            Option_cotation.txtGOU_BORD = "{NUM}"
            BL_GRAPH.ElevGou_Dessin(Att04.PGOU_INI_np, Att04.PGOU_INI, _
                    0, _
                    Att04.bou, _
                    Option_cotation, _
                    False, -1, True, 0, 0, 0, 0)
            PlaTrait = TRsvg
        End If

        If Not OA.Elev_mskPLA_P Then
            '--- l'affichage  de la platine laisse pukace à l'affichage de la gousset
            '--- D : Détermination des coordonnées de (p0,p1) = axe primitive
            Dim dessin_prim As Boolean
            ' These coordinates are set only for a column. For any other primitive they stay 0 and
            ' dessin_prim is True.
            Dim X0 As Single, X1 As Single, y0 As Single, y1 As Single

            If prim_type = e04_prim_type.poteau Then
                p2xy(Att04.weld.p0, X0, y0)
                p2xy(Att04.weld.p1, X1, y1)
            Else
                dessin_prim = True
            End If

            BL_GRAPH.ElevGou_Dessin(Att04.PGOU_np, Att04.PGOU, _
                        Att04.nbou, _
                        Att04.bou, _
                        A04_ElevPGOU, _
                        Att04.PGOU_txtrv > 1 Or Att04.PGOU_PbPince, -1, dessin_prim, X0, y0, X1, y1)
        End If ' If Not OA.Elev_mskPLA_P Then

    End Sub


End Module
