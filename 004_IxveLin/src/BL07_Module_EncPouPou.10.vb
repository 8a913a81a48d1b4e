' Draws a joint between a right beam (PouD) and a left beam (PouG), each with its own plate,
' joined by rows of bolts. The drawing is either an elevation, with an optional plan view of the
' right plate, or a perspective view. BL07_graph is the entry point. It resets the display options
' and runs BL07_calcul, then initialises the output device. Next it derives the plate-thickness
' offset vectors and the hole-radius vector from the plate angle, draws the title and error blocks
' (except for DXF) and sets the zoom. Finally it dispatches to the elevation or perspective
' routines, which all read the shared module state a07_VAL, a07_BAR, A07_P0, A07_DIRPLA and OA.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module BL07_Module_EncPouPou


#Region "VUE EN ELEVATION"

    ''' <summary>
    ''' Draws every bolt in elevation. Each bolt's point lies on the plate line from A07_P0 toward
    ''' A07_DIRPLA, at distance bou(j).X. VecD2d and VecG2d point to opposite sides of that line, so
    ''' VecD2d - VecG2d spans the right and left plate thicknesses together.
    ''' </summary>
    Private Sub Elev_Bou(ByRef qtyp As GRAPH.e_Periph_graph, ByRef VecD2d As Math2d.point2D, ByRef VecG2d As Math2d.point2D, ByRef VecR2d As Math2d.point2D)

        Dim nubou As Short
        Dim bouj As Short
        Dim jb As Short
        Dim pbou As Math2d.point2D

        ' Sets the text direction once, from the plate angle, for all labels drawn in the loop.
        gldir(a07_BAR.angPLA - 90)

        For nubou = 1 To a07_VAL.NbBou
            bouj = nubou

            pbou = Math2d.Point_axelocal_2pt(A07_P0, A07_DIRPLA, a07_VAL.bou(bouj).X, 0)

            ' The labels sit at twice the plate offset, one on each side, so they stand beyond the
            ' plate faces rather than on them.
            BL07_Graph_BouTXT(OA.Elev_Bou1TXT, nubou, 2, Math2d.xy2p(pbou.x + VecD2d.x * 2, pbou.y + VecD2d.y * 2), e_JType.Enc_PouPou)

            BL07_Graph_BouTXT(OA.Elev_Bou2TXT, nubou, 8, Math2d.xy2p(pbou.x + VecG2d.x * 2, pbou.y + VecG2d.y * 2), e_JType.Enc_PouPou)

            If A07_ElevBou_axes And CMN_PTQ_ATT.OptAffAtt(7).Axe Then
                Bou_CouleurAxe(qtyp, nubou)

                ' The axis runs from twice the left offset to twice the right offset, crossing
                ' both plates. The solid style is restored afterwards so later strokes do not
                ' inherit the axis style.
                gmove(pbou.x + VecG2d.x * 2, pbou.y + VecG2d.y * 2)
                gidraw(-VecG2d.x * 2 + VecD2d.x * 2, -VecG2d.y * 2 + VecD2d.y * 2)
                GDrawStyle(e_drawstyle.plein)
            End If

            If A07_ElevBou_trous Then
                Bou_Couleur(qtyp, nubou)

                ' The normal width is set only for bolts not in collision, so a colliding bolt
                ' keeps the width Bou_Couleur left. On screen, a bolt of the highlighted group is
                ' then widened.
                If Not a07_VAL.bou(bouj).Collision Then
                    GDrawWidth1()
                    If allum_nuGRPBOU = a07_VAL.bou(bouj).nugrp And qtyp = GRAPH.e_Periph_graph.ecran Then GDrawWidth(-2)
                End If

                ' jb = -1 and 1 draw the two hole edges at minus and plus VecR2d along the plate
                ' line. Each edge starts on the left outer face and runs by VecD2d - VecG2d to the
                ' right outer face.
                For jb = -1 To 1 Step 2
                    gmove(pbou.x + VecG2d.x + jb * VecR2d.x, pbou.y + VecG2d.y + jb * VecR2d.y)
                    gidraw(-VecG2d.x + VecD2d.x, -VecG2d.y + VecD2d.y)
                Next jb
            End If
        Next nubou

        ' Dimensions need both the bolt-dimension flag and the global dimension option.
        If A07_ElevBou_Cotations And OA.AffCota Then BL07_GraphElev_Bou_Cota()

    End Sub

#End Region

#Region "VUE PLATINE EN PLAN"

    ''' <summary>
    ''' Draws the plan view of the right plate at (A07_XVuePlat, A07_YVuePlat), in this order: plate
    ''' outline, bolt holes and labels, dimensions, hook points, the right beam's flanges, webs and
    ''' end stiffeners, then the welds. Bolt positions bou(n).X become vertical offsets in this
    ''' view.
    ''' </summary>
    Private Sub BL07_graph_PlatineD(ByRef qtyp As GRAPH.e_Periph_graph, ByRef pla As t07_Platine, ByRef rtr As Single)

        Dim e2 As Single

        Dim e As Single
        Dim x As Single
        Dim y As Single
        Dim a As Single

        Dim i As Single
        Dim c1 As Single
        Dim c2 As Single

        Dim vect As Short
        Dim nubou As Short

        Dim bouj As Short

        Dim nuext As Short
        Dim tr As GRAPH.t_trait

        Dim xvue As Single
        Dim yvue As Single

        xvue = A07_XVuePlat
        yvue = A07_YVuePlat

        GRAPH.Gtrait(PlaTrait)
        e = pla.b
        e2 = e / 2

        ' The outline needs both hook-point indices. Their x values serve as the vertical extent;
        ' for x values 0 and 300 the rectangle spans yvue to yvue+300, with a width of pla.b.
        If pla.iPA0 > 0 And pla.iPA1 > 0 Then
            x = a07_PA(pla.iPA0).x
            y = a07_PA(pla.iPA1).x
            ' This call passes absolute coordinates with a 0,0 origin. The beam rectangles below
            ' pass coordinates relative to the view and give xvue, yvue as the last two arguments.
            GRAPH.Grectangle(xvue - e2, xvue + e2, yvue + x, yvue + y, 0, 0)
        End If

        c1 = a07_VAL.FileV_DistInt / 2
        c2 = a07_VAL.FileV_DistExt / 2
        ' With b = 200 the half width is 100 and the labels go at plus or minus 111, just outside
        ' the plate edge.
        a = e / 1.8

        For bouj = 1 To a07_VAL.NbBou
            nubou = bouj
            Bou_Couleur(qtyp, nubou)
            y = a07_VAL.bou(nubou).X
            ' vect mirrors each vertical file about the plate centre line; DistInt 120 puts holes
            ' at xvue-60 and xvue+60. The outer pair is added only when there are four vertical
            ' files.
            For vect = -1 To 1 Step 2
                x = vect * c1
                GRAPH.Gcercle(xvue + x, yvue + y, rtr)
                If a07_VAL.NbFileV = 4 Then
                    x = vect * c2
                    GRAPH.Gcercle(xvue + x, yvue + y, rtr)
                End If
            Next
            GRAPH.gldir(0)
            BL07_Graph_BouTXT(OA.Plat_Bou1TXT, nubou, 2, xy2p(xvue + a, yvue + y), e_JType.Enc_PouPou)
            BL07_Graph_BouTXT(OA.Plat_Bou2TXT, nubou, 8, xy2p(xvue - a, yvue + y), e_JType.Enc_PouPou)
        Next

        If OA.AffCota Then BL07_GraphPlat_Cota()

        If A07_AffPointAccroch Then
            Plat_PA(a07_BAR.PouD, xvue, yvue)
        End If

        ' The beam pen is fetched once and reused for unflagged flanges and for all webs.
        tr = fPenBEAM(True)

        For i = 1 To a07_BAR.PouD.NbCal
            nuext = i
            ' Flanges flagged ren use the plate pen, the others use the beam pen.
            If a07_BAR.PouD.Aile(nuext).ren Then
                GRAPH.Gtrait(PlaTrait)
            Else
                GRAPH.Gtrait(tr)
            End If
            e2 = a07_BAR.PouD.Aile(nuext).b / 2

            GRAPH.Grectangle(-e2, e2, a07_BAR.PouD.Aile(nuext).Xinf, a07_BAR.PouD.Aile(nuext).Xsup, xvue, yvue)
        Next i

        GRAPH.Gtrait(tr)

        For i = 1 To a07_BAR.PouD.NbAme
            nuext = i
            e2 = a07_BAR.PouD.Ame(nuext).e / 2
            GRAPH.Grectangle(e2, -e2, a07_BAR.PouD.Ame(nuext).Xinf, a07_BAR.PouD.Ame(nuext).Xsup, xvue, yvue)
        Next

        ' Each end stiffener is drawn only if its thickness is positive. The lower one hangs down
        ' by h from Xinf of the last calculated flange, and the upper one rises by h from Xsup of
        ' the first flange.
        If a07_BAR.PouD.RenBouExtInf.e > 0 Then
            e2 = a07_BAR.PouD.RenBouExtInf.e / 2
            BL_GRAPH.GPenPLAtx(a07_BAR.PouD.RenBouExtInf.txRDM)
            GRAPH.Grectangle(e2, -e2, 0, -a07_BAR.PouD.RenBouExtInf.h, xvue, yvue + a07_BAR.PouD.AileCAL(a07_BAR.PouD.NbAileCAL).Xinf)
        End If

        If a07_BAR.PouD.RenBouExtSup.e > 0 Then
            e2 = a07_BAR.PouD.RenBouExtSup.e / 2
            BL_GRAPH.GPenPLAtx(a07_BAR.PouD.RenBouExtSup.txRDM)
            GRAPH.Grectangle(e2, -e2, 0, a07_BAR.PouD.RenBouExtSup.h, xvue, yvue + a07_BAR.PouD.Aile(1).Xsup)
        End If

        BL07_Graph_Plat_WLD(pla, xvue, yvue)

    End Sub

#End Region
#Region "VUE ELEVATION"

    ''' <summary>
    ''' Builds the elevation in this order: optional plate axis, right beam and its welds, left beam
    ''' and its welds, hook points, both plates, and the bolts last. A nonzero beam mask swaps the
    ''' full beam outline for its epure and axis.
    ''' </summary>
    Private Sub BL07_Graph_Elev(ByRef qtyp As GRAPH.e_Periph_graph, ByRef VecD2d As Math2d.point2D, ByRef VecG2d As Math2d.point2D, ByRef VecR2d As Math2d.point2D)

        If OA.Elev_Epure And CMN_PTQ_ATT.OptAffAtt(7).Axe Then
            PEN_set(penAXE, False, False)
            Gcolor(ColorTranslator.ToOle(Color.Lime))
            GlineP(A07_P0, A07_DIRPLA)
            GDrawStyle(e_drawstyle.plein)
        End If

        '----------------------------------
        If OA.Elev_mskBAR_P = 0 Then
            ' The second argument is True for the right beam and False for the left, the same flag
            ' fPenBEAM receives in the perspective view.
            BL07_Graph_Elev_Pou(a07_BAR.PouD, True)
        Else
            BL07_graph_Elev_Pou_Epure(a07_BAR.PouD)
            BL07_graph_Elev_Pou_Axe(a07_BAR.PouD)
        End If

        If OA.Elev_mskWLD_d = 0 Then
            ' The sign passed to the weld routine is 1 for the right side and -1 for the left.
            BL07_Graph_Elev_WLD(a07_BAR.PouD, a07_VAL.PLaD, 1)
        End If

        '----------------------------------------
        If OA.Elev_mskBAR_S = 0 Then
            BL07_Graph_Elev_Pou(a07_BAR.PouG, False)
        Else
            BL07_graph_Elev_Pou_Epure(a07_BAR.PouG)
            BL07_graph_Elev_Pou_Axe(a07_BAR.PouG)
        End If

        If OA.Elev_mskWLD_g = 0 Then
            BL07_Graph_Elev_WLD(a07_BAR.PouG, a07_VAL.PLaG, -1)
        End If

        '-----------------------------------------

        If A07_AffPointAccroch Then
            Elev_PA(a07_BAR.PouD)
        End If

        If Not (OA.Elev_mskPLA_P) Then
            BL07_Graph_Elev_Pla(a07_VAL.PLaD, 1)
        End If

        If Not (OA.Elev_mskPLA_S) Then
            BL07_Graph_Elev_Pla(a07_VAL.PLaG, -1)
        End If

        '----------------------------------------
        Elev_Bou(qtyp, VecD2d, VecG2d, VecR2d)
    End Sub

