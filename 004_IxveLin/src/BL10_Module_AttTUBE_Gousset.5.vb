' Draws the elevation view of one diagonal's gusset attachment: the gusset and cap plates with
' their welds, the bar as lines parallel to its axis with a label, the axis, the bolt holes with
' their dimensions, and then a cross-section of the bar placed beyond its end with welds, plates
' and hole lines. Each shape is built as a contour in a local frame whose x runs along the
' diagonal from the column axis. It is then shifted along x (exploded-view offset, gusset end) and
' only then rotated by GconSec_angle before Gcontour draws it. BL10_Graph_Diag writes the module
' fields GconSec_angle, GconSec_b, GconSec_c and GconSec_xl. GconSec_formR reads GconSec_xl and
' GconSec_angle, so it draws in the right place only after the main routine has set them for the
' current diagonal.
Imports IxveLin.GRAPH
Imports IxveLin.BL_GRAPH
Imports IxveLin.COMMUN
Imports IxveLin.METAL

Partial Module BL10_Module_AttTUBE_Gousset

    ''' <summary>
    ''' Reads the attachment record att10.diag(nudiag) and the Elev_* display flags, and emits
    ''' drawing calls only; nothing in the record is modified. Pens are reset many times below, and
    ''' chkruine is the flag that keeps a ruin colour from being overwritten by a following Gtrait
    ''' or PEN_set.
    ''' </summary>
    Private Sub BL10_Graph_Diag(ByRef nudiag As Short)
        '###################################################################################################
        'Routine de dessin de la vue en ELEVATION
        '------------------------------------------

        Dim ndiag As Integer
        Dim RepereCota As point2D
        Dim Cota As t_NewCotation
        Dim depl2IIf As Single
        Dim point_0_Frivet As point2D
        Dim point_1_Frivet As point2D
        Dim point_2_Frivet As point2D
        Dim ligne() As String
        Dim CNsec() As Single
        Dim CNsecCach() As Single
        Dim CNsecMax As Short
        Dim CNsecMin As Short
        Dim DiagoN As t_line2d
        Dim i As Short
        Dim cotationPtA_2 As point2D
        Dim cot_Ptpol() As point2D
        Dim xk As Single
        Dim yk As Single
        Dim depl4 As Single
        Dim depl5 As Single
        Dim csize0 As Single
        Dim cote_xmin As Single
        Dim cot_A As point2D
        Dim orgTxt As Short
        Dim lincep As Integer
        Dim l_linreel As Integer
        Dim lin As Integer
        Dim Bardg As Single
        Dim chkruine As Boolean
        Dim GchpDiag As t10_GChp
        Dim libel As String
        Dim cmmprf_b, cmmprf_h As Single
        Dim GouSec_ptsrp, GouSec_ptspe, GouSec_ptssp, GouSec_ptsru, GouSec_ptsq, GouSec_demiEp As Single
        Dim GouBou_ptspds, GouBou_Diam_trou As Single
        Dim d_haut, depl1, depl3, Decalg As Single
        Dim Diago, DiagoPa As t_line2d
        Dim linreel As Integer
        Dim cNX As Short

        '-Dimension de la police des textes'
        Call GCsizeTXT(0)
        ' Dimension points are stored from index 1; index 0 is never used. The longest chain, the
        ' hole columns plus the gusset start and end, needs Bou_NX + 2 entries.
        ReDim cot_Ptpol(100)
        ' One cotation object is reused for every dimension below; setFrom refills it each time
        ' before GNewCotation.
        Cota = New t_NewCotation(0)

        ' CNsec and CNsecCach receive the visible and hidden edge offsets from SecCst_Elev; the
        ' loops read them from index 1.
        ReDim ligne(5)
        ReDim CNsec(10)
        ReDim CNsecCach(10)

        ' Working copy of the diagonal index as Integer, used for most lookups into .diag.
        ndiag = nudiag


        With att10
            '-Taux de travail
            Bardg = Math.Round(.diag(ndiag).txtrv * 100)

            '-Ecriture de l'attache si celle-ci est en ruine
            chkruine = Bardg > 100
            ' chkruine is tested further down so that pen resets are skipped while the ruin state
            ' is set.
            If chkruine Then GColRuin()

            '-Gousset
            GchpDiag = .diag(ndiag).gchp
            ' The angle is stored in degrees: it is converted to radians here for the trigonometry
            ' and contour rotations, while BOLERO1.ang keeps degrees for the text-direction
            ' choice.
            GconSec_angle = .diag(ndiag).angle
            GconSec_angle = D2R(GconSec_angle)
            BOLERO1.ang = .diag(ndiag).angle

            '-Libelle
            libel = ""
            ' The label is built by appending, e.g. "diag3" then " <section name>" then "
            ' tx=103%". Without the number it starts with a space.
            If OA.Elev_nudiag Then
                libel = "diag" & CStr(ndiag)
            End If
            If OA.Elev_NomSec_S Then libel = libel _
                & " " & LibelléSection(.diag(ndiag).sec_ini, False, 1, 1000, False, -1)
            If Not OA.Elev_MskTX_S And Bardg > 0 Then libel = libel & " tx=" & Bardg & "%"

            '-Calcul geometrique/profil
            Select Case .diag(ndiag).sec.pro.typ
                Case e_SectionForm.I, e_SectionForm.K
                    cmmprf_b = .diag(ndiag).sec.pro.b
                    cmmprf_h = .diag(ndiag).sec.pro.h
                Case e_SectionForm.O
                    cmmprf_b = .diag(ndiag).sec.pro.h
                    cmmprf_h = .diag(ndiag).sec.pro.b
                    If cmmprf_h = 0 Then cmmprf_h = cmmprf_b
            End Select
            ' A rotated non-round profile swaps its extents, e.g. b = 0.1, h = 0.2 becomes b =
            ' 0.2, h = 0.1; a round tube looks the same either way.
            If .diag(ndiag).tourne And Not (.diag(ndiag).sec.pro.typ = e_SectionForm.O) Then
                Swap(cmmprf_b, cmmprf_h)
            End If

            ' Half profile height, half gusset thickness and weld leg. The leg is the throat
            ' divided by 0.7, e.g. a 0.0035 throat gives a 0.005 leg.
            GouSec_ptsrp = cmmprf_h / 2
            GouSec_ptspe = .diag(ndiag).gchp.GOU_e / 2
            GouSec_ptssp = .diag(ndiag).gchp.GOU_Asoud / 0.7
            ' For a round tube the weld stops where the line at half-plate-thickness plus weld leg
            ' cuts the circle: sqrt(r² − (e/2 + s)²). For r = 0.05, e/2 = 0.005 and s = 0.005 this
            ' is sqrt(0.0025 − 0.0001) ≈ 0.049. If the plate plus weld is as wide as the tube, the
            ' radius is used instead.
            If .diag(ndiag).sec.pro.typ = e_SectionForm.O Then
                GouSec_ptsru = (GouSec_ptsrp ^ 2) _
                    - ((GouSec_ptspe + GouSec_ptssp) ^ 2)
                If GouSec_ptsru > 0 Then
                    GouSec_ptsru = Math.Sqrt(GouSec_ptsru)
                Else
                    GouSec_ptsru = GouSec_ptsrp
                End If
            Else
                GouSec_ptsru = GouSec_ptsrp
            End If
            d_haut = 2 * cmmprf_h
            '----------------------------------
            'Décalage par rapport à l'axe radial
            depl2IIf = IIf(OA.Elev_Eclatée, OA.Elev_Eclatée_DistS, 0)
            'Décalage par rapport à l'axe du poteau
            depl1 = .diag(ndiag).gchp.dx_local

            '-Position du gousset/Semelle poteau
            If Not OA.Elev_mskPLA_S Then
                '-Gousset
                Gtrait(PlaTrait)
                ' The gusset plate's own utilisation above 1 switches to the ruin colour for its
                ' outline.
                If .diag(ndiag).gchp.SGOU_txtrv > 1 Then GColRuin()
                ' With slopes (Gou_Pen) the plate length also covers the cap thickness and the
                ' slope length Pen_L.
                If .diag(ndiag).gchp.Gou_Pen Then
                    GconSec_b = .diag(ndiag).gchp.GOU_B + .diag(ndiag).gchp.Chp_E + .diag(ndiag).gchp.Pen_L
                Else
                    GconSec_b = .diag(ndiag).gchp.GOU_B
                End If
                ' The rectangle is centred at depl1 + b/2, so along the axis it runs from depl1 to
                ' depl1 + b. Across the axis it is centred on the diagonal.
                GconSec_c = formR2Contour(GconSec_b, .diag(ndiag).gchp.GOU_H, depl1 + GconSec_b / 2, 0)
                ' The first and fourth corners are chamfered whenever Gou_Coin > 0. The other two
                ' corners are chamfered only if the plate height minus two chamfers still exceeds
                ' the cap height Chp_H, so the chamfers never cut into the cap.
                If .diag(ndiag).gchp.Gou_Coin > 0 Then
                    GconSec_c = Contour_AjChamfrein(GconSec_c, 4, .diag(ndiag).gchp.Gou_Coin, 0, 1)
                    If (.diag(ndiag).gchp.GOU_H - 2 * .diag(ndiag).gchp.Gou_Coin) > .diag(ndiag).gchp.Chp_H Then
                        GconSec_c = Contour_AjChamfrein(GconSec_c, 3, .diag(ndiag).gchp.Gou_Coin, 0, 1)
                        GconSec_c = Contour_AjChamfrein(GconSec_c, 2, .diag(ndiag).gchp.Gou_Coin, 0, 1)
                    End If
                    GconSec_c = Contour_AjChamfrein(GconSec_c, 1, .diag(ndiag).gchp.Gou_Coin, 0, 1)
                End If

                '----------------------------------------
                '-Contour du gousset décalé pour eclater
                Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                '-Et orienter selon l'angle de l'axe radial
                Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                ' The exploded shift is applied before the rotation so it runs along the diagonal;
                ' in the other order it would move the shape along the global x-axis.
                Gcontour(GconSec_c)
                '''-------------------------
                '''-Contour Critere de tri'
                '-------------------------
                If OA.Elev_WldS And .diag(ndiag).gchp.Chp_E > 0 Then
                    ' In ruin state the ruin pen is kept for the weld instead of the weld pen.
                    If Not chkruine Then PEN_set(penWLD, False, False)
                    '----------------
                    '-Ame du gousset
                    '----------------
                    GouSec_ptssp = .diag(ndiag).gchp.GOU_Asoud / 0.7
                    ' A negative width with its centre at depl1 + GOU_B − s/2 places this weld
                    ' strip just before the gusset end, against the cap. Its height is the smaller
                    ' of the gusset and cap heights.
                    GconSec_c = formR2Contour(-GouSec_ptssp,
                         mini(.diag(ndiag).gchp.GOU_H, .diag(ndiag).gchp.Chp_H),
                         depl1 + .diag(ndiag).gchp.GOU_B - GouSec_ptssp / 2, 0)
                    '----------------------------------------
                    '-Contour du gousset décalé pour eclater
                    Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                    '-Et orienter selon l'angle de l'axe radial
                    Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                    Gcontour(GconSec_c)
                End If
                ''-gousset chapeau
                If .diag(ndiag).gchp.Chp_E > 0 Then
                    If .diag(ndiag).gchp.Gou_Pen Then
                        Gtrait(PlaTrait)
                    Else
                        ' The line style depends on the ratio of minimum to actual cap thickness;
                        ' the enclosing test on Chp_E > 0 keeps this division from reaching zero.
                        Call TraitTx(.diag(ndiag).gchp.Chp_E_mini / .diag(ndiag).gchp.Chp_E, PlaTrait, False)
                    End If
                    ' The cap plate sits directly after the gusset body, centred at depl1 + GOU_B
                    ' + Chp_E/2, i.e. spanning from GOU_B to GOU_B + Chp_E past depl1.
                    GconSec_c = _
                        formR2Contour(.diag(ndiag).gchp.Chp_E, .diag(ndiag).gchp.Chp_H, _
                        depl1 + .diag(ndiag).gchp.GOU_B + .diag(ndiag).gchp.Chp_E / 2, 0)
                    '----------------------------------------
                    '-Contour du gousset décalé pour eclater
                    Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                    '-Et orienter selon l'angle de l'axe radial
                    Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                    Gcontour(GconSec_c)
                End If
            End If

            ' Far face of gusset plus cap along the diagonal. It anchors the bar lines below and
            ' is read by GconSec_formR until it is reassigned for the section view.
            GconSec_xl = _
                  depl1 + .diag(ndiag).gchp.GOU_B + .diag(ndiag).gchp.Chp_E
            '--la diagonale jusqu'au bout du gousset
            Diago.fin.x = (GconSec_xl + depl2IIf) * Math.Cos(GconSec_angle)
            Diago.fin.y = (GconSec_xl + depl2IIf) * Math.Sin(GconSec_angle)
            Diago.Deb.x = lng_bar(ndiag) * Math.Cos(GconSec_angle)
            Diago.Deb.y = lng_bar(ndiag) * Math.Sin(GconSec_angle)
            '-Dessin de l'ame du gousset dans la diagonale (critère de tri)
            If OA.Elev_WldS And Not OA.Elev_mskPLA_S Then
                If Not chkruine Then PEN_set(penWLD, False, False)
                ' The cap-to-bar weld is drawn as two short oblique segments, one above and one
                ' below. Each goes from the cap face at height ±(rp + s) to the profile edge ±rp,
                ' one leg length further along. For example, rp = 0.05 and s = 0.005 give a
                ' segment from (xl, 0.055) to (xl + 0.005, 0.05).
                If .diag(ndiag).gchp.Chp_E > 0 And Not .diag(ndiag).gchp.Gou_Pen Then
                    GouSec_ptssp = .diag(ndiag).gchp.Chp_Asoud / 0.7
                    Contour_Reset(GconSec_c)
                    '-cette ame ne peut se trouver que dans la semelle poteau'
                    GconSec_c.Nsegments = 2
                    With GconSec_c.Lignes(1)
                        .Deb.x = GconSec_xl
                        .Deb.y = GouSec_ptsrp + GouSec_ptssp
                        .fin.x = GconSec_xl + GouSec_ptssp
                        .fin.y = GouSec_ptsrp
                    End With
                    With GconSec_c.Lignes(2)
                        .Deb.x = GconSec_xl
                        .Deb.y = -GouSec_ptsrp - GouSec_ptssp
                        .fin.x = GconSec_xl + GouSec_ptssp
                        .fin.y = -GouSec_ptsrp
                    End With

                    '----------------------------------------
                    '-Contour du gousset décalé pour eclater
                    Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                    '-Et orienter selon l'angle de l'axe radial
                    Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                    Gcontour(GconSec_c)
                End If

                ' With slopes, two weld strips of thickness s are drawn above and below the tube
                ' at ±(ru + s/2). Their centre −E + (E + L)/2 relative to GconSec_xl makes each
                ' span from GconSec_xl − Chp_E to GconSec_xl + Pen_L.
                If .diag(ndiag).gchp.Gou_Pen Then
                    PEN_set(penWLD, False, False)
                    If .diag(ndiag).gchp.Pen_Sou_txtrv > 1 Then GColRuin()
                    GouSec_ptssp = .diag(ndiag).gchp.GOU_Asoud / 0.7
                    For cNY = -1 To 1 Step 2
                        GconSec_formR(.diag(ndiag).gchp.Pen_L + .diag(ndiag).gchp.Chp_E,
                                      GouSec_ptssp,
                                      -.diag(ndiag).gchp.Chp_E + (.diag(ndiag).gchp.Chp_E + .diag(ndiag).gchp.Pen_L) / 2,
                                      (GouSec_ptsru + GouSec_ptssp / 2) * cNY)
                    Next
                End If
            End If

            '----------------------------------------------------
            '-Contour des Profils: de la bar et du reforme
            '----------------------------------------------------
            If Not OA.Elev_mskBAR_S Then
                ' chkruine is reused here for the tube-to-slope check, so the earlier attachment
                ' ruin state no longer drives the bar colour.
                chkruine = .diag(ndiag).gchp.Gou_Pen And .diag(ndiag).gchp.Pen_Tub_txtrv > 1
                Dim PenInt As t_section = .diag(nudiag).sec
                Dim Tourne As Boolean = .diag(nudiag).tourne
                ' For a rotated rectangular tube b and h are exchanged in PenInt before edge
                ' offsets are computed, so the bar's side faces are shown.
                If Tourne Then
                    Select Case PenInt.pro.typ
                        Case e_SectionForm.K
                            '-dans le cas d'un tube carre ou rectangulaire'
                            '-on inverse la bar pour penetrer par le coté'
                            '-sans toucher le pied de poteau'
                            Swap(PenInt.pro.b, PenInt.pro.h)
                    End Select
                End If
                ' The loops below read CNsecMax visible offsets from CNsec and, when hidden lines
                ' are on, CNsecMin hidden offsets from CNsecCach.
                SecCst_Elev(PenInt.pro.typ, PenInt.pro, CNsecMax, CNsec, OA.ElevS_LigneCaché, CNsecMin, CNsecCach, False)

                Gtrait(BarTrait)
                If chkruine Then GColRuin()

                ' The highlighted diagonal (allum_nudiag) gets a different line width, but only on
                ' screen and only when the attachment has more than one diagonal.
                If allum_nudiag = nudiag Then
                    If att10.nbre_diag > 1 And GPeriph() = e_Periph_graph.ecran Then GDrawWidth(-2)
                End If


                ' Each edge offset gives a line parallel to Diago. The first line's start point is
                ' kept as the label anchor, and the ends of the first and last lines are joined to
                ' close the bar at the gusset side.
                For ad = 1 To CNsecMax
                    DiagoPa = Parall_Line2d_Line2d(Diago, CNsec(ad))
                    GlineL(DiagoPa)
                    If ad = 1 Then
                        point_0_Frivet = DiagoPa.Deb
                        point_1_Frivet = DiagoPa.fin
                    End If
                    If ad = CNsecMax Then
                        point_2_Frivet = DiagoPa.fin
                    End If
                Next
                GmoveP(point_1_Frivet)
                GdrawP(point_2_Frivet)
                ' Hidden edges are drawn dashed at unit width; the style is set back to solid
                ' afterwards so later elements are not dashed.
                If OA.ElevS_LigneCaché Then
                    GDrawWidth1()
                    GDrawStyle(e_drawstyle.Tiret)
                    For ad = 1 To CNsecMin
                        Dim DiagoC As t_line2d = Parall_Line2d_Line2d(Diago, CNsecCach(ad))
                        GlineL(DiagoC)
                    Next
                    GDrawStyle(e_drawstyle.plein)
                End If

                ' Angles beyond ±90° are turned by 180° so the label is never upside down, with
                ' text origin 6 instead of 4. For example, 120° gives direction −60° and −90°
                ' gives 90°, while 45° stays as is with origin 4.
                Select Case BOLERO1.ang
                    Case Is < -89.99
                        orgTxt = 6
                        gldir(BOLERO1.ang + 180)
                    Case Is > 90
                        orgTxt = 6
                        gldir(BOLERO1.ang - 180)
                    Case Else
                        orgTxt = 4
                        gldir(BOLERO1.ang)
                End Select

                glorg(orgTxt)
                ' If the bar is in ruin, the label keeps the ruin colour rather than the text pen.
                If Not chkruine Then
                    Gtrait(TxtTrait)
                End If
                ' A string compare with "" is true for any non-empty label.
                If libel > "" Then
                    GmoveP(point_0_Frivet)
                    glabel(libel)
                End If
            End If

            ''----------------------------------------------------
            ''-Contour de l'axe de la diagonale
            ''----------------------------------------------------
            If OA.Axe And OA.Elev_Axe_S Then

                ' The axis is drawn from the local origin to the bar's far end, in the ruin colour
                ' if the bar is ruined.
                PEN_set(penAxe, chkruine, False)
                gmove(0, 0)
                GdrawP(Diago.Deb)
                GDrawStyle(e_drawstyle.plein)

            End If
            '-Gousset d'attache
            chkruine = False
            ' The bolt pen's ruin flag is the stress ratio in percent, e.g. 250/200 × 100 = 125 >
            ' 100. The test on sig > 0 prevents division by zero.
            If .BouClasse.sig > 0 Then
                PEN_set(penBOU, (.diag(ndiag).gchp.Bou_Sigma / .BouClasse.sig * 100) > 100, False)
            End If
            '-Position du trou par rapport a la semelle poteau ou le gousset
            GouBou_Diam_trou = .diag(ndiag).gchp.BouDia.DiaTrou
            ' Hole radius and the first hole column's position, Bou_Pince1 past the gusset start.
            GouSec_ptsq = GouBou_Diam_trou / 2
            GouBou_ptspds = depl1 + .diag(ndiag).gchp.Bou_Pince1

            '------Cote des distances aux trous
            '-------------------------------
            cote_xmin = GouSec_ptsq * 1.5
            ' Half-length of each axis cross arm (1.5 × hole radius), projected on the diagonal
            ' direction. Swapping xk and yk with a sign change gives the perpendicular arm.
            xk = cote_xmin * Math.Cos(GconSec_angle)
            yk = cote_xmin * Math.Sin(GconSec_angle)

            Call GCsizeTXT(0)
            '----------------------------------------------------
            '-Contour Des trous Semelle Poteau
            If Not OA.Elev_mskPLA_S Then
                ''-Point d'ancrage de la premiere file de trous percés
                DiagoN = Parall_Line2d_Line2d(Diago, .diag(ndiag).gchp.GOU_H / 2 + 0.03)
                ' Dimension points are built in polar form from the origin, at a distance along
                ' the diagonal angle.
                cot_A = xy2p(0, 0)

                i = 1
                ' The chain starts at the gusset start; one point per hole column is appended in
                ' the loop.
                cot_Ptpol(i) = Pt_add_pol(cot_A, depl1 + depl2IIf, GconSec_angle, True)
                ' Hole centres go from local (along s, across d) to global by rotation: x = s·cos
                ' − d·sin, y = s·sin + d·cos. For an angle of 90°, s = 0.1 and d = 0.05, the
                ' centre is (−0.05, 0.1).
                For cNX = 1 To .diag(ndiag).gchp.Bou_NX
                    If .diag(ndiag).gchp.Bou_NY < 2 Then
                        depl3 = 0
                    Else
                        ' Rows are Bou_dy apart, centred on the axis. With dy = 0.05
                        ' and NY = 3 they sit at −0.05, 0 and 0.05. This is reset for each column
                        ' because depl3 is advanced per row.
                        depl3 = -.diag(ndiag).gchp.Bou_dy * (.diag(ndiag).gchp.Bou_NY - 1) / 2
                        Decalg = .diag(ndiag).gchp.Bou_dy
                    End If
                    For cNY = 1 To .diag(ndiag).gchp.Bou_NY

                        ' The pen is reset for each hole, then switched to the ruin colour if the
                        ' bolt stress exceeds the bolt class limit.
                        PEN_set(penBOU, False, False)

                        If .diag(ndiag).gchp.Bou_Sigma > .BouClasse.sig Then GColRuin()
                        '---------------------------------
                        '-Dessin du trou
                        depl4 = (GouBou_ptspds + depl2IIf) * Math.Cos(GconSec_angle) _
                            - depl3 * Math.Sin(GconSec_angle)
                        depl5 = (GouBou_ptspds + depl2IIf) * Math.Sin(GconSec_angle) _
                            + depl3 * Math.Cos(GconSec_angle)
                        'Décalage par rapport à l'axe du poteau
                        '-----------------------------------------
                        If depl2IIf Then
                            If A10_Elev_SBOU_trou Then _
                            Gcercle(depl4, depl5, GouSec_ptsq)
                            '  - l'axe du trou si l'axe de l'attache est dessiné
                            If A10_Elev_SBOU_axe And OA.Axe Then
                                PEN_set(penAxe, False, False)
                                ' Two crossing strokes through the hole centre, one along the
                                ' diagonal and one perpendicular to it.
                                gmove(depl4 - xk, depl5 - yk)
                                gdraw(depl4 + xk, depl5 + yk)
                                gmove(depl4 - yk, depl5 + xk)
                                gdraw(depl4 + yk, depl5 - xk)
                            End If
                        End If

                        ' With a single row Decalg is not assigned in this block, which is
                        ' harmless because the loop runs once.
                        depl3 += Decalg
                    Next
                    ' After the loop i equals Bou_NX + 1: the gusset start plus one point per
                    ' column.
                    i += 1
                    cot_Ptpol(i) = Pt_add_pol(cot_A, GouBou_ptspds + depl2IIf, GconSec_angle, True)
                    ' Columns are Bou_dx apart along the diagonal.
                    GouBou_ptspds = GouBou_ptspds + .diag(ndiag).gchp.Bou_dx
                Next
                '''-definition de la taille de la police'
                csize0 = 4 * OA.Cota_Csize

                '-----------------------------------------------
                '-Gousset d'attache: dessin des cotes des trous
                '-----------------------------------------------
                Gcsize(csize0, 0.6)
                If OA.AffCota Then

                    If A10_Elev_SBOU_cotX Then
                        '=cotation sur l'axe x
                        '------------------
                        i += 1
                        cot_Ptpol(i) = _
                           Pt_add_pol(cot_A, depl1 + .diag(ndiag).gchp.GOU_B + depl2IIf,
                                      GconSec_angle, True)
                        ' Only the first i points of cot_Ptpol are passed; leftover entries from
                        ' earlier chains are ignored.
                        Cota.setFrom(pt_NewCotation(DiagoN.Deb, DiagoN.fin, i, cot_Ptpol))
                        GNewCotation(Cota, 0, -0.01, -1, 0.001, 0)
                    End If
                    If A10_Elev_SGOU_cotX Then
                        '=Dessin de la position longitudinale du gousset
                        '------------------------------------------------
                        DiagoN = Parall_Line2d_Line2d(Diago, -(.diag(ndiag).gchp.GOU_H / 2 + 0.03))

                        i = 1
                        cot_Ptpol(i) = _
                           Pt_add_pol(cot_A, depl1 + depl2IIf, GconSec_angle, True)

                        i += 1
                        ' The dimensioned length is GOU_B + Pen_L from the gusset start.
                        cot_Ptpol(i) = _
                           Pt_add_pol(cot_A, depl1 + .diag(ndiag).gchp.GOU_B + .diag(ndiag).gchp.Pen_L + depl2IIf,
                                      GconSec_angle, True)
                        Cota.setFrom(pt_NewCotation(DiagoN.Deb, DiagoN.fin, i, cot_Ptpol))
                        GNewCotation(Cota, 0, -0.01, -1, 0.001, 0)
                    End If
                    If A10_Elev_SGOU_cotY Then
                        'cotation de la hauteur du gousset
                        '-------------------------
                        DiagoN.Deb = Pt_add_pol(cot_A, depl1 + .diag(ndiag).gchp.GOU_B + .diag(ndiag).gchp.Pen_L + depl2IIf + 0.03,
                                                 GconSec_angle, True)
                        DiagoN.fin = Pt_add_pol(DiagoN.Deb, 0.2, GconSec_angle + Math.PI / 2, True)
                        ' Entry 3 is only the base point for the two plate edges at ±GOU_H/2; i =
                        ' 2 so it is not part of the dimension.
                        cot_Ptpol(3) = Pt_add_pol(cot_A, depl1 + .diag(ndiag).gchp.GOU_B + depl2IIf,
                                                  GconSec_angle, True)
                        i = 2
                        cot_Ptpol(1) = Pt_add_pol(cot_Ptpol(3), .diag(ndiag).gchp.GOU_H / 2, GconSec_angle - Math.PI / 2, True)
                        cot_Ptpol(2) = Pt_add_pol(cot_Ptpol(3), .diag(ndiag).gchp.GOU_H / 2, GconSec_angle + Math.PI / 2, True)
                        Cota.setFrom(pt_NewCotation(DiagoN.Deb, DiagoN.fin, i, cot_Ptpol))
                        GNewCotation(Cota, 0, -0.01, -1, 0.001, 0)
                    End If
                    If A10_Elev_SBOU_cotY Then
                        '=cotation de la position en hauteur des trous
                        '--------------------------------------------
                        DiagoN.Deb = Pt_add_pol(cot_A, depl1 + depl2IIf - 0.03,
                                                 GconSec_angle, True)
                        '....ponits extremes
                        DiagoN.fin = Pt_add_pol(DiagoN.Deb, 0.2, GconSec_angle + Math.PI / 2, True)
                        '....delimitation de la prmière file de trous.... 
                        cotationPtA_2 = Pt_add_pol(cot_A, depl1 + depl2IIf,
                                                               GconSec_angle, True)
                        i = 1
                        cot_Ptpol(1) = Pt_add_pol(cotationPtA_2, .diag(ndiag).gchp.GOU_H / 2, GconSec_angle - Math.PI / 2, True)
                        '......'
                        GouBou_ptspds = depl1 + .diag(ndiag).gchp.Bou_Pince1 + depl2IIf
                        If .diag(ndiag).gchp.Bou_NY < 2 Then
                            depl3 = 0
                        Else
                            ' Same row layout as the drawing loop, this time with the exploded
                            ' offset already inside GouBou_ptspds.
                            depl3 = -.diag(ndiag).gchp.Bou_dy * (.diag(ndiag).gchp.Bou_NY - 1) / 2
                            Decalg = .diag(ndiag).gchp.Bou_dy
                        End If

                        For cNY = 1 To .diag(ndiag).gchp.Bou_NY
                            depl4 = (GouBou_ptspds * Math.Cos(GconSec_angle) _
                                - depl3 * Math.Sin(GconSec_angle))
                            depl5 = (GouBou_ptspds * Math.Sin(GconSec_angle) _
                                + depl3 * Math.Cos(GconSec_angle))
                            i += 1
                            cot_Ptpol(i) = xy2p(depl4, depl5)
                            depl3 += Decalg
                        Next
                        '....ponits extremes
                        i += 1
                        cot_Ptpol(i) = Pt_add_pol(cotationPtA_2, .diag(ndiag).gchp.GOU_H / 2, GconSec_angle + Math.PI / 2, True)
                        Cota.setFrom(pt_NewCotation(DiagoN.Deb, DiagoN.fin, i, cot_Ptpol))
                        GNewCotation(Cota, 0, -0.01, -1, 0.001, 0)
                    End If
                End If
            End If

            '---------------------------------------------------
            '-contour le gousset d'attache sur le poteau
            '---------------------------------------------------

            If OA.Elev_AffSec_S Then
                ' The bar section is placed beyond the bar end at lng_bar + A10_D_SecDiag plus
                ' half the wider of profile and cap widths, so the section does not overlap the
                ' elevation.
                chkruine = .diag(ndiag).gchp.Gou_Pen And .diag(ndiag).gchp.Pen_Tub_txtrv > 1

                Gtrait(BarTrait)
                If chkruine Then GColRuin()

                GconSec_xl = _
                    lng_bar(ndiag) + A10_D_SecDiag + maxi(cmmprf_b, .diag(ndiag).gchp.Chp_B) / 2

                ' The section outline is chosen by profile type; a rotated profile is turned by a
                ' quarter turn about its own centre before being placed.
                With .diag(ndiag)
                    Select Case .sec.pro.typ
                        Case e_SectionForm.I
                            GconSec_c = ContourI(.sec.pro, True)
                        Case e_SectionForm.O
                            GconSec_c = ContourO(.sec.pro, True, 24)
                        Case e_SectionForm.K
                            GconSec_c = ContourK(.sec.pro, True)
                    End Select
                    '-SectionRPeri: contour du profil
                    If .tourne Then
                        Contour_ChangeRepere(GconSec_c, 0, 0, Math.PI / 2)
                    End If
                End With
                '-reperage dans la poteau
                Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)

                '--------------------------------------------
                '-Dessin du profil du poteau decalé à l'eclate
                '-Contour du profil du poteau décalé pour eclater
                Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                '-Et orienter selon l'angle de la diagonale
                Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                ' The section is translated along the local x-axis and only then rotated by the
                ' diagonal angle, so it lies on the extension of the bar.
                Gcontour(GconSec_c)

                '---------------------------
                '-Position des soudures du gousset
                '---------------------------
                chkruine = False
                If OA.Elev_WldS Then
                    '''-Gousset a pentes
                    If .diag(ndiag).gchp.Gou_Pen Then
                        PEN_set(penWLD, False, False)
                        If .diag(ndiag).gchp.Pen_Sou_txtrv > 1 Then GColRuin()
                        Contour_Reset(GconSec_c)
                        GouSec_ptssp = .diag(ndiag).gchp.GOU_Asoud / 0.7
                        '-nb lignes:
                        linreel = 0
                        GconSec_c.Nsegments = 4
                        For cNX = -1 To 1 Step 2
                            For cNY = -1 To 1 Step 2
                                linreel = linreel + 1
                                lincep = linreel

                                '---------
                                GconSec_c.Lignes(lincep).Deb.x = GouSec_ptspe * cNX
                                GconSec_c.Lignes(lincep).fin.x = (GouSec_ptspe + GouSec_ptssp) * cNX
                                GconSec_c.Lignes(lincep).Deb.y = (GouSec_ptsrp + GouSec_ptssp) * cNY
                                If .diag(nudiag).sec.pro.typ = e_SectionForm.O Then
                                    GconSec_c.Lignes(lincep).fin.y = GouSec_ptsru
                                Else
                                    GconSec_c.Lignes(lincep).fin.y = GouSec_ptsrp
                                End If

                                ' The end height is computed positive and then given the sign of
                                ' the quadrant.
                                GconSec_c.Lignes(lincep).fin.y = _
                                    GconSec_c.Lignes(lincep).fin.y * cNY
                            Next
                        Next
                        '----------------------------------------
                        '-Contour du gousset décalé pour eclater
                        Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)
                        '-Contour l'ame dans le poteau
                        '------------------------------------------
                        Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                        '-Et orienter selon l'angle de l'axe radial
                        Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                        Gcontour(GconSec_c)

                        PEN_set(penWLD, False, False)
                        '-et si il existe une epaisseur plaque chapeau
                        If .diag(ndiag).gchp.Chp_E > 0 Then
                            '-----------------------------------------
                            '-soudure entre les pattins chapeau et le
                            'corps du gousset
                            '-----------------------------------------
                            GconSec_c.Nsegments = 2
                            ' Two vertical weld lines at ±(pe + s), spanning the cap height from
                            ' GchpDiag (read before the drawing began). They overwrite the first
                            ' two segments, and the count is reduced to 2.
                            linreel = 0
                            For cNX = -1 To 1 Step 2
                                linreel = linreel + 1
                                l_linreel = linreel
                                GconSec_c.Lignes(l_linreel).Deb.x = (GouSec_ptspe + GouSec_ptssp) * cNX
                                GconSec_c.Lignes(l_linreel).Deb.y = GchpDiag.Chp_H / 2
                                GconSec_c.Lignes(l_linreel).fin.x = GconSec_c.Lignes(l_linreel).Deb.x
                                GconSec_c.Lignes(l_linreel).fin.y = -GconSec_c.Lignes(l_linreel).Deb.y
                            Next

                            '-------------------------'
                            Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)
                            '-Contour l'ame dans le poteau
                            '------------------------------------------
                            Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                            '-Et orienter selon l'angle de l'axe radial
                            Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                            Gcontour(GconSec_c)
                        End If
                    Else
                        'Diag standart: l'epaisseur soudure Chaise disparait
                        '---------------------------------------------------
                        With .diag(nudiag)
                            ' Without slopes the weld is drawn as the profile outline grown by one
                            ' leg on each side: a circle of diameter h + 2s or a (b + 2s) × (h +
                            ' 2s) rectangle. Segments are cleared so only the polygon is drawn.
                            GouSec_ptssp = .gchp.Chp_Asoud / 0.7
                            Select Case .sec.pro.typ
                                Case e_SectionForm.O
                                    GconSec_c.Nsegments = 0
                                    GconSec_c.Polygones(1).setFrom( _
                                       PolygoneO(cmmprf_h + 2 * GouSec_ptssp, 0, 0, 24))
                                    GconSec_c.Npolygones = 1
                                Case e_SectionForm.K
                                    GconSec_c.Nsegments = 0
                                    GconSec_c.Polygones(1).setFrom( _
                                        PolygoneR(cmmprf_b + 2 * GouSec_ptssp, cmmprf_h + 2 * GouSec_ptssp, 0, 0))
                                    GconSec_c.Npolygones = 1
                            End Select
                            '----------------------------------------
                            '-Contour du gousset décalé pour eclater
                            Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)
                            '-Contour l'ame dans le poteau
                            '------------------------------------------
                            Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                            '-Et orienter selon l'angle de l'axe radial
                            Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                            Gcontour(GconSec_c)
                        End With
                    End If
                End If
                '-Dessin de l'axe de l'attache
                If OA.Axe Then
                    ' chkruine was cleared just before, so the axis uses the normal axis pen. The
                    ' axis is a line through the section centre from +h to −h.
                    PEN_set(penAxe, chkruine, False)

                    Contour_Reset(GconSec_c)
                    GconSec_c.Nsegments = 1
                    With GconSec_c.Lignes(1)
                        .Deb.x = 0
                        .Deb.y = cmmprf_h
                        .fin.x = 0
                        .fin.y = -cmmprf_h
                    End With
                    '----------------------------------------
                    '-Contour du gousset décalé pour l'eclate
                    Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)
                    Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                    '-Et orienter selon l'angle de l'axe radial
                    Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                    Gcontour(GconSec_c)
                    GDrawStyle(e_drawstyle.plein)

                End If

                '-Dessin du gousset
                If Not chkruine Then Gtrait(PlaTrait)
                ' With slopes two cap plates flank the gusset. Their centres at ±(Chp_B + GOU_e)/2
                ' put their inner faces on the gusset faces ±GOU_e/2, e.g. Chp_B = 0.1 and GOU_e =
                ' 0.01 give centres ±0.055.
                If .diag(ndiag).gchp.Gou_Pen Then
                    GconSec_formR(.diag(ndiag).gchp.Chp_B,
                         .diag(ndiag).gchp.Chp_H,
                         -(.diag(ndiag).gchp.Chp_B + .diag(ndiag).gchp.GOU_e) / 2, 0)
                    GconSec_formR(.diag(ndiag).gchp.Chp_B,
                        .diag(ndiag).gchp.Chp_H,
                        (.diag(ndiag).gchp.Chp_B + .diag(ndiag).gchp.GOU_e) / 2, 0)
                Else
                    ' For a rotated bar the cap's width and height are swapped.
                    If .diag(nudiag).tourne Then
                        GconSec_formR(.diag(ndiag).gchp.Chp_H,
                           .diag(ndiag).gchp.Chp_B, 0, 0)
                    Else
                        GconSec_formR(.diag(ndiag).gchp.Chp_B,
                        .diag(ndiag).gchp.Chp_H, 0, 0)
                    End If
                End If

                '-Calcul de la largeur du gousset
                '-------------------------------
                If .diag(ndiag).gchp.Gou_Nb = 1 Or .diag(ndiag).gchp.Gou_Pen Then
                    '-----------------------------------------
                    '-Dessin des soudures du gousset / chape
                    'si elle n'existe pas
                    '-----------------------------------------
                    If OA.Elev_WldS Then
                        ' The weld around the single plate is a rectangle (GOU_e + 2s) × GOU_H; it
                        ' is skipped with slopes, whose welds were drawn above.
                        If Not .diag(ndiag).gchp.Gou_Pen Then
                            '-soudure entre le corps du gousset et le pattin chapeau
                            'et si elle existe.
                            '---------------------------------------------------------
                            If Not chkruine Then PEN_set(penWLD, False, False)
                            GouSec_ptssp = .diag(ndiag).gchp.Gou_Asoud / 0.7
                            GconSec_c.Nsegments = 0
                            GconSec_c.Polygones(1).setFrom( _
                                PolygoneR(.diag(ndiag).gchp.GOU_e + 2 * GouSec_ptssp,
                                    .diag(ndiag).gchp.GOU_H, 0, 0))
                            GconSec_c.Npolygones = 1


                            '----------------------------------------
                            '-Contour du gousset décalé pour eclater
                            Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)
                            '--------------------------------------
                            '-Contour du gousset décalé pour eclater
                            '--------------------------------------

                            Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                            '-Et orienter selon l'angle de l'axe radial
                            Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                            Gcontour(GconSec_c)
                        End If
                    End If
                    Gtrait(PlaTrait)
                    If .diag(ndiag).gchp.SGOU_txtrv > 1 Then GColRuin()
                    ' A single plate is centred on the axis; demiEp, its half thickness, bounds
                    ' the hole lines below.
                    GconSec_formR(.diag(ndiag).gchp.GOU_e, .diag(ndiag).gchp.GOU_H, 0, 0)
                    GouSec_demiEp = _
                                 .diag(ndiag).gchp.GOU_e / 2
                Else
                    ' Two plates of thickness GOU_e are spaced so that a gap of att10.GOU_e lies
                    ' between them: the centres at ±(e + g)/2 put the outer faces at ±(e + g/2),
                    ' which becomes demiEp.
                    Decalg = (.diag(ndiag).gchp.GOU_e + .GOU_e) / 2
                    GconSec_formR(.diag(ndiag).gchp.GOU_e, .diag(ndiag).gchp.GOU_H, Decalg, 0)
                    GconSec_formR(.diag(ndiag).gchp.GOU_e, .diag(ndiag).gchp.GOU_H, -Decalg, 0)
                    GouSec_demiEp = .diag(ndiag).gchp.GOU_e + .GOU_e / 2
                End If

                '-Affichage de la position des trous du gousset d'attache
                PEN_set(penBOU, False, False)
                If .diag(ndiag).gchp.Bou_Sigma > .BouClasse.sig Then GColRuin()

                'Décalage par rapport à l'axe du poteau
                If .diag(ndiag).gchp.Bou_NY < 2 Then
                    depl3 = 0
                Else
                    depl3 = -.diag(ndiag).gchp.Bou_dy * (.diag(ndiag).gchp.Bou_NY - 1) / 2
                    Decalg = .diag(ndiag).gchp.Bou_dy
                End If
                ' Polygons set earlier are dropped so only the hole lines are drawn. Each row gets
                ' two horizontal lines across the full plate thickness at row height ± hole
                ' radius, so Bou_NY = 3 gives 6 segments counted in cNX.
                GconSec_c.Npolygones = 0
                cNX = 0
                For cNY = 1 To .diag(ndiag).gchp.Bou_NY
                    For linreel = -1 To 1 Step 2
                        cNX = cNX + 1
                        lin = cNX
                        GconSec_c.Lignes(lin).Deb.x = -GouSec_demiEp
                        GconSec_c.Lignes(lin).Deb.y = depl3 + GouBou_Diam_trou / 2 * linreel
                        GconSec_c.Lignes(lin).fin.x = GouSec_demiEp
                        GconSec_c.Lignes(lin).fin.y = GconSec_c.Lignes(lin).Deb.y
                    Next
                    ' Rows step by Bou_dy from the lowest one; with one row the step is
                    ' irrelevant.
                    depl3 += Decalg
                Next
                '.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.-.
                GconSec_c.Nsegments = cNX

                '----------------------------------------
                '-Contour du gousset décalé pour eclater
                Contour_ChangeRepere(GconSec_c, GconSec_xl + depl2IIf, 0, 0)
                '-Contour le plan du gousset
                Contour_ChangeRepere(GconSec_c, depl2IIf, 0, 0)

                '-Et orienter selon l'angle de l'axe radial
                Contour_ChangeRepere(GconSec_c, 0, 0, GconSec_angle)
                Gcontour(GconSec_c)

            End If

        End With

    End Sub


    ''' <summary>
    ''' Draws a b x h rectangle centred at (X, Y) in the member's frame: shifted by GconSec_xl along
    ''' the member, then turned by GconSec_angle, as BL05 draws its gusset sections.
    ''' </summary>
    Private Sub GconSec_formR(ByVal b As Double, ByVal h As Double, Optional ByVal X As Single = 0.0#, Optional ByVal Y As Single = 0.0#)
        ' Builds the rectangle around (X, Y), moves it by the current GconSec_xl and then rotates
        ' it by GconSec_angle. The result therefore depends on which of the two GconSec_xl values
        ' BL10_Graph_Diag last assigned, and no exploded offset is added here.
        Dim d As GRAPH.t_contour = GRAPH.formR2Contour(b, h, X, Y)
        GRAPH.Contour_ChangeRepere(d, GconSec_xl, 0, 0)
        GRAPH.Contour_ChangeRepere(d, 0, 0, GconSec_angle)
        GRAPH.Gcontour(d)
    End Sub

End Module
