' Draws the elevation of a welded tube joint: one primary bar and its diagonals, each with its
' axis, outline lines, optional folded sections, labels and a colour change when the utilisation
' ratio exceeds 1. BL11_graph is the entry point. It first calls BL11_ini_Plntrv_diags, which
' fills the module-level geometry (axes, lengths, side signs, dx_deb offsets, eccentricity). The
' drawing routines, BL11_limStr and calculRecouvrement then read that shared state, so that
' initialisation must run before them. BL11_limStr computes the zoom frame from the same axes, and
' calculRecouvrement derives the overlap of two diagonals on the primary face.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module BL11_Module_AttTUBE_Soudés

    ''' <summary>
    ''' Primary bar angle in radians, set from Att11.prim_angle and used for the cos/sin rotations
    ''' in BL11_graph_diag.
    ''' </summary>
    Private p_ang_rad As Single
    ''' <summary>
    ''' Common origin (0,0) where the primary reference axis and every diagonal axis start.
    ''' </summary>
    Private pEpure As Math2d.point2D
    ''' <summary>
    ''' Drawn primary axis; it starts 2*h_max behind the origin, so the primary extends on both
    ''' sides of the joint point.
    ''' </summary>
    Private l_axe As Math2d.t_line2d
    ''' <summary>
    ''' Short segment from the origin along the primary angle; it defines the working plane through
    ''' Math2d.PlnTrv_2pt.
    ''' </summary>
    Private LP_axe As Math2d.t_line2d 'resultante / l_axe
    ''' <summary>
    ''' Per-diagonal drawing length, indexed 1..nbdiag and always 2*h_max; like the other
    ''' per-diagonal arrays it is not resized here, so it must already hold nbdiag entries.
    ''' </summary>
    Private lng_bar() As Single
    ''' <summary>
    ''' Largest section height among the primary and all diagonals; it scales every axis length and
    ''' the zoom frame.
    ''' </summary>
    Private h_max As Single
    ''' <summary>
    ''' Diagonal axes in global coordinates, starting at pEpure.
    ''' </summary>
    Private LD_axe() As Math2d.t_line2d
    ''' <summary>
    ''' Same axes with the far end converted into working-plane coordinates; only its y sign is
    ''' used, to tell which side of the primary the diagonal lies on.
    ''' </summary>
    Private LD_axe_trv() As Math2d.t_line2d
    Private ang_diag_prim() As Single
    Private ang_diag_global() As Single
    ''' <summary>
    ''' Side of each diagonal relative to the primary: -1, 0 or +1 from the sign of the
    ''' working-plane y.
    ''' </summary>
    Private sgn_yl() As Short
    ''' <summary>
    ''' Signed half-dimension of the primary on the side of each diagonal; it drives dx_deb and the
    ''' LP_mat line.
    ''' </summary>
    Private yl_mat() As Single
    Private LP_mat As Math2d.t_line2d


    ''' <summary>
    ''' Pipeline: reset options, compute geometry, init the device, draw title block or messages,
    ''' set zoom, then draw primary, diagonals, folded sections and the primary label in that order;
    ''' later steps rely on sg_elP and sgn_yl filled earlier.
    ''' </summary>
    Public Sub BL11_graph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")

        'affichage graphique de l'attache

        Call ini_OA()

        Dim a As Single

        Dim i As Short
        Dim nseg_sec_P As Short
        Dim sg_elP() As Single
        Dim nsegsec_ret2 As Short
        Dim sg_ret2() As Single
        Dim LP As Math2d.t_line2d
        Dim ruine As Single
        Dim ruineMax As Boolean
        Dim l As String
        Dim psecrab As Math2d.point2D

        ' A maximum ratio above 1 switches the primary axis, outlines and label to the failure
        ' colour.
        ruine = Att11.ResRuineMemb.txMAX '!tx max
        ruineMax = (ruine > 1) '!tx > 1 -> la barre est en ruine

        Call BL11_ini_Plntrv_diags()

        Call GRAPH.Ginit(qtyp, qfic)
        If qtyp = GRAPH.e_Periph_graph.ecran Then
            Call GRAPH.Gclear()
        End If

        Call GRAPH.LicenseEDU_GraphicMSG()

        Call GRAPH.Gdegre() 'angleen degres
        ' Only refreshes h_max and lng_bar here; the returned half-dimension in a is not used
        ' afterwards.
        Call BL11_cal_lng_bar(a)
        ' The ratio is passed as a rounded percentage, e.g. txtrv 0.874 gives 87; the second
        ' argument is True only when no error is recorded.
        Call MsgAssOK(Math.Round(Att11.txtrv * 100), Att11.nberr = 0)

        GRAPH.G_Gzon = False
        ' Math.Abs makes negative device codes behave like positive ones, so DXF output skips
        ' title blocks and messages either way.
        If Math.Abs(qtyp) <> GRAPH.e_Periph_graph.fic_dxf Then
            Select Case template.Aff_Tpl(template.nutpl)
            Case 2
                Call template.TPL_draw(qtyp)
            Case 1
                Call MLcartouche(qtyp)
            Case 0
                Call GRAPH.Aff_Titre_Graphique(qtyp)
            End Select
            If template.Aff_Tpl(template.nutpl) <> 2 Then
                'affichage messages-erreurs
                Call GRAPH.Gpoint(0, 99)
                Call GRAPH.glorg(CONSTANT.e_lorg.sup_gauche)
                Call GRAPH.FNT_set(COMMUN.fntNOTA)
                ' Error list and notes are exclusive: errors win when the option allows them and
                ' at least one exists; notes are drawn only otherwise.
                If OA.Aff_NbErr > 0 And Att11.nberr > 0 Then Call BL11_Graph_LstErr() Else If OA.notas Then Call BL11_Graph_Notas()
            End If
        End If

        If Not NoZoomAuto Then BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Call GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Call GRAPH.Gcsize(8 * taille, 0.6)

        If ruineMax Then Call GRAPH.GColRuin()


        'afficher l'axe
        ReDim sg_elP(0 To 10) : ReDim sg_ret2(0 To 10)
        If OA.Axe And OA.Elev_Axe_P Then
            Call GRAPH.PEN_set(COMMUN.penAXE, ruineMax, False)
            Call GRAPH.GlineL(l_axe)
            Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If

        'La section + ame si double T tournée
        If Not ruineMax Then Call GRAPH.Gtrait(BL_GRAPH.BarTrait)
        Dim ttyp As Short
        ttyp = Att11.P_SEC.pro.typ
        If Att11.P_SEC.pro.typ = METAL.e_SectionForm.I And Att11.P_tourne Then ttyp = METAL.e_SectionForm.O
        Call GRAPH.SecCst_Elev(ttyp, Att11.P_SEC.pro, nseg_sec_P, sg_elP, OA.ElevP_LigneCaché, nsegsec_ret2, sg_ret2, False)
        'affichage du montage primaire
        If OA.Elev_mskBAR_P = False Then
            Call GRAPH.Gtrait(BL_GRAPH.BarTrait)
            For i = 1 To nseg_sec_P
                ' Each visible outline of the primary is the axis shifted sideways by the offset
                ' returned in sg_elP.
                LP = Math2d.Parall_Line2d_Line2d(l_axe, sg_elP(i))
                Call GRAPH.GlineL(LP)
            Next i

            If OA.ElevP_LigneCaché Then
                Call GRAPH.GDrawWidth1()
                Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.Tiret)
                For i = 1 To nsegsec_ret2
                    LP = Math2d.Parall_Line2d_Line2d(l_axe, sg_ret2(i))
                    Call GRAPH.GlineL(LP)
                Next i
                Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
            End If
        End If

        For i = 1 To Att11.nbdiag
            Call BL11_graph_diag(i)
        Next i

        '!Afficher les sections rabattues dans le plan de l'écran
        If OA.Elev_AffSec_P Then
            ' Folded section centre sits beyond the end of the axis by 0.1 plus half the section
            ' width b.
            psecrab = Math2d.Point_axelocal_2pt(l_axe.fin, l_axe.Deb, -(0.1 + Att11.P_SEC.pro.b / 2), 0)
            Call Sec_rabattue(psecrab, Att11.P_SEC.pro, Att11.prim_angle, False, ruine)

            For i = 1 To Att11.nbdiag
                ' Each diagonal's cut outline is drawn over the primary folded section, using the
                ' same centre and rotation.
                Call BL11_graph_diag_coupe(psecrab, i, Att11.prim_angle)
            Next i
        End If

        '  affichage des libellés pour l'élévation primaire / secondaire(s)
        '    d'abord le libellé primaire
        Dim attache_gauche As Boolean
        ' The label goes on the outer line opposite the first diagonal: the last outline with a
        ' lower-left origin when that diagonal is on the negative side, otherwise the first
        ' outline with an upper-left origin. This needs at least one diagonal.
        attache_gauche = (sgn_yl(1) < 0)
        If attache_gauche Then
            LP = Math2d.Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, sg_elP(nseg_sec_P))
            Call GRAPH.glorg(CONSTANT.e_lorg.inf_gauche)
        Else
            LP = Math2d.Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, sg_elP(1))
            Call GRAPH.glorg(CONSTANT.e_lorg.sup_gauche)
        End If
        Call GRAPH.GmoveP(LP.Deb)

        Call GRAPH.gldir(Att11.prim_angle)
        l = ""

        If OA.Elev_NomSec_P Then l = METAL.LibelléSection(Att11.P_SEC, False, 1, 1000, False, -1)
        ' The ratio text is appended only for a positive ratio, so an unloaded bar gets only its
        ' section name.
        If Not OA.Elev_MskTX_P And ruine > 0 Then l = l & " tx=" & RTF_module.Format_TX(Att11.ResRuineMemb.txMAX, False)

        ' For strings, l > "" is True only when text was built, so nothing is drawn for an empty
        ' label.
        If l > "" Then
            Call GRAPH.Gtrait(BL_GRAPH.TxtTrait)
            If ruineMax Then Call GRAPH.GColRuin()
            Call GRAPH.glabel(l)
        End If

        'fin de l'affichage graphique
        If qtyp <> GRAPH.e_Periph_graph.ecran Then
            Call GRAPH.galpha()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: lengths first, then the primary axes and working plane, then the diagonal
    ''' axes (built with the dx_deb still held from before), and dx_deb is recomputed only at the
    ''' end.
    ''' </summary>
    Private Sub BL11_ini_Plntrv_diags()
        '  Effectue les différents calculs pour initialiser l'attache

        Dim diaglng As Single
        Dim ang_diag As Single
        Dim nud As Short
        Dim d As Single
        Dim yMin As Single, ymax As Single

        ' diaglng receives half of the primary dimension on the joint side (h, or tw for a rotated
        ' I); it stays 0 for other section types.
        Call BL11_cal_lng_bar(diaglng)

        '  angle (en radian)
        p_ang_rad = Math2d.D2R(Att11.prim_angle)
        '  point extrémité de la barre primaire / repere cartesien
        pEpure = Math2d.xy2p(0, 0)
        '  épure primaire
        LP_axe.Deb = pEpure
        ' The reference segment length is Math2d.mini of 2*h_max and 0.1.
        LP_axe.fin = Math2d.Pt_add_pol(pEpure, Math2d.mini(2 * h_max, 0.1), Att11.prim_angle, False)
        '!Axe de la barre primaire
        l_axe.Deb = Math2d.Pt_add_pol(pEpure, -2 * h_max, Att11.prim_angle, False)
        l_axe.fin = Math2d.Point_axelocal_2pt(LP_axe.fin, l_axe.Deb, -Math2d.mini(2 * h_max, 0.2), 0)

        '  plan_type de travail ! xy
        Call Math2d.PlnTrv_2pt(LP_axe.Deb, LP_axe.fin)
        COMMUN.plntrv_type = COMMUN.e_plntrv.xy

        yMin = 999 : ymax = -999 '!valeurs extrêmes en y
        For nud = 1 To Att11.nbdiag
            '  angle  de la barre diagonale / barre primaire
            d = Att11.diag(nud).angle
            '  ang_diag est l' angle de la diag  / horizontale
            ang_diag = d + Att11.prim_angle

            '  épure  de la barre diagonale (2 extrémités)
            LD_axe(nud).Deb = pEpure
            ' The diagonal axis reaches lng_bar plus its current dx_deb, so its length depends on
            ' the offset computed by the previous call.
            LD_axe(nud).fin = Math2d.Pt_add_pol(pEpure, lng_bar(nud) + Att11.diag(nud).dx_deb, ang_diag, False)

            LD_axe_trv(nud).Deb = pEpure
            LD_axe_trv(nud).fin = Math2d.pt_xyg2trv(LD_axe(nud).fin, True, False)


            ang_diag_prim(nud) = Math2d.D2R(d)
            ang_diag_global(nud) = ang_diag_prim(nud) + Math2d.D2R(Att11.prim_angle)
            ' Sign of the working-plane y of the far end: positive or negative by side, and 0 when
            ' the diagonal lies along the primary.
            sgn_yl(nud) = CShort(System.Math.Sign(LD_axe_trv(nud).fin.y))
            yl_mat(nud) = diaglng * sgn_yl(nud)
        Next nud

        '!Comme ligne mat la droite yLM
        LP_mat.fin.x = 0.3 / COMMUN.uLong_Renamed
        LP_mat.Deb.x = -LP_mat.fin.x
        LP_mat.Deb.y = yl_mat(1) / COMMUN.uLong_Renamed
        LP_mat.fin.y = LP_mat.Deb.y

        '    convertir dans en général ( LP_mat = xg)
        LP_mat.Deb = Math2d.pt_trv2xyg(LP_mat.Deb, False, False)
        LP_mat.fin = Math2d.pt_trv2xyg(LP_mat.fin, False, False)

        '  excentricité
        Att11.exc = 0
        ' Eccentricity applies only to a two-diagonal joint; with one or three diagonals it is
        ' forced to 0.
        If Att11.nbdiag = 2 Then Att11.exc = Att11.exc_ini

        For nud = 1 To Att11.nbdiag
            BOLERO1.ang = ang_diag_prim(nud)
            If BOLERO1.ang <> 0 Then
                ' Distance along the diagonal from the origin to the primary face, shifted by the
                ' eccentricity. Example: yl_mat 0.05, exc 0 and a 45° diagonal give 0.05/0.7071 ≈
                ' 0.0707. The zero-angle branch avoids dividing by sin 0; BOLERO1.ang is
                ' overwritten as scratch.
                Att11.diag(nud).dx_deb = (yl_mat(nud) + Att11.exc) / Math.Sin(BOLERO1.ang)
            Else
                Att11.diag(nud).dx_deb = 0
            End If
        Next nud

    End Sub

    ''' <summary>
    ''' Sets h_max and lng_bar for all diagonals and returns half a primary dimension through H2.
    ''' Example: primary h 0.2 with diagonals of h 0.1 and 0.25 gives h_max 0.25 and lng_bar 0.5 for
    ''' each.
    ''' </summary>
    Private Sub BL11_cal_lng_bar(Optional ByRef H2 As Single = 0)
        'etablir le tableau lng_bar

        Dim nud As Short


        h_max = Att11.P_SEC.pro.h
        Select Case Att11.P_SEC.pro.typ
            Case METAL.e_SectionForm.K : H2 = Att11.P_SEC.pro.h 'section carrée
            Case METAL.e_SectionForm.O : H2 = Att11.P_SEC.pro.h '!diam côté principal
            Case METAL.e_SectionForm.I : H2 = IIf(Att11.P_tourne, Att11.P_SEC.pro.tw, Att11.P_SEC.pro.h) '!large | haut ame
        End Select
        H2 = H2 / 2
        For nud = 1 To Att11.nbdiag
            h_max = Math2d.maxi(h_max, Att11.diag(nud).sec.pro.h)
        Next nud
        For nud = 1 To Att11.nbdiag
            lng_bar(nud) = h_max * 2
        Next nud
    End Sub

    ''' <summary>
    ''' Draws one diagonal: axis, elevation lines, hidden wall lines, the tube-on-tube intersection
    ''' curve, a folded section and the label; it depends on LD_axe, sgn_yl and dx_deb from
    ''' BL11_ini_Plntrv_diags.
    ''' </summary>
    Private Sub BL11_graph_diag(ByRef nudiag As Short)
        'Graphique d'une diagonale

        Dim ang_g As Single
        Dim angel As Single
        Dim ang As Short
        Dim angl As Short
        Dim sg_elM(10) As Single
        Dim sg_csd(2) As Single
        Dim l_a_s As Single
        Dim x As Single
        Dim y As Single
        Dim LD As Math2d.t_line2d
        Dim LP As Math2d.t_line2d
        Dim ang_g_int As Short
        Dim h As Single
        Dim cosA As Single
        Dim sinA As Single
        Dim sinB As Single
        Dim pexcentr As Math2d.point2D
        Dim excX As Single
        Dim excY As Single
        Dim ppsec As Math2d.point2D
        Dim l As String
        Dim ruine As Single
        Dim ruineMax As Boolean
        Dim ls As Short
        Dim R As Single
        Dim r2 As Single
        Dim x0 As Single
        Dim y0 As Single
        Dim tan As Single
        Dim L0 As Single
        Dim alpha As Single


        ruine = Att11.diag(nudiag).ResRuineBarre.txMAX
        ruineMax = (ruine > 1)
        If ruineMax Then Call GRAPH.GColRuin() 'uniquement pour l'axe

        r2 = Att11.P_SEC.pro.h / 2 'h/2

        cosA = Math.Cos(p_ang_rad)
        sinA = Math.Sin(p_ang_rad)

        ' Offset perpendicular to the primary direction (cos, sin), so with exc ≠ 0 the diagonal
        ' axis is translated off the primary axis by exc.
        excX = Att11.exc * Math.Sin(p_ang_rad)
        excY = Att11.exc * Math.Cos(p_ang_rad)

        'Effort Normal
        LD = LD_axe(nudiag)
        With LD
            If Att11.exc <> 0 Then
                .Deb.x = .Deb.x + excX
                .Deb.y = .Deb.y - excY
                .fin.x = .fin.x + excX
                .fin.y = .fin.y - excY
            End If
        End With

        'Afficher le nom de la barre et l'axe de l'element
        If OA.Axe And OA.Elev_Axe_S Then
            Call GRAPH.PEN_set(COMMUN.penAXE, ruineMax, False)
            Call GRAPH.GlineL(LD)
            Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If

        '**************** ELEVATION BARRE

        'Démontage visible ?
        If OA.Elev_mskBAR_S = False Then

            Call BL_GRAPH.Lignes_Elev(Att11.diag(nudiag).sec.pro, 0, False, ls, sg_elM)

            'Mettre ruine
            If Not ruineMax Then Call GRAPH.Gtrait(BL_GRAPH.BarTrait)
            ' Highlight with width -2 only on screen, with several diagonals, for the diagonal
            ' selected in allum_nudiag.
            If allum_nudiag = nudiag AndAlso (Att11.nbdiag > 1 And GRAPH.gperiph = GRAPH.e_Periph_graph.ecran) Then Call GRAPH.GDrawWidth(-2)
            Call BL_GRAPH.Dessin_Ligne(LD.Deb, LD.fin, ls, sg_elM, True, False, Att11.diag(nudiag).dx_deb, 0, True, Att11.prim_angle, False, 0)


            '!Affichage de la limite du profil
            If OA.ElevS_LigneCaché Then
                Select Case Att11.diag(nudiag).sec.pro.typ
                    Case METAL.e_SectionForm.O, METAL.e_SectionForm.K

                        'Appliquer le fond + l'epaisseur sur le segment
                        h = Att11.barre(nudiag).epaisseur
                        ' Hidden inner wall lines are the first two outline offsets moved by the
                        ' wall thickness, drawn dashed for square and circular hollow sections
                        ' only.
                        sg_csd(1) = sg_elM(1) - h
                        sg_csd(2) = sg_elM(2) + h

                        Call GRAPH.GDrawWidth1()
                        Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.Tiret)
                        Call BL_GRAPH.Dessin_Ligne(LD.Deb, LD.fin, 2, sg_csd, True, False, Att11.diag(nudiag).dx_deb, 0, True, Att11.prim_angle, False, 0)

                        Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
                End Select
            End If
        End If

        'Si section circulaire
        If Att11.diag(nudiag).sec.pro.typ = METAL.e_SectionForm.O And Att11.P_SEC.pro.typ = METAL.e_SectionForm.O Then
            R = Att11.diag(nudiag).sec.pro.h / 2
            ' Curve only when the diagonal radius does not exceed the primary radius; this keeps
            ' r2² - y0² non-negative in the square root, since y0 never exceeds R.
            If r2 >= R Then
                ' CShort rounds the diagonal angle to whole degrees before the curve is computed.
                ang = CShort(Att11.diag(nudiag).angle)
                alpha = Math2d.D2R(ang)
                sinB = Math.Sin(alpha)
                tan = Math.Tan(alpha)
                If tan <> 0 Then
                    L0 = Att11.exc / tan
                Else
                    L0 = 0
                End If

                angl = 0
                ' 13 points, from 0° to 180° in 15° steps, trace half of the intersection outline
                ' around the diagonal.
                Do While angl <= 180
                    angel = Math2d.D2R(angl)
                    y0 = R * Math.Sin(angel)
                    x0 = Math.Sqrt(r2 * r2 - y0 * y0) * sgn_yl(nudiag)
                    If sinB <> 0 Then
                        ' Position along the primary for this point. Example: R 0.05, r2 0.1, 45°,
                        ' side +1, exc 0, at 0° gives 0.05/0.7071 + 0.1 ≈ 0.1707. A zero sine
                        ' falls back to R.
                        y = R * Math.Cos(angel) / sinB + x0 / tan + L0
                    Else
                        y = R
                    End If
                    ' Local (along-primary, across-primary) coordinates are rotated by the primary
                    ' angle into global x, y.
                    x = y * cosA - x0 * sinA
                    y = y * sinA + x0 * cosA
                    If angl = 0 Then
                        Call GRAPH.gmove(x, y)
                    Else
                        Call GRAPH.gdraw(x, y)
                    End If
                    angl = angl + 15
                Loop
            End If
        End If


        'section rabattue
        If OA.Elev_AffSec_S Then
            Select Case Att11.diag(nudiag).sec.pro.typ
                Case METAL.e_SectionForm.K
                    ' Width of the folded section across the axis: h for a rotated square section,
                    ' otherwise b; types other than K and O leave it at 0.
                    If Att11.diag(nudiag).tourne Then l_a_s = Att11.diag(nudiag).sec.pro.h Else l_a_s = Att11.diag(nudiag).sec.pro.b
                Case METAL.e_SectionForm.O : l_a_s = Att11.diag(nudiag).sec.pro.h
            End Select

            ppsec = Math2d.Point_axelocal_2pt(LD.fin, LD.Deb, -(0.1 + l_a_s / 2), 0)
            Call Sec_rabattue(ppsec, Att11.diag(nudiag).sec.pro, Att11.diag(nudiag).angle + Att11.prim_angle, Not Att11.diag(nudiag).tourne, ruine)
        End If

        ' The label anchor is the end of the first outline line, offset sg_elM(1) from the axis.
        LP = Math2d.Parall_Line2d_2pt2d(LD.Deb, LD.fin, sg_elM(1))
        pexcentr = LP.fin
        LP = Math2d.Parall_Line2d_2pt2d(LD.Deb, LD.fin, sg_elM(ls))

        'Afficher les noms de la affichage de la barre
        ang_g = Att11.diag(nudiag).angle + Att11.prim_angle
        ' Keeps text upright: angles below -89.99° turn by +180° and angles above 90° by -180°,
        ' with text origin 6 instead of 4. Example: 120° is written at -60°.
        Select Case ang_g
            Case Is < -89.99
                ang_g_int = 6
                Call GRAPH.gldir(ang_g + 180)
            Case Is > 90
                ang_g_int = 6
                Call GRAPH.gldir(ang_g - 180)
            Case Else
                ang_g_int = 4
                Call GRAPH.gldir(ang_g)
        End Select

        Call GRAPH.glorg(ang_g_int)

        Call GRAPH.GmoveP(pexcentr)

        If Not ruineMax Then Call GRAPH.Gtrait(BL_GRAPH.TxtTrait)

        l = ""

        If OA.Elev_NomSec_S Then l = METAL.LibelléSection(Att11.diag(nudiag).sec, False, 1, 1000, False, -1)
        If Not OA.Elev_MskTX_S And ruine > 0 Then l = l & " tx=" & RTF_module.Format_TX(ruine, False)
        If OA.Elev_nudiag Then l = l & " " & CStr(nudiag)
        If l > "" Then Call GRAPH.glabel(l)

    End Sub

    ''' <summary>
    ''' Builds a small contour showing where the diagonal cuts the primary, in section-local
    ''' coordinates, then moves it to p and rotates it by the primary angle.
    ''' </summary>
    Private Sub BL11_graph_diag_coupe(ByRef p As Math2d.point2D, ByRef nudiag As Short, ByVal ang_degrés As Single)
        'dessine la section de la barre diagonale
        'sur la premiere verticale apres l'intersection
        'entre la diag et l'elevation.
        Dim h As Single, H2 As Single
        Dim tx As Single
        Dim cnt As GRAPH.t_contour = New GRAPH.t_contour(0)
        Dim ang As Single
        Dim ruineMax As Boolean
        Dim ay As Single
        Dim Xs As Single, Ys As Single, Xs2 As Single, Ys2 As Single


        tx = Att11.diag(nudiag).ResRuineBarre.txMAX
        Call GRAPH.TraitTx(tx, BL_GRAPH.BarTrait, False)
        ruineMax = (tx > 1)
        ang = D2R(ang_degrés)

        H2 = Att11.P_SEC.pro.h / 2
        Select Case Att11.P_SEC.pro.typ
            Case METAL.e_SectionForm.K, METAL.e_SectionForm.I

                Select Case Att11.diag(nudiag).sec.pro.typ
                    Case METAL.e_SectionForm.K
                        If Att11.diag(nudiag).tourne Then
                            h = Att11.diag(nudiag).sec.pro.h / 2
                        Else
                            h = Att11.diag(nudiag).sec.pro.b / 2
                        End If
                    Case METAL.e_SectionForm.O : h = Att11.diag(nudiag).sec.pro.h / 2
                End Select


                ' Rectangular primary: two parallel lines at ±h, each 0.1 long outward from the
                ' face at H2 on the diagonal's side, closed by a line across the face.
                cnt.Nsegments = 3
                cnt.Lignes(1).Deb.x = -h : cnt.Lignes(1).Deb.y = H2 * sgn_yl(nudiag)
                cnt.Lignes(1).fin = cnt.Lignes(1).Deb : cnt.Lignes(1).fin.y = cnt.Lignes(1).fin.y + (0.1 * sgn_yl(nudiag))
                cnt.Lignes(2) = cnt.Lignes(1)
                cnt.Lignes(2).Deb.x = h : cnt.Lignes(2).fin.x = h
                cnt.Lignes(3).Deb = cnt.Lignes(1).Deb : cnt.Lignes(3).fin = cnt.Lignes(2).Deb


            Case METAL.e_SectionForm.O
                With Att11.diag(nudiag)
                    Xs = .sec.pro.h / 2 : Ys = H2
                    ' Diagonal wider than the primary tube: its lines run from the axis to 0.1
                    ' beyond the tube, and two short segments join ±Xs to the tube edge at ±Ys.
                    If Xs > Ys Then
                        '   h->x , h1->y
                        cnt.Nsegments = 4
                        ay = (Ys + 0.1) * sgn_yl(nudiag)
                        cnt.Lignes(1).Deb = xy2p(-Xs, 0) : cnt.Lignes(1).fin = xy2p(-Xs, ay)
                        cnt.Lignes(2).Deb = xy2p(Xs, 0) : cnt.Lignes(2).fin = xy2p(Xs, ay)
                        cnt.Lignes(3).Deb = xy2p(-Xs, 0) : cnt.Lignes(3).fin = xy2p(-Ys, 0)
                        cnt.Lignes(4).Deb = xy2p(Xs, 0) : cnt.Lignes(4).fin = xy2p(Ys, 0)
                    Else
                        '  h->y donc h1->x
                        Ys2 = Math.Sqrt(Ys * Ys - Xs * Xs) * sgn_yl(nudiag)
                        Xs2 = (Ys + 0.1) * sgn_yl(nudiag)
                        cnt.Nsegments = 2
                        cnt.Lignes(1).Deb = xy2p(-Xs, Ys2) : cnt.Lignes(1).fin = xy2p(-Xs, Xs2)
                        cnt.Lignes(2).Deb = xy2p(Xs, Ys2) : cnt.Lignes(2).fin = xy2p(Xs, Xs2)
                    End If
                End With
        End Select

        Call GRAPH.Contour_ChangeRepere(cnt, p.x, p.y, ang)
        Call GRAPH.Gcontour(cnt)
    End Sub

    ''' <summary>
    ''' Computes the drawing frame from module geometry, so it is only valid after
    ''' BL11_ini_Plntrv_diags has filled l_axe, h_max and lng_bar.
    ''' </summary>
    Public Sub BL11_limStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)

        'Fonction Valable uniquement pour l'élévation primaire

        Dim ang As Single
        Dim Nud As Short
        Dim d As Single
        Dim l As Single, c As Single
        Dim Lt As Single
        Dim ang2 As Single
        Dim x As Single, y As Single
        Dim secrab As Math2d.point2D


        l = 2 * h_max + IIf(OptAffAtt(11).Elev_AffSec_P, h_max * 3, 0)
        '  garantir un cadre de 0.2 m
        c = 0.2

        '!Minimum en x,y
        Xmin = -c
        Xmax = c
        Ymin = -c
        Ymax = c

        '  cadre sur l'axe de la barre primaire
        Call maxmin(l_axe.Deb.x, Xmax, Xmin, True)
        Call maxmin(l_axe.Deb.y, Ymax, Ymin, True)
        Call maxmin(l_axe.fin.x, Xmax, Xmin, True)
        Call maxmin(l_axe.fin.y, Ymax, Ymin, True)

        If OptAffAtt(11).Elev_AffSec_P Then
            ' Folded-section points beyond each axis end are included so the section drawn by
            ' BL11_graph stays inside the frame.
            secrab = Point_axelocal_2pt(l_axe.fin, l_axe.Deb, -(0.2 + Att11.P_SEC.pro.b), 0)
            Call maxmin(secrab.x, Xmax, Xmin, True)
            Call maxmin(secrab.y, Ymax, Ymin, True)

            secrab = Point_axelocal_2pt(l_axe.Deb, l_axe.fin, -Att11.P_SEC.pro.b, 0)
            Call maxmin(secrab.x, Xmax, Xmin, True)
            Call maxmin(secrab.y, Ymax, Ymin, True)
        End If

        ang = Att11.prim_angle
        For Nud = 1 To Att11.nbdiag
            Lt = lng_bar(Nud)
            '    Angle de la barre / horizontale
            ang2 = ang + Att11.diag(Nud).angle
            '  en radian
            ang2 = Math2d.D2R(ang2)
            ' Diagonal far ends are taken at lng_bar from the origin, without dx_deb or
            ' eccentricity.
            x = Math.Cos(ang2) * Lt
            y = Math.Sin(ang2) * Lt
            Call maxmin(x, Xmax, Xmin, True)
            Call maxmin(y, Ymax, Ymin, True)
        Next Nud
        'garantir un cadre de 0.2 m
        d = 0.2
        ' A 0.2 margin is added on every side, plus 0.5 more on the left when notes are shown.
        Xmin = Xmin - d : Xmax = Xmax + d
        Ymin = Ymin - d : Ymax = Ymax + d
        '  cas des notas
        If OptAffAtt(11).notas Then Xmin = Xmin - 0.5
    End Sub

    ''' <summary>
    ''' Needs exactly the first two diagonals, with angles taken in radians. L is the distance along
    ''' the primary face between where the two diagonal axes meet it, and each deltaX is half a
    ''' diagonal's cut length there. A negative LongRecouvrement means the cuts overlap.
    ''' </summary>
    Private Sub calculRecouvrement()

        Dim hLP As Single
        Dim hLD1 As Single
        Dim hLD2 As Single
        Dim exc As Single
        Dim alpha1 As Single
        Dim alpha2 As Single
        Dim deltaX1 As Single
        Dim deltaX2 As Single
        Dim D As Single
        Dim DeltaX As Single
        Dim L As Single

        hLP = HauteurProfil(Att11.P_SEC, False)
        hLD1 = HauteurProfil(Att11.diag(1).sec, False)
        hLD2 = HauteurProfil(Att11.diag(2).sec, False)

        exc = Att11.exc 'Excentrement / LP

        alpha1 = Att11.diag(1).AngleMembLimite
        alpha2 = Att11.diag(2).AngleMembLimite

        deltaX2 = hLD1 / (2 * Math.Sin(alpha1))
        deltaX1 = hLD2 / (2 * Math.Sin(alpha2))

        DeltaX = (hLP / 2 + exc) / Math.Tan(alpha1)
        D = (hLP / 2 + exc) / Math.Tan(alpha2)
        L = (hLP / 2 + exc) * (1 / Math.Tan(alpha1) + 1 / Math.Tan(alpha2))

        ' Example: hLP 0.2, exc 0, both angles 45°, both diagonals 0.15 high: L = 0.2 and each
        ' deltaX ≈ 0.106, so LongRecouvrement ≈ -0.012.
        Att11.LongRecouvrement = L - (deltaX2 + deltaX1)

        Dim u As Single
        u = Math.Abs(L - deltaX2 - deltaX1)

        If Att11.LongRecouvrement < 0 And deltaX2 <> 0 And deltaX1 <> 0 Then
            ' Overlap depth from the overlap length; in the example 0.012/2 = 0.006, and
            ' RecouvrRelatif ≈ 0.012/0.212 ≈ 0.057.
            Att11.HautRecouvrement = -Att11.LongRecouvrement / ((1 / Math.Tan(alpha1) + 1 / Math.Tan(alpha2)))
            Att11.RecouvrRelatif = maxi(u / (2 * deltaX2), u / (2 * deltaX1))
        Else
            ' With a gap or a zero cut length the height is 0, and RecouvrRelatif keeps its
            ' previous value.
            Att11.HautRecouvrement = 0
        End If


    End Sub

#Region "Att11"

#End Region

End Module
