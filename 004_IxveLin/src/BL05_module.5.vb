' Draws the elevation of a plate connection: the primary member, its diagonals, the plate or
' plates, bolts, gusset and stiffeners, plus optional text notes, a title block and a stress
' diagram. BL05_graph is the entry point. It initialises display options and the device, writes
' text blocks in a 0–100 page scale, then maps the zoom window with Gshow and draws the geometry.
' The branch it takes depends on don5.TypAtt. The helpers build t_contour shapes in a local frame,
' then move them to a point and angle with Contour_ChangeRepere before drawing. Ratios in res5
' above 100 switch the drawing to the ruin colour.
Imports VB = Microsoft.VisualBasic
Imports ML_Boulons
Imports ML_COMMUN
Imports ML_CONSTANT
Imports ML_GRAPH
Imports ML_Math2d

Partial Module BL05_module



#Region " DESSIN "



    ''' <summary>
    ''' qtyp selects the output device and qfic is handed to Ginit with it. Text blocks are drawn in
    ''' a 0–100 page scale before the cadrage label. After that label, Gshow maps the zoom limits,
    ''' so all geometry is drawn in model coordinates.
    ''' </summary>
    Public Sub BL05_graph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")
        Dim bou As t_contour
        Dim pla As t_contour
        Dim lignes(10) As Single

        pla = New t_contour(0)
        bou = New t_contour(0)


#Region "Variables Locales"

        Dim gous As Single
        Dim dy2 As Single
        Dim nbs As Short
        Dim dxpla As Single

        Dim b2 As Short

        Dim dy As Single

#End Region

#Region "Coef Capacites"
        Dim dXbou As Single
#End Region

        Dim nudiag As Short

        Dim NomSect As String
        Dim ncd As Short

        Dim yccot As Single
        Dim h_tole_pot As Single
        Dim dy0_UI1 As Single
        Dim dy0_UI2 As Single

        Dim e As Single

        Dim p0 As point2D
        Dim l_txt As t_line2d

        Dim dour_pot As Boolean
        Dim gprim_affsect As Boolean
        Dim pro As METAL.Tprof

        Dim resrmbrn_txMAX As Single
        Dim resrmbrn_Ruine As Boolean

        ' A member ratio above 100 marks ruin, e.g. txMAX = 112 gives the ruin colour for the
        ' axis, the member lines and the section label.
        resrmbrn_txMAX = res5.ResRuineMemb.txMAX
        resrmbrn_Ruine = resrmbrn_txMAX > 100

        ' Option flags and diagonal settings are initialised before any drawing reads OA.notas,
        ' OA.Axe or OA.Gen_Wld.
        ini_OA()
        BL05_ini_Plntrv_diags()


        Call GRAPH.Ginit(qtyp, qfic)
        ' Only screen output is cleared; file or printer output starts from Ginit alone.
        If qtyp = GRAPH.e_Periph_graph.ecran Then Call GRAPH.Gclear()

        GRAPH.LicenseEDU_GraphicMSG()

        Call GRAPH.Gdegre()
        ' Half the stiffener thickness, passed to RaidPot in the column branch.
        dy2 = don5.RaidPot.e / 2.0!   'decalage verticale plat/profil

        dxpla = don5.Bou_dtr / 2


        ' gous is filled here and later passed to Gousset and RaidPla.
        Call BL05_cal_lng_bar(gous)


        ' The ratio is shown as a whole percent, e.g. TauxDeTravail 0.87 gives 87, and the second
        ' argument is true only when CodeVerif is 0.
        If COMMUN.sys(20) = 1 Then BL_GRAPH.MsgAssOK(CInt(res5.TauxDeTravail * 100), res5.CodeVerif = 0)
        GRAPH.G_Gzon = False

#Region "Dessin du Taux de travail maximum"
        ' The max-effect label is written only for a rectangular plate whose selected index lies
        ' in 1..R5_NbMax, anchored at the upper right (99, 94) of the page scale.
        If 0 < BL5_Aff_NuMax And BL5_Aff_NuMax <= R5_NbMax And don5.TypPla = e5_typpla.PlatRect Then
            Call GRAPH.Gscale(0, 100, 0, 100)
            Call GRAPH.gldir(0)
            Call GRAPH.gmove(99, 94)

            Call GRAPH.Gtrait(BL_GRAPH.TxtTrait)
            Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
            Call GRAPH.GDrawWidth(1)
            With R5max(BL5_Aff_NuMax)
                Call Glorg(e_lorg.sup_droite)
                ' A state suffix is added only for an unstable section.
                NomSect = IIf(.Etat = e_etat_section.instable, " " & imag(463 + .Etat), "")
                ' N is divided by 1000 and M by 1000·1000 before formatting.
                Call GRAPH.glabel("NuMax=" & BL5_Aff_NuMax & " N=" & Format_EFP(.n / 1000) & " M=" & Format_MOM(.M / 1000 / 1000) & NomSect)
            End With
        End If
#End Region

#Region "Notations Calculs"
        If OA.notas Then

            Call GRAPH.Gscale(0, 100, 0, 100)
            Call GRAPH.gldir(0)
            ' The note block starts at height 94 when the current template display is non-zero,
            ' otherwise at the top, 100.
            Call GRAPH.gmove(1, IIf(template.Aff_Tpl(template.nutpl) <> 0, 94, 100))
            Call GRAPH.gidraw(0, 0)
            Call GRAPH.glorg(e_lorg.sup_gauche)
            Call GRAPH.Gtrait(BL_GRAPH.TxtTrait)

            gprim_affsect = True

            ' xai is reset before G5_Nota_Plat fills the text lines and sets ncd; for other
            ' attachment types ncd = 0, so no block is drawn.
            Call Mat_raz(xai)
            Select Case don5.TypAtt
                Case e5_typatt.e5_att_plat_poteau, e5_typatt.e5_att_plat_faitage
                    Call G5_Nota_Plat(ncd)
                Case Else
                    ncd = 0
            End Select

            If ncd > 0 Then
                ' The Windows font path is used only on screen, with a non-blank font name and
                ' UseWinFont set; otherwise the plain text block is drawn.
                If Trim(BOLERO1.Nota_Font.Name) > "" And BOLERO1.UseWinFont And qtyp = e_Periph_graph.ecran Then
                    Call GRAPH.Main_Graph_Font(BOLERO1.Nota_Font)
                    GRAPH.g_bloc_textes_font(ncd, xac, gprim_affsect, xai, BL_GRAPH.BarTrait.DrawColor, GRAPH.TraitRuin.DrawColor)
                Else
                    GRAPH.g_bloc_textes(ncd, xac, 1)
                End If

            End If
        End If
#End Region

        ' When the absolute device code is 9, the title and template are skipped and drawing jumps
        ' to the framing step.
        Select Case Math.Abs(qtyp)
            Case 9
                GoTo cadrage
            Case Else
        End Select


        ' Display mode 2 draws the template, 1 the cartouche and 0 the plain title; modes 1 and 0
        ' then reach cadrage by falling through.
        Select Case template.Aff_Tpl(template.nutpl)
            Case 2
                template.TPL_draw(qtyp)
                GoTo Cadrage
            Case 1
                MLcartouche(qtyp)
            Case 0
                GRAPH.Aff_Titre_Graphique(qtyp)
            Case Else
                GoTo Cadrage
        End Select

cadrage:

        ' With auto zoom, LimStr is called on the four zoom limits before Gshow; with NoZoomAuto
        ' the stored limits are used as they are.
        If Not COMMUN.NoZoomAuto Then
            BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        End If
        Call GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Call GRAPH.Gcsize(8 * taille, 0.6)


        ' The ruin colour is set before the axis and member lines so they inherit it.
        If resrmbrn_Ruine Then Call GRAPH.GColRuin()

#Region "Axe"
        If OA.Axe Then
            Call GRAPH.PEN_set(penAXE, False)
            ' PEN_set replaces the current pen, so the ruin colour has to be applied again after
            ' it.
            If resrmbrn_Ruine Then Call GRAPH.GColRuin()
            Call GRAPH.GlineL(l_axe)
            Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If
#End Region

        ' The normal bar style is applied only when the member is not ruined, so the ruin colour
        ' stays in effect.
        If Not resrmbrn_Ruine Then Call GRAPH.Gtrait(BL_GRAPH.BarTrait)

#Region "Profils"
        ' The primary member is not drawn for the ridge type.
        If don5.TypAtt <> e5_typatt.e5_att_plat_faitage Then
            dour_pot = don5.prim_tourne


            ' CInt(True) is -1 in VB, so a turned member gives Abs(-1)·90 = 90° and an untouched
            ' one 0°. Lignes_Elev returns the line count nbs and the offsets in lignes.
            Call BL_GRAPH.Lignes_Elev(don5.prim_section.pro, 90 * Math.Abs(CInt(dour_pot)), don5.prim_section.pro.typ = METAL.e_SectionForm.I, nbs, lignes)

            ' The nbs lines are drawn parallel to l_axe; the cut flag is true only for a column
            ' plate with Poteau_Coupe set.
            Call BL_GRAPH.Dessin_Ligne(l_axe.Deb, l_axe.fin, nbs, lignes, False, don5.TypAtt = e5_typatt.e5_att_plat_poteau And don5.Poteau_Coupe, 0, 0, False, 0, False, 0)

        End If


#Region "éléments secondaires"

        If BL5_affsec_memb Then
            Select Case don5.TypAtt
                Case e5_typatt.e5_att_plat_poteau
                    ' p0 is offset by -(BL5_D_SecMemb + b/2) in the local frame of the axis from
                    ' fin to Deb. The folded section, the plate top view and the diagonal cuts are
                    ' all placed from it.
                    p0 = Point_axelocal_2pt(l_axe.fin, l_axe.Deb, -(BL5_D_SecMemb + don5.prim_section.pro.b / 2), 0)
                    Call Sec_rabattue(p0, don5.prim_section.pro, don5.prim_angle, dour_pot, resrmbrn_txMAX)
                    BL5_Vue_Dessus_platine(p0)
            End Select

        End If
#End Region


#Region "Diagonale"
        ' The Select has only Case Else, so every attachment type draws each diagonal the same
        ' way.
        For nudiag = 1 To don5.nbre_diag
            Select Case don5.TypAtt
                Case Else
                    Call BL05_graph_diag(nudiag)

                    ' The cut view uses p0, which is assigned only in the column-plate branch
                    ' above.
                    If BL5_affsec_memb And (don5.TypAtt <> e5_typatt.e5_att_plat_faitage) Then
                        Call BL05_graph_diag_coupe(p0, nudiag, don5.prim_angle)
                    End If
            End Select

        Next

#End Region


        If don5.TypAtt <> e5_typatt.e5_att_plat_faitage Then


            ' When the first diagonal lies on the negative side, the label goes on the first line
            ' with a lower-left origin; otherwise it goes on the last line with an upper-left
            ' origin. This keeps the text outside the member.
            If sgn_yl(1) < 0 Then

                l_txt = Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, lignes(1))
                Call GRAPH.glorg(e_lorg.inf_gauche)
            Else
                l_txt = Parall_Line2d_2pt2d(l_axe.Deb, l_axe.fin, lignes(nbs))
                Call GRAPH.glorg(e_lorg.sup_gauche)

            End If


            Call GmoveP(l_txt.Deb)

            Call GRAPH.gldir(don5.prim_angle)

            NomSect = ""
            If BL5_AffMemb_NomSec Then


                ' The section is passed through cvSECTION_mm2m before its name is built.
                NomSect = LibelléSection(cvSECTION_mm2m(don5.prim_section), False, 1, 1000, False, -1)
            End If

            ' The ratio is appended as " tx=NN%" only when it is positive.
            If BL5_Aff_TxTrv And resrmbrn_txMAX > 0 Then

                NomSect = NomSect & " tx=" & res5.ResRuineMemb.txMAX & "%"

            End If

            If NomSect > "" Then
                Call GRAPH.Gtrait(BL_GRAPH.TxtTrait)
                If resrmbrn_Ruine Then Call GRAPH.GColRuin()
                Call GRAPH.glabel(NomSect)
            End If
        End If
#End Region

        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_faitage
                If BL5_Aff_ElevPlat Then
                    ' The plate elevation is offset from pEpure by (BL5_D_ElevPla + Plat_B)/2, at
                    ' prim_angle - 90·sgn_yl(1); e.g. angle 0 and a positive side give -90°.
                    BL5_Vue_platine(Pt_add_pol(pEpure, (BL5_D_ElevPla + don5.Plat_B) / 2, don5.prim_angle - 90 * sgn_yl(1)))
                End If

                Call GRAPH.Gtrait(BL_GRAPH.PlaTrait)
                If BR_out Then
                    Call GRAPH.GColRuin()
                End If

                ' The ridge has two plates. The second is drawn with thickness -Plat_E and yl_pla
                ' negated, which mirrors it about the axis; yl_pla stays negated after this point.
                e = don5.Plat_E
                Call Platine(pla, e)
                e = -don5.Plat_E
                yl_pla = -yl_pla
                Call Platine(pla, e)


                Call BOULONS(pla, bou, dXbou, dxpla, b2)
                If don5.gous_e > 0 Then Call Gousset(pla, gous)
                Call RaidPla(pla, dy, yccot, gous)

            Case e5_typatt.e5_att_plat_poteau
                Call GRAPH.Gtrait(BL_GRAPH.PlaTrait)
                If BR_out Then
                    Call GRAPH.GColRuin()
                End If

                e = don5.Plat_E

                Call Platine(pla, e)

                If don5.gous_e > 0 Then Call Gousset(pla, gous)

                pro = don5.prim_section.pro
                With pro
                    ' The column stiffeners come first, then the plate stiffeners and the bolts.
                    Call RaidPot(pla, pro, dy, yccot, h_tole_pot, dy0_UI1, dy0_UI2, dy2)
                    Call RaidPla(pla, dy, yccot, gous)
                    Call BOULONS(pla, bou, dXbou, dxpla, b2)
                    If BL5_Aff_ElevPlat Then
                        ' Unlike the ridge case, the offset also includes the section height .h,
                        ' so the elevation clears the column.
                        BL5_Vue_platine(Pt_add_pol(pEpure, (.h + BL5_D_ElevPla + don5.Plat_B) / 2, don5.prim_angle - 90 * sgn_yl(1)))
                    End If

                End With
        End Select

#Region "Dessein Controinte Plat Rect"
        ' The stress diagram is drawn for index 1..R5_NbMax or for -1.
        If don5.TypPla = e5_typpla.PlatRect Then
            Select Case BL5_Aff_NuMax
                Case 1 To R5_NbMax, -1
                    Call BL5_Dessin_Contrainte(BL5_Aff_NuMax)
                Case Else
            End Select
        End If

#End Region

        ' galpha is called only for non-screen devices.
        If qtyp <> e_Periph_graph.ecran Then
            Call GRAPH.galpha()
        End If
    End Sub
#End Region

#Region "BL5_graph_diag"


    Private Sub BL05_graph_diag_coupe(ByRef p As point2D, ByRef nudiag As Short, ByVal ang_degrés As Single)


        Dim c As t_contour
        c = New t_contour(0)

        Dim b As Single
        Dim ang As Single
        Dim h As Single

        Dim resrmbh_txMAX As Single
        Dim resrmbn_txMAX As Single
        Dim resrmbn_Ruine As Boolean


        resrmbh_txMAX = res5.ResRuineBarre(nudiag).txMAX
        Call GRAPH.TraitTx(resrmbh_txMAX, BL_GRAPH.BarTrait, False)
        resrmbn_txMAX = resrmbh_txMAX
        resrmbn_Ruine = resrmbn_txMAX > 100
        ang = D2R(ang_degrés)


        ' A turned K section presents its width, so its half-width b is used; otherwise the
        ' half-height h.
        If don5.prim_section.pro.typ = METAL.e_SectionForm.K And don5.prim_tourne Then
            h = don5.prim_section.pro.b / 2
        Else
            h = don5.prim_section.pro.h / 2
        End If

        ' For the ridge only the plate thickness is kept. For the column the plate is added, e.g.
        ' h/2 = 100 and Plat_E = 15 gives 115.
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_faitage
                h = don5.Plat_E
            Case e5_typatt.e5_att_plat_poteau
                h = h + don5.Plat_E
        End Select


        'test direction diag
        With don5.diag(nudiag)
            ' For K sections the half-width depends on turning, and O uses h/2; other forms leave
            ' b at 0, so both long lines coincide.
            Select Case .section.pro.typ
                Case METAL.e_SectionForm.K
                    If .tourne Then
                        b = .section.pro.h / 2
                    Else
                        b = .section.pro.b / 2
                    End If
                Case METAL.e_SectionForm.O
                    b = .section.pro.h / 2
                Case Else
            End Select

        End With


        ' With b = 50, h = 115 and a positive side, the lines are (-50,115)-(-50,215),
        ' (50,115)-(50,215) and (-50,115)-(50,115).
        c.Nsegments = 3
        c.Lignes(1).Deb.x = 0 - b
        c.Lignes(1).Deb.y = (h) * sgn_yl(nudiag)
        c.Lignes(1).fin = c.Lignes(1).Deb
        c.Lignes(1).fin.y = c.Lignes(1).fin.y + 100 * sgn_yl(nudiag)

        c.Lignes(2) = c.Lignes(1)
        c.Lignes(2).Deb.x = b
        c.Lignes(2).fin.x = b

        c.Lignes(3).Deb = c.Lignes(1).Deb
        c.Lignes(3).fin = c.Lignes(2).Deb

        Call Contour_ChangeRepere(c, p.x, p.y, ang)

        Call GRAPH.Gcontour(c)
    End Sub

    ''' <summary>
    ''' Moves the contour to p at angle ang0, then draws it.
    ''' </summary>
    Private Sub Gcon(ByRef c As t_contour, ByRef p As point2D, ByRef ang0 As Single)
        Call Contour_ChangeRepere(c, p.x, p.y, ang0)
        Call GRAPH.Gcontour(c)
    End Sub

    ''' <summary>
    ''' Builds two axis lines at x = ±dy2 running from y = H2 to -H2. They are shifted by dxpla in y
    ''' before being placed at p, then drawn with the axis pen, and the solid style is restored.
    ''' </summary>
    Private Sub AxeBouRect(ByRef c As t_contour, ByRef p As point2D, ByRef ang0 As Single, ByRef dy2 As Single, ByRef H2 As Single, ByRef dxpla As Single)
        c.Nsegments = 2
        c.Lignes(1).Deb.x = -dy2
        c.Lignes(1).Deb.y = H2
        c.Lignes(1).fin.x = c.Lignes(1).Deb.x
        c.Lignes(1).fin.y = -c.Lignes(1).Deb.y
        c.Lignes(2) = c.Lignes(1)
        c.Lignes(2).Deb.x = dy2
        c.Lignes(2).fin.x = c.Lignes(2).Deb.x

        c.Npolygones = 0

        Call Contour_ChangeRepere(c, 0, dxpla, 0)

        Call GRAPH.PEN_set(penAXE, False)
        Call Gcon(c, p, ang0)
        Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)

    End Sub

    ''' <summary>
    ''' Builds a dimension from the two base points and the nbPcota reference points, then places it
    ''' at p rotated by ang0 and draws it.
    ''' </summary>
    Private Sub Gcot(ByRef NewCotation As t_NewCotation, ByRef CotaP0 As point2D, ByRef CotaP1 As point2D, ByRef nbPcota As Short, ByRef Pcota() As point2D, ByRef p As point2D, ByRef ang0 As Single)
        Call NewCotation.setFrom(pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        Call NewCotation_ChangeRepere(NewCotation, p.x, p.y, ang0)
        Call GRAPH.GNewCotation(NewCotation, 10, 0, -0.001!, 0, 0)
    End Sub

    ''' <summary>
    ''' Draws the bolts of a rectangular plate and its dimension chains. The horizontal chains stack
    ''' above the plate and the vertical chains go on the side given by sgn_yl(1).
    ''' </summary>
    Private Sub BouPlaRect(ByRef c As t_contour, ByRef NewCotation As t_NewCotation, ByRef CotaP0 As point2D, ByRef CotaP1 As point2D, ByRef nbPcota As Short, ByRef Pcota() As point2D, ByRef p As point2D, ByRef ang0 As Single, ByRef dy2 As Single, ByRef H2 As Single, ByRef dxpla As Single, ByRef X As Single, ByRef Y As Single, ByRef dX As Single, ByRef b2 As Short)

        'Boulons:
        Dim j As Short
        Dim k As Short


        Call GCsizeCOT(5)

        ' Each enabled horizontal chain raises CotaP0.y by BL5_Cot_Dist, e.g. H2 = 100, dxpla = 8
        ' and Cot_Dist = 20 put the bolt chain at 128 and the plate chain at 148.
        CotaP0.x = -dy2
        CotaP0.y = H2 + dxpla

        CotaP1.x = dy2
        If BL5_COT_BOU Then
            CotaP0.y = CotaP0.y + BL5_Cot_Dist
            CotaP1.y = CotaP0.y
            nbPcota = 2
            Pcota(1).x = -dy2
            Pcota(1).y = H2 + 10 + dxpla
            Pcota(2).x = dy2
            Pcota(2).y = Pcota(1).y


            Call Gcot(NewCotation, CotaP0, CotaP1, nbPcota, Pcota, p, ang0)
        Else
            CotaP0.y = H2 + dxpla
        End If

        If BL5_COT_PLA Then
            CotaP0.y = CotaP0.y + BL5_Cot_Dist
            CotaP1.y = CotaP0.y
            nbPcota = 2
            Pcota(1).x = -b2
            Pcota(1).y = H2 + 10 + dxpla
            Pcota(2).x = b2
            Pcota(2).y = H2 + 10 + dxpla
            Call Gcot(NewCotation, CotaP0, CotaP1, nbPcota, Pcota, p, ang0)
        End If

        ' The vertical chain starts with one reference point at the plate's lower edge, -H2 +
        ' dxpla.
        CotaP0.x = b2 * sgn_yl(1)
        CotaP0.y = -H2
        CotaP1.y = H2
        Pcota(1).x = (b2 + 10) * sgn_yl(1)
        Pcota(1).y = -H2 + dxpla

        nbPcota = 1


        Call GRAPH.PEN_set(COMMUN.penBOU, False)
        If BL_out Then Call GRAPH.GColRuin()

        ' Rows run from bou_nb down to 1. Each row is at Y = bou_x(k) - H2 + dxpla, with
        ' BridR_Bou_Nb bolts spaced dX apart from X = -dy2.
        For k = don5.bou_nb To 1 Step -1

            Y = don5.bou_x(k) - H2 + dxpla
            X = -dy2

            For j = 1 To don5.BridR_Bou_Nb Step 1
                c = formO2Contour(don5.Bou_dtr, 0, X, Y)
                Call Gcon(c, p, ang0)

                X = X + dX
            Next

            ' One point is added per row, so Pcota must hold at least bou_nb + 2 entries.
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = Pcota(1).x
            Pcota(nbPcota).y = Y


        Next

        ' The bolt chain is closed at the top edge and moved outward by BL5_Cot_Dist.
        If BL5_COT_BOU Then
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = Pcota(1).x
            Pcota(nbPcota).y = H2 + dxpla
            CotaP0.x = CotaP0.x + BL5_Cot_Dist * sgn_yl(1)
            CotaP1.x = CotaP0.x
            Call Gcot(NewCotation, CotaP0, CotaP1, nbPcota, Pcota, p, ang0)

        End If

        ' The overall plate dimension uses only its two edges, moved a further BL5_Cot_Dist out.
        If BL5_COT_PLA Then
            CotaP0.x = CotaP0.x + BL5_Cot_Dist * sgn_yl(1)
            CotaP1.x = CotaP0.x
            Pcota(1).x = Pcota(1).x + BL5_Cot_Dist * sgn_yl(1)
            Pcota(1).y = -H2 + dxpla
            Pcota(2).x = Pcota(1).x
            Pcota(2).y = H2 + dxpla
            nbPcota = 2

            Call Gcot(NewCotation, CotaP0, CotaP1, nbPcota, Pcota, p, ang0)
        End If


    End Sub

    ''' <summary>
    ''' The dy shift is applied with zero angle before the rotation, so it is measured along the
    ''' contour's own x axis.
    ''' </summary>
    Private Sub gsec(ByRef c As t_contour, ByRef p As point2D, ByRef dy As Single, ByRef ang_radian As Single)
        Call Contour_ChangeRepere(c, dy, 0, 0)
        Call Contour_ChangeRepere(c, p.x, p.y, ang_radian)
        Call GRAPH.Gcontour(c)
    End Sub

    ''' <summary>
    ''' Moves the contour to p at ang_radian, then draws it.
    ''' </summary>
    Private Sub gsec2(ByRef c As t_contour, ByRef p As point2D, ByRef ang_radian As Single)
        Call Contour_ChangeRepere(c, p.x, p.y, ang_radian)
        Call GRAPH.Gcontour(c)
    End Sub

    ''' <summary>
    ''' Places the bolt contour at p and draws it, the same way as gsec2.
    ''' </summary>
    Private Sub gsecbou(ByRef c As t_contour, ByRef p As point2D, ByRef ang_radian As Single)
        Call Contour_ChangeRepere(c, p.x, p.y, ang_radian)
        Call GRAPH.Gcontour(c)
    End Sub

    ''' <summary>
    ''' Draws the plate seen from above at p, turned to prim_angle + 90°. The plate is drawn first,
    ''' then the column stiffener and its X mirror, the bolt axes and bolts at ±Bou_dy/2, and the
    ''' gusset with its welds.
    ''' </summary>
    Private Sub BL5_Vue_Dessus_platine(ByRef p As point2D)

        Dim pla As t_contour
        Dim bou As t_contour
        Dim c As Single
        Dim b As Single
        Dim ang_radian As Single


        Dim e As Single
        Dim y As Single
        Dim h As Single
        Dim d As Single
        Dim a As Single

        pla = New t_contour(0)
        bou = New t_contour(0)


        e = don5.Plat_E
        y = don5.Bou_dy
        d = don5.Bou_dtr / 2
        h = don5.prim_section.pro.h / 2


        pla = formR2Contour(don5.Plat_E, don5.Plat_B, 0, 0)
        ang_radian = D2R(don5.prim_angle + 90)


        Call GRAPH.Gtrait(BL_GRAPH.PlaTrait)
        If BR_out Then Call GRAPH.GColRuin()
        c = yl_pla

        ' The plate is shifted by yl_pla along its local x; for the ridge, a second plate of
        ' thickness -Plat_E is shifted by -yl_pla.
        Call gsec(pla, p, c, ang_radian)
        If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
            'plaque de faitage inferieure
            pla = formR2Contour(-don5.Plat_E, don5.Plat_B, 0, 0)
            c = -yl_pla
            Call gsec(pla, p, c, ang_radian)
        End If


        Call GRAPH.Gtrait(BL_GRAPH.PlaTrait)

        If don5.RaidPot.e > 0 And don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
            pla = ContourRaid(don5.prim_section.pro, don5.RaidPot.b)
            bou = Contour_Sym_X(pla)
            ' The stiffeners are turned a further -90° from the plate frame.
            Call Contour_ChangeRepere(pla, p.x, p.y, ang_radian - PI / 2)
            Call GRAPH.Gcontour(pla)

            Call Contour_ChangeRepere(bou, p.x, p.y, ang_radian - PI / 2)
            Call GRAPH.Gcontour(bou)
        End If

        Dim dyBoulon As Single
        ' e.g. Bou_dy = 80 puts the bolt rows at -40 and +40.
        dyBoulon = -y / 2

        If OA.Axe Then
            Call Contour_Reset(pla)
            Call Contour_AjAxeBou(pla, xbou0, xbou1, dyBoulon, d)
            Call Contour_AjAxeBou(pla, xbou0, xbou1, -dyBoulon, d)
            Call GRAPH.PEN_set(penAXE, False)
            Call gsecbou(pla, p, ang_radian)
            Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If
        'boulons
        Call Contour_Reset(pla)
        Call Contour_AjBou(pla, xbou0, xbou1, dyBoulon, d)
        Call Contour_AjBou(pla, xbou0, xbou1, -dyBoulon, d)

        Call GRAPH.PEN_set(COMMUN.penBOU, False)
        Call gsecbou(pla, p, ang_radian)

        'gousset
        If don5.gous_e > 0 Then
            Call GRAPH.Gtrait(BL_GRAPH.PlaTrait)
            If GS_out Then Call GRAPH.GColRuin()
            ' The gusset is centred outside the section face and plate, e.g. h = 100, Plat_E = 15
            ' and gous_b = 120 give 175·sgn_yl(1).
            pla = formR2Contour(don5.gous_b, don5.gous_e, (h + don5.Plat_E + don5.gous_b / 2) * sgn_yl(1), 0)

            Call gsec2(pla, p, ang_radian)

            If OA.Gen_Wld Then

                Call GRAPH.PEN_set(COMMUN.penWLD, False)

                ' Each weld is a 45° line of leg a at a gusset face ±c, e.g. a = 5 and gous_e = 10
                ' give (115,10)-(120,5).
                b = (h + don5.Plat_E) * sgn_yl(1)
                c = don5.gous_e / 2
                a = don5.gous_asoud
                pla.Npolygones = 0
                pla.Nsegments = 2
                pla.Lignes(1).Deb.x = b
                pla.Lignes(1).Deb.y = c + a
                pla.Lignes(1).fin.x = b + a * sgn_yl(1)
                pla.Lignes(1).fin.y = c

                pla.Lignes(2).Deb.x = b
                pla.Lignes(2).Deb.y = -(c + a)
                pla.Lignes(2).fin.x = b + a * sgn_yl(1)
                pla.Lignes(2).fin.y = -c
                Call gsec2(pla, p, ang_radian)

            End If
        End If


    End Sub


    ''' <summary>
    ''' Draws the member section folded into the drawing plane at p. An optional axis line of length
    ''' h runs across the member, and the section outline is rotated by ang_degrés, plus 90° when
    ''' tourne90deg.
    ''' </summary>
    Public Sub Sec_rabattue(ByRef p As point2D, ByRef pro As METAL.Tprof, ByVal ang_degrés As Single, ByVal tourne90deg As Boolean, ByRef txtrv As Single)
        Dim c As t_contour
        Dim d As Single
        Dim ang As Single

        c = New t_contour(0)

        d = pro.h / 2

        Dim dr As t_line2d
        Dim dy As Single
        If CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).Axe Then
            ' The axis pen's second flag is true when txtrv exceeds 1.
            Call GRAPH.PEN_set(penAXE, txtrv > 1)
            dr.Deb = Pt_add_pol(p, d, ang_degrés + 90)
            dr.fin = Pt_add_pol(p, -d, ang_degrés + 90)
            Call GRAPH.GlineL(dr)
            Call GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        End If


        ang = D2R(ang_degrés)


        ' TraitTx picks the section style from the ratio txtrv.
        Call GRAPH.TraitTx(txtrv, BL_GRAPH.SecTrait, False)


        c = GRAPH.contour(pro, True, 0)

        ' dy stays 0 unless the section is turned, so only a turned section gets the extra π/2.
        If tourne90deg Then
            dy = PI / 2
        End If

        Call Contour_ChangeRepere(c, p.x, p.y, ang + dy)
        Call GRAPH.Gcontour(c)

    End Sub

#End Region

#Region "Calcul des Effets Max"

#End Region


End Module