#End Region
#Region "VUE EN PERSPECTIVE"

    ''' <summary>
    ''' Draws one beam in perspective: optional epure and beam axes, then the webs and flanges as
    ''' symmetric line pairs offset by half their thickness, then both end stiffeners. The pen
    ''' depends on d, which is True for the right beam.
    ''' </summary>
    Private Sub BL07_Graph_Pers_Pou(ByRef pou As t07_Poutre, ByRef pousec As METAL.t_section, ByRef d As Boolean)
        Dim e As Single
        Dim e2 As Single
        Dim a As Single
        Dim a2 As Single
        Dim aa As Single

        Dim sx As Short
        Dim jext As Short

        Dim [trY] As GRAPH.t_trait
        Dim trPLA As GRAPH.t_trait

        [trY] = fPenBEAM(d)

        If OA.Pers_Epure And CMN_PTQ_ATT.OptAffAtt(7).Axe Then
            PEN_set(penAXE, False, False)
            Gcolor(ColorTranslator.ToOle(Color.Lime))
            Gline3D(xass, yass, 0, pou.FinX, pou.FinY, 0)
            G3D_MovePZ(pou.L_epure.Deb, 0)
            G3D_DrawPZ(pou.L_epure.fin, 0)
        End If

        If OA.Pers_PouAxe And CMN_PTQ_ATT.OptAffAtt(7).Axe Then
            PEN_set(penAXE, False, False)
            G3D_LineZ(pou.L_axePOU, 0)
        End If

        GDrawStyle(e_drawstyle.plein)
        e = pousec.pro.b
        e2 = e / 2
        aa = pousec.pro.tf
        a = pousec.pro.tw
        a2 = a / 2

        GRAPH.Gtrait(BarTrait)
        ' The web loop runs to NbAile - 1, one fewer than the flange count.
        For sx = 1 To pou.NbAile - 1
            jext = sx
            BL07_graph_pers_2Line_sym(pou.Ame(jext).Linf, pou.Ame(jext).Lsup, pou.Ame(jext).CDeb, pou.Ame(jext).CFin, pou.Ame(jext).e / 2, [trY])
        Next sx

        For sx = 1 To pou.NbAile

            jext = sx
            ' Flanges flagged ren get the plate pen; the others keep the beam pen.
            If pou.Aile(jext).ren Then
                trPLA = BL_GRAPH.PlaTrait
            Else
                trPLA = [trY]
            End If
            BL07_graph_pers_2Line_sym(pou.Aile(jext).Lsup, pou.Aile(jext).Linf, pou.Aile(jext).CDeb, pou.Aile(jext).CFin, pou.Aile(jext).b / 2, trPLA)
        Next sx

        BL07_Graph_Pers_RenBouExt(pou.RenBouExtInf)
        BL07_Graph_Pers_RenBouExt(pou.RenBouExtSup)
    End Sub

    ''' <summary>
    ''' Draws the joint in perspective. It first builds a 12-point ring for the bolt hole, tilted by
    ''' the plate angle, and draws each bolt of each file through Pers_Bou. Then it draws the epure
    ''' axis, both beams, both plates and, if enabled, the hook points.
    ''' </summary>
    Private Sub BL07_graph_Persp(ByRef qtyp As GRAPH.e_Periph_graph, ByRef rtr As Single, ByRef sn As Single, ByRef cs As Single, ByRef VecEp As Math2d.point2D, ByRef VecEp0 As Math2d.point2D, ByRef VecD3d As Math2d.point2D, ByRef VecG3d As Math2d.point2D)

        'rtr	rayon trou boulon cm
        'sn	sinus angle epure boulonnement
        'cs	cosinus angle epure boulonnement
        'VecEp	Vecteur epaisseur tolerie trou 
        'VecEp0	Vecteur epaisseur tolerie trou focal
        'VecD3d	Vecteur epaisseur tolerie droite bride
        'VecG3d	Vecteur epaisseur tolerie gauche bride

        Dim nuext As Short
        Dim t As Short
        Dim vect As Short
        Dim jPTSCV As Short
        Dim bouj As Short
        Dim p0bou As Math2d.point2D
        Dim nubou As Short
        Dim dz As Single
        Dim ang As Single
        Dim x As Single
        Dim y As Single
        Dim z As Single
        Dim BouCon0(12) As Math2d.point2D
        Dim pou As t07_Poutre
        Dim pa As t07_AffPA


        ' The step is pi/6, so 12 steps cover a full turn, ending on the starting angle. BouCon0
        ' uses indices 1 to 12, and BOLERO1.ang is left holding 2*pi.
        ang = Math.PI / 3 / 2

        BOLERO1.ang = 0
        For jPTSCV = 1 To 12
            BOLERO1.ang = BOLERO1.ang + ang
            x = rtr * Math.Cos(BOLERO1.ang)
            y = rtr * Math.Sin(BOLERO1.ang)
            ' The circle's y component is split between y and z by the plate angle, and its x goes
            ' to the third axis. At 90 degrees, (x, y) = (0, rtr) becomes (rtr*cs, -rtr*sn, 0).
            z = -y * sn
            y = y * cs

            BouCon0(jPTSCV) = G3D_XYZ_Point2D(y, z, x)
        Next

        'BOULONS
        For bouj = 1 To a07_VAL.NbBou

            'position bou origine zx
            nubou = bouj
            p0bou = Math2d.Point_axelocal_2pt(A07_P0, A07_DIRPLA, a07_VAL.bou(nubou).X, 0)

            Bou_Couleur(qtyp, nubou)

            'boulon
            For vect = -1 To 1 Step 2
                ' dz is the out-of-plane offset of the file: plus or minus half the inner file
                ' spacing, plus the outer spacing when there are four files.
                dz = vect * a07_VAL.FileV_DistInt / 2

                Pers_Bou(qtyp, p0bou, dz, nubou, 12, BouCon0, VecEp, VecEp0, VecD3d, VecG3d)

                If a07_VAL.NbFileV = 4 Then
                    dz = vect * a07_VAL.FileV_DistExt / 2
                    Pers_Bou(qtyp, p0bou, dz, nubou, 12, BouCon0, VecEp, VecEp0, VecD3d, VecG3d)
                End If
            Next

        Next

        If OA.Pers_Epure And OA.Axe Then
            PEN_set(penAXE, False, False)
            G3D_MovePZ(A07_P0, 0)
            G3D_DrawPZ(A07_DIRPLA, 0)
            GDrawStyle(e_drawstyle.plein)
        End If

        BL07_Graph_Pers_Pou(a07_BAR.PouD, a07_BAR.PouD.sec, True)
        BL07_Graph_Pers_Pou(a07_BAR.PouG, a07_BAR.PouG.sec, False)

        BL07_Graph_Pers_Pla(a07_VAL.PLaD, 1)
        BL07_Graph_Pers_Pla(a07_VAL.PLaG, -1)

        If A07_AffPointAccroch Then
            ' The hook points use the second display-style entry and are projected at z = 0 from
            ' their plan coordinates.
            pa = A07_AffPA(2)

            gldir(a07_BAR.angPLA - 90)
            For t = 1 To a07_PA_n
                nuext = t
                affPA_sub(t, pa, G3D_XYZ_Point2D(a07_PA(nuext).p.x, a07_PA(nuext).p.y, 0), pou)
            Next t

        End If

    End Sub

