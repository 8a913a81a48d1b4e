Partial Module BL05_module

    '----------------------------------------------------------------------*
    '----  COMMON

    'ATTENTION LA DISTANCE AFFICHé EST SANS LARGEUR
    '          La longueur affichée prend en compte la taille du boulonage
    '-----Fonction de bornes de la fenetre
    Public Sub BL05_limStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        Dim L_max As Single
        Dim dg As Single

        'détermination des limites du graphe autour de la barre
        L_max = 2 * h_max + IIf(BL5_affsec_memb <> 0, h_max * 3, 0)

        'limites par defaut
        dg = 500
        Xmin = -dg : Xmax = dg : Ymin = -dg : Ymax = dg

        Math2d.maxmin(l_axe.Deb.x, Xmax, Xmin, True)
        Math2d.maxmin(l_axe.Deb.y, Ymax, Ymin, True)
        Math2d.maxmin(l_axe.fin.x, Xmax, Xmin, True)
        Math2d.maxmin(l_axe.fin.y, Ymax, Ymin, True)

        'limites par les deux sections des membrures
        'défini par la zone de la hauteur maximale de l'angle de la membrure et tournée de pi / 2
        With don5
            If BL5_affsec_memb <> 0 Then
                ' The chord section view sits beyond the axis end by twice the gap plus the
                ' section width, so the box must reach it.
                With Math2d.Point_axelocal_2pt(l_axe.fin, l_axe.Deb, -(2 * BL5_D_SecMemb + .prim_section.pro.b), 0)
                    Math2d.maxmin(.x, Xmax, Xmin, True)
                    Math2d.maxmin(.y, Ymax, Ymin, True)
                End With
                With Math2d.Point_axelocal_2pt(l_axe.Deb, l_axe.fin, -.prim_section.pro.b, 0)
                    Math2d.maxmin(.x, Xmax, Xmin, True)
                    Math2d.maxmin(.y, Ymax, Ymin, True)
                End With
            End If

            ' In local mode the diagonal angles are relative to the chord, so the chord angle is
            ' added. dg is reused here after serving as the default box size.
            dg = IIf(.mode_angle_diag = COMMUN.e_mode_angle.local, .prim_angle, 0)
            Dim dc As Single

            For i As Short = 1 To .nbre_diag
                ' The bar end is taken at lng_bar from the work point along the diagonal's global
                ' angle.
                dc = lng_bar(i)
                Dim ga As Single
                ga = dg + .diag(i).angle
                ga = Math2d.D2R(ga)

                Dim x As Single
                Dim y As Single
                x = Math.Cos(ga) * dc
                y = Math.Sin(ga) * dc

                Math2d.maxmin(x, Xmax, Xmin, True)
                Math2d.maxmin(y, Ymax, Ymin, True)
            Next
        End With
        If BL5_Aff_ElevPlat <> 0 Then

        End If

        ' A 50-unit margin on every side keeps the outline off the window edge.
        Xmin = Xmin - 50
        Xmax = Xmax + 50
        Ymin = Ymin - 50
        Ymax = Ymax + 50
    End Sub


    'message propre
    Private Sub GconSec_formR(ByVal b As Double, ByVal h As Double, Optional ByVal X As Single = 0.0#, Optional ByVal Y As Single = 0.0#)
        Dim d As GRAPH.t_contour = New GRAPH.t_contour(0)

        d = GRAPH.formR2Contour(b, h, X, Y)
        ' The rectangle is shifted along X before it is rotated, so the GconSec_xl offset follows
        ' the rotated axis.
        GRAPH.Contour_ChangeRepere(d, GconSec_xl, 0, 0)
        GRAPH.Contour_ChangeRepere(d, 0, 0, GconSec_angle)
        GRAPH.Gcontour(d)
    End Sub


    '--------------------------------------------------------------------*
    ' ------ texte de la liste des barres avec les points singuliers
    Public Sub BL05_graph_diag(ByRef nudiag As Short)

        Dim ang As Single, x0 As Single, y0 As Single, a As Single
        Dim i As Short, kh As Short
        Dim Long_Renamed As Single
        Dim Le As Short, Lp As Short, Lpe As Short
        Dim sinus As Single, tang As Single
        Dim cos_memb As Single, sin_memb As Single
        Dim ecMiroir As Boolean
        Dim Lh As Single
        Dim [uLong] As String
        Dim hp(10) As Single
        Dim pa As Math2d.point2D
        Dim p As Single
        Dim a1 As Single
        Dim tx_trv As Single

        With don5
            Dim lp_c As Math2d.t_line2d
            Dim LE_c As Math2d.t_line2d
            Dim pb As Math2d.point2D

            tx_trv = res5.ResRuineBarre(nudiag).txMAX
            ' A usage ratio over 100% draws the bar in the failure colour and skips the standard
            ' line weights.
            ecMiroir = tx_trv > 100
            If ecMiroir Then
                GRAPH.GColRuin()
            End If

            'calcul de l'angle associé avec les propriétés de l'angle
            If .TypAtt <> BL05_module.e5_typatt.e5_att_plat_faitage Then
                Lh = .prim_section.pro.h / 2
            Else
                Lh = 0
            End If
            ang = p_ang_rad
            cos_memb = Math.Cos(ang)
            sin_memb = Math.Sin(ang)

            LE_c = LD_axe(nudiag)
            With .diag(nudiag)

                ' ligne axe
                If OA.Axe = True Then
                    GRAPH.PEN_set(COMMUN.penAXE, ecMiroir, False)
                    GRAPH.GlineL(LE_c)
                    GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
                End If

                Const Ls = 90
                ' The section is rotated 90° only for a turned K section. CShort(True) is -1, and
                ' Abs turns it into 1.
                BL_GRAPH.Lignes_Elev(.section.pro, Ls * Math.Abs(CShort(.tourne And .section.pro.typ = METAL.e_SectionForm.K)), False, kh, hp)

                'traits continus
                If ecMiroir = False Then
                    GRAPH.Gtrait(BL_GRAPH.BarTrait)
                End If

                ' The highlight is shown only on screen, and only when there is more than one
                ' diagonal to tell apart.
                If BL_GRAPH.allum_nudiag = nudiag AndAlso don5.nbre_diag > 1 And GRAPH.gperiph = GRAPH.e_Periph_graph.ecran Then
                    GRAPH.GDrawWidth(-2)
                End If

                'Ligne de l'axe
                BL_GRAPH.Dessin_Ligne(LE_c.Deb, LE_c.fin, kh, hp, True, False, .dx_deb, 0, True, don5.prim_angle, False, 0)

                'ligne de contrainte de la section arc de cercle suivant le rayon de la tuyauterie
                If .section.pro.typ = METAL.e_SectionForm.O And don5.prim_section.pro.typ = METAL.e_SectionForm.O Then
                    Dim Lh_diag As Single
                    Lh_diag = .section.pro.h / 2
                    ' The intersection arc is drawn only when the chord radius is at least the
                    ' diagonal radius. Otherwise the square root below would take a negative
                    ' value.
                    If Lh >= Lh_diag Then

                        ' Lp is a Short, so the angle is rounded to whole degrees. In global mode
                        ' the chord angle is removed so the angle is relative to the chord.
                        Lp = CShort(.angle)
                        If don5.mode_angle_diag = COMMUN.e_mode_angle._global Then
                            Lp -= don5.prim_angle
                        End If
                        ang = Math2d.D2R(Lp)
                        sinus = Math.Sin(ang)
                        tang = Math.Tan(ang)

                        ' This samples half the tube outline every 15°, giving 13 points. The
                        ' first point moves the pen and the rest draw.
                        For i = 0 To 180 Step 15
                            Dim a2 As Single
                            a = Math2d.D2R(i)
                            a1 = Lh_diag * Math.Sin(a)
                            ' a2 is the offset across the chord where the diagonal's generator
                            ' meets the chord tube, placed on the diagonal's side by sgn_yl.
                            a2 = Math.Sqrt(Lh * Lh - a1 * a1) * sgn_yl(nudiag)
                            Long_Renamed = Lh_diag * Math.Cos(a) / sinus + a2 / tang + p
                            ' This rotates the (along, across) point by the chord angle into
                            ' drawing coordinates.
                            x0 = Long_Renamed * cos_memb - a2 * sin_memb
                            y0 = Long_Renamed * sin_memb + a2 * cos_memb
                            If i = 0 Then
                                GRAPH.gmove(x0, y0)
                            Else
                                GRAPH.gdraw(x0, y0)
                            End If

                        Next
                    End If
                End If

                'affichage de la soudure de la barre
                If BL5_affsec_diag <> 0 Then

                    Select Case .section.pro.typ
                        Case METAL.e_SectionForm.K
                            If .tourne Then
                                Le = Math.Round(.section.pro.h)
                            Else
                                Le = Math.Round(.section.pro.b)
                            End If
                        Case METAL.e_SectionForm.O
                            Le = Math.Round(.section.pro.h)
                        Case Else

                    End Select

                    ' The section view is placed beyond the bar end, past the gap BL5_D_SecDiag
                    ' plus half the section width.
                    pa = Math2d.Point_axelocal_2pt(LE_c.fin, LE_c.Deb, -(BL5_D_SecDiag + Le / 2), 0)
                    Sec_rabattue(pa, .section.pro, .angle + IIf(don5.mode_angle_diag = COMMUN.e_mode_angle.local, don5.prim_angle, 0), .tourne, tx_trv)
                End If

                '------- FLECHE --------------'

                lp_c = Math2d.Parall_Line2d_2pt2d(LE_c.Deb, LE_c.fin, hp(1))
                pb = lp_c.fin
                lp_c = Math2d.Parall_Line2d_2pt2d(LE_c.Deb, LE_c.fin, hp(kh))

                a = .angle
                If don5.mode_angle_diag = COMMUN.e_mode_angle.local Then a += don5.prim_angle
                ' Labels steeper than ±90° are turned 180° and their origin switched so the text
                ' never reads upside down. For example, a = -90 is drawn at 90, and a = 90 stays
                ' at 90.
                Select Case a
                    Case Is < -89.99
                        Lpe = CONSTANT.e_lorg.STR_DTBg
                        GRAPH.gldir(a + 180)
                    Case Is > 90
                        Lpe = CONSTANT.e_lorg.STR_DTBg
                        GRAPH.gldir(a - 180)
                    Case Else
                        Lpe = CONSTANT.e_lorg.STR_BGDt
                        GRAPH.gldir(a)
                End Select
                GRAPH.glorg(Lpe)
                GRAPH.GmoveP(pb)

                '----- texte des diagonales -------'

                'epaisseur standard pour les labels
                If ecMiroir = False Then
                    GRAPH.Gtrait(BL_GRAPH.TxtTrait)
                End If

                [uLong] = ""

                If BL5_AffDiag_NomSec <> 0 Then
                    'valeur du nom des sections
                    [uLong] = METAL.LibelléSection(METAL.cvSECTION_mm2m(.section), False, 1, 1, False, -1)

                End If
                ' Bitwise And with True (-1) keeps the flag value. Any nonzero flag therefore adds
                ' the ratio, but only when the ratio is positive.
                If BL5_Aff_TxTrv And tx_trv > 0 Then
                    'ajout du taux de travail dans le titre
                    [uLong] = [uLong] & " tx=" & tx_trv & "%"
                End If

                If [uLong] > "" Then
                    GRAPH.glabel([uLong])
                End If
            End With

            '----- texte des diagonales (fin) -------'
        End With
    End Sub

    '-------------------------------------*
    '       limites d'affichage
    'on affiche l'environnement le plus large entre les deux sections associées à une barre suivant le plan.
    '
    '                         largimax      largeur max des plans
    '
    '                                .---------.--------.
    '                                2\                 /1
    '                                  .                 .--> mini2
    '                                   \                 /
    '                                    \               /
    '                                mini \             / mini1
    '                                      \           /
    '    premier xAxe + premier point -----.         / limite du plan 1 suivant l'axe OX (dine d'axe trv)
    ' plan association sur la ligne d'axe .    \   1 /
    '                                      .  / axe \               .  0
    ' points d'affichage de la longueur          .--._          .   |
    '              limite de la longueur => .  .        <-------   /
    '                                    . O----->     .  <______/
    '                                      2           0    ybou
    'pour chaque configuration minimal le traitant va préciséson attitude

    '
    Private Sub BL05_ini_Plntrv_diags()
        'déternination du point de coordonnée 0.0 suivant le plan d'axe traverse
        Dim mini1, maxi1, maxi As Single
        Dim i As Short
        Dim cx As Short
        Dim ang As Single
        Dim ang1 As Single
        Dim cy As Single
        Dim x0 As Single
        Dim Lp As Single
        Dim largimax As Single 'largeur max du plan associé aux diagonales

        ' This call fills maxi, which is used below as the lateral offset of the diagonal plane
        ' from the chord axis (yl_mat). It must come first.
        BL05_cal_lng_bar(maxi)

        'angle associé à la membrure //attention angle variable
        p_ang_rad = Math2d.D2R(don5.prim_angle)

        'ini des positions des axes
        don5.diag2_ds_diag1 = False ' la diag 2 n'est pas comprise dans la diag 1

        'pépure en 0,0 du repère de travail
        pEpure = Math2d.xy2p(0, 0)

        'ligne (axe trv) de projection du plan
        LP_axe.Deb = pEpure

        ' For a cut post the width uses the Pla_XLmax stored by an earlier pass, because this
        ' routine recomputes it further down.
        If don5.TypAtt = BL05_module.e5_typatt.e5_att_plat_poteau And don5.Poteau_Coupe Then
            largimax = don5.Pla_XLmax + don5.Plat_débord_sup
        Else
            largimax = Math2d.mini(2 * h_max, 100)
        End If

        LP_axe.fin = Math2d.Pt_add_pol(pEpure, largimax, don5.prim_angle, False)
        l_axe.Deb = Math2d.Pt_add_pol(pEpure, -2 * h_max, don5.prim_angle, False)

        If don5.TypAtt = BL05_module.e5_typatt.e5_att_plat_poteau And don5.Poteau_Coupe Then
            l_axe.fin = LP_axe.fin
        Else
            l_axe.fin = Math2d.Point_axelocal_2pt(LP_axe.fin, l_axe.Deb, -Math2d.mini(2 * h_max, 200), 0)
        End If
        ' The transverse plane is built from the chord line here. The pt_xyg2trv conversions in
        ' the loop depend on it.
        Math2d.PlnTrv_2pt(LP_axe.Deb, LP_axe.fin)

        COMMUN.plntrv_type = COMMUN.e_plntrv.xy 'mise en p.trv x y pour le calcul des diagonales

        mini1 = -999    'position du premier point le plan associé à la diagonale suivant X
        maxi1 = 999     'position du second point le plan associé à la diagonale suivant X

        'calcul du plan suivant les deux diagonales
        For i = 1 To don5.nbre_diag
            With don5.diag(i)
                ang = .angle      'de la diagonale suivant la norme (diag to membrure)
                If don5.mode_angle_diag = COMMUN.e_mode_angle.local Then
                    ang = ang + don5.prim_angle
                End If

                'angle de la ligne de la diagonale par rapport à la ligne associée à la membrure
                cy = ang - don5.prim_angle

                'ligne d'axe de la diagonale
                LD_axe(i).Deb = pEpure
                ' dx_deb here is the value left by the previous call. It is recomputed further
                ' down in this routine.
                LD_axe(i).fin = Math2d.Pt_add_pol(pEpure, lng_bar(i) + don5.diag(i).dx_deb, ang, False)

                'idem en coordonnées trv
                LD_axe_trv(i).Deb = pEpure
                LD_axe_trv(i).fin = Math2d.pt_xyg2trv(LD_axe(i).fin, True, False)

                ang_diag_prim(i) = Math2d.D2R(cy)
                ang_diag_global(i) = ang_diag_prim(i) + Math2d.D2R(don5.prim_angle)

                ' sgn_yl gives the side of the chord the diagonal ends on. It is 0 when the end
                ' lies on the chord line, and then yl_mat is 0 too.
                sgn_yl(i) = Math.Sign(LD_axe_trv(i).fin.y)
                yl_mat(i) = maxi * sgn_yl(i)

                ' Only plate-on-post and ridge-plate joints compute plate limits. Every other
                ' joint type stops here for each diagonal.
                Select Case don5.TypAtt
                    Case BL05_module.e5_typatt.e5_att_plat_poteau
                    Case BL05_module.e5_typatt.e5_att_plat_faitage
                    Case Else
                        Continue For
                End Select

                'détermination du plans associés à la diagonal suivant la traverse
                Dim x1 As Single, x2 As Single
                cy = Math.Abs(cy)
                ' A diagonal within 0.001° of the chord is parallel to it. Tan and Sin would be
                ' zero, so fixed limits are used instead.
                If cy > 0.001 Then

                    cy = Math2d.D2R(cy)

                    cx = i 'sans la surconco>limit
                    If don5.diag(cx).section.pro.typ = METAL.e_SectionForm.K And don5.diag(cx).tourne Then
                        Lp = don5.diag(cx).section.pro.b / 2
                    Else
                        Lp = don5.diag(cx).section.pro.h / 2
                    End If
                    'intersection avec l'axe des diagonale suivant X
                    x0 = maxi / Math.Tan(cy)
                    ' x1 and x2 are where the two faces of the diagonal cross the offset plane,
                    ' measured along the chord. A negative sine reverses them, hence the swap
                    ' below.
                    x1 = x0 - Lp / Math.Sin(cy)
                    x2 = x0 + Lp / Math.Sin(cy)

                    '------ plan des diagonales  suivant la p.trv
                    'maxi : limite du diag la plus petite
                    'mini : limite du diag la plus grande
                    If x2 < x1 Then
                        Math2d.swap(x1, x2)
                    End If

                    'détermination des limites du plan / diagonale
                    Select Case i
                        Case 1
                            Pla_Xmax1 = x2
                            Pla_Xmin1 = x1
                            mini1 = x2
                            maxi1 = x1
                            ang1 = cy
                        Case 2
                            Pla_Xmax2 = x2
                            Pla_Xmin2 = x1


                            'test de l'inclusion entre les deux rectangles
                            don5.diag2_ds_diag1 = Pla_Xmin1 < Pla_Xmin2 And Pla_Xmax2 < Pla_Xmax1

                            ' When one band contains the other, or the two are disjoint, the
                            ' limits take the envelope of both bands. Otherwise only one side is
                            ' extended, depending on which diagonal is steeper.
                            If don5.diag2_ds_diag1 = True Or Pla_Xmin2 > Pla_Xmax1 Or Pla_Xmin1 > Pla_Xmax2 Then
                                'si le second plan associé à la diagonale n'est pas inclus dans le premier plan
                                '+ les plans associés aux diagonales d'extrème gauche ou droit sont dissociés  ou inclus l'un dans l'autre
                                '=>le premier plan inclus le second
                                '=> le premier contient le second
                                mini1 = Math2d.maxi(mini1, x2)
                                maxi1 = Math2d.mini(maxi1, x1)
                            Else
                                Select Case ang1
                                    Case Is > cy
                                        mini1 = Math2d.maxi(mini1, x2)
                                    Case Is < cy
                                        maxi1 = Math2d.mini(maxi1, x1)
                                End Select
                            End If

                            ' Equal angles leave pos_diag2_1 as it was.
                            Select Case ang1
                                Case Is > cy
                                    don5.pos_diag2_1 = CONSTANT.e_alignt_vertical.DESSUS
                                Case Is < cy
                                    don5.pos_diag2_1 = CONSTANT.e_alignt_vertical.DESSOUS
                            End Select
                        Case Else
                    End Select
                Else
                    mini1 = 100
                    maxi1 = 100
                End If
                ' These are rewritten on every pass. A diagonal parallel to the chord sets both
                ' limits to 100, which makes Pla_Hmin zero.
                don5.Pla_Hmin = mini1 - maxi1
                don5.Pla_XLmax = mini1
                don5.Pla_XLmin = maxi1
            End With
        Next

        'mise en repère global pour la création de la ligne de déformation de la membrure suivant x  (du poteau)

        LP_mat.fin.x = 300 / COMMUN.uLong_Renamed
        LP_mat.Deb.x = -LP_mat.fin.x
        LP_mat.Deb.y = yl_mat(1) / COMMUN.uLong_Renamed
        LP_mat.fin.y = LP_mat.Deb.y
        LP_mat.Deb = Math2d.pt_trv2xyg(LP_mat.Deb, False, False)
        LP_mat.fin = Math2d.pt_trv2xyg(LP_mat.fin, False, False)

        ' de la face la diagonale à l'axe membrure
        yl_pla = yl_mat(1) - sgn_yl(1) * don5.Plat_E / 2

        For i = 1 To don5.nbre_diag

            'décalage de la diagonale calcul suivant le plan d'axe traverse XOY
            'pour les diagonals hors plan
            BOLERO1.ang = ang_diag_prim(i)
            ' dx_deb = yl_mat / sin(angle) is the distance along the diagonal from the work point
            ' to the offset plane. For example, yl_mat = 50 at 30° gives 100. A zero angle is set
            ' to 0 so there is no division by zero.
            If BOLERO1.ang = 0 Then
                don5.diag(i).dx_deb = 0
            Else
                don5.diag(i).dx_deb = yl_mat(i) / Math.Sin(BOLERO1.ang)
            End If
        Next

        ' axe de la membrure par rapport à l'axe du diagonale  i=1 idem i = 2
        'd'aprés l'axe 0 de la section de la traverse ou platine
        Dim dbou As Single
        ' Half the bolt diameter, signed to diagonal 1's side.
        dbou = don5.Bou_dtr / 2 * sgn_yl(1)


        Select Case don5.TypAtt
            Case BL05_module.e5_typatt.e5_att_plat_faitage
                'limites des faces du boulonage
                xbou0 = don5.Plat_E * sgn_yl(1)
                xAxeBou0 = xbou0 + dbou

                xbou1 = -xbou0
                xAxeBou1 = xbou1 - dbou


            Case BL05_module.e5_typatt.e5_att_plat_poteau
                'limites des faces du boulonage
                xbou0 = maxi * sgn_yl(1)
                xAxeBou0 = xbou0 + dbou


                xbou1 = (maxi - don5.Plat_E - don5.prim_section.pro.tf) * sgn_yl(1)
                xAxeBou1 = xbou1 - dbou

        End Select

    End Sub

    'édition des données associées à une barre
    Private Sub BL5_EdDon_Bar_TubeSoud(ByRef nudiag As Short, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef fMatSel() As Boolean, ByRef w$, ByRef im$)
        Dim a As Short
        w = IIf(don5.TypAtt = BL05_module.e5_typatt.e5_att_plat_poteau, "Poteau", "Membrure")

        If RTF_module.uRTF Then
            RTF_module.rtfSTL(rtf, 1)
            Calcul_Attaches_Planchers.RTFtab_TabSec_ini(rtf, "", 4, False)
            Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, w, cvSECTION_mm2m(don5.prim_section), don5.prim_numat, False)
        Else
            BOLERO1.ImprSec(w, don5.prim_section, True, False, don5.prim_numat, False, 1)
        End If

        ' fMatSel is indexed by material number, and it marks each material used by the chord and
        ' the diagonals.
        fMatSel(don5.prim_numat) = True

        ' nudiag is ByRef, so the caller's variable is left at nbre_diag + 1 after this loop.
        For nudiag = 1 To don5.nbre_diag
            With don5.diag(nudiag)
                w = "Diag " & nudiag
                If RTF_module.uRTF Then
                    Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, w, cvSECTION_mm2m(.section), .numat, False)
                Else
                    BOLERO1.ImprSec(w, .section, False, False, .numat, False, 1)
                End If
                fMatSel(.numat) = True
            End With

        Next
        RTF_module.RTFtab_end(rtf, False)

        RTF_module.rtfSTL(rtf, 1)
        If RTF_module.uRTF Then
            RTF_module.RTFtab_Raz()

            a = 1
            RTF_module.RTFtab_inicol(a, "", 8, "", "", 1, "G", 5)

            For nudiag = 1 To don5.nbre_diag
                a = nudiag + 1
                RTF_module.RTFtab_inicol_ROT(a, "Diag" & nudiag, 0)
            Next

            RTF_module.RTFtab_Start(rtf, "", True, True, RTF_module.Ed_Unit, 0) 'titres haut

            If don5.mode_angle_diag = COMMUN.e_mode_angle.local Then
                RTF_module.RTFtab_text(1) = "Angles par rapport à la membrure"
            Else
                RTF_module.RTFtab_text(1) = "Angles dans le repère global"
            End If

            With don5
                For nudiag = 1 To .nbre_diag
                    a = nudiag + 1
                    ' The table gets the angle through D2R, while the plain text path prints
                    ' .angle as stored.
                    RTF_module.RTFtab_val(a, Math2d.D2R(.diag(nudiag).angle), 0, False, RTF_module.e_ZeroMode.formated)
                Next
            End With
            RTF_module.RTFtab_WriteLine(rtf, False, False, False, 0, False)
            RTF_module.RTFtab_end(rtf, False)
        Else
            'legende des diagonales et des sections
            With don5.diag
                If don5.mode_angle_diag = COMMUN.e_mode_angle.local Then
                    COMMUN.Print(COMMUN.Nued, COMMUN.imag(380, False, False))
                Else
                    COMMUN.Print(COMMUN.Nued, COMMUN.imag(388, False, False))
                End If
                im = COMMUN.imag(381, False, False)

                For nudiag = 1 To don5.nbre_diag
                    With don5.diag(nudiag)
                        COMMUN.v(1) = nudiag
                        COMMUN.v(2) = .angle
                        COMMUN.Print(COMMUN.Nued, COMMUN.usin(im))
                    End With
                Next
            End With

            RTF_module.rtfSTL(rtf, 1)
        End If
    End Sub

    Private Sub BL5_EdDon_Bar_TubeTube(ByRef nudiag As Short, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef fMatSel() As Boolean, ByRef w$, ByRef nuImg As Short)
        ' In this layout diag(1) is the chord. The diagonals start at index 2 and are labelled
        ' from "Diag 1".
        Dim a As Short = 1
        If RTF_module.uRTF Then
            RTF_module.rtfSTL(rtf, 1)
            Calcul_Attaches_Planchers.RTFtab_TabSec_ini(rtf, "", 4, False)
            Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, "Memb", cvSECTION_mm2m(don5.diag(a).section), don5.diag(a).numat, False)
        Else
            BOLERO1.ImprSec("Memb", don5.diag(a).section, True, False, don5.diag(a).numat, False, 1)
        End If
        fMatSel(don5.diag(a).numat) = True

        With don5
            For nudiag = 2 To .nbre_diag
                With .diag(nudiag)
                    w = "Diag " & nudiag - 1
                    If RTF_module.uRTF Then
                        Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, w, cvSECTION_mm2m(.section), .numat, False)
                    Else
                        BOLERO1.ImprSec(w, .section, nudiag = 1, False, .numat, False, 1)
                    End If
                    fMatSel(.numat) = True
                End With
            Next
            RTF_module.RTFtab_end(rtf, False)
        End With

        RTF_module.rtfSTL(rtf, 1)
        ' The angle message is chosen by the angle mode. The chord angle is printed first, before
        ' the per-bar lines.
        nuImg = IIf(don5.mode_angle_diag = COMMUN.e_mode_angle.local, 393, 395)
        RTF_module.rtfPusinV(rtf, 394, don5.prim_angle, 0, 0, 0)


        a = 1
        COMMUN.s(1) = "Membrure"
        COMMUN.v(2) = don5.diag(a).angle
        RTF_module.rtfPusin(rtf, nuImg, True)

        With don5
            For nudiag = 2 To .nbre_diag
                a = nudiag
                COMMUN.s(1) = "Diag " & nudiag - 1
                COMMUN.v(2) = .diag(a).angle
                RTF_module.rtfPusin(rtf, nuImg, True)
            Next
        End With
    End Sub
End Module
