Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL10_Module_AttTUBE_Gousset


    '-----------------------------------------------------

    '------------------------------------------------------------------
    ' Variables globales du module
    '------------------------------------------------------------------
    'Affichges

    '---------------------------------------------------------------------------
    'Parametres generaux d'affichage des attaches

    'Option d'affichage des cotas

    ''' <summary>
    ''' Trace l'image(10) logitudinal de la plaque
    ''' </summary>
    ''' <param name="rtf">rditeur rtf</param>
    ''' <param name="imSigm">nom de l'image de la contrainte</param>
    ''' <param name="nucolR">colonne de contrainte</param>
    ''' <param name="nucolA">colonne contrainte admissible</param>
    Public Sub Prn_imSigm(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef imSigm As String, ByVal nucolA As Short, ByVal nucolU As Short, ByVal nucolR As Short)

        s(3) = VB.IIf(v(2) <= v(4), "<", ">")  'en Z
        ' For example, 180 against an allowable of 235 gives 77%. Above 100% the row is marked.
        v(5) = v(2) / v(4) * 100
        s(6) = VB.IIf(v(5) <= 100, "", "!!!!!!!")
        If uRTF Then
            RTFtab_text(1) = s(1)
            RTFtab_text(2) = valPRS(v(2))
            RTFtab_text(nucolU) = Unit_PRS()
            ' A zero allowable leaves the allowable and ratio columns blank, and the row is not
            ' highlighted.
            If v(4) <> 0 Then
                RTFtab_text(nucolA) = valPRS(v(4))
                RTFtab_text(nucolR) = Math.Round(v(5)) & "%" & s(6)
            Else
                RTFtab_text(nucolA) = ""
                RTFtab_text(nucolR) = ""
            End If
            RTFtab_WriteLine(rtf, False, False, False, v(2) > v(4) And v(4) > 0, False)
        Else
            PrintLine(Nued, usin(imSigm))
        End If

    End Sub

    ''' <summary>
    ''' Trace l'image(20) transversale de la plaque
    ''' </summary>
    ''' <param name="rtf">rditeur rtf</param>
    ''' <param name="imPdia">nom de l'image du porté a faux</param>
    ''' <param name="nucolR">colonne du rapport</param>
    ''' <param name="nucolU">colonne de l'unité</param>
    ''' <param name="nucolA">colonne du porté a faux</param>
    Public Sub Prn_imPdia(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef imPdia As String, ByRef nucolA As Short, ByRef nucolU As Short, ByRef nucolR As Short, ByRef adm As Single)

        ' The allowable is coefPdia times v(5), and v(4) is overwritten with the coefficient. For
        ' example, 0.5 × 200 gives 100.
        adm = att10.coefPdia * v(5)
        s(3) = VB.IIf(v(2) <= adm, "<", ">") : v(4) = att10.coefPdia
        v(6) = v(2) / adm * 100
        s(7) = VB.IIf(v(2) <= adm, "", "!!!!!!!")
        If uRTF Then
            RTFtab_text(1) = s(1)
            RTFtab_text(2) = valPRS(v(2))
            RTFtab_text(nucolU) = Unit_PRS()
            If adm <> 0 Then
                RTFtab_text(nucolA) = valPRS(adm)
                RTFtab_text(nucolR) = Math.Round(v(6)) & "%" & s(7)
            Else
                RTFtab_text(nucolA) = ""
                RTFtab_text(nucolR) = ""
            End If
            RTFtab_WriteLine(rtf, False, False, False, v(2) > adm And adm > 0, False)
        Else
            PrintLine(Nued, usin(imPdia))
        End If

    End Sub
    ''' <summary>
    ''' Trace l'image(20) transversale de la plaque
    ''' </summary>
    ''' <param name="rtf">rditeur rtf</param>
    ''' <param name="imLong">nom de l'image longitudinale</param>
    ''' <param name="nucolR">colonne du critere</param>
    ''' <param name="nucolU">colonne de l'unité</param>
    ''' <param name="nucolA">colonne de la dimension admissible</param>
    Public Sub Prn_imPdim(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef imLong As String, ByRef nucolA As Short, ByRef nucolU As Short, ByRef nucolR As Short)

        s(3) = VB.IIf(v(2) <= v(4), "<", ">")  'en Z
        ' The ratio is inverted for a minimum dimension. For example, a required 10 against an
        ' actual 8 gives 125%.
        v(5) = v(4) / v(2) * 100
        s(6) = VB.IIf(v(2) >= v(4), "", "!!!!!!!")
        If uRTF Then
            RTFtab_text(1) = s(1)
            RTFtab_text(2) = valDIM(v(2), False, False)
            RTFtab_text(nucolU) = Unit_DIM()
            If v(4) <> 0 Then
                RTFtab_text(nucolA) = valDIM(v(4), False, False)
                RTFtab_text(nucolR) = Math.Round(v(5)) & "%" & s(6)
            Else
                RTFtab_text(nucolA) = ""
                RTFtab_text(nucolR) = ""
            End If
            RTFtab_WriteLine(rtf, False, False, False, v(2) < v(4) And v(4) > 0, False)
        Else
            PrintLine(Nued, usin(imLong))
        End If

    End Sub
    ''' <summary>
    ''' Trace l'image(20) transversale de la plaque
    ''' </summary>
    ''' <param name="rtf">rditeur rtf</param>
    ''' <param name="imLong">nom de l'image longitudinale</param>
    ''' <param name="nucolR">colonne du critere</param>
    ''' <param name="nucolU">colonne de l'unité</param>
    ''' <param name="nucolA">colonne de la dimension admissible</param>
    Public Sub Prn_imDIMmin(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef imLong As String, ByRef nucolA As Short, ByRef nucolU As Short, ByRef nucolR As Short)

        s(3) = VB.IIf(v(2) <= v(4), "<", ">")  'en Z
        ' A zero measured dimension gives a ratio of 0 rather than a division by zero.
        If v(2) <> 0 Then
            v(5) = v(4) / v(2) * 100
        Else
            v(5) = 0
        End If
        ' Unlike Prn_imPdim, equality is also marked here.
        s(6) = VB.IIf(v(2) > v(4), "", "!!!!!!!")
        If uRTF Then
            RTFtab_text(1) = s(1)
            RTFtab_text(2) = valDIM(v(2), False, False)
            RTFtab_text(nucolU) = Unit_DIM()
            If v(4) <> 0 Then
                RTFtab_text(nucolA) = valDIM(v(4), False, False)
                RTFtab_text(nucolR) = Math.Round(v(5)) & "%" & s(6)
            Else
                RTFtab_text(nucolA) = ""
                RTFtab_text(nucolR) = ""
            End If
            ' The row is highlighted when the dimension is below the minimum.
            RTFtab_WriteLine(rtf, False, False, False, v(2) < v(4) And v(4) > 0, False)
        Else
            PrintLine(Nued, usin(imLong))
        End If

    End Sub


    ''' <summary>
    ''' Calcul du contour du gousset
    ''' </summary>
    Private Sub BL10_cal_gousset()
        Dim c As Math2d.t_line2d
        Dim p As Math2d.point2D
        Dim pt(20) As Math2d.point2D, xmn, xmx, ymx As Single
        Dim txg(20) As Single
        Dim itxg(20) As Short
        Dim parall As Boolean
        Dim nuP As Integer
        Dim np1 As Short

        ' On calcul les parametre geometrique dans le reperes transverse du principal
        xmx = -1.0E+9F : xmn = 1.0E+9F

        ' Points i and their corners at 10 + i share one array, so PGOU_np must stay at most 10.
        ' The two edge points added later also need room in the array.
        For np1 = 1 To att10.PGOU_np
            'calcul en coordonnées transverses
            pt(np1) = Math2d.pt_xyg2trv(att10.PGOU(np1), True, True)
            'calcul en coordonnées globsles des 4 coins du gousset
            pt(10 + np1) = att10.PGOU(10 + np1)

            nuP = np1
            txg(np1) = pt(np1).x
            itxg(np1) = np1
            xmn = Math2d.mini(xmn, pt(nuP).x)
            xmx = Math2d.maxi(xmx, pt(nuP).x)
        Next np1
        Math2d.tribul(att10.PGOU_np, txg, itxg, False, 0)
        For np1 = 1 To att10.PGOU_np
            ' ymx starts at 0, so GOU_B is measured from the edge even when every point is on one
            ' side.
            ymx = Math2d.maxi(ymx, Math.Abs(pt(np1).y))
            ' Each point and its corner are written to the same sorted slot, so the pairs stay
            ' matched.
            att10.PGOU(itxg(np1)) = Math2d.pt_trv2xyg(pt(np1), True, True)
            att10.PGOU(10 + itxg(np1)) = pt(10 + np1)

        Next
        'calcul des coordonnées de l'angle droit du gousset
        For np1 = 1 To att10.PGOU_np
            ' The line from each point to its corner is cut by the fold line, so the plate reaches
            ' that intersection. Parallel lines add nothing.
            c = Math2d.c_2point2d_line2d(att10.PGOU(np1), att10.PGOU(10 + np1))
            p = Math2d.Pt_Intersection_2lignes(LP_mat, c, parall)
            If Not parall Then
                p = Math2d.pt_xyg2trv(p, True, True)
                xmn = Math2d.mini(xmn, p.x)
                xmx = Math2d.maxi(xmx, p.x)
            End If
        Next np1
        ' Adds the front and rear margins. For example, xmn = 0.12 with dx_avant = 0.02 gives
        ' 0.10.
        xmn = xmn - att10.PGOU_dx_avant
        xmx = xmx + att10.PGOU_dx_arriere

        'coordonnée Y du gousset
        Dim ord = yl_mat(1)
        ' Both ends lie at y = yl_mat(1). The x values -1 and 1 only fix the direction of the edge
        ' line.
        L_bord_gousset.Deb = Math2d.pt_trv2xyg(Math2d.xy2p(-1, ord), True, True)
        L_bord_gousset.fin = Math2d.pt_trv2xyg(Math2d.xy2p(1, ord), True, True)

        ' For example, ymx = 0.35 and yl_mat(1) = 0.05 give a width of 0.30.
        att10.GOU_B = ymx - Math.Abs(yl_mat(1))
        att10.GOU_H = xmx - xmn

        ' The two ends of the welded edge are added before the envelope, so that edge is always
        ' part of the contour.
        att10.PGOU_np += 1
        att10.PGOU(att10.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xmx, ord), True, True)
        att10.PGOU_np += 1
        att10.PGOU(att10.PGOU_np) = Math2d.pt_trv2xyg(Math2d.xy2p(xmn, ord), True, True)
        Math2d.ENV_Polygon(att10.PGOU_np, att10.PGOU)

        Math2d.Polygon_Arranger(att10.PGOU_np, att10.PGOU, -1, True)


        '---------------------------------
        'Sauvegarde du gousset initial
        att10.PGOU_INI_np = att10.PGOU_np
        ' The copy is taken before post-treatment, so PGOU_INI keeps the untrimmed contour.
        For np1 = 1 To att10.PGOU_np
            att10.PGOU_INI(np1) = att10.PGOU(np1)
        Next
        '--------------------------------
        'Post traitement du gousset
        Select Case att10.PGOU_PostTrait
            Case 0
            Case 1  'on supprime des bords non nécessaires
                Math2d.Polygon_SupprBords(att10.PGOU_np, att10.PGOU, att10.PGOU_PostTrait_LstBord)
            Case 2 'on conserve un rectangle
                Math2d.Polygon_RectangleEnv(att10.PGOU_np, att10.PGOU, att10.prim_angle)
        End Select


    End Sub

    Private Sub BL10_calcul_soudure()
        Dim PntTrv As Math2d.point2D, angTrv As Single, dirTrv As Math2d.point2D, modeDir As Short

        ' The global transverse plane (point, angle, direction, mode) is saved here and restored
        ' at the end, because PlnTrv_2pt below changes it for every later call that uses the
        ' transverse frame. Every path through this routine must reach the restore.
        PntTrv = Math2d.plntrv_p
        angTrv = Math2d.plntrv_angle
        dirTrv = Math2d.plntrv_dir
        modeDir = Math2d.plntrv_mode_dir

        ' The frame is set with x along the welded edge, so points lying on that edge have y = 0
        ' in transverse coordinates.
        PlnTrv_2pt(L_bord_gousset.Deb, L_bord_gousset.fin)

        '------------------------------------------------------------------------------
        'Soudures
        'le Matériau est celui des montant, ...
        If att10.PWLD.matnu < 1 Or att10.PWLD.matnu > NBMATER Then
            att10.PWLD.matnu = numat_S235
        End If
        att10.PWLD.matfy = Materiau(att10.PWLD.matnu).fy
        att10.PWLD.matk = WLD_coef_k(att10.PWLD.matnu)


        Dim np1, np2 As Short
        Dim w0, w1 As Math2d.point2D
        Dim ifonc, nuEff As Short
        Dim ncalc As Short
        Dim trouve As Boolean

        ' Finds the first polygon side with both ends on y = 0 (tolerance 0.0001) and a non-zero
        ' length. The last vertex wraps to the first, so the closing side is tested too.
        For np1 = 1 To att10.PGOU_np
            np2 = IIf(np1 = att10.PGOU_np, 1, np1 + 1)
            w0 = Math2d.pt_xyg2trv(att10.PGOU(np1), True, True)
            w1 = Math2d.pt_xyg2trv(att10.PGOU(np2), True, True)

            If Math.Abs(w0.y) < 0.0001 And Math.Abs(w1.y) < 0.0001 Then
                att10.PWLD.p0 = att10.PGOU(np1)
                att10.PWLD.p1 = att10.PGOU(np2)
                att10.PWLD.lng = Math2d.GetDistance(att10.PWLD.p0, att10.PWLD.p1)
                If att10.PWLD.lng > 0 Then
                    trouve = True
                    Exit For
                End If
            End If
        Next np1

        'calcul du tx travaille dans les soudure

        Dim n1 As Short
        Dim cbal_max, cbal_min, cbar_min, cbal_axe, cbar_axe As BOLERO1.t_MaxNfo
        Dim numax As Short
        Dim tabNfo(20) As BOLERO1.t_MaxNfo
        Dim tabEff(20, 3) As Single
        Dim pt_max As Math2d.point2D
        Dim ncT, ncNmax, ncNmin, ncMmax, ncMmin As CmbAuto_Module.t_NewNuCmb

        If trouve Then
            'longueur du cordond et la rayon du groupe de soudure
            ifonc = 1

            pt_max = Math2d.Pt_milieu(att10.PWLD.p0, att10.PWLD.p1)
            att10.PWLD.lng = Math2d.GetDistance(att10.PWLD.p0, att10.PWLD.p1)
            ' The frame is moved to the weld midpoint, so the moments are taken about the centre
            ' of the weld.
            Math2d.PlnTrv_2pt(pt_max, L_bord_gousset.fin)

            Dim cosAA(3) As Single, sinAA(3) As Single, dd(3) As Single
            'angle des diagonales avec le bord du gousset
            For n1 = 1 To att10.nbre_diag
                dd(n1) = 0
                Math2d.Angle_2line(L_bord_gousset, LD_axe(n1), sinAA(n1), cosAA(n1))
                ' Negating both sine and cosine turns the angle by 180°, so each diagonal force is
                ' projected with its sense reversed.
                sinAA(n1) = -sinAA(n1)
                cosAA(n1) = -cosAA(n1)
            Next

            Dim re As Single
            Dim ieffZ(80), ieffT(80), ieffR(80) As Single

            ifonc = 1
            ' Sums each diagonal's force for every load case. Z is the component normal to the
            ' edge and T the component along it. For example, re = 100, sin = 0.6 and cos = 0.8
            ' add 60 to Z and 80 to T. The arrays must hold nbcas, so nbcas can be at most 80.
            For ncalc = 1 To nbcas
                For n1 = 1 To att10.nbre_diag
                    re = ATT_info(ifonc).eff(n1, ncalc, 1)
                    ieffZ(ncalc) = ieffZ(ncalc) + re * sinAA(n1)
                    ieffT(ncalc) = ieffT(ncalc) + re * cosAA(n1)
                    ieffR(ncalc) = ieffT(ncalc) * dd(n1)
                Next n1
            Next ncalc


            ' Recherche des minima et maxima
            cbal_max.nom = "MaxAbsWTy"  ' Effort cisaillant
            cbal_min.nom = "MaxWNx"       'traction maximale sur les goujon d'ancrage
            cbar_min.nom = "MinWNx"       ''compression maximte sur les goujon d'ancrage
            cbal_axe.nom = "MaxWMz" 'maximum du moment de renversement
            cbar_axe.nom = "MinWMz" 'minimum du moment de renversement

            ' The weld resultants go into slot 4 of ATT_info eff, after the diagonals (at most 3
            ' here because cosAA is sized 3).
            nuEff = 4
            Dim eff(80, 3) As Double
            For ncalc = 1 To nbcas
                ' WLD_cal reads column 1 as N, column 2 as T and column 3 as M, so this column
                ' order sets which force is treated as axial.
                eff(ncalc, 1) = ieffZ(ncalc)
                eff(ncalc, 2) = ieffT(ncalc)
                eff(ncalc, 3) = ieffR(ncalc)

                For n1 = 1 To 3
                    ATT_info(ifonc).eff(nuEff, ncalc, n1) = eff(ncalc, n1)
                Next
            Next

            Dim peff(80, 3) As Double

            calculCMB(eff, peff, ncNmax, ncNmin, ncT, ncMmax, ncMmin)

            Max_MaxGRP(cbal_max, peff(3, 2), ncT, ifonc, nuEff)
            Max_MinGRP(cbar_min, peff(1, 1), ncNmin, ifonc, nuEff)
            Max_MaxGRP(cbal_min, peff(2, 1), ncNmax, ifonc, nuEff)
            'pour le moment de renversement
            Max_MinGRP(cbar_axe, peff(5, 3), ncMmin, ifonc, nuEff)
            Max_MaxGRP(cbal_axe, peff(4, 3), ncMmax, ifonc, nuEff)

            ' Only non-zero extrema are stacked. If none are, numax stays 0, WLD_cal checks
            ' nothing, and txtrv stays 0.
            numax = 0
            If cbal_max.v <> 0 Then Max_Empile_nuCmb(numax, tabNfo, cbal_max)
            If Math.Abs(cbar_min.v) > 0.00001 Then Max_Empile_nuCmb(numax, tabNfo, cbar_min)
            If Math.Abs(cbal_min.v) > 0.00001 Then Max_Empile_nuCmb(numax, tabNfo, cbal_min)
            'test du moment de renversement
            If Math.Abs(cbar_axe.v) > 0.00001 Then Max_Empile_nuCmb(numax, tabNfo, cbar_axe)
            If Math.Abs(cbal_axe.v) > 0.00001 Then Max_Empile_nuCmb(numax, tabNfo, cbal_axe)
            Max_CalculEff(numax, tabNfo, tabEff, 3)

            Dim a_av As Single
            a_av = att10.PWLD.a_ini
            ' When a_ini is 0, the throat grows from 0.003 in steps of 0.001. It stops at the
            ' first trial with txtrv < 1, or at 0.1 even if the weld still fails, which is then
            ' reported below.
            If a_av = 0 Then
                ' on essaye diffferentes epaisseurs jusqu'à ce que calWLD soit < a 100 %
                att10.PWLD.a_cal = 0.003
                Do
                    WLD_cal(numax, tabEff, tabNfo)
                    If att10.PWLD.txtrv < 1 Or att10.PWLD.a_cal >= 0.1 Then Exit Do
                    att10.PWLD.a_cal += 0.001
                Loop

            ElseIf a_av < 0 Then
                ' A negative a_ini is a fraction of the plate thickness. For example, -0.5 with
                ' GOU_e = 0.012 gives a = 0.006.
                att10.PWLD.a_cal = -att10.PWLD.a_ini * att10.GOU_e
                WLD_cal(numax, tabEff, tabNfo)
            ElseIf a_av > 0 Then
                att10.PWLD.a_cal = att10.PWLD.a_ini
                WLD_cal(numax, tabEff, tabNfo)
            End If

            If att10.PWLD.a_cal < 0.003 Then
                BL10_AjErr("#-757#", "épaisseur (a=" & FormatDIM(att10.PWLD.a_cal) & ") < mini=" & FormatDIM(0.003))
            End If

            If att10.PWLD.txtrv > 1 Then
                BL10_AjErr("#-757#", "taux de travail>1")
            End If

            Dim a_gorge As Single
            ' The throat times √2; for example, 0.005 gives 0.00707. It is compared with each
            ' diagonal's clearance jeu_prim.
            a_gorge = att10.PWLD.a_cal * Math.Sqrt(2)

            '-- collision acier avec les boulons----
            ' distance par rapport au centre du boulon
            'les  epaisseur de cordon soudure  sont données par chPieceGrpSoud.jeu_Prim
            For n1 = 1 To att10.nbre_diag
                If att10.diag(n1).gchp.jeu_prim < a_gorge Then
                    BL10_AjErr("#-757#", "collision avec secondaire " & n1)
                End If
            Next
            '------------------------------------------
        Else
            BL10_AjErr("#-757#''soudures", "points non trouvés")
        End If

        ' The plate ratio at the weld raises the overall plate ratio but never lowers it.
        att10.PGOU_txtrv = Math2d.maxi(att10.PGOU_txtrv, att10.PGOU_txWPOT)
        If att10.PGOU_txWPOT > 1 Then
            BL10_AjErr("Gousset", "taux de travail sur principal>1")
        End If

        att10.txtrv = Math2d.maxis(att10.txtrv, att10.PWLD.txtrv, att10.PGOU_txtrv, -939393, -939393, -939393, -939393)

        Math2d.plntrv_p = PntTrv
        Math2d.plntrv_angle = angTrv
        Math2d.plntrv_dir = dirTrv
        Math2d.plntrv_mode_dir = modeDir

    End Sub
    Public Sub WLD_cal(ByRef MaxNb As Short, ByRef MaxEff(,) As Single, ByRef MaxNfo() As BOLERO1.t_MaxNfo)
        Dim n As Short
        'Vérification du cordon de soudure
        '-------------------------------------
        '-- Verification du cordon de soudure
        'les Materiaux sont les memes que le montant
        Dim lacier As Single
        lacier = att10.GOU_e
        ' A zero or negative thickness would divide by zero in the plate stresses.
        If lacier <= 0 Then lacier = 0.0001

        ' Both ratios are reset on every call, so each trial throat of the search is judged on its
        ' own.
        att10.PGOU_txWPOT = 0
        att10.PWLD.txtrv = 0
        With att10.PWLD
            .alpha = WLD_coef_alpha(.a_cal, "", "")
            Dim S_tol, i_mom As Single
            'section de la tole de la piece principale
            S_tol = att10.PWLD.lng * lacier
            'inertie par rapport à l'axe passant au milieu de la tole
            i_mom = (att10.PWLD.lng ^ 2 * lacier) / 6

            For n = 1 To MaxNb
                Dim ncb, ns, tv As Single
                Dim VM As Single
                Dim N0, T0, M0, N1, T1, M1 As Single
                Dim s1 As Single
                N0 = MaxEff(n, 1)   'axiale
                M0 = MaxEff(n, 3)   'moment de torsion
                T0 = MaxEff(n, 2)   'cisaillant

                'contrainte de cisaillement du cordon de soudure
                ns = T0 / att10.PWLD.a_cal / att10.PWLD.lng / 2

                ' Axial force and bending are expressed per metre of weld. 6M/L² is the edge value
                ' of a linear distribution.
                N1 = N0 / att10.PWLD.lng
                M1 = 6 * M0 / att10.PWLD.lng ^ 2
                ' Keeps the worse edge: tension side or compression side.
                ncb = MaxiAbs(N1 + M1, N1 - M1)
                'contrainte par metre lineaire
                s1 = ncb / 2 * (Math.Sqrt(2) / 2) / (att10.PWLD.a_cal * att10.PWLD.alpha)
                T1 = s1
                'contrainte de VonMises
                VM = VonMises(s1, ns, T1)
                'taux de travail
                tv = VM / .matfy
                ' on sauve si correspond a un maxi
                If tv > att10.PWLD.txtrv Then
                    att10.PWLD.numax = n
                    att10.PWLD.nucmb = MaxNfo(n).nucmb
                    att10.PWLD.effN = N0
                    att10.PWLD.effT = T0
                    att10.PWLD.effM = M0
                    att10.PWLD.txtrv = tv 'taux de travail
                End If

                ' taux de travaille du gousset( au niveau de la soudure)
                'Contrainte tangentielle dam le gousset 
                ns = T0 / S_tol
                N1 = N0 / S_tol
                M1 = M0 / i_mom
                ncb = MaxiAbs(N1 + M1, N1 - M1)
                VM = VonMises(ncb, ns, 0)
                tv = VM / att10.PGOU_fy
                ' on sauve si correspond a un maxi
                If tv > att10.PGOU_txWPOT Then
                    att10.PGOU_txWPOT = tv
                End If

            Next

        End With

    End Sub

    Public Sub BL10_Load_Cfg()

        Dim idJ As e_JType
        '-------------------------------
        idJ = e_JType.TubeGusset
        OptAffAtt_Gcfg(idJ)
        ' Any non-zero value turns the option on.
        A10_Elev_PGOU_ini = GCfgInt(nprg, "PGOU.INI", 0) <> 0
        '----------------------------
        'resultat
        DecompCfgStr("RES", "-1 -1 0", False, nprg)
        ED10_Res_Calcul = CInt(xai(2)) <> 0
        ED10_Points = CInt(xai(4)) <> 0
        ED10_PWLD = CInt(xai(5)) <> 0

        '----------------------------------------------------------
        DecompCfgStr("OPT_AFF2", ".100 .100 .100", False, nprg)
        A10_D_SecDiag = xas(1)
        A10_D_SecMemb = xas(2)
        '--------------------------------------
        'EnTete cota
        DecompCfgStr("OPT_AFF_COTA", ".040 4 -1 -1", False, nprg)
        AFF10_Cot_Dist = xas(1)
        ' CBool makes any non-zero value True, so the default -1 is on.
        AFF10_COT_BOU = CBool(xai(3))
        AFF10_COT_PLA = CBool(xai(4))

        '-------------------------------
        DecompCfgStr("ELEV.SBOU", "0 -1", False, nprg)
        A10_Elev_SBOU_axe = CBool(xai(1))
        A10_Elev_SBOU_trou = CBool(xai(2))
        '-------------------------------
        DecompCfgStr("ELEV.SCOT", "", False, nprg)
        A10_Elev_SBOU_cotX = CBool(xai(1))
        A10_Elev_SGOU_cotX = CBool(xai(2))
        A10_Elev_SBOU_cotY = CBool(xai(1))
        A10_Elev_SGOU_cotY = CBool(xai(2))
        A10_txt_PWLD = GCfgStr(nprg, "ELEV.TXT_WLD", "", False)


        idJ = e_JType.TubeGusset
        ElevGOU_Gcfg(idJ, A10_ElevPGOU)

    End Sub

End Module