#End Region


#Region "BL07"

    Public Sub BL07_graph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")
        '***************************************************************************************

        Dim Cs As Single
        Dim Sn As Single
        Dim e As Single

        Dim rtr As Single

        Dim VecD2d As Math2d.point2D
        Dim VecG2d As Math2d.point2D

        Dim VecD3d As Math2d.point2D
        Dim VecG3d As Math2d.point2D
        Dim VecEp As Math2d.point2D
        Dim VecEp0 As Math2d.point2D

        Dim VecR2d As Math2d.point2D

        ' The options reset and BL07_calcul must run first, because the vectors below read a07_VAL
        ' and a07_BAR.
        ini_OA()

        pATT()

        BL07_calcul()

        GRAPH.G_Gzon = False
        GRAPH.Ginit(qtyp, qfic)

        ' Only the screen is cleared; file outputs start empty from Ginit.
        If qtyp = GRAPH.e_Periph_graph.ecran Then
            GRAPH.Gclear()
        End If

        LicenseEDU_GraphicMSG()

        ' Mode 0 is the 2D elevation with default margins, and mode 1 enables the perspective
        ' coefficients. The same codes choose the drawing routine at the end.
        Select Case OA.ModeDessin
            Case 0
                G3D.VuePers = False
                BOLERO1.MiseEnPage_MargeDEF(e_JType.Enc_PouPou)

            Case 1
                G3D.VuePers = True
                G3D.G3D_InitCoefView()

        End Select

        GRAPH.Gdegre()

        '----------vecteur rayon------------------------------------
        Dim angle As Single
        angle = D2R(a07_BAR.angPLA)
        Cs = Math.Cos(angle)
        Sn = Math.Sin(angle)

        '------------------------------------------------
        e = a07_VAL.PLaD.e
        ' (Sn, -Cs) is perpendicular to the plate direction (Cs, Sn), scaled by the right plate
        ' thickness. At 90 degrees with e = 20 it gives (20, 0).
        VecD2d.x = e * Sn
        VecD2d.y = -e * Cs
        VecD3d = G3D_XYZ_Point2D(VecD2d.x, VecD2d.y, 0)

        ' The negated left thickness points VecG2d to the other side of the plate line.
        e = -a07_VAL.PLaG.e
        VecG2d.x = e * Sn
        VecG2d.y = -e * Cs
        VecG3d = G3D_XYZ_Point2D(VecG2d.x, VecG2d.y, 0)

        '-----------------------------------------------
        rtr = a07_VAL.BouDia.DiaTrou / 2
        ' VecR2d runs along the plate line; a hole diameter of 22 gives a length of 11.
        VecR2d.x = rtr * Cs
        VecR2d.y = rtr * Sn

        GRAPH.G_Gzon = False
        ' DXF output skips the check result, title block and error list; only the views are
        ' drawn.
        Select Case Math.Abs(qtyp)
            Case GRAPH.e_Periph_graph.fic_dxf
            Case Else
                ' The check ratio is shown as a rounded percentage, and the OK state holds when no
                ' errors were counted.
                BL_GRAPH.MsgAssOK(Math.Round(a07_VAL.txtrv * 100), a07_VAL.nberr = 0, "")

                ' The template setting selects either the full template, the title block or a
                ' plain title.
                Select Case Aff_Tpl(nutpl)
                    Case 2
                        TPL_draw(qtyp)
                    Case 1
                        MLcartouche(qtyp)
                    Case 0
                        Aff_Titre_Graphique(qtyp)
                End Select

                ' The error list takes precedence over the notes, and neither is drawn under the
                ' full template.
                If Aff_Tpl(nutpl) <> 2 Then
                    '-------------------------------------
                    '-----------LISTE DES ERREURS--------------------
                    Gpoint(0, 99)
                    GRAPH.glorg(CONSTANT.e_lorg.sup_gauche)
                    GRAPH.FNT_set(COMMUN.fntNOTA)
                    If OA.Aff_NbErr > 0 And a07_VAL.nberr > 0 Then
                        BL07_Graph_LstErr()
                    ElseIf OA.notas Then
                        BL07_Graph_Notas()
                    End If
                End If
        End Select

        ' Unless automatic zoom is disabled, LimStr recomputes the zoom bounds before Gshow
        ' applies them.
        If Not COMMUN.NoZoomAuto Then
            BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        End If

        Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        GCsizeTXT(0)
        '-------------------------------------------------------------
        Select Case OA.ModeDessin
            Case 0
                BL07_Graph_Elev(qtyp, VecD2d, VecG2d, VecR2d)
                ' The plan view of the right plate is added only when VPLA_Pos is nonzero.
                If OA.VPLA_Pos <> 0 Then
                    BL07_graph_PlatineD(qtyp, a07_VAL.PLaD, rtr)
                End If

            Case 1
                BL07_graph_Persp(qtyp, rtr, Sn, Cs, VecEp, VecEp0, VecD3d, VecG3d)

        End Select

        If qtyp <> GRAPH.e_Periph_graph.ecran Then
            Galpha()
        End If

    End Sub

