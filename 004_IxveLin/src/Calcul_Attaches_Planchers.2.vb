' Draws a connection between a joist and a carrier member in up to three views: elevation, top
' view and side cut. The main routine first sizes each view's box and places the top view below
' the elevation and the side view to its right. It then accumulates the enabled boxes into the RC_
' bounds, sets the display window and draws each enabled view. The drawing relies on helpers: the
' joist outline, cleat and bolts routine, the dimension routine, the bolt-position builders and
' the pen selectors. The view records, zoom bounds and the A03_ cut tables are module-level state
' shared with the rest of the module. Extents must be set before MaxiVue and GShow are called.
Option Strict Off
Option Explicit On

Partial Module Calcul_Attaches_Planchers

    ''' <summary>
    ''' Every view is laid out relative to an elevation origin at (0,0). Only views whose
    ''' AffVueAtt_SolPou_* flag is set are added to the bounds and drawn.
    ''' </summary>
    Public Sub VuePlan_Attache_Solives_Poutre(ByRef att As t_At3_don, ByVal affAxe As Boolean, ByVal aff_nota As Short, ByRef aff_att_txtrv As Short, ByRef res As t_Att3_res)
        Dim dtMail As Single
        Dim dsolS As Single
        Dim Nota_CARnet As Boolean
        Dim h_bar1 As GRAPH.t_trait
        Dim S_sec, P_SEC, C_Sec As METAL.Tprof
        ' Because do_as is zero, Tan gives 0 and Cos gives 1, so dsolS reduces to S_sec.b / 2.
        Const do_as As Single = 0

        interl = VueAtt_Nota_Interligne

        h_bar1 = BL03_Pen_Bar1(att, res)

        S_sec = att.S_sec.pro
        P_SEC = att.P_SEC.pro
        C_Sec = att.C_Sec.pro


        ' The box extends left by half the carrier width and right by that half width plus the
        ' joist length from Solive_Xcoup. For example, with P_SEC.h = 0.3, S_sec.h = 0.2 and dz =
        ' 0.05, DyInf = max(0.3, 0.15) = 0.3 and DySup = 0.05.
        With VueElev
            .X = 0.0
            .Y = 0.0
            .dxg = P_SEC.b / 2
            .DxD = P_SEC.b / 2 + Solive_Xcoup(att)
            .DySup = 0
            .DyInf = P_SEC.h
            .DyInf = maxi(.DyInf, -att.dz + S_sec.h)
            .DySup = maxi(.DySup, att.dz) 'jeu lateral
        End With

        'vue de dessus
        With VueDessus
            .dxg = VueElev.dxg
            .DxD = VueElev.DxD
            .DyInf = P_SEC.h
            .DySup = P_SEC.h
            dsolS = (P_SEC.b / 2 + S_sec.h) * Math.Tan(Math.Abs(do_as)) + S_sec.b / 2 / System.Math.Cos(do_as)
            .DyInf = maxi(.DyInf, att.dz)
            .DySup = maxi(.DySup, att.dz)
            ' The top view is stacked under the elevation. Its centre is offset by the elevation's
            ' lower extent, the DyEntreVue gap and its own upper extent, so the two boxes cannot
            ' overlap.
            .Y = VueElev.Y - VueElev.DyInf - DyEntreVue - VueDessus.DySup
            .X = 0.0
        End With

        'coupe 
        With VueCote
            ' The half-width is the larger of S_sec.h / 1.5 and the cleat's bigger dimension plus
            ' 0.05. The view sits 1.5 half-widths right of the elevation's right edge and reuses
            ' the elevation's vertical extents, so both views line up.
            .DxD = maxi(S_sec.h / 1.5, maxi(att.C_Sec.pro.b, att.C_Sec.pro.h) + 0.05)
            .dxg = .DxD
            .X = VueElev.X + VueElev.DxD + .DxD * 1.5
            .Y = VueElev.Y
            .DyInf = VueElev.DyInf
            .DySup = VueElev.DySup
        End With

        ' The bounds are reset to opposite extremes before the enabled views are accumulated into
        ' them by MaxiVue.
        RC_Xmax = -10000 : RC_Xmin = 10000 : RC_Ymax = -10000 : RC_Ymin = 10000

        If AffVueAtt_SolPou_elev Then MaxiVue(VueElev)
        If AffVueAtt_SolPou_Cote Then MaxiVue(VueCote)
        If AffVueAtt_SolPou_Dessus Then MaxiVue(VueDessus)

        ' Half the carrier web thickness. Joist and cleat positions are measured from this web
        ' face.
        dtMail = P_SEC.tw / 2

        'auto ou RC sur option........................................................
        If Not NoZoomAuto Then LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        ' The window is shown from the zoom limits. These are recomputed by LimStr only when
        ' NoZoomAuto is off; otherwise the existing values are kept.
        GShow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Gangle(30)


        'pan elev poteau sup
        Dim v_nota, yg, yd, Xnota, ytxt, xtxt As Single
        Dim ny, teta_deg As Single
        Dim I03 As Short
        If AffVueAtt_SolPou_elev Then
            With VueElev
                Xnota = .X
                yg = .Y
            End With
            ' The pen from BL03_Pen_Bar1 switches to the alternate style when the carrier ratio
            ' exceeds 1 or a pince or collision problem is flagged.
            Gtrait(h_bar1)
            glorg(e_lorg.sup_milieu)
            gmove(Xnota, yg) : gldir(0)

            Rforme(P_SEC, True) 'True:PAS de cadre



            'Trait axe du haut  
            If affAxe Then
                GDrawStyle_Axe()
                Gtrait(PouAxe_draw)
                ' The relative draw goes up 2h from 1.5h below the origin, so the axis spans from
                ' yg - 1.5h to yg + 0.5h.
                gmove(Xnota, yg - P_SEC.h * 1.5) : gidraw(0, P_SEC.h * 2)
                GDrawStyle(e_drawstyle.plein)
            End If

            'nom profil poteau: Elevation de la liste de pieces
            If OptAffAtt(e_typatt.Sol_Attache).Elev_NomSec_P Then
                Gcsize(5 * VueAtt_Prof_csize, 0.6) 'hauteur=0.15=3 lignes si interl=0.6
                TraitTx(res.txtrv_P, PouTxt_draw, att.P_pb_colli)

                ' The name is anchored at the carrier's left edge and rotated to read vertically.
                ' The direction is reset to 0 so that later labels are horizontal.
                gmove(Xnota - att.P_SEC.pro.b / 2, yg) : glorg(e_lorg.inf_droite)

                gldir(90)
                glabel(LibelléSection(att.P_SEC, False, 1, 1000, False, -1)) : gldir(0)
            End If

            '   *********************  Dessin solive nette **************************

            DessinSoliveElev(att, 1, Xnota, yg, affAxe, aff_nota, aff_att_txtrv, res)

            ytxt = dtMail + C_Sec.tf
            v_nota = yg + att.dz - att.C_dz_sup
            ny = v_nota - att.C_lng

            Nota_CARnet = True

            ' Values 1 to 5 draw that single stored net section at Xnota + 0.2. Value 6 draws all
            ' five at Xnota + 0.1 + 0.15·i, that is 0.25, 0.40 and so on up to 0.85. Any other
            ' value draws none.
            Select Case A03_Elev_nuCoupe
                Case 1, 2, 3, 4, 5
                    Aff_Coupe(yg, S_sec, A03_Elev_nuCoupe, Xnota + 0.2, Nota_CARnet)
                Case 6
                    For I03 = 1 To 5
                        Aff_Coupe(yg, S_sec, I03, Xnota + 0.1 + 0.15 * I03, Nota_CARnet)
                    Next
            End Select

            xtxt = -dtMail

        End If


        If AffVueAtt_SolPou_Dessus Then
            '*********************  VUE DESSUS ***************************
            With VueDessus
                ' The carrier is drawn as a vertical profile from Y - P_SEC.h to Y + P_SEC.h. The
                ' joist then starts at the web face, Xnota + tw/2.
                Xnota = .X : v_nota = .Y
                ytxt = v_nota - P_SEC.h
                yd = v_nota + P_SEC.h
            End With

            DessinProfilCote(Xnota, ytxt, Xnota, yd, P_SEC, 0, 0, affAxe, True)


            ' dessin de la solive
            DessinSoliveDessus(att, 1, Xnota + P_SEC.tw / 2, v_nota, teta_deg, affAxe, res)
        End If

        If AffVueAtt_SolPou_Cote Then  'Vue de coté et stffeners
            '*********************  VUE côté ***************************
            With VueCote
                Xnota = .X : v_nota = .Y
            End With

            DessinSoliveCote(att, 1, Xnota, v_nota, teta_deg, affAxe, res)

            '**************** AffS_coup_nette *************************
            Select Case A03_coupe_nuCoupe
                Case 1, 2, 3, 4, 5
                    With A03_CoupeNette(A03_coupe_nuCoupe)
                        G_plaPRS(.npla, .pla, Xnota, v_nota - att.S_sec.pro.h / 2)
                    End With
            End Select
        End If


    End Sub


    ''' <summary>
    ''' Draws the stored plates of cut iCUT, centred on xvCoupeNette and on the joist mid-depth
    ''' below yv. A cut with npla = 0 draws nothing. The optional nota tag is placed at the
    ''' lower-left corner of the section's bounding box.
    ''' </summary>
    Public Sub Aff_Coupe(ByRef yv As Single, ByRef S_pro As METAL.Tprof, ByRef iCUT As Short, ByRef xvCoupeNette As Single, ByRef Nota_CARnet As Boolean)
        'coupe à l'elevation
        With A03_CoupeNette(iCUT)
            If .npla > 0 Then
                G_plaPRS(.npla, .pla, xvCoupeNette, yv - S_pro.h / 2)
                If Nota_CARnet Then G_NotaCarNet(iCUT, xvCoupeNette - S_pro.b / 2, yv - S_pro.h)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gives the joist length shown beyond the carrier web. It is the gap, plus the longer of the
    ''' two cope lengths, plus an extra cut length taken from BL03_LngSol_Coupe.
    ''' </summary>
    Private Function Solive_Xcoup(ByRef att As t_At3_don) As Single
        Dim retour As Single
        Dim pro_Xcoup As Single

        pro_Xcoup = BL03_LngSol_Coupe
        ' When the setting is exactly -2147484.0, a fixed 0.1 is used instead.
        If pro_Xcoup = -2147484.0F Then pro_Xcoup = 0.1
        ' A negative setting is read as a multiple of the joist depth. For example, -0.5 with h =
        ' 0.3 gives 0.15. Then with jeu 0.01 and copes of 0.05 and 0.08, the result is 0.01 + 0.08
        ' + 0.15 = 0.24.
        If pro_Xcoup < 0 Then pro_Xcoup = -pro_Xcoup * att.S_sec.pro.h 'en hauteur du profil

        retour = att.jeu + maxi(att.grug_sup.l, att.grug_inf.l) + pro_Xcoup

        Solive_Xcoup = retour
    End Function

    ''' <summary>
    ''' sens (±1) mirrors every x offset about xv. The outline, cleat and bolt positions are first
    ''' built relative to (xv, yv) and then translated.
    ''' </summary>
    Public Sub DessinSoliveElev(ByRef att As t_At3_don, ByRef sens As Short, ByRef xv As Single, ByRef yv As Single, ByVal affAxe As Boolean, ByRef aff_nota As Short, ByRef aff_att_txtrv As Short, ByRef res As t_Att3_res)
        Dim dtMail As Single
        Dim ND1, Nd2 As Single

        Dim ix(10) As Single, iy(10) As Single
        Dim Coordp(100) As Math2d.point2D
        Dim NcotPv, NcotPs As Short
        Dim i, ipf As Short
        Dim C_x, y_bou_inf, y_bou_sup, x_cla, pasZ, y_trou As Single
        Dim t_voi As String
        Dim xcot(10), ycot(10) As Single
        Dim Npcot As Short

        Dim didrw, DiaL As Single
        Dim P_sec, S_sec, C_Sec As METAL.Tprof
        Dim Sy As Single
        Dim x1s, x2s, y1s, y2s, ycot_h, xtxt, ytxt As Single
        Dim b_txt(10) As String
        Dim Nbtxt As Short
        P_sec = att.P_SEC.pro
        S_sec = att.S_sec.pro
        C_Sec = att.C_Sec.pro

        t_voi = LibelléSection(att.S_sec, False, 1, 1000, False, -1)

        dtMail = P_sec.tw / 2

        ' The outline starts at the cut end's top corner and walks to the end face, going around
        ' the top cope if present. It then runs down the end face and around the bottom cope, and
        ' back to the cut end's bottom. That gives 4 to 8 points, which fits xcot(10). Without
        ' copes the points are (cut, dz), (dtMail+jeu, dz), (dtMail+jeu, dz-h) and (cut, dz-h).
        Npcot = 1 : xcot(1) = Solive_Xcoup(att) : ycot(1) = att.dz
        If att.grug_sup.h > 0 Then
            Npcot = Npcot + 1 : xcot(Npcot) = dtMail + att.jeu + att.grug_sup.l : ycot(Npcot) = ycot(1)
            Npcot = Npcot + 1 : xcot(Npcot) = xcot(Npcot - 1) : ycot(Npcot) = ycot(1) - att.grug_sup.h
            Npcot = Npcot + 1 : xcot(Npcot) = dtMail + att.jeu : ycot(Npcot) = ycot(Npcot - 1)
        Else
            Npcot = Npcot + 1 : xcot(Npcot) = dtMail + att.jeu : ycot(Npcot) = att.dz
        End If
        If att.grug_inf.h > 0 Then
            Npcot = Npcot + 1 : xcot(Npcot) = xcot(Npcot - 1) : ycot(Npcot) = ycot(1) - S_sec.h + att.grug_inf.h
            Npcot = Npcot + 1 : xcot(Npcot) = dtMail + att.jeu + att.grug_inf.l : ycot(Npcot) = ycot(Npcot - 1)
            Npcot = Npcot + 1 : xcot(Npcot) = xcot(Npcot - 1) : ycot(Npcot) = ycot(1) - S_sec.h
        Else
            Npcot = Npcot + 1 : xcot(Npcot) = xcot(Npcot - 1) : ycot(Npcot) = ycot(1) - S_sec.h
        End If
        Npcot = Npcot + 1 : xcot(Npcot) = xcot(1) : ycot(Npcot) = ycot(Npcot - 1)

        ' Converts the points to drawing coordinates. sens flips the horizontal side.
        For i = 1 To Npcot
            xcot(i) = xv + sens * xcot(i)
            ycot(i) = ycot(i) + yv
        Next i

        TraitTx(res.txtrv_S, BarTrait, att.S_pb_colli)
        ' The polyline is left open, so no line is drawn across the cut end.
        GpolylineOpen(Npcot, xcot, ycot)

        ' Inner flange lines are drawn tf below the top and tf above the bottom. Each runs from
        ' the cut end to the end face, stopping short by the cope length on a coped flange.
        ytxt = yv + att.dz - S_sec.tf : gmove(xcot(1), ytxt)
        C_x = dtMail + att.jeu
        If att.grug_sup.h > 0 Then
            C_x = C_x + att.grug_sup.l
        End If
        gdraw(xv + sens * C_x, ytxt)

        ytxt = yv + att.dz - S_sec.h + S_sec.tf : gmove(xcot(1), ytxt)
        C_x = dtMail + att.jeu
        If att.grug_inf.h > 0 Then
            C_x = C_x + att.grug_inf.l
        End If
        gdraw(xv + sens * C_x, ytxt)

        'trait d'axe solive
        Sy = yv - S_sec.h / 2 + att.dz
        If affAxe Then
            PEN_set(penAXE, res.txtrv_S > 1, False)
            Gline(xv, Sy, xcot(1), Sy)
            GDrawStyle(e_drawstyle.plein)
        End If

        'nom profil solive: Elevation de la liste de pieces
        If OptAffAtt(e_typatt.Sol_Attache).Elev_NomSec_S Then
            Gcsize(5 * VueAtt_Prof_csize, 0.6) 'hauteur voulue pour avoir 3 lignes
            TraitTx(res.txtrv_S, PouTxt_draw, False)
            gmove(xcot(1), Sy) : glorg(e_lorg.sup_milieu)

            gldir(90)
            glabel(LibelléSection(att.S_sec, False, 1, 1000, False, -1)) : gldir(0)
        End If

        '*************** fin du dessin solive ******************************
        '******* dessin cornière (ou plat) attache ***************

        TraitTx(res.txtrv_C, AttLin_Draw, att.C_pb_colli)

        Select Case att.c_typ
            Case METAL.e_typ_elt_connec.Raidisseur

            Case METAL.e_typ_elt_connec.corniere
                ' The cleat is drawn as a rectangle from the web face to dtMail + C_Sec.h, running
                ' from C_dz_sup below the joist top down by C_lng.
                y2s = yv + att.dz - att.C_dz_sup 'en haut
                y1s = y2s - att.C_lng ' en bas de la corniere
                x1s = xv + sens * dtMail : x2s = xv + sens * (dtMail + C_Sec.h)
                Grectangle(x1s, x2s, y2s, y1s, 0, 0)
                ' An extra vertical line is drawn at C_Sec.tf from the web face unless tf equals
                ' b.
                If C_Sec.tf <> C_Sec.b Then
                    xtxt = xv + sens * (dtMail + C_Sec.tf) : gmove(xtxt, y2s) : gdraw(xtxt, y1s)
                End If
                ' This sets the horizontal span of the carrier-side bolt lines. On a column flange
                ' face it runs from h/2 - tf to h/2 + cleat tf. Otherwise it runs across the web,
                ' from -dtMail to dtMail + cleat tf.
                If att.P_typ = TypObjetML.POT And att.face_prof_porteur = METAL.e_face_profil.aile Then
                    ND1 = P_sec.h / 2 + C_Sec.tf
                    Nd2 = P_sec.h / 2 - P_sec.tf
                Else
                    ND1 = dtMail + C_Sec.tf
                    Nd2 = -dtMail
                End If

                BL03_GPen_Bou1(att)

                If att.P_BOU.dia > 0 Then
                    'calcul du trijeau de boulons
                    y_bou_sup = yv + y2s - att.P_BOU.pince_cal : didrw = att.P_BOU.dia / 2000
                    ' With fewer than two rows, the single row sits at mid-length and the step is
                    ' 0. Otherwise rows are spaced evenly between the two pinces. For example, a
                    ' span of 0.2 with 3 rows gives a step of 0.1.
                    If att.P_BOU.nbre_cal < 2 Then
                        'on rapproche les boulons vers milieu de la cornière
                        pasZ = 0
                        y_bou_inf = yv + y1s + att.C_lng / 2
                    Else
                        Dim pinces As Single = att.P_BOU.pince_cal
                        y_bou_inf = yv + y1s + pinces
                        pasZ = (y_bou_sup - y_bou_inf) / (att.P_BOU.nbre_cal - 1)
                    End If

                    'on trace les boulons de l'aile
                    ytxt = y_bou_inf
                    ' Each row is shown as two horizontal lines at the row height ± didrw. Here
                    ' didrw is the diameter divided by 2000.
                    For i = 1 To att.P_BOU.nbre_cal
                        y_trou = ytxt - didrw
                        For ipf = -1 To 1 Step 2
                            Gline(ND1, y_trou, Nd2, y_trou)
                            y_trou = y_trou + (didrw + didrw)
                        Next ipf
                        ytxt = ytxt + pasZ
                    Next i
                End If

                'calcul de la disposition des boulons
                BL03_GPen_Bou2(att)
                ' Joist-side bolts are drawn as circles at the offsets from BL03_Bou2_P2D. NcotPs
                ' returns how many were filled.
                BL03_Bou2_P2D(att, sens, dtMail, NcotPs, Coordp)
                DiaL = att.S_bou.dia / 2000
                For i = 1 To NcotPs

                    Gcercle(xv + Coordp(i).x, yv + Coordp(i).y, DiaL)

                Next i

                'cotation des boulons et de la cornière
                If OptAffAtt(e_typatt.Sol_Attache).AffCota Then
                    ' ix and iy are passed as scratch arrays for the dimension chains. ycot_h,
                    ' NcotPv, x_cla and the bolt heights are written back by the callee.
                    aff_cot_corniere(att, ycot_h, yv, S_sec, P_sec, C_Sec, ix, xv, dtMail, NcotPv, y_bou_sup, y_bou_inf, x_cla, y1s, y2s, iy)
                End If
            Case METAL.e_typ_elt_connec.plat_plié

        End Select


        'ajout cayels Nota Carnet   + textes complementaires
        If aff_nota Then

            ' On a column flange face the note is anchored near the joist bottom, at least 0.02
            ' right of xv. Otherwise it goes right of the carrier flange and below the lower of
            ' the carrier and joist bottoms. In both cases it is then moved 0.03 lower.
            If att.P_typ = TypObjetML.POT And att.face_prof_porteur = METAL.e_face_profil.aile Then
                y1s = yv - S_sec.h 'cayel bas droit du profil
                x1s = xv + Math2d.maxi(att.jeu, 0.02)

            Else
                x1s = xv + att.jeu + att.P_SEC.pro.b / 2
                y1s = Math2d.mini(yv - P_sec.h, yv + att.dz - S_sec.h)
            End If
            y1s = y1s - 0.03
            gmove(x1s, y1s)


            Nbtxt = 1
            ' The first line holds a "2" prefix for a cleat pair, then the section name and the
            ' length in mm, rounded (C_lng = 0.165 gives "165mm"). The ratio is appended only when
            ' requested and nonzero.
            b_txt(1) = IIf(att.c_pos = METAL.e_pos_elt_connec.ensemble, "2", "") & LibelléSection(att.C_Sec, False, 1, 1000, False, -1) & " " _
                       & Math.Round(att.C_lng * 1000) & "mm" & IIf(aff_att_txtrv And att.txtrv <> 0, " " & Format_TX(att.txtrv, False), "")
            ' When both sides use the same diameter, one line gives the combined bolt count.
            ' Otherwise one line is written per side. A zero diameter writes the weld text instead
            ' of a bolt description.
            If att.S_bou.nbre_total + att.P_BOU.nbre_total > 0 Then
                If att.S_bou.dia = att.P_BOU.dia Then
                    Nbtxt = 2
                    If att.S_bou.dia = 0 Then
                        b_txt(2) = "Soudures à vérifier"
                    Else
                        b_txt(2) = "" & att.S_bou.nbre_total + att.P_BOU.nbre_total & " D" & att.P_BOU.dia & " " & xFormat(att.Classe_bou, "#0.0") & IIf(att.pb_pince, " PbPince", "") & IIf(att.S_pb_colli, " Collision", "")
                    End If
                Else
                    Nbtxt = 3
                    Select Case att.P_typ
                        ' These labels are prefixes naming the two members. A P_typ other than POU
                        ' or POT leaves them empty.
                        Case TypObjetML.POU : b_txt(2) = "Solive " : b_txt(3) = "Poutre "
                        Case TypObjetML.POT : b_txt(2) = "Poutre " : b_txt(3) = "Poteau "
                    End Select
                    If att.S_bou.dia = 0 Then
                        b_txt(2) = b_txt(2) & "Soudures à vérifier"
                    Else
                        b_txt(2) = b_txt(2) & att.S_bou.nbre_total & "D" & att.S_bou.dia & " " & xFormat(att.Classe_bou, "#0.0") & " " & Format_TX(att.txtrv_bou_sec, False) & IIf(att.S_bou.pb_pince, " PbPince", "") & IIf(att.S_pb_colli, " Collision", "")
                    End If

                    If att.P_BOU.dia = 0 Then
                        b_txt(3) = b_txt(3) & "Soudures à vérifier"
                    Else
                        b_txt(3) = b_txt(3) & att.P_BOU.nbre_total & "D" & att.P_BOU.dia & " " & xFormat(att.Classe_bou, "#0.0") & " " & Format_TX(att.txtrv_bou_prm, False) & IIf(att.P_BOU.pb_pince, " PbPince", "") & IIf(att.P_pb_colli, " Collision", "")
                    End If

                End If
            End If

            ' The text block is anchored at its top-left corner at the point moved to above. The
            ' lines are spaced by the text interline.
            glorg(e_lorg.sup_gauche) : GCsizeTXT(3) 'bloc à l'interligne
            Gtrait(AttTxt_draw)

            g_bloc_textes(Nbtxt, b_txt, 1, False)
        End If


        Exit Sub

    End Sub

    ''' <summary>
    ''' Draws three horizontal dimension chains starting at the web face xv + dtw1, then one
    ''' vertical chain at xcot_v. ycot_h, ncot, the bolt heights and xcot_v are overwritten and
    ''' returned through ByRef.
    ''' </summary>
    Public Sub aff_cot_corniere(ByRef att As t_At3_don, ByRef ycot_h As Single, ByRef yv As Single, ByRef S_pro As METAL.Tprof, ByRef P_pro As METAL.Tprof, ByRef C_pro As METAL.Tprof, ByRef xcot() As Single, ByRef xv As Single, ByRef dtw1 As Single, ByRef ncot As Short, ByRef y_bou_sup As Single, ByRef y_bou_inf As Single, ByRef xcot_v As Single, ByRef yinf_connec As Single, ByRef ysup_connec As Single, ByRef ycot() As Single)
        '1)Une cote de h sous chaque jeux s'il y'en  (boulons du dessous ou grugeages)
        'vision cote plein milieu en bas sous axe : x d'axe --> x extremité seulement
        If att.grug_inf.h > 0 And att.grug_inf.l > 0 And att.grug_inf.l <> att.grug_sup.l Then
            With att
                GRAPH.glorg(e_lorg.sup_milieu)
                ycot_h = yv - (S_pro.h / 2 + S_pro.tf * 2)
                xcot(1) = xv + dtw1
                xcot(2) = xcot(1) + .jeu : xcot(3) = xcot(2) + .grug_inf.l
                AffAtt_Cot_h(3, xcot, ycot_h)
            End With
        End If
        'cote de sous jeu /cornière  = e_jeu-grub_inf_l
        '     sous axe : x d'axe --> x extremité seulement en haut
        xcot(1) = xv + dtw1
        xcot(2) = xcot(1) + att.jeu
        ' The gap chain sits 0.01 above the carrier flange line. It covers gap plus top cope when
        ' that cope has both height and length.
        ycot_h = yv + P_pro.tf + 0.01
        With att
            If .grug_sup.h > 0 And .grug_sup.l > 0 Then
                ncot = 3
                GRAPH.glorg(e_lorg.inf_milieu)
                xcot(3) = xcot(2) + .grug_sup.l
            Else
                GRAPH.glorg(e_lorg.inf_gauche)
                ncot = 2
            End If
            AffAtt_Cot_h(ncot, xcot, ycot_h)

            'cote de connecteur et bordée
            '     sous axe : x d'axe --> x extremité seulement en haut
            xcot(1) = xv + dtw1
            xcot(2) = xcot(1) + .S_bou.trusq_cal
            ncot = 2
            If .S_bou.Dist_H_cal > 0 Then
                'cote de l'espace complémentaire de trous
                ncot = 3
                xcot(3) = xcot(2) + .S_bou.Dist_H_cal
            End If
            glorg(e_lorg.inf_milieu)
            ' The bolt gauge chain is placed 0.05 above the gap chain. A third point is added when
            ' a second bolt column exists (Dist_H_cal > 0).
            ycot_h = ycot_h + 0.05
            AffAtt_Cot_h(ncot, xcot, ycot_h)

            'cotes verticales en gauche du profil
            glorg(e_lorg.mil_gauche)
            ' The vertical chain lies 1.5 cleat widths right of the gap. Its points are: dz, the
            ' top bolt, the bottom bolt (only with 2 or more rows) and the cleat bottom.
            xcot_v = xv + .jeu + C_pro.h * 1.5
            ncot = 1 : ycot(1) = .dz
            If .S_bou.nbre_cal < 2 Then
                y_bou_inf = yv + yinf_connec + .C_lng / 2
                y_bou_sup = y_bou_inf
            Else
                y_bou_inf = yv + yinf_connec + .S_bou.pince_cal
                y_bou_sup = yv + ysup_connec - .S_bou.pince_cal
            End If
            ncot = ncot + 1 : ycot(ncot) = y_bou_sup
            If .S_bou.nbre_cal > 1 Then ncot = ncot + 1 : ycot(ncot) = y_bou_inf 'boulon du bas
            ncot = ncot + 1 : ycot(ncot) = yinf_connec
            AffAtt_Cot_v(ncot, xcot_v, ycot)
        End With
    End Sub

    ''' <summary>
    ''' Fills carrier-side bolt positions relative to the joist. Side m = +1 is included unless
    ''' c_pos is DROITE, and m = -1 unless c_pos is GAUCHE. Each row contributes one point at ±(tw/2
    ''' + trusq), plus one offset outward by Dist_H_cal when that is positive. Nothing is added for
    ''' a stiffener or a zero diameter.
    ''' </summary>
    Private Sub BL03_Bou1_P2D(ByRef att As t_At3_don, ByRef Np As Short, ByRef p() As Math2d.point2D)
        Dim maxi As Short

        'noter que les boulons 1 sont vers TW

        maxi = UBound(p) : Np = 0

        Select Case att.c_typ
            Case METAL.e_typ_elt_connec.Raidisseur

            Case METAL.e_typ_elt_connec.corniere

                Dim dz_h As Single = att.dz
                Dim dz_b As Single = dz_h - att.C_dz_sup
                Dim dz_s As Single = dz_b - att.C_lng
                Dim yd As Single
                Dim m As Short
                Dim decal_h As Single
                Dim i_bou As Short
                Dim ydi As Single
                For m = -1 To 1 Step 2
                    If (att.c_pos <> METAL.e_pos_elt_connec.DROITE And m = 1 Or m = -1 And att.c_pos <> METAL.e_pos_elt_connec.GAUCHE) Then
                        Dim xD As Single = (att.S_sec.pro.tw / 2 + att.P_BOU.trusq_cal) * m
                        decal_h = att.P_BOU.Dist_H_cal
                        If att.P_BOU.dia > 0 Then
                            If att.P_BOU.nbre_cal < 2 Then
                                'on rapproche les boulons vers milieu de la cornière
                                ydi = dz_s + att.C_lng / 2
                                yd = 0
                            Else
                                Dim pinces As Single = att.P_BOU.pince_cal
                                Dim ypp As Single = dz_b - pinces
                                ydi = dz_s + pinces
                                yd = (ypp - ydi) / (att.P_BOU.nbre_cal - 1)
                            End If

                            'on commence par ydi
                            For i_bou = 1 To att.P_BOU.nbre_cal
                                Np = Np + 1 : p(Np).x = xD : p(Np).y = ydi
                                ' Filling stops once Np reaches the array's upper bound.
                                If Np = maxi Then Exit For
                                If decal_h > 0 Then
                                    Np = Np + 1 : p(Np).x = xD + decal_h * m : p(Np).y = ydi
                                    If Np = maxi Then Exit For
                                End If
                                ydi = ydi + yd
                            Next i_bou
                        End If
                    End If
                Next m
        End Select
    End Sub

    ''' <summary>
    ''' Fills one joist-side bolt column at C_x + sens·trusq. A second column is added at
    ''' sens·Dist_H_cal beyond it when that is positive. For example, with dz = 0, C_dz_sup = 0.02,
    ''' C_lng = 0.2, pince = 0.03 and 3 rows, the rows land at -0.19, -0.12 and -0.05.
    ''' </summary>
    Private Sub BL03_Bou2_P2D(ByRef att As t_At3_don, ByRef sens As Short, ByRef C_x As Single, ByRef Np As Short, ByRef p() As Math2d.point2D)
        Dim yd As Single
        Dim maxi As Short
        Dim i_bou As Short

        maxi = UBound(p) : Np = 0

        Select Case att.c_typ
            Case METAL.e_typ_elt_connec.Raidisseur

            Case METAL.e_typ_elt_connec.corniere

                Dim dz_h As Single = att.dz
                Dim dz_b As Single = dz_h - att.C_dz_sup
                Dim dz_s As Single = dz_b - att.C_lng
                Dim decal_h As Single
                decal_h = att.S_bou.Dist_H_cal
                If att.S_bou.dia > 0 Then

                    Dim pinces As Single = att.S_bou.pince_cal
                    Dim ypc As Single = dz_b - pinces
                    Dim ydi As Single = dz_s + pinces

                    Dim x As Single = C_x + sens * att.S_bou.trusq_cal
                    Dim ic As Single
                    ' A single row is centred between the two pince limits instead of being placed
                    ' at the lower one.
                    If att.S_bou.nbre_cal > 1 Then
                        yd = (ypc - ydi) / (att.S_bou.nbre_cal - 1)
                        ic = ydi
                    Else
                        yd = 0
                        ic = (ypc + ydi) / 2
                    End If
                    For i_bou = 1 To att.S_bou.nbre_cal
                        Np = Np + 1 : p(Np).x = x : p(Np).y = ic
                        If Np = maxi Then Exit For
                        If att.S_bou.Dist_H_cal > 0 Then
                            Np = Np + 1 : p(Np).x = x + decal_h * sens : p(Np).y = ic
                            If Np = maxi Then Exit For
                        End If
                        ic = ic + yd
                    Next i_bou
                End If
            Case METAL.e_typ_elt_connec.plat_plié

        End Select
    End Sub

    ''' <summary>
    ''' Returns the alternate pen when the carrier ratio exceeds 1 or any carrier bolt pince or
    ''' collision flag is set. BL03_Pen_Bar2 applies the same test to the joist side.
    ''' </summary>
    Private Function BL03_Pen_Bar1(ByRef att As t_At3_don, ByRef res As t_Att3_res) As GRAPH.t_trait
        If res.txtrv_P > 1 Or att.P_BOU.pb_pince Or att.P_BOU.pb_colli Or att.P_pb_colli Then
            BL03_Pen_Bar1 = GRAPH.TraitRuin
        Else
            BL03_Pen_Bar1 = BarTrait
        End If
    End Function
    Private Function BL03_Pen_Bar2(ByRef att As t_At3_don, ByRef res As t_Att3_res) As GRAPH.t_trait
        With att
            If res.txtrv_S > 1 Or .S_bou.pb_pince Or .S_bou.pb_colli Or .S_pb_colli Then
                BL03_Pen_Bar2 = GRAPH.TraitRuin
            Else
                BL03_Pen_Bar2 = BarTrait
            End If
        End With
    End Function
    ''' <summary>
    ''' The bolt pen gets the flagged style when the carrier-bolt ratio exceeds 1 or a pince or
    ''' collision problem is set. BL03_GPen_Bou2 does the same for the joist bolts.
    ''' </summary>
    Private Sub BL03_GPen_Bou1(ByRef att As t_At3_don)
        With att
            GRAPH.PEN_set(penBOU, att.txtrv_bou_prm > 1 Or .P_BOU.pb_pince Or .P_BOU.pb_colli, False)
        End With
    End Sub
    Private Sub BL03_GPen_Bou2(ByRef att As t_At3_don)
        GRAPH.PEN_set(penBOU, att.txtrv_bou_sec > 1 Or att.S_bou.pb_pince Or att.S_bou.pb_colli, False)
    End Sub
End Module
