' Computes the notches and the angle position and length for a supported profile (S_sec) meeting a
' supporting profile (P_SEC), and draws that connection in elevation, top and side views.
' BL03_calcul_grugeage fills the notch records, C_dz_sup and C_lng of the t_At3_don record, and
' At3_EdGrug writes one notch as a table row. The two VuePlan routines first size the module-level
' TVue records VueElev, VueDessus and VueCote, then reset the RC_* bounds and set the zoom, and
' only then draw. The drawing routines read those view origins, so the layout step must run before
' them. The AffVueAtt_PouPot_* flags decide which views are laid out and drawn, and
' A03_Elev_nuCoupe and A03_coupe_nuCoupe choose which entries of A03_CoupeNette are drawn.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Module Calcul_Attaches_Planchers

    ''' <summary>
    ''' Elevation cut selection: 1 to 5 draws that one A03_CoupeNette entry, and 6 draws all five
    ''' side by side; any other value draws none.
    ''' </summary>
    Public A03_Elev_nuCoupe As Short
    ''' <summary>
    ''' Side-view cut selection: only 1 to 5 draws an A03_CoupeNette entry.
    ''' </summary>
    Public A03_coupe_nuCoupe As Short
    Public Const MAX_EFFMAX As Short = 20
    Private Const hstd As Short = 5
    ''' <summary>
    ''' Scale for the supporting profile's label; the label size passed to Gcsize is five times this
    ''' value.
    ''' </summary>
    Public VueAtt_Prof_csize As Single

    ' Height of the angles on the supported beam (C_PosZ, the order of cmb_C_PosZ): top notch,
    ' top of the joist, its axis, its underside, bottom notch, centred on the axis.
    Public Enum Pos_Dz
        cote_haut = 2
        axe = 1
        cote_bas = 0
        soffite = -1
        auto = -2
        lng_garde = 20
    End Enum

    ' Display options of the floor-beam connections (OptAffAtt index).
    Public Enum e_typatt
        Sol_Attache = 3
    End Enum

    ' Line break inside a cell of the RTF note.
    Public Const RTF_CRLF As String = "\line "
    Public VueAtt_Nota_Interligne As Single
    Public BL03_LngSol_Coupe As Single
    ''' <summary>
    ''' Drawing bounds, reset to inverted values (max -10000, min 10000) before each layout, then
    ''' passed through MaxiVue once for each displayed view.
    ''' </summary>
    Public RC_Xmax As Single
    Public RC_Xmin As Single
    Public RC_Ymax As Single
    Public RC_Ymin As Single
    Public VueCote As TVue
    Public VueElev As TVue
    Public VueDessus As TVue
    ''' <summary>
    ''' Horizontal gap between the elevation and the side view; DyEntreVue is the vertical gap
    ''' between the elevation and the top view, used only by the flange layout.
    ''' </summary>
    Public DxEntreVue As Single
    Public DyEntreVue As Single
    Public Const INTERROMPU As Short = 0
    Public Const COUPEDROITE As Short = 1
    Public Const COUPEBIAISE As Short = 2
    Public AffVueAtt_SolPou_Dessus As Short
    Public AffVueAtt_SolPou_elev As Short
    Public AffVueAtt_SolPou_Cote As Short
    ''' <summary>
    ''' Non-zero flags that decide, for the beam-to-column drawings, whether a view counts in the
    ''' bounds and is drawn.
    ''' </summary>
    Public AffVueAtt_PouPot_Dessus As Short
    Public AffVueAtt_PouPot_elev As Short
    Public AffVueAtt_PouPot_Cote As Short
    ''' <summary>
    ''' Arrays dimensioned 0 to 5; the drawing code only reads indices 1 to 5.
    ''' </summary>
    Public A03_CoupeNette(5) As t_CoupeNette
    Public A03_CARnet(5) As Tcar

    ''' <summary>
    ''' Writes one notch as a table row, either to the RTF document or through the Pimag/Pusin
    ''' output. A notch with zero or negative height or width is skipped and leaves ini unchanged.
    ''' ini is shared across calls: only the first row written while ini is False gets the
    ''' "Grugeage" heading, and later rows show only pos.
    ''' </summary>
    Private Sub At3_EdGrug(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef g As Calcul_Attaches_Planchers.t_grugeage,
                           ByRef pos As String, ByRef ini As Boolean)

        If g.h <= 0 Or g.l <= 0 Then Exit Sub

        If uRTF Then


            RTFtab_init_Text()

            If Not ini Then RTFtab_text(1) = "Grugeage"

            RTFtab_text(2) = pos

            RTFtab_val(3, g.h)

            RTFtab_val(5, g.l)

            RTFtab_WriteLine(rtf)
        Else
            ' In the non-RTF branch the width goes in v(2) and the height in v(3), both multiplied
            ' by 1000, while the RTF branch writes the raw height in column 3 and the width in
            ' column 5.
            If Not ini Then Pimag(-19, True)
            s(1) = pos
            v(2) = g.l * 1000
            v(3) = g.h * 1000
            Pusin(CStr(-20))
        End If

        ini = True

    End Sub

    ''' <summary>
    ''' Offsets are vertical, with zero at the top of the supporting profile and values below it
    ''' negative. att.dz places the top of the supported profile. The function fills grug_sup,
    ''' grug_inf and grug_lat, then C_dz_sup and C_lng. It returns False only for a POU support
    ''' whose top or bottom notch is deeper than the supported profile's height.
    ''' </summary>
    Function BL03_calcul_grugeage(ByRef att As Calcul_Attaches_Planchers.t_At3_don) As Boolean

        Dim S_pro As Tprof = att.S_sec.pro
        Dim P_pro As Tprof = att.P_SEC.pro

        Select Case att.P_typ

            Case BOLERO1.TypObjetML.POT

                ' For a POT support, a manual notch whose height and width are both zero is
                ' switched to automatic, so the manual-override branch below never sees it.
                If att.grug_inf_ini.auto = False AndAlso att.grug_inf_ini.h = 0 And att.grug_inf_ini.l = 0 Then
                    att.grug_inf_ini.auto = True
                End If

                If att.grug_sup_ini.auto = False AndAlso att.grug_sup_ini.h = 0 And att.grug_sup_ini.l = 0 Then
                    att.grug_sup_ini.auto = True
                End If


            Case BOLERO1.TypObjetML.POU


        End Select

        ' Computed top and bottom notches are kept only for a POU support; other support types
        ' start from zero and may only get manual values.
        Dim b_affich_grug As Boolean = (att.P_typ = BOLERO1.TypObjetML.POU)

        Dim s_sup As Single = 0
        Dim s_inf As Single

        ' The D_sol_* values are the lowest or highest points clear of the supporting profile's
        ' flange and root radius, and the D_sol_av_* values are the same points on the supported
        ' profile. For example, with supporting tf 0.01 and r 0.015, D_sol_s is -0.025.
        Dim D_pro_s As Single = att.dz
        Dim D_pro_i As Single = att.dz - S_pro.h
        Dim D_sol_s As Single = -P_pro.tf - P_pro.r
        Dim D_sol_i As Single = -P_pro.h + P_pro.tf + P_pro.r
        Dim D_sol_av_s As Single = att.dz - S_pro.tf - S_pro.r
        Dim D_sol_av_i As Single = att.dz - S_pro.h + S_pro.tf + S_pro.r
        Dim D_pot_i As Single = -P_pro.h

        Dim h_grug As Single  'hauteur  grugeage
        Dim l_grug As Single  'largeur  grugeage

        Dim LngGrug As Single
        Dim LngGrug_i As Single

        '------Grugeage supérieur
        LngGrug = CSng(mini(D_sol_s, D_sol_av_s))
        ' Top notch depth is the supported top minus the lower of the two clearance lines. With dz
        ' 0 and D_sol_s -0.025 against D_sol_av_s -0.02, the depth is 0.025; the width is the
        ' supporting flange overhang (b - tw) / 2.
        LngGrug_i = CSng(maxi(D_sol_i, D_sol_av_i))

        h_grug = D_pro_s - LngGrug
        If D_pro_s > D_sol_s Then
            l_grug = (P_pro.b - P_pro.tw) / 2
        Else
            h_grug = 0
            l_grug = 0
        End If

        'Si grugeage édité / forcé manuellement
        With att.grug_sup_ini
            If b_affich_grug Then

                att.grug_sup.h = h_grug
                att.grug_sup.l = l_grug

            Else

                att.grug_sup.h = 0
                att.grug_sup.l = 0

            End If

            ' Manual mode with a zero height or width keeps the computed height but forces the
            ' width to zero, so At3_EdGrug will not print it. Otherwise each positive manual value
            ' replaces the computed one.
            If Not .auto Then
                If .h = 0 Or .l = 0 Then
                    att.grug_sup.h = h_grug
                    att.grug_sup.l = 0
                Else
                    If .h > 0 Then
                        att.grug_sup.h = .h
                    End If
                    If .l > 0 Then
                        att.grug_sup.l = .l
                    End If
                End If
            End If
            ' The angle starts at least one flange thickness plus the root radius below the
            ' supported top, even when there is no notch.
            att.C_dz_sup = CSng(maxi(att.grug_sup.h, S_pro.tf + Abs(S_pro.r)))
            att.grug_sup.typ_chanfrein = .typ_chanfrein
            att.grug_sup.val_chamfrein = .val_chamfrein
        End With
        '------Grugeage supérieur

        ' ------Grugeage inférieur
        h_grug = LngGrug_i - D_pro_i
        ' Bottom notch mirrors the top: it exists only when the supported underside lies below the
        ' supporting profile's lower root line.
        If D_pro_i < D_sol_i Then
            l_grug = (P_pro.b - P_pro.tw) / 2
        Else
            h_grug = 0
            l_grug = 0
        End If

        'Si grugeage édité / forcé manuellement
        With att.grug_inf_ini
            If b_affich_grug Then

                att.grug_inf.h = h_grug
                att.grug_inf.l = l_grug

            Else

                att.grug_inf.h = 0
                att.grug_inf.l = 0

            End If
            If Not .auto Then
                If .h = 0 Or .l = 0 Then
                    att.grug_inf.h = h_grug
                    att.grug_inf.l = 0
                Else
                    ' A manual value equal to -2147484 is ignored, just like a non-positive one.
                    If (.h <> -2147484.0F) And .h > 0 Then
                        att.grug_inf.h = .h
                    End If
                    If (.l <> -2147484.0F) And .l > 0 Then
                        att.grug_inf.l = .l
                    End If
                End If
            End If
            ' s_inf is the clearance kept at the bottom of the angle, chosen the same way as
            ' C_dz_sup at the top.
            s_inf = maxi(att.grug_inf.h, S_pro.tf + Abs(S_pro.r))
            att.grug_inf.typ_chanfrein = .typ_chanfrein
            att.grug_inf.val_chamfrein = .val_chamfrein
        End With
        ' ------Grugeage inférieur

        Dim Z_calcul As Single = att.C_dz_sup

        ' Z_calcul is the distance from the supported top to the top of the angle, set by C_PosZ.
        ' cote_haut keeps the clearance, axe gives 0, cote_bas gives half the height, soffite
        ' gives the full height, and auto leaves s_inf at the bottom. lng_garde centres a given
        ' length, or makes both clearances the larger of the two.
        Select Case att.C_PosZ

            Case Pos_Dz.cote_haut
                Z_calcul = CSng(Z_calcul)

            Case Pos_Dz.axe
                Z_calcul = 0
            Case Pos_Dz.cote_bas
                Z_calcul = S_pro.h / 2
            Case Pos_Dz.soffite
                Z_calcul = S_pro.h
            Case Pos_Dz.auto
                Z_calcul = S_pro.h - s_inf
            Case Pos_Dz.lng_garde
                If att.C_lng_ini > 0 Then

                    Z_calcul = (S_pro.h - att.C_lng_ini) / 2

                Else

                    Z_calcul = CSng(maxi(Z_calcul, s_inf))

                    ' Changing s_inf here makes the computed length below symmetric between top
                    ' and bottom clearances.
                    s_inf = Z_calcul

                End If
        End Select


        ' The 0.00049 bias rounds up to the millimetre unless the excess is tiny. For example,
        ' 0.0251 becomes 0.02559 and rounds to 0.026, while 0.025 becomes 0.02549 and stays 0.025.
        att.C_dz_sup = CSng(Round(Z_calcul + att.C_Dz + 0.00049, 3))


        ' ------Grugeage latéral
        With att.grug_lat_ini
            att.grug_lat.h = 0
            att.grug_lat.l = 0

            ' A lateral notch is computed only for a non-POU support connected on its web. It is
            ' needed when the supported flange width exceeds the clear height between the
            ' supporting flanges less twice the clearance jeu. Half the excess becomes the depth.
            If Not b_affich_grug AndAlso att.face_prof_porteur = METAL.e_face_profil.ame Then
                Dim P_wi As Single = P_pro.h - 2 * (P_pro.tf + att.jeu)
                If S_pro.b > P_wi Then
                    att.grug_lat.h = (S_pro.b - P_wi) / 2
                    att.grug_lat.l = (P_pro.b - P_pro.tw) / 2
                End If
            End If

            ' Unlike the top and bottom notches, a manual lateral value of zero is accepted, so it
            ' can cancel a computed notch.
            If Not .auto Then
                If (.h <> -2147484.0F) And .h >= 0 Then
                    att.grug_lat.h = .h
                End If
                If (.l <> -2147484.0F) And .l >= 0 Then
                    att.grug_lat.l = .l
                End If
            End If
            att.grug_lat.typ_chanfrein = .typ_chanfrein
            att.grug_lat.val_chamfrein = .val_chamfrein
        End With
        ' ------Grugeage latéral

        Select Case att.C_lng_ini

            Case Is <= 0, -2147484.0F
                ' The default angle length fills the space between the two clearances, with the
                ' -0.0005 bias rounding down. For example, with S h 0.3, C_dz_sup 0.026 and s_inf
                ' 0.0201, the space is 0.2539, which gives 0.2534 and rounds to 0.253.
                att.C_lng = CSng(Round(S_pro.h - att.C_dz_sup - s_inf - 0.0005, 3))

            Case Else
                att.C_lng = att.C_lng_ini

        End Select


        If b_affich_grug Then
            If att.grug_inf.h > S_pro.h Or att.grug_sup.h > S_pro.h Then Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Draws a supported profile attached to the flange of the supporting member. A8_InitGraph lays
    ''' out the views before Gshow sets the window, then each enabled view is drawn. The working
    ''' variables are passed ByRef and reused; the draw routines overwrite H2, xv and the y values
    ''' before using them.
    ''' </summary>
    Sub VuePlan_Attache_Poutre_Poteau_Aile(ByRef att As Calcul_Attaches_Planchers.t_At3_don,
                                           ByVal aff_nota As Short,
                                           ByRef radian As Single,
                                           ByVal AfAxePou As Short, ByVal AfAxePot As Short,
                                           ByRef aff_att_txtrv As Short,
                                           ByRef res As Calcul_Attaches_Planchers.t_Att3_res)


        Dim x, H2 As Single
        Dim yv, y0, y1 As Single
        Dim xv, y2, y3, XL As Single
        Dim yvCoupeNette, xvCoupeNette As Single
        Dim iCUT, i As Short
        Dim Pen As t_trait

        Dim P_pro As Tprof = att.P_SEC.pro
        Dim S_pro As Tprof = att.S_sec.pro
        Dim C_pro As Tprof = att.C_Sec.pro
        Dim Esp As Single

        Pen = BL03_Pen_Bar1(att, res)

        With P_pro
            x = .tw
            H2 = x / 2
        End With

        ' interl is set from VueAtt_Nota_Interligne before any drawing call, so the notes use the
        ' current line spacing.
        interl = VueAtt_Nota_Interligne

        A8_InitGraph(S_pro, P_pro)
        If Not NoZoomAuto Then
            BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        End If
        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)

        Gangle(30)

        If AffVueAtt_PouPot_elev Then

            A8_VueElevation(att, aff_nota, AfAxePou, AfAxePot, aff_att_txtrv, res, P_pro, Pen, iCUT,
                            xvCoupeNette, H2, y1, yv, xv, y0, XL, i)

        End If

        If AffVueAtt_PouPot_Dessus Then

            A8_VueDessus(y2, y3, att, radian, AfAxePou, AfAxePot, res, P_pro, Pen)

        End If

        If AffVueAtt_PouPot_Cote Then

            A8_VueCote(att, radian, AfAxePou, res, P_pro, Pen, iCUT, xvCoupeNette, H2, y1, yv, xv, y0, XL, i)

        End If

    End Sub

    ''' <summary>
    ''' Lays out the three views for the flange connection. The elevation sits at the origin, and
    ''' the top view sits below it, separated by the elevation's lower extent, DyEntreVue and its
    ''' own upper extent. The side view sits to the right, separated by DxEntreVue, with its
    ''' half-width equal to the larger flange width. Only displayed views contribute to the zoom
    ''' bounds.
    ''' </summary>
    Sub A8_InitGraph(ByRef S_pro As Tprof, ByRef P_pro As Tprof)

        With VueElev

            .X = 0
            .Y = 0
            .dxg = P_pro.h
            .DxD = P_pro.h + S_pro.h
            .DyInf = S_pro.h * 1.5
            .DySup = S_pro.h * 0.5

        End With

        VueDessus.dxg = VueElev.dxg
        VueDessus.DxD = VueElev.DxD
        VueDessus.DyInf = CSng(maxi(P_pro.b, S_pro.b))
        VueDessus.DySup = VueDessus.DyInf
        VueDessus.Y = VueElev.Y - VueElev.DyInf - DyEntreVue - VueDessus.DySup
        VueDessus.X = 0


        VueCote.DxD = VueDessus.DyInf
        VueCote.dxg = VueCote.DxD
        VueCote.X = VueElev.X + VueElev.DxD + DxEntreVue + VueCote.dxg
        VueCote.Y = VueElev.Y
        VueCote.DyInf = VueElev.DyInf
        VueCote.DySup = VueElev.DySup

        RC_Xmax = -10000
        RC_Xmin = 10000
        RC_Ymax = -10000
        RC_Ymin = 10000

        If AffVueAtt_PouPot_elev Then
            MaxiVue(VueElev)
        End If

        If AffVueAtt_PouPot_Cote Then
            MaxiVue(VueCote)
        End If

        If AffVueAtt_PouPot_Dessus Then
            MaxiVue(VueDessus)
        End If

    End Sub
    ''' <summary>
    ''' Top view: the supporting section is drawn by Rforme centred on the view origin and turned 90
    ''' degrees. The supported profile starts at the flange face xv + P_pro.h / 2 with its angle
    ''' rotated by a further quarter turn. xv and yv return the view origin to the caller.
    ''' </summary>
    Sub A8_VueDessus(ByRef yv As Single, ByRef xv As Single,
                     ByRef att As Calcul_Attaches_Planchers.t_At3_don,
                     ByRef radian As Single, ByRef AfAxePou As Short, ByRef AfAxePot As Short,
                     ByRef res As Calcul_Attaches_Planchers.t_Att3_res, ByRef P_pro As Tprof, ByRef P_pen As t_trait)

        xv = VueDessus.X
        yv = VueDessus.Y

        Gtrait(P_pen)
        glorg(e_lorg.mil_milieu)
        gmove(xv, yv)
        gldir(90)
        Rforme(P_pro, False)

        If AfAxePot Then
            Gtrait(PouAxe_draw)
            GDrawStyle_Axe()
            GLine(xv, yv + P_pro.b, xv, yv - P_pro.b)
            GDrawStyle(e_drawstyle.plein)
        End If

        DessinSoliveDessus(att, 1, xv + P_pro.h / 2, yv, radian + pi / 2, AfAxePou, res)

    End Sub
    ''' <summary>
    ''' Side view: two vertical lines at plus and minus half the supporting flange width span the
    ''' view's full height, then the supported profile is drawn. A selected cut 1 to 5 is placed on
    ''' the view axis at mid-height of the supported profile.
    ''' </summary>
    Sub A8_VueCote(ByRef att As Calcul_Attaches_Planchers.t_At3_don,
                   ByRef radian As Single,
                   ByRef AfAxePou As Short,
                   ByRef res As Calcul_Attaches_Planchers.t_Att3_res,
                   ByRef P_pro As Tprof,
                   ByRef P_pen As t_trait,
                   ByRef iCUT As Short,
                   ByRef xvCoupeNette As Single,
                   ByRef H2 As Single, ByRef y1 As Single, ByRef yv As Single, ByRef xv As Single,
                   ByRef y0 As Single, ByRef X As Single, ByRef i As Short)

        xv = VueCote.X
        yv = VueCote.Y
        y0 = VueCote.Y - VueCote.DyInf
        y1 = VueCote.Y + VueCote.DySup

        Gtrait(P_pen)

        H2 = P_pro.b / 2

        For i = -1 To 1 Step 2

            X = xv + H2 * i
            GLine(X, y0, X, y1)

        Next

        DessinSoliveCote(att, 1, xv, yv, radian, AfAxePou, res)

        Select Case A03_coupe_nuCoupe

            Case 1 To 5

                xvCoupeNette = xv
                iCUT = A03_coupe_nuCoupe
                With A03_CoupeNette(iCUT)
                    G_plaPRS(.npla, .pla, xvCoupeNette, yv - att.S_sec.pro.h / 2)
                End With

        End Select

    End Sub
    ''' <summary>
    ''' Elevation: the outer faces of the supporting profile are drawn at plus and minus h / 2 and
    ''' the inner flange faces one tf further in, all spanning the view height. H2 ends up at the
    ''' inner face value.
    ''' </summary>
    Sub A8_VueElevation(ByRef att As Calcul_Attaches_Planchers.t_At3_don,
                        ByRef aff_nota As Short,
                        ByRef AfAxePou As Short,
                        ByRef AfAxePot As Short,
                        ByRef aff_att_txtrv As Short,
                        ByRef res As Calcul_Attaches_Planchers.t_Att3_res,
                        ByRef P_pro As Tprof,
                        ByRef P_pen As t_trait,
                        ByRef iCUT As Short,
                        ByRef xvCoupeNette As Single,
                        ByRef H2 As Single, ByRef y1 As Single, ByRef yv As Single, ByRef xv As Single,
                        ByRef y0 As Single, ByRef X As Single, ByRef i As Short)

        xv = VueElev.X
        yv = VueElev.Y

        y0 = VueElev.Y - VueElev.DyInf
        y1 = VueElev.Y + VueElev.DySup

        Gtrait(P_pen)

        H2 = P_pro.h / 2

        For i = -1 To 1 Step 2

            X = xv + H2 * i
            GLine(X, y0, X, y1)

        Next

        H2 = H2 - P_pro.tf
        For i = -1 To 1 Step 2

            X = xv + H2 * i
            GLine(X, y0, X, y1)

        Next
        Dim yCN As Single


        Select Case A03_Elev_nuCoupe

            Case 1 To 5

                ' A single cut is placed 0.2 beyond the outer face; choice 6 spreads all five at
                ' 0.25, 0.40, 0.55, 0.70 and 0.85 beyond it.
                xvCoupeNette = xv + 0.2 + P_pro.h / 2
                iCUT = A03_Elev_nuCoupe
                With A03_CoupeNette(iCUT)
                    yCN = yv - att.S_sec.pro.h / 2
                    G_plaPRS(.npla, .pla, xvCoupeNette, yCN)
                End With

            Case Is = 6

                For iCUT = 1 To 5

                    xvCoupeNette = xv + 0.1 + 0.15 * iCUT + P_pro.h / 2

                    With A03_CoupeNette(iCUT)
                        yCN = yv - att.S_sec.pro.h / 2
                        G_plaPRS(.npla, .pla, xvCoupeNette, yCN)
                    End With

                Next iCUT

        End Select


        If AfAxePot Then
            PEN_set(penAXE, False, False)
            GLine(xv, y0, xv, y1)
            GDrawStyle(e_drawstyle.plein)
        End If

        ' The supported profile is drawn from xv + (h - tw) / 2 relative to the supporting axis.
        DessinSoliveElev(att, 1, xv + (P_pro.h - P_pro.tw) / 2, yv, AfAxePou, aff_nota, aff_att_txtrv, res)

        ' ------Libellé du profilé porteur en élévation
        If Not CMN_PTQ_ATT.OptAffAtt(e_typatt.Sol_Attache).Elev_NomSec_P Then Exit Sub

        ' This label must stay last, because the option test above leaves the routine early when
        ' the label is turned off. The label is written upward from the bottom of the left outer
        ' face.
        Gcsize(5 * VueAtt_Prof_csize, 0.6)
        glorg(e_lorg.inf_gauche)
        gldir(90)
        gmove(xv - P_pro.h / 2, y0)
        glabel(LibelléSection(att.P_SEC, False, 1, 1000))

    End Sub
    ''' <summary>
    ''' Draws a supported profile attached to the web of the supporting member, with its own inline
    ''' view layout instead of A8_InitGraph. The top view sits directly under the elevation without
    ''' the DyEntreVue gap, and the side view's half-width is the larger of the supporting b and h.
    ''' The layout must again precede Gshow and the drawing.
    ''' </summary>
    Sub VuePlan_Attache_Poutre_Poteau_Ame(ByRef att As Calcul_Attaches_Planchers.t_At3_don,
                                          ByRef radian As Single,
                                          ByVal AfAxePou As Short, ByVal AfAxePot As Short,
                                          ByVal aff_nota As Short, ByRef aff_att_txtrv As Short, ByRef res As Calcul_Attaches_Planchers.t_Att3_res)
        Dim x, H2 As Single
        Dim y1 As Single
        Dim yv, y0 As Single

        Dim y4 As Single
        Dim y5 As Single
        Dim xv As Single
        Dim y2 As Single
        Dim y3 As Single
        Dim XL As Single
        Dim nom As String
        Dim j As String
        Dim f As String
        Dim cod As String
        Dim ViseCouvre As Short
        Dim i As Short
        Dim iCUT As Short
        Dim xvCoupeNette, yvCoupeNette As Single
        Dim Pen As t_trait
        Dim P_axe As t_trait
        Dim P_pro As Tprof
        Dim P_bou As Calcul_Attaches_Planchers.t_bou_att
        Dim S_pro As Tprof
        Dim S_int As Tprof
        Dim Esp As Single
        Dim C_pro As Tprof
        Dim lh As Single

        Dim texte(10) As String

        P_pro = att.P_SEC.pro
        P_bou = att.P_BOU
        S_pro = att.S_sec.pro
        C_pro = att.C_Sec.pro


        Pen = BL03_Pen_Bar1(att, res)

        interl = VueAtt_Nota_Interligne

        With VueElev

            .X = 0
            .Y = 0
            .dxg = P_pro.h
            .DxD = VueElev.dxg
            ' The elevation reaches S_pro.h + S_pro.b below the origin and S_pro.b above it,
            ' leaving room for the supported profile and its flange.
            .DyInf = S_pro.h + S_pro.b
            .DySup = S_pro.b

        End With

        With VueDessus

            .dxg = VueElev.dxg
            .DxD = VueElev.DxD
            .DyInf = P_pro.h
            .DySup = P_pro.h
            .Y = VueElev.Y - VueElev.DyInf - VueDessus.DySup
            .X = 0

        End With

        VueCote.DxD = maxi(P_pro.b, P_pro.h) / 2
        VueCote.dxg = VueCote.DxD
        VueCote.X = VueElev.X + VueElev.DxD + DxEntreVue + VueCote.dxg
        VueCote.Y = VueElev.Y
        VueCote.DyInf = VueElev.DyInf
        VueCote.DySup = VueElev.DySup

        RC_Xmax = -10000
        RC_Xmin = 10000
        RC_Ymax = -10000
        RC_Ymin = 10000

        If AffVueAtt_PouPot_elev Then
            MaxiVue(VueElev)
        End If

        If AffVueAtt_PouPot_Cote Then
            MaxiVue(VueCote)
        End If

        If AffVueAtt_PouPot_Dessus Then
            MaxiVue(VueDessus)
        End If

        If Not NoZoomAuto Then
            BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        End If
        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)

        With P_pro
            x = .tw
            H2 = x / 2
        End With

        Gangle(30)

        If AffVueAtt_PouPot_elev Then

            y1 = VueElev.Y + VueElev.DySup
            y0 = VueElev.Y - VueElev.DyInf
            xv = VueElev.X
            yv = VueElev.Y

            H2 = P_pro.b / 2
            Gtrait(Pen)
            x = xv - H2
            GLine(x, y0, x, y1)
            x = xv + H2
            ' The right flange edge is left open between yv - S_pro.h and yv, where the supported
            ' profile enters between the flanges.
            GLine(x, y0, x, yv - S_pro.h)
            GLine(x, yv, x, y1)

            H2 = P_pro.tw / 2
            For i = -1 To 1 Step 2

                x = xv + H2 * i
                GLine(x, y0, x, y1)

            Next

            If AfAxePot Then
                Gtrait(PouAxe_draw)
                GDrawStyle_Axe()
                GLine(xv, y0, xv, y1)
                GDrawStyle(e_drawstyle.plein)
            End If

            DessinSoliveElev(att, 1, xv, yv, AfAxePou, aff_nota, aff_att_txtrv, res)

            ' ------Libellé du profilé porteur en élévation
            If CMN_PTQ_ATT.OptAffAtt(e_typatt.Sol_Attache).Elev_NomSec_P Then
                Gcsize(5 * VueAtt_Prof_csize, 0.6)
                glorg(e_lorg.inf_gauche)
                gldir(90)
                gmove(xv - P_pro.b / 2, y0)
                glabel(LibelléSection(att.P_SEC, False, 1, 1000))
            End If
        End If

        If AffVueAtt_PouPot_Dessus Then

            xv = VueDessus.X
            yv = VueDessus.Y

            Gtrait(Pen)
            glorg(e_lorg.mil_milieu)
            gmove(xv, yv)
            gldir(0)
            ' Here the section is drawn unrotated and the supported profile starts at the web face
            ' xv + tw / 2, with radian used as given.
            Rforme(P_pro, False)

            DessinSoliveDessus(att, 1, xv + P_pro.tw / 2, yv, radian, AfAxePou, res)

        End If

        If AffVueAtt_PouPot_Cote Then

            xv = VueCote.X
            yv = VueCote.Y
            y0 = VueCote.Y - VueCote.DyInf
            y1 = VueCote.Y + VueCote.DySup

            Gtrait(Pen)

            H2 = P_pro.h / 2
            For i = -1 To 1 Step 2

                x = xv + H2 * i
                GLine(x, y0, x, y1)

            Next
            ' Side view shows the supporting profile's outer faces at plus and minus h / 2 and its
            ' inner flange faces one tf inside.
            H2 = P_pro.h / 2 - P_pro.tf
            For i = -1 To 1 Step 2

                x = xv + H2 * i
                GLine(x, y0, x, y1)

            Next
            If AfAxePot Then
                GDrawStyle_Axe()
                Gtrait(PouAxe_draw)
                GLine(xv, y0, xv, y1)
                GDrawStyle(e_drawstyle.plein)
            End If


            ' Here the selected cut is drawn before the supported profile, whereas A8_VueCote
            ' draws it after.
            Select Case A03_coupe_nuCoupe

                Case 1 To 5

                    With A03_CoupeNette(A03_coupe_nuCoupe)
                        G_plaPRS(.npla, .pla, xv, yv - att.S_sec.pro.h / 2)
                    End With

            End Select

            DessinSoliveCote(att, 1, xv, yv, radian, AfAxePou, res)

        End If

    End Sub


End Module