#End Region
#Region "PERSP - BOU"

    ''' <summary>
    ''' Draws one bolt at (pbou, zbou). It draws three rings, translated by the focal, right and
    ''' left thickness vectors, then draws generator lines through the right and left plate
    ''' thicknesses. VecEp is ByRef, so the caller's variable is left holding VecG3d.
    ''' </summary>
    Public Sub Pers_Bou(ByRef qtyp As GRAPH.e_Periph_graph, ByRef pbou As Math2d.point2D, ByRef zbou As Single, ByRef nubou As Short, ByRef nseg As Short, ByRef BouCon0() As Math2d.point2D, ByRef VecEp As Math2d.point2D, ByRef VecEp0 As Math2d.point2D, ByRef VecD3d As Math2d.point2D, ByRef VecG3d As Math2d.point2D)

        'pbou	point axe tige boulon
        'zbou	delta z position boulon
        'nubou numero boulon
        'nseg   nombre segment discretisation boulon

        Dim BOU3D As Math2d.point2D

        Dim dvx As Single
        Dim dvy As Single

        ' Projects the bolt position once; every ring point is then offset from this projected
        ' point.
        BOU3D = G3D_XYZ_Point2D(pbou.x, pbou.y, zbou)

        '2 trous autour boulons-------------------------------------
        '---focal----------------------------------------------
        VecEp = VecEp0
        Pers_Bou_trou1(nseg, dvx, dvy, BouCon0, BOU3D, VecEp)

        '---Platine droite -------------------------------------------
        VecEp = VecD3d
        Pers_Bou_trou1(nseg, dvx, dvy, BouCon0, BOU3D, VecEp)

        '---Platine gauche------------------------------------------
        VecEp = VecG3d
        Pers_Bou_trou1(nseg, dvx, dvy, BouCon0, BOU3D, VecEp)

        '2 arret de mines---------------------------------------------
        '---Platine droite -------------------------------------------
        VecEp = VecD3d
        Pers_Bou_trou2(nubou, nseg, dvx, dvy, qtyp, BouCon0, BOU3D, VecEp)

        '---Platine gauche------------------------------------------
        VecEp = VecG3d
        Pers_Bou_trou2(nubou, nseg, dvx, dvy, qtyp, BouCon0, BOU3D, VecEp)
    End Sub

    ''' <summary>
    ''' Draws a closed polygon: it moves to ring point 1, draws through points 2 to nseg, then
    ''' returns to point 1. With nseg = 12 this gives 12 edges. dvx and dvy return the last offset
    ''' used.
    ''' </summary>
    Private Sub Pers_Bou_trou1(ByRef nseg As Short, ByRef dvx As Single, ByRef dvy As Single, ByRef BouCon0() As Math2d.point2D, ByRef DV0 As Math2d.point2D, ByRef VecEp As Math2d.point2D)


        dvx = DV0.x + VecEp.x
        dvy = DV0.y + VecEp.y

        Dim nj As Short
        Dim js As Short

        gmove(BouCon0(1).x + dvx, BouCon0(1).y + dvy)
        For js = 2 To nseg
            nj = js
            gdraw(BouCon0(nj).x + dvx, BouCon0(nj).y + dvy)
        Next js
        gdraw(BouCon0(1).x + dvx, BouCon0(1).y + dvy)
    End Sub

    ''' <summary>
    ''' For each ring point, draws a segment of length VecEp from the ring at the bolt position.
    ''' Together these lines form the hole wall through one plate.
    ''' </summary>
    Private Sub Pers_Bou_trou2(ByRef nubou As Short, ByRef nseg As Short, ByRef dvx As Single, ByRef dvy As Single, ByRef qtyp As GRAPH.e_Periph_graph, ByRef BouCon0() As Math2d.point2D, ByRef DV0 As Math2d.point2D, ByRef VecEp As Math2d.point2D)


        Dim nj As Short
        Dim js As Short

        ' The width is reset before each bolt, so highlighting of the active bolt group on screen
        ' does not carry over to the next bolt.
        GDrawWidth1()
        If allum_nuGRPBOU = a07_VAL.bou(nubou).nugrp And qtyp = GRAPH.e_Periph_graph.ecran Then GDrawWidth(-2)

        For js = 1 To nseg
            nj = js

            dvx = BouCon0(nj).x + DV0.x
            dvy = BouCon0(nj).y + DV0.y

            gmove(dvx, dvy)
            gdraw(dvx + VecEp.x, dvy + VecEp.y)
        Next

    End Sub

