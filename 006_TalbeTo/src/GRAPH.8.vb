' Builds and draws chain dimensions, stores pen and font settings, edits and reads contours, and
' zooms the view. Dimensioning runs in two steps. pt_NewCotation projects points onto a line and
' drops duplicates. GNewCotation then draws grouped gap labels, calling t_rappel for each
' extension line. The loaders rely on a parse call (DecompCfgStr or DecompLineInput) filling xad
' and xai before those are read. zoom_xy, recadre and redess share the zoom window bounds and the
' NoZoomAuto flag.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module GRAPH

    Public Function pt_NewCotation(ByRef p0 As point2D, ByRef p1 As point2D, ByRef nb_pp As Short, ByRef PP() As point2D) As t_NewCotation
        'entrée : 
        '   p0,p1: sens de la cotation
        '   nb_pp : nombre de points projeté à tester (la routine est en O(nb_pp))
        '   pp : nb_pp points à tester
        'résultat :
        '   Nb : nombre de points différents de la projection sur la cotation p0-p1 des nb_pp points de pp
        '   p : projection des pp sur p0-p1 sans doublons
        '   Coordonnées locales des points de p par rapport à p0 suivant l'axe p0-p1
        '   pini: copies des points pp correspondant aux nb points projetés sur la ligne de cotation p0-p1
        Dim PtDouble As Boolean
        Dim pt As point2D
        Dim xl As Single
        Dim i, j As Short

        ' Nb is reset, then grows by one for each distinct projection; p, pini and xl are filled
        ' in step from index 1 up.
        pt_NewCotation = New t_NewCotation(0)
        pt_NewCotation.Nb = 0
        For j = 1 To nb_pp
            ' xl is cleared before each projection and then read as the point's coordinate along
            ' p0-p1, measured from p0.
            xl = 0
            pt = Point_proj_pt_2pt(p1, p0, PP(j), xl, -99999)
            'Le point projeté est t'il dèja dans le tableau pt_proj_pt_calcul ?
            PtDouble = False
            For i = 1 To pt_NewCotation.Nb
                ' Two projections count as the same point when their coordinates differ by under
                ' 0.001. For example, xl values 0, 50, 50.0005 and 120 give Nb = 3, keeping the
                ' first point at 50.
                If Math.Abs(pt_NewCotation.xl(i) - xl) < 0.001 Then
                    PtDouble = True
                    Exit For
                End If
            Next i
            'Non
            If Not PtDouble Then
                ' Entries stay in PP order, not sorted. GNewCotation measures gaps between
                ' consecutive entries, so callers must pass PP already ordered along the line.
                pt_NewCotation.Nb += 1
                pt_NewCotation.p(pt_NewCotation.Nb) = pt
                pt_NewCotation.pini(pt_NewCotation.Nb) = PP(j)
                pt_NewCotation.xl(pt_NewCotation.Nb) = xl
            End If
        Next j
    End Function

    ''' <summary>
    ''' Draws one extension line for point c.pini(ii). With t_sup it starts past the dimension line,
    ''' offset by (dx_sup, dy_sup); otherwise it starts on it at p. When DebutTraitRappel is zero it
    ''' runs down to the original point; otherwise it stops at the fixed offset (dx_inf, dy_inf)
    ''' from p.
    ''' </summary>
    Public Sub t_rappel(ByVal t_sup As Boolean, ByRef p As point2D, ByRef dx_sup As Single, ByRef dy_sup As Single, ByRef dx_inf As Single, ByRef dy_inf As Single, ByVal DebutTraitRappel As Single, ByRef c As t_NewCotation, ByVal ii As Short)
        PEN_set(penCOT, False, False)
        If t_sup Then
            gmove(p.x + dx_sup, p.y + dy_sup)
        Else
            GmoveP(p)
        End If
        If DebutTraitRappel = 0 Then
            GdrawP(c.pini(ii))
        Else
            gdraw(p.x + dx_inf, p.y + dy_inf)
        End If
    End Sub

    ''' <summary>
    ''' Needs c.Nb of at least 2, because the line direction comes from c.p(1) and c.p(2). The local
    ''' arrays hold at most 100 gaps.
    ''' </summary>
    Public Sub GNewCotation(ByRef c As t_NewCotation, Optional ByRef DepassTraitRappel As Single = 10, Optional ByRef DebutTraitRappel As Single = 0, Optional ByRef coeflong As Single = 1, Optional ByRef LngCot_Court As Single = 0, Optional ByRef LorgHoriz As Short = 0)
        Dim j, aj, nbp(100), num As Short
        Dim xs_sup, ys_sup As Single
        Dim xx, yy As Single
        Dim xl(100) As Single
        Dim n(100), alpha, calpha, salpha As Single
        Dim arr_cotation As String
        Dim p1, p2 As point2D
        Dim t_sup, t_inf As Single
        Dim nbDiffType As Short
        Dim cplt As Boolean
        alpha = angle_radian(c.p(2).x - c.p(1).x, c.p(2).y - c.p(1).y)
        salpha = Math.Sin(alpha)
        calpha = Math.Cos(alpha)
        ' (t_sup, t_inf) points opposite to the overshoot (xs_sup, ys_sup). Both are perpendicular
        ' to the line. With DebutTraitRappel = 5 and a horizontal line, the overshoot is (0,
        ' Depass) and the extension line ends at (0, -5) from the dimension line.
        If DebutTraitRappel = 0 Then
            t_sup = 0
            t_inf = 0
        Else
            t_sup = DebutTraitRappel * salpha
            t_inf = -DebutTraitRappel * calpha
        End If
        xs_sup = -DepassTraitRappel * salpha
        ys_sup = DepassTraitRappel * calpha
        For j = 1 To c.Nb - 1
            ' Gaps between consecutive projected points are rounded to 5 decimals, so equal
            ' spacings compare equal when grouped.
            xl(j) = Math.Round(Math.Abs(c.xl(j) - c.xl(j + 1)), 5)
        Next j
        ' The loop below reads this output as nbDiffType runs: run j holds nbp(j) consecutive
        ' gaps, each of length n(j).
        Condens_Dist(c.Nb - 1, xl, nbDiffType, nbp, n, LngCot_Court)
        'Gestion de l'orientation du texte de la cotation
        Select Case LorgHoriz
            Case Is < 0
                'Perpendiculaire à la cotation
                alpha = R2D(alpha) - 90
                ' Only an exact 180 degrees is folded back to 0, so a dimension drawn right to
                ' left keeps its text upright.
                If alpha = 180 Then alpha = 0
                gldir(alpha)
            Case 0
                'Parallèle à la cotation
                alpha = R2D(alpha)
                If alpha = 180 Then alpha = 0
                gldir(alpha)
            Case Else
                'Horizontal
                gldir(0)
        End Select
        p1 = c.p(1)

        '   Cas particulier 
        '   si le premier espacement est inférieur à LngCot_Court
        '   on cote uniquement cet espacement
        cplt = Not (n(1) < LngCot_Court And nbp(1) = 1)

        If LorgHoriz = 0 Then
            glorg(e_lorg.inf_milieu)
            'Cas particulier
            If Not cplt Then glorg(e_lorg.inf_gauche)
        Else
            ' A nonzero LorgHoriz also selects the text origin, by casting its absolute value to
            ' e_lorg.
            glorg(CType(System.Math.Abs(LorgHoriz), e_lorg))
        End If
        num = 1
        ' num indexes c.pini and advances once for each extension line, giving Nb lines in all.
        t_rappel(cplt, p1, xs_sup, ys_sup, t_sup, t_inf, DebutTraitRappel, c, num)
        For j = 1 To nbDiffType
            ' One gap of run j as a vector along the line. The label goes at p1 plus half the run:
            ' for example, 3 gaps of 20 on a horizontal line put it 30 units along.
            xx = n(j) * calpha
            yy = n(j) * salpha
            p2 = p1
            If coeflong < 0 Then
                ' A negative coeflong selects FormatDIM and scales by its absolute value;
                ' otherwise FormatDIS scales by coeflong.
                arr_cotation = FormatDIM(n(j) * Math.Abs(coeflong))
            Else
                arr_cotation = FormatDIS(n(j) * coeflong, e_ZeroMode.formated)
            End If
            If nbp(j) > 1 Then arr_cotation = CStr(nbp(j)) + "x" + arr_cotation
            'Si j = 1 alors premier espacement
            If j = 1 And n(1) <= LngCot_Court And nbp(1) = 1 Then
                glorg(e_lorg.inf_gauche)
            Else
                ' A short single last gap gets its label at the run's end with a right origin. A
                ' short single first gap keeps p2 at the run start with a left origin.
                If j = nbDiffType And n(nbDiffType) <= LngCot_Court And nbp(nbDiffType) = 1 Then
                    glorg(e_lorg.inf_droite)
                    P0_add(p2, xx * nbp(j), yy * nbp(j))
                Else
                    glorg(e_lorg.inf_milieu)
                    P0_add(p2, xx * nbp(j) / 2, yy * nbp(j) / 2)
                End If
            End If
            ' A nonzero LorgHoriz overrides the origin chosen above for every label.
            If LorgHoriz <> 0 Then glorg(CType(System.Math.Abs(LorgHoriz), e_lorg))
            GmoveP(p2)
            FNT_set(fntCOT)
            glabel(arr_cotation)
            For aj = 1 To nbp(j)
                num += 1
                ' Inside a repeated run only the run's last extension line gets the overshoot. The
                ' next lines clear it next to short single gaps at the first or last run.
                cplt = aj = nbp(j)
                If j = nbDiffType AndAlso aj = nbp(j) Then cplt = Not (n(j) < LngCot_Court And nbp(j) = 1)
                If j = 1 And nbp(1) = 1 And n(1) < LngCot_Court Then cplt = False
                If j = nbDiffType - 1 And nbp(nbDiffType) = 1 And n(nbDiffType) < LngCot_Court Then cplt = False
                P0_add(p1, xx, yy)
                t_rappel(cplt, p1, xs_sup, ys_sup, t_sup, t_inf, DebutTraitRappel, c, num)
            Next aj
        Next j
        'Trait de cotation supérieure
        PEN_set(penCOT, False, False)
        ' The dimension line spans the first to the last projected point, independent of the gap
        ' grouping.
        GlineP(c.p(1), c.p(c.Nb))
    End Sub

    Public Sub Cotation_SaveCfg()
        ' Sauvegarde dans le fichier de configuration de la personnalisation des cotations
        With COMMUN.FNT_tab(fntCOT)
            ' Writes colour and width separated by a space, the order Cotation_LoadCfg reads back.
            WCfgStr("MELODY", "COTATION", CStr(.Color) & " " & CStr(.Width), False)
        End With
    End Sub

    Public Sub Cotation_LoadCfg()
        With COMMUN.FNT_tab(fntCOT)
            ' Without a saved value the font keeps the colour and width FNT_TabInit gave it.
            DecompCfgStr("COTATION", CStr(.Color) & " " & CStr(.Width), False, "MELODY")
            ' Fields 1 and 2 of the parsed string become colour and width.
            .Color = xad(1)
            .Width = xad(2)
        End With
    End Sub

    Public Sub OPTGRA_Save_PenStyle(ByRef nufic As Short, ByRef key As String, ByRef PenStyle As t_trait)
        ' Writes the key and then colour, width and style, separated by spaces.
        PrintLine(nufic, "PEN_STYLE_" & key & " " & CStr(PenStyle.DrawColor) & " " & CStr(PenStyle.DrawWidth) & " " & CStr(PenStyle.DrawStyle))
    End Sub

    Public Sub OPTGRA_save_oldPEN(ByRef nufic As Short, ByRef key As String, ByRef Pen As t_trait)
        PrintLine(nufic, "   PEN " & key & " " & CStr(Pen.DrawColor) & " " & CStr(Pen.DrawWidth) & " " & CStr(Pen.DrawStyle))
    End Sub

    Public Sub OPTGRA_save_trait(ByRef nufic As Short, ByRef n As String, ByRef d As t_trait)
        PrintLine(nufic, "TRAIT_" & n & " " & CStr(d.DrawColor) & " " & CStr(d.DrawWidth))
    End Sub

    Public Sub OPTGRA_load_trait(ByRef d As t_trait)
        ' Field 1 is the TRAIT_ key written by OPTGRA_save_trait, so the values start at field 2.
        d.DrawColor = CInt(xad(2))
        d.DrawWidth = xai(3)
    End Sub

    Public Sub LoadTrait(ByRef cle As String, ByRef trait As t_trait, ByRef trait_defaut As t_trait)
        Dim s As String
        s = GCfgStr(Prog, cle, "", False)
        ' An empty or missing config entry copies the whole default pen; otherwise only colour and
        ' width are replaced.
        If s = "" Then
            trait = trait_defaut
        Else
            DecompLineInput(s, " ")
            trait.DrawColor = xad(1)
            trait.DrawWidth = xad(2)
        End If
    End Sub

    Private Sub SaveTrait(ByRef cle As String, ByRef t As t_trait)
        ' Writes "colour width", the format LoadTrait splits on a space.
        WCfgStr(Prog, cle, CStr(t.DrawColor) & " " & t.DrawWidth, False)
    End Sub

    Public Function Contour_AjChamfrein(ByRef c As t_contour, ByRef nuCoin As Short, ByVal chm_x As Single, Optional ByVal chm_y As Single = 0, Optional ByVal nupoly As Short = 1) As t_contour
        ' ajoute un chamfrein d'axe x et d'axes y (le dernier si =0) au contour poly au par_ept nuptr
        Dim i, AjCoin, a As Short
        Dim c0, px, py As point2D
        Contour_AjChamfrein = New t_contour(0)
        ' Returns an empty contour when both sizes are zero or both are negative.
        If chm_x = 0 And chm_y = 0 Or (chm_x < 0 And chm_y < 0) Then Exit Function
        ' A zero size copies the other one. A negative size is a ratio of the other: chm_x = 4 and
        ' chm_y = -0.5 give chm_y = 2.
        If chm_x = 0 Then chm_x = chm_y
        If chm_x < 0 Then chm_x = -chm_y * chm_x
        If chm_y = 0 Then chm_y = chm_x
        If chm_y < 0 Then chm_y = -chm_x * chm_y
        Contour_AjChamfrein.setFrom(c)
        ' A polygon index above the count is clamped to the last polygon.
        If nupoly > Contour_AjChamfrein.Npolygones Then nupoly = Contour_AjChamfrein.Npolygones
        With Contour_AjChamfrein.Polygones(nupoly)
            If (.Npoints <> 30) Then
                ' i and a are the neighbouring corners, wrapping around the closed polygon.
                i = IIf(nuCoin > 1, nuCoin - 1, .Npoints)
                a = IIf(nuCoin < .Npoints, nuCoin + 1, 1)
                c0 = xy2p(.x(nuCoin), .y(nuCoin))
                px = xy2p(.x(i), .y(i))
                py = xy2p(.x(a), .y(a))
                ' px and py are the two chamfer ends, chm_x along the edge to the previous corner
                ' and chm_y along the edge to the next.
                px = Point_axelocal_2pt(c0, px, chm_x, 0)
                py = Point_axelocal_2pt(c0, py, chm_y, 0)
                ' Shifts the points from nuCoin onward up by one. The corner and its shifted copy
                ' are then overwritten with the two chamfer ends, so the corner becomes two
                ' points.
                For AjCoin = .Npoints To nuCoin Step -1
                    .x(AjCoin + 1) = .x(AjCoin)
                    .y(AjCoin + 1) = .y(AjCoin)
                Next AjCoin
                .Npoints += 1
                .x(nuCoin) = px.x
                .y(nuCoin) = px.y
                .x(nuCoin + 1) = py.x
                .y(nuCoin + 1) = py.y
            End If
        End With
    End Function

    Public Sub oldPen_Save(ByRef nufic As Short, ByRef name As String, ByRef i As Short)
        ' Writes the name, colour and thickness of row 1, entry i of table.
        PrintLine(nufic, name & " " & CStr(table(1, i).col) & " " & CStr(table(1, i).ep))
    End Sub

    Public Sub oldPen_load(ByRef i As Short)
        ' Field 1 is the name written by oldPen_Save; colour and thickness follow.
        table(1, i).col = CInt(xad(2))
        table(1, i).ep = xai(3)
    End Sub

    Public Sub Main_Graph_Font(ByRef f As t_Font)
        ' Any font error is logged, clears f.Name and skips the remaining property changes.
        On Error GoTo L1
        With My.Forms.MainForm.GRAPH
            .Font = VB6.FontChangeName(.Font, Trim(f.Name))
            .Font = VB6.FontChangeSize(.Font, f.size)
            .Font = VB6.FontChangeBold(.Font, f.bold)
            .Font = VB6.FontChangeItalic(.Font, f.italic)
            .Font = VB6.FontChangeUnderline(.Font, f.Underline)
        End With
L0:
        On Error GoTo 0
        Exit Sub
L1:
        his("Fonte " & LabelFont(f) & " incorrecte", False, False)
        f.Name = ""
        Resume L0
    End Sub

    Public Sub recadre()
        ' Clears the flag that zoom_xy sets, then redraws.
        NoZoomAuto = False
        redess()
    End Sub

    Public Sub TraitTx(ByVal tx As Single, ByRef t As t_trait, Optional ByRef colli As Boolean = False)
        If (tx > 1) Or colli = True Then
            GColRuin()
        Else
            Gtrait(t)
        End If
    End Sub

    Public Sub GColRuin()
        Gtrait(TraitRuin)
    End Sub

    Public Sub GcolSurDim()
        Gtrait(TraitSurDim)
    End Sub

    '**********************************************
    'MiseAJour  : 19/10/1999
    '**********************************************
    Public Sub Save_PenStyle(ByRef key As String, ByRef Pen As t_trait)
        WCfgStr(Prog, key & "_PEN_STYLE", CStr(Pen.DrawColor) & " " & CStr(Pen.DrawWidth) & " " & CStr(Pen.DrawStyle), False)
    End Sub

    Public Sub Load_PenStyle(ByRef key As String, ByRef Pen As t_trait, Optional ByRef DefaultColor As Integer = 0, Optional ByRef DefaultWidth As Short = 1, Optional ByRef DefaultStyle As e_drawstyle = e_drawstyle.plein)
        DecompCfgStr(key & "_PEN_STYLE", CStr(DefaultColor) & " " & CStr(DefaultWidth) & " " & CStr(DefaultStyle), False, "")
        Pen.DrawColor = xad(1)
        Pen.DrawWidth = xai(2)
        Pen.DrawStyle = xai(3)
    End Sub

    Public Function ContourRail(ByRef r As t_rail) As t_contour
        Dim j, i As Short
        ContourRail = New t_contour(0)
        ContourRail.Npolygones = 1
        ContourRail.Nsegments = 0
        With ContourRail.Polygones(1)
            ' Points 1 to 6 trace the right half from the base edge up through the web to the top
            ' of the head.
            .Npoints = 12
            .x(1) = (r.larg_sem / 2)
            .y(1) = 0
            .x(2) = .x(1)
            .y(2) = r.ep_sem
            .x(3) = (r.ep_ame / 2)
            .y(3) = .y(2)
            .x(4) = .x(3)
            .y(4) = .y(3) + r.haut_ame
            .x(5) = (r.larg_bou / 2)
            .y(5) = .y(4)
            .x(6) = .x(5)
            .y(6) = .y(5) + r.haut_bou
            ' j = 13 - i mirrors point 6 to 7, down to point 1 to 12, so the left half runs back
            ' down in reverse order. A base width of 150 gives x(1) = 75 and x(12) = -75.
            For i = 7 To 12
                j = 13 - i
                .x(i) = -.x(j)
                .y(i) = .y(j)
            Next i
        End With
    End Function

    Public Sub zoom_xy(ByVal xmouse As Integer, ByVal ymouse As Integer, ByVal coef_zoom As Single)
        ' coef_zoom compris entre 0.2 et 5
        Dim centrex, centrey As Single
        Dim demi_dimx_gauche, demi_dimx_droite As Single
        Dim demi_dimy_haut, demi_dimy_bas As Single
        ' The mouse position is converted to world coordinates. The four half-extents around it
        ' are scaled, so the world point under the cursor keeps its place on screen.
        centrex = Gxphylog(xmouse)
        centrey = GyPhyLog(ymouse)
        demi_dimx_gauche = Math.Abs(centrex - xminZoom)
        demi_dimx_droite = Math.Abs(xmaxZoom - centrex)
        demi_dimy_haut = Math.Abs(centrey - yminZoom)
        demi_dimy_bas = Math.Abs(ymaxZoom - centrey)

        '  Redéfinition des nouvelles coordonnées mondes
        '  d'affichage
        demi_dimx_gauche *= coef_zoom
        demi_dimx_droite *= coef_zoom
        demi_dimy_haut *= coef_zoom
        demi_dimy_bas *= coef_zoom
        ' With window 0..100 in x, mouse at 40 and coef 0.7, the extents 40 and 60 become 28 and
        ' 42, giving 12..82 (zoom in). 1/0.7 zooms out by the same step.
        xminZoom = centrex - demi_dimx_gauche
        xmaxZoom = centrex + demi_dimx_droite
        yminZoom = centrey - demi_dimy_haut
        ymaxZoom = centrey + demi_dimy_bas

        NoZoomAuto = True

        redess()

    End Sub

    Public Sub Zoom_PageUp(ByVal xmouse As Integer, ByVal ymouse As Integer)
        zoom_xy(xmouse, ymouse, 0.7)
    End Sub

    Public Sub Zoom_PageDown(ByVal xmouse As Integer, ByVal ymouse As Integer)
        zoom_xy(xmouse, ymouse, 1.0 / 0.7)
    End Sub

    Public Sub Zoom_Plus(ByVal xmouse As Integer, ByVal ymouse As Integer)
        zoom_xy(xmouse, ymouse, 0.7)
    End Sub

    Public Sub Zoom_Minus(ByVal xmouse As Integer, ByVal ymouse As Integer)
        zoom_xy(xmouse, ymouse, 1.0 / 0.7)
    End Sub

    Public Function CartoucheCoinInfDroit(ByVal xmouse As Single, ByVal ymouse As Single) As Boolean
        Dim rc As Rectangle
        ' Returns False when the template is not shown. Otherwise it is true inside a 100 by 25
        ' twip zone at the bottom-right of the client area.
        If Aff_Tpl(nutpl) Then
            rc = My.Forms.MainForm.GRAPH.ClientRectangle
            'retourne vrai si dans le cartouche
            CartoucheCoinInfDroit = ((xmouse > VB6.PixelsToTwipsX(rc.Width) - 100) And (ymouse > VB6.PixelsToTwipsY(rc.Height) - 25))
        End If
    End Function

    Public Sub GDrawStyle_Axe()
        GDrawStyle(e_drawstyle.Tiret_Point)
    End Sub

    Public Sub Aff_Titre_Graphique(ByRef qtyp As e_Periph_graph)
        ' Uses a 0..100 scale on both axes so the title sits at the top-left corner whatever the
        ' drawing extents.
        Gscale(0, 100, 0, 100)
        gldir(0)
        gmove(0, 100)
        glorg(e_lorg.sup_gauche)
        Gtrait(TPLtxt)
        glabel(TPL_ReplaceCode(qtyp, Titre_Graphiq))
    End Sub

    Public Sub GmoveMilieu(ByRef p0 As point2D, ByRef p1 As point2D)
        gmove((p0.x + p1.x) / 2, (p0.y + p1.y) / 2)
    End Sub

    Public Sub PosX_Contours(ByRef NbContour As Short, ByRef Contours() As t_contour, ByRef PosX As e_alignt_horiz, ByRef dxSec As Single)
        ' Décale des contours suivant l'option PosX
        Dim i As Short
        Dim dxmin As Single
        Dim vide As Boolean
        Dim xmin, xmax, ymin, ymax As Single
        ' A centred alignment with no offset leaves the contours untouched. Only left and right
        ' alignment need extents.
        If PosX = e_alignt_horiz.center And dxSec = 0 Then Exit Sub
        If PosX <> e_alignt_horiz.center Then
            For i = 1 To NbContour
                contour_maxmin(Contours(i), xmin, xmax, ymin, ymax, vide)
            Next i
        End If
        'Convertir option en décalage
        dxmin = dxSec
        ' Right alignment subtracts xmax and left subtracts xmin, so that edge lands at dxSec.
        ' Centre shifts by dxSec alone.
        Select Case PosX
            Case e_alignt_horiz.right
                dxmin -= xmax
            Case e_alignt_horiz.left
                dxmin -= xmin
        End Select

        For i = 1 To NbContour
            Contour_ChangeRepere(Contours(i), dxmin, 0, 0)
        Next i
    End Sub

    Public Sub GlorgPosZY(ByVal Pos_z As Short, ByVal Pos_y As Short)
        ' Pos_z 2, 1, 0 select a bottom, middle or top origin; Pos_y -1, 0, 1 select left, middle
        ' or right. Other values leave the origin unchanged.
        Select Case Pos_z
            Case 2
                Select Case Pos_y
                    Case -1
                        glorg(e_lorg.inf_gauche)
                    Case 0
                        glorg(e_lorg.inf_milieu)
                    Case 1
                        glorg(e_lorg.inf_droite)
                End Select
            Case 1
                Select Case Pos_y
                    Case -1
                        glorg(e_lorg.mil_gauche)
                    Case 0
                        glorg(e_lorg.mil_milieu)
                    Case 1
                        glorg(e_lorg.mil_droite)
                End Select
            Case 0
                Select Case Pos_y
                    Case -1
                        glorg(e_lorg.sup_gauche)
                    Case 0
                        glorg(e_lorg.sup_milieu)
                    Case 1
                        glorg(e_lorg.sup_droite)
                End Select
        End Select
    End Sub

    Public Sub FicSec_LecFic(ByVal f As String, ByRef c As t_contour, ByRef prf_m As Tprof, ByRef car_m As Tcar)
        'contour de la section, contour du métal
        Dim i, j, nufic As Short
        Dim prf As Tprof
        Dim x_s, y_s As String
        Dim KSi, KS As Single
        ' A name with no drive or folder separator is looked up under dprg, and the extension is
        ' added when missing.
        If InStr(f, ":") = 0 And InStr(f, "\") = 0 Then f = dprg & f
        If Not StrRight(f, ".ML_SEC", False) Then
            f = f & ".ML_SEC"
        End If

        prf = New Tprof
        x_s = ""
        y_s = ""
        ' When the file does not exist, c is left as the caller passed it.
        If FichierExiste(f, False) Then
            prf.b = prf_m.b
            prf.h = Math.Round(prf_m.h, 5)
            prf.r = prf_m.r
            prf.tw = prf_m.tw
            prf.tf = prf_m.tf
            prf.typ = prf_m.typ
            ' origine du repère fibreneutre pour ML_SEC au 9 03 2003 ; -> Math2d (point y -)
            ' les anciens ML_SEC etait leur origine est en "p0" "l/2" "h" ne sont pas compatible
            If car_m.WelYi > 0 Then KSi = Math.Round(car_m.iy / car_m.WelYi, 5)
            If car_m.WelYs > 0 Then KS = Math.Round(car_m.iy / car_m.WelYs, 5)
            nufic = FreeFile()
            FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Try
            Input(nufic, c.Npolygones)
            For i = 1 To c.Npolygones
                With c.Polygones(i)
                    ' A negative point count marks an open polygon; its absolute value is the
                    ' count.
                    Input(nufic, .Npoints)
                    If .Npoints < 0 Then
                        .ouvert = True
                        .Npoints = -.Npoints
                    End If
                    For j = 1 To .Npoints
                        ' Each coordinate is read as text and evaluated by FicSec_Calcul, so the
                        ' file can give values in terms of profile sizes.
                        Input(nufic, x_s)
                        Input(nufic, y_s)
                        .x(j) = FicSec_Calcul(x_s, prf, KSi, KS)
                        .y(j) = FicSec_Calcul(y_s, prf, KSi, KS)
                    Next j
                End With
            Next i
            ' The segment count follows the polygons, and each segment is a start x, y and an end
            ' x, y.
            Input(nufic, c.Nsegments)
            For i = 1 To c.Nsegments
                With c.Lignes(i)
                    Input(nufic, x_s)
                    Input(nufic, y_s)
                    .Deb.x = FicSec_Calcul(x_s, prf, KSi, KS)
                    .Deb.y = FicSec_Calcul(y_s, prf, KSi, KS)
                    Input(nufic, x_s)
                    Input(nufic, y_s)
                    .fin.x = FicSec_Calcul(x_s, prf, KSi, KS)
                    .fin.y = FicSec_Calcul(y_s, prf, KSi, KS)
                End With
            Next i
            Finally
                ' The file is closed even when a read fails partway.
                FileClose(nufic)
            End Try
        End If
    End Sub

End Module