#End Region
#Region "PLATINE - WLD"

    ''' <summary>
    ''' Draws welds in elevation for one side. In the beam part, each calculated flange's upper and
    ''' lower edges get a short weld line. In the plate part, welds are drawn along a line parallel
    ''' to the plate line, offset by the plate thickness. The whole routine stops unless general
    ''' weld display is enabled.
    ''' </summary>
    Private Sub BL07_Graph_Elev_WLD(ByRef pou As t07_Poutre, ByRef pla As t07_Platine, ByRef sens As Short)
        'sens =-1 --> plat_gauche
        'sens = 1 --> plat_droit


        Dim si As String

        Dim Lsi As Math2d.t_line2d
        Dim Lcal As Math2d.t_line2d

        Dim nuext As Short
        Dim jext As Short
        Dim jwld As Short

        Dim P As Math2d.point2D
        Dim Q As Math2d.point2D

        Dim LPt0 As Math2d.point2D
        Dim LPt1 As Math2d.point2D

        Dim pos As Short
        Dim txt As String
        Dim txt2 As String

        ' The key prefix becomes T07_D.WLD or T07_G.WLD, and the weld labels extend it.
        txt2 = IIf(sens = 1, "D", "G")
        si = "T07_" & txt2 & ".WLD"

        If Not (CMN_PTQ_ATT.OptAffAtt(7).Gen_Wld) Then Exit Sub

        '-------------------------------------------------------------
        gldir(0)

        '------------------------------------------------------------Partie Poutre
        If CMN_PTQ_ATT.OptAffAtt(7).Elev_WldP Then

            txt = CMN_PTQ_ATT.OptAffAtt(7).Elev_WLD1TXT

            For nuext = 1 To pou.NbAileCAL
                jext = nuext
                Lsi = pou.AileCAL(jext).Lsup
                If sens = -1 Then
                    ' Reversing the edge on the left side flips the local axis, so Esoud_sup is
                    ' measured from the mirrored end.
                    Math2d.Line_Inverse(Lsi)
                End If

                ' The weld line starts Esoud along the edge and ends Esoud from the edge start
                ' along the plate angle. The lower edge uses -Esoud, so its line turns the
                ' opposite way.
                Lcal.Deb = Math2d.Point_axelocal_2pt(Lsi.Deb, Lsi.fin, pou.AileCAL(jext).Esoud_sup, 0)
                Lcal.fin = Math2d.Pt_add_pol(Lsi.Deb, pou.AileCAL(jext).Esoud_sup, a07_BAR.angPLA, False)

                pos = IIf(sens = 1, 1, 7) '1 droite
                jwld = pou.AileCAL(jext).nuWLD_sup_d
                wld_F(pla, jwld, Lcal, txt, pos, si)            '------------------------

                Lsi = pou.AileCAL(jext).Linf

                If sens = -1 Then
                    Math2d.Line_Inverse(Lsi)
                End If

                Lcal.Deb = Math2d.Point_axelocal_2pt(Lsi.Deb, Lsi.fin, pou.AileCAL(jext).Esoud_inf, 0)
                Lcal.fin = Math2d.Pt_add_pol(Lsi.Deb, -pou.AileCAL(jext).Esoud_inf, a07_BAR.angPLA, False)

                pos = IIf(sens = 1, 3, 9) ' 1 droite
                jwld = pou.AileCAL(jext).nuWLD_inf_d
                wld_F(pla, jwld, Lcal, txt, pos, si)
            Next nuext

        End If

        '-----------------------------------------------------------------------Partie plaque
        If CMN_PTQ_ATT.OptAffAtt(7).Elev_WldS Then
            '--RENV CALEPIN

            Lsi.Deb = A07_P0
            Lsi.fin = A07_DIRPLA

            ' Offsetting by -pla.e*sens moves the line by the plate thickness, in opposite
            ' directions for the right and left sides.
            Lsi = Math2d.Parall_Line2d_Line2d(Lsi, -pla.e * sens)
            LPt0 = Lsi.Deb
            LPt1 = Lsi.fin

            txt = CMN_PTQ_ATT.OptAffAtt(7).Elev_WLD2TXT

            pos = IIf(sens = 1, 2, 8)

            For jwld = 1 To pla.nWldW

                ' Only welds whose p0.x is positive are drawn; p0.y and p1.y give their extent
                ' along the offset line.
                If pla.WldW(jwld).p0.x > 0 Then

                    P = Math2d.Point_axelocal_2pt(LPt0, LPt1, pla.WldW(jwld).p0.y, 0)

                    Q = Math2d.Point_axelocal_2pt(LPt0, LPt1, pla.WldW(jwld).p1.y, 0)

                    GRAPH.PEN_set(penWLD, False, False)
                    ' A ratio above 1 switches to the TraitRuin pen.
                    If pla.WldW(jwld).txtrv > 1 Then
                        GRAPH.Gtrait(TraitRuin)
                    End If
                    GlineP(P, Q)

                    'texte
                    If txt > "" Then
                        GRAPH.glorg(pos)
                        BL07_Graph_Wld_Txt(Math2d.Pt_milieu(P, Q), si & "W" & CStr(jwld) & "_", txt)
                    End If
                End If
            Next jwld
        End If

    End Sub

    ''' <summary>
    ''' Draws one flange weld line on the given line and, when the weld's p1.x is positive and the
    ''' text is not empty, its label at the midpoint. A weld number of 0 draws nothing, and the
    ''' label key is key followed by F and the weld number.
    ''' </summary>
    Private Sub wld_F(ByRef pla As t07_Platine, ByRef nuWLD As Short, ByRef Lin As Math2d.t_line2d, ByRef txt As String, ByRef lorg As Short, ByRef key As String)


        '-- texte ANNOTATION GRAPHIQUE -------------

        If nuWLD <> 0 Then
            Dim jwld As Short
            jwld = nuWLD

            GRAPH.PEN_set(penWLD, False, False)

            If pla.WldF(jwld).txtrv > 1 Then
                GRAPH.Gtrait(TraitRuin)
            End If

            GlineL(Lin)

            If pla.WldF(jwld).p1.x > 0 And txt > "" Then
                GRAPH.glorg(lorg)
                BL07_Graph_Wld_Txt(Math2d.Pt_milieu(Lin.Deb, Lin.fin), key & "F" & CStr(nuWLD) & "_", txt)
            End If

        End If

    End Sub
#End Region

End Module
