' Draws the bolt holes of the Eclisse joint in elevation and section views, along with the chained
' dimension lines that locate those bolts against the plates and the beam section. Every dimension
' routine follows the same pattern. It fills the caller's Pcota array from index 1 with points on
' one line: a fixed ycot for horizontal chains or a fixed xcot for vertical ones. It then builds
' the reference line CotaP0-CotaP1, passes both to GRAPH.pt_NewCotation, sets the text size, draws
' with GRAPH.GNewCotation and finally clears LorgHoriz. Almost every argument is a ByRef scratch
' variable of the caller, so counters such as i and outputs such as ycot, tmp and nbPcota are
' overwritten there. Positions are relative to the view origin (xv, yv), which coupe reads from
' Vue before calling its helpers.
Partial Module BL06_module_Eclissage

    'Epaisseurs des pieces utilisees dans le calcul

    'Data de l'eclisse

    Private Sub Elev_cotX_bouAME_Pou(ByRef LorgHoriz As Short, ByRef Cota As GRAPH.t_NewCotation, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef DepassTraitRappel As Single, ByRef j2 As Single, ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef xBa() As Single, ByRef i As Short, ByRef nxBa As Short)
        ' Nothing is dimensioned when both sides are masked. Otherwise the right side (PouD) takes
        ' priority, and the left chain is built only when the right one is masked.
        If BL06_OptAff_Elev.msk_PouD And BL06_OptAff_Elev.msk_PouG Then Exit Sub
        ' The chain sits 0.01 above the top of the beam section, which lies h/2 above the view
        ' centre yv.
        ycot = yv + pousec.pro.h / 2 + 0.01
        If BL06_OptAff_Elev.msk_PouD = False Then
            ' Right side: the chain starts at xv + j2, then adds each bolt abscissa xBa(1..nxBa),
            ' so nxBa = 2 gives 3 points.
            nbPcota = 1
            Dim a As Integer
            a = 1
            Pcota(a).x = xv + j2
            Pcota(a).y = ycot
            For i = 1 To nxBa
                nbPcota = nbPcota + 1
                Dim b As Integer
                b = nbPcota
                Pcota(b).x = xv + xBa(i)
                Pcota(b).y = ycot
            Next
        Else
            ' The left side mirrors the right: bolt abscissas are taken in reverse order and
            ' negated, then the chain closes on xv - j2.
            nbPcota = 0
            For i = nxBa To 1 Step -1
                nbPcota = nbPcota + 1
                Dim d As Integer
                d = nbPcota
                Pcota(d).x = xv - xBa(i)
                Pcota(d).y = ycot
            Next
            nbPcota = nbPcota + 1
            Dim e As Integer
            e = nbPcota
            Pcota(e).x = xv - j2
            Pcota(e).y = ycot
        End If
        DepassTraitRappel = -0.04
        CotaP0.x = xv - 1
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        ' LorgHoriz is cleared after drawing, so a value used for this chain is not carried into
        ' the next GNewCotation call that uses the same variable.
        LorgHoriz = 0
    End Sub
    Private Sub Elev_cotX_bouAME_PLa(ByRef Cota As GRAPH.t_NewCotation, ByRef AxePLa As Math2d.t_line2d, ByRef ycot As Single, ByRef yv As Single, ByRef xv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef i As Short, ByRef nxBa As Short, ByRef xBa() As Single, ByRef DepassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef LorgHoriz As Short)

        ' This chain runs 0.01 under the bottom of the beam section.
        ycot = yv - pousec.pro.h / 2 - 0.01
        ' The points are the plate start AxePLa.Deb.x, the left bolts in reverse order, the right
        ' bolts in order, then the plate end. With nxBa = 3 this gives 2*3 + 2 = 8 points, so
        ' Pcota needs at least 2*nxBa + 2 entries.
        nbPcota = 1

        Dim a As Integer
        a = nbPcota
        Pcota(a).x = xv + AxePLa.Deb.x
        Pcota(a).y = ycot
        For i = nxBa To 1 Step -1
            nbPcota = nbPcota + 1
            Dim b As Integer
            b = nbPcota
            Pcota(b).x = xv - xBa(i)
            Pcota(b).y = ycot
        Next
        For i = 1 To nxBa
            nbPcota = nbPcota + 1
            Dim d As Integer
            d = nbPcota
            Pcota(d).x = xv + xBa(i)
            Pcota(d).y = ycot
        Next
        nbPcota = nbPcota + 1
        Dim e As Integer
        e = nbPcota
        Pcota(e).x = xv + AxePLa.fin.x
        Pcota(e).y = ycot
        DepassTraitRappel = 0.04
        CotaP0.x = xv - 1
        CotaP0.y = ycot - DepassTraitRappel
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub
    Private Sub Dessus_cotY_bouAIL_PLi(ByRef AxePLi As Math2d.t_line2d, ByRef i As Short, ByRef xv As Single, ByRef LorgHoriz As Short, ByRef Cota As GRAPH.t_NewCotation, ByRef nzBs As Short, ByRef zBs() As Single, ByRef nbPcota As Short, ByRef xcot As Single, ByRef yv As Single, ByRef Pcota() As Math2d.point2D, ByRef tmp As Single, ByRef DepassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D)
        ' This vertical chain in the top view sits 0.01 right of the end of the PLi axis. Both
        ' ends reach PLI_x beyond the half-height, so with h = 0.3, PLI_x = 0.02 and yv = 0 they
        ' fall at -0.17 and +0.17, with the zBs bolts in between.
        tmp = PLiSec.pro.h / 2
        xcot = xv + AxePLi.fin.x + 0.01
        nbPcota = 1
        Dim a As Integer
        a = nbPcota
        Pcota(a).x = xcot
        Pcota(a).y = yv - tmp - Eclisse.PLI_x
        For i = 1 To nzBs
            nbPcota = nbPcota + 1
            Dim b As Integer
            b = nbPcota
            Pcota(b).x = xcot
            Pcota(b).y = yv + zBs(i)
        Next
        nbPcota = nbPcota + 1
        Dim c As Integer
        c = nbPcota
        Pcota(c).x = xcot
        Pcota(c).y = yv + tmp + Eclisse.PLI_x
        ' The vertical reference line is offset 0.04 to the right of the points and spans yv - 10
        ' to yv + 10.
        DepassTraitRappel = 0.04
        CotaP0.x = xcot + DepassTraitRappel
        CotaP0.y = yv - 10
        CotaP1.x = xcot + DepassTraitRappel
        CotaP1.y = yv + 10
        ' Only this chain forces LorgHoriz to 2 before drawing, and the value is cleared again
        ' right after.
        LorgHoriz = 2
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub
    Private Sub Dessus_cotY_bouAIL_PLe(ByRef AxePLe As Math2d.t_line2d, ByRef i As Short, ByRef xv As Single, ByRef LorgHoriz As Short, ByRef Cota As GRAPH.t_NewCotation, ByRef nzBs As Short, ByRef zBs() As Single, ByRef nbPcota As Short, ByRef xcot As Single, ByRef yv As Single, ByRef Pcota() As Math2d.point2D, ByRef tmp As Single, ByRef DepassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D)

        ' Same layout as the PLi chain, but the ends sit exactly at the PLe half-height with no
        ' PLI_x, and the caller's LorgHoriz is used unchanged.
        tmp = PLeSec.pro.h / 2
        xcot = xv + AxePLe.fin.x + 0.01
        nbPcota = 1

        Dim a As Integer
        a = nbPcota
        Pcota(a).x = xcot
        Pcota(a).y = yv - tmp
        For i = 1 To nzBs
            nbPcota = nbPcota + 1
            Dim b As Integer
            b = nbPcota
            Pcota(b).x = xcot
            Pcota(b).y = yv + zBs(i)
        Next
        nbPcota = nbPcota + 1
        Dim c As Integer
        c = nbPcota
        Pcota(c).x = xcot
        Pcota(c).y = yv + tmp
        DepassTraitRappel = 0.04
        CotaP0.x = xcot + DepassTraitRappel
        CotaP0.y = yv - 10
        CotaP1.x = xcot + DepassTraitRappel
        CotaP1.y = yv + 10

        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0

    End Sub
    Private Sub cotY_bouAME_PLa(ByRef i As Short, ByRef xv As Single, ByRef X As Single, ByRef LorgHoriz As Short, ByRef Cota As GRAPH.t_NewCotation, ByRef nyBa As Short, ByRef yBa() As Single, ByRef nbPcota As Short, ByRef xcot As Single, ByRef yv As Single, ByRef Pcota() As Math2d.point2D, ByRef tmp As Single, ByRef DepassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D)
        ' VB And evaluates both sides, so yBa(1) is read even when nyBa is 0, and the array must
        ' have index 1. The chain is skipped only for at most one bolt row lying at 0.
        If nyBa < 2 And yBa(1) = 0 Then Exit Sub
        ' xcot and tmp are inputs here. coupe sets tmp to half the PLa height and xcot 0.01 right
        ' of the wider of b02 and b12. The points run from yv - tmp through each yv + yBa(i) to yv
        ' + tmp.
        nbPcota = 1
        Dim a As Integer
        a = nbPcota
        Pcota(a).x = xcot
        Pcota(a).y = yv - tmp
        For i = 1 To nyBa
            nbPcota = nbPcota + 1
            Dim b As Integer
            b = nbPcota
            Pcota(b).x = xcot
            Pcota(b).y = yv + yBa(i)
        Next
        nbPcota = nbPcota + 1
        Dim c As Integer
        c = nbPcota
        Pcota(c).x = xcot
        Pcota(c).y = yv + tmp
        DepassTraitRappel = 0.04
        CotaP0.x = xcot + DepassTraitRappel
        CotaP0.y = -1
        CotaP1.x = xcot + DepassTraitRappel
        CotaP1.y = 1
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub
    Private Sub elev_bouAIL(ByRef Vue As t6_OptAff_Vue, ByRef X As Single, ByRef xv As Single, ByRef yv As Single, ByRef r As Single, ByRef j As Short, ByRef i As Short, ByRef nxBs As Short, ByRef ixBs() As Short, ByRef sensx As Short, ByRef sensy As Short, ByRef xBs() As Single, ByRef ir As Short, ByRef yBs0 As Single, ByRef yBs1 As Single)
        ' The hole diameter DiaTrou is divided by 1000 and halved to give the drawn radius, so 22
        ' gives 0.011.
        r = Eclisse.RESBOU_BouAil.DiaTrou / 1000 / 2
        ' Each bolt position is drawn four times, mirrored about (xv, yv) on x through sensx = -1,
        ' 1 and on y through sensy = -1, 1.
        For j = 1 To nxBs
            i = ixBs(j)
            For sensx = -1 To 1 Step 2
                X = xv + xBs(j) * sensx
                For sensy = -1 To 1 Step 2
                    ' The pen is chosen for each copy, so a flagged bolt shows the ruin colour in
                    ' all four copies.
                    Call Trait_BouAil_i_gosub(i)
                    ' The hole edges at X - r and X + r (ir = -1, 1) run from yBs0 to yBs1 on the
                    ' current side. The bolt axis below is drawn even when the edges are masked.
                    If BL06_OptAff_Elev.msk_trouAIL = False Then
                        For ir = -1 To 1 Step 2
                            GRAPH.GLine(X - r * ir, yv + yBs0 * sensy, X - r * ir, yv + yBs1 * sensy)
                        Next ir
                    End If
                    BL06_graph_BouAxe_ElevV(X, yv + yBs0 * sensy, yv + yBs1 * sensy, r, Vue.BouAIL_Axe)
                Next
            Next
            'Pour positionner le texte
            GRAPH.gldir(0)
            ' The label is placed once per bolt, on the positive x side, r below the lower copy.
            GRAPH.gmove(xv + xBs(j), yv - yBs1 - r)
            'Num du bouAil
            Call BL06_graph_BouAIL_label(i, 6, Vue.BouAIL_Num, Vue.BouAIL_Tx)
        Next
        If Vue.BouAIL_cdg Then
            GRAPH.PEN_set(COMMUN.penEFP, False, False)
            ' The centre-of-gravity marker uses cdg_x across and the outer bolt height yv + yBs1.
            GRAPH.Gpoint(xv + Eclisse.BouAil_cal.cdg_x, yv + yBs1)
        End If
    End Sub
    Private Sub Coupe_cotX_bouAIL_Pou(ByRef tmp As Single, ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef b02 As Single, ByRef h02 As Single, ByRef nzBs As Short, ByRef zBs() As Single, ByRef Cota As GRAPH.t_NewCotation, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef LorgHoriz As Short, ByRef DepassTraitRappel As Single)
        Dim i As Short

        ' This chain sits 0.04 above h02 and runs from xv - b02 to xv + b02 with the zBs bolts
        ' between. For example, b02 = 0.15 and zBs = -0.05, 0.05 give xv-0.15, xv-0.05, xv+0.05,
        ' xv+0.15.
        tmp = b02
        ycot = yv + h02 + 0.04

        nbPcota = 1
        Dim a As Integer
        a = nbPcota
        Pcota(a).x = xv - tmp
        Pcota(a).y = ycot
        For i = 1 To nzBs
            nbPcota = nbPcota + 1
            Dim d As Integer
            d = nbPcota
            Pcota(d).x = xv + zBs(i)
            Pcota(d).y = ycot
        Next
        nbPcota = nbPcota + 1
        Dim e As Integer
        e = nbPcota
        Pcota(e).x = xv + tmp
        Pcota(e).y = ycot

        DepassTraitRappel = -0.03
        CotaP0.x = xv - 1
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y

        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0

    End Sub
    Private Sub Coupe_cotX_bouAIL_PLe(ByRef tmp As Single, ByRef ycot As Single, ByRef yv As Single, ByRef xv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef LorgHoriz As Short, ByRef DepassTraitRappel As Single, ByRef nzBs As Short, ByRef zBs() As Single, ByRef Cota As GRAPH.t_NewCotation)
        Dim i As Short

        ' The chain drops below the beam half-height by the PLe thickness tw plus a 0.06 gap, and
        ' spans the PLe half-height on both sides of xv.
        ycot = yv - (pousec.pro.h / 2 + PLeSec.pro.tw + 0.06)
        tmp = PLeSec.pro.h / 2
        nbPcota = 1
        Dim a As Integer
        a = nbPcota
        Pcota(a).x = xv - tmp
        Pcota(a).y = ycot
        For i = 1 To nzBs
            nbPcota = nbPcota + 1
            Dim d As Integer
            d = nbPcota
            Pcota(d).x = xv + zBs(i)
            Pcota(d).y = ycot
        Next
        nbPcota = nbPcota + 1
        Dim e As Integer
        e = nbPcota
        Pcota(e).x = xv + tmp
        Pcota(e).y = ycot
        ' The positive overrun puts this chain on the side opposite to the one above the section.
        DepassTraitRappel = 0.03
        CotaP0.x = xv - 10
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 10
        CotaP1.y = CotaP0.y

        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0

    End Sub
    Private Sub coupe(ByRef yBs0 As Single, ByRef yBs1 As Single, ByRef izBs() As Short, ByRef Ple_Con() As GRAPH.t_contour, ByRef Pli_Con() As GRAPH.t_contour, ByRef PLaD As GRAPH.t_contour, ByRef PlaG As GRAPH.t_contour, ByRef fPLaG As Boolean, ByRef fPLaD As Boolean, ByRef nPLI As Short, ByRef PenPLa As GRAPH.t_trait, ByRef PenPLe As GRAPH.t_trait, ByRef PenPLi As GRAPH.t_trait, ByRef Pou_Con As GRAPH.t_contour, ByRef con As GRAPH.t_contour, ByRef b12 As Single, ByRef nPLE As Short, ByRef PenPou As GRAPH.t_trait, ByRef j As Short, ByRef iyBa() As Short, ByRef sensy As Short, ByRef zBaD As Single, ByRef zBaG As Single, ByRef r As Single, ByRef b02 As Single, ByRef h02 As Single, ByRef nzBs As Short, ByRef zBs() As Single, ByRef i As Short, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef tmp As Single, ByRef ycot As Single, ByRef xv As Single, ByRef yv As Single, ByRef X As Single, ByRef Y As Single, ByRef Vue As t6_OptAff_Vue, ByRef Cota As GRAPH.t_NewCotation, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef LorgHoriz As Short, ByRef DepassTraitRappel As Single, ByRef xcot As Single, ByRef nyBa As Short, ByRef yBa() As Single)
        ' The view origin comes from Vue, and every contour, bolt and chain in this section is
        ' offset by it.
        xv = Vue.X
        yv = Vue.Y
        ' Web bolts are drawn first. Coupe_BouAme also sets r to the web hole radius, which is
        ' replaced by the flange radius before the flange bolts are drawn.
        Call Coupe_BouAme(Vue, r, nyBa, iyBa, sensy, Y, yv, xv, zBaD, zBaG)

        'pourtour pou AME
        GRAPH.Gtrait(PenPou)
        ' Dimensions are drawn only when OA.AffCota is set, and the two flange-bolt chains only
        ' when there is at least one PLe plate.
        If OA.AffCota Then
            If nPLE <> 0 Then
                '.. Cotation cote pai sur 2 plis diff
                If BL06_OptAff_Coupe.cotX_bouAIL_Pou = True Then
                    Call Coupe_cotX_bouAIL_Pou(tmp, ycot, yv, nbPcota, Pcota, xv, b02, h02, nzBs, zBs, Cota, CotaP0, CotaP1, LorgHoriz, DepassTraitRappel)
                End If
                If BL06_OptAff_Coupe.cotX_bouAIL_PLe Then Call Coupe_cotX_bouAIL_PLe(tmp, ycot, yv, xv, nbPcota, Pcota, CotaP0, CotaP1, LorgHoriz, DepassTraitRappel, nzBs, zBs, Cota)

            End If
            '.. Cotation cote pai sur 2 plis diff
            If BL06_OptAff_Coupe.cotY_bouAME_Pou Then
                tmp = pousec.pro.h / 2
                ' Both vertical chains sit 0.01 beyond the wider of b02 and b12: left of the view
                ' for the beam, right for PLa.
                xcot = xv - (Math2d.maxi(b02, b12) + 0.01)
                Call cotY_bouAME_Pou(Cota, LorgHoriz, nbPcota, Pcota, X, Y, xcot, yv, tmp, i, nyBa, yBa, DepassTraitRappel, CotaP0, CotaP1)
            End If

            '.. Cotation cote pai sur 2 plis diff
            If BL06_OptAff_Coupe.cotY_bouAME_PLa Then
                tmp = plasec.pro.h / 2
                xcot = xv + Math2d.maxi(b02, b12) + 0.01
                Call cotY_bouAME_PLa(i, xv, X, LorgHoriz, Cota, nyBa, yBa, nbPcota, xcot, yv, Pcota, tmp, DepassTraitRappel, CotaP0, CotaP1)
            End If
        End If
        '.Pourtour du pou
        con.setFrom(Pou_Con)
        GRAPH.Contour_Déplacer(con, xv, yv)
        GRAPH.Gcontour(con)

        GRAPH.Gtrait(PenPLa)
        'pli AME
        If fPLaD Then
            con.setFrom(PLaD)
            GRAPH.Contour_Déplacer(con, xv, yv)
            GRAPH.Gcontour(con)
        End If
        If fPLaG Then
            con.setFrom(PlaG)
            GRAPH.Contour_Déplacer(con, xv, yv)
            GRAPH.Gcontour(con)
        End If
        'Pli_PLe
        GRAPH.Gtrait(PenPLe)
        For i = 1 To nPLE
            con.setFrom(Ple_Con(i))
            GRAPH.Contour_Déplacer(con, xv, yv)
            GRAPH.Gcontour(con)
        Next
        'Pli_PLi
        GRAPH.Gtrait(PenPLi)
        For i = 1 To nPLI
            con.setFrom(Pli_Con(i))
            GRAPH.Contour_Déplacer(con, xv, yv)
            GRAPH.Gcontour(con)
        Next

        'Les Boutillons
        r = Eclisse.RESBOU_BouAil.DiaTrou / 1000 / 2

        ' Each flange bolt is drawn on both sides of yv, and both hole edges are always drawn
        ' here, whereas the elevation checks msk_trouAIL.
        For j = 1 To nzBs
            i = izBs(j)
            X = xv + zBs(j)
            For sensy = -1 To 1 Step 2
                Call Trait_BouAil_i_gosub(i)
                GRAPH.GLine(X - r, yv + yBs0 * sensy, X - r, yv + yBs1 * sensy)
                GRAPH.GLine(X + r, yv + yBs0 * sensy, X + r, yv + yBs1 * sensy)

                BL06_graph_BouAxe_ElevV(X, yv + yBs0 * sensy, yv + yBs1 * sensy, r, Vue.BouAIL_Axe)
            Next
            ' The label follows both copies and sits r below the lower one.
            GRAPH.gmove(X, yv - yBs1 - r)
            'Num du bouAil
            Call BL06_graph_BouAIL_label(i, 6, Vue.BouAIL_Num, Vue.BouAIL_Tx)
        Next
        If Vue.BouAIL_cdg Then
            GRAPH.PEN_set(COMMUN.penEFP, False, False)
            ' In this view the marker's horizontal position comes from cdg_y.
            GRAPH.Gpoint(xv + Eclisse.BouAil_cal.cdg_y, yv + yBs1)
        End If
    End Sub
    Private Sub Coupe_BouAme(ByRef Vue As t6_OptAff_Vue, ByRef r As Single, ByRef nyBa As Short, ByRef iyBa() As Short, ByRef sensy As Short, ByRef Y As Single, ByRef yv As Single, ByRef xv As Single, ByRef zBaD As Single, ByRef zBaG As Single)
        Dim j As Short

        ' The web hole radius is derived the same way as the flange one: DiaTrou / 1000 / 2.
        r = Eclisse.RESBOU_BouAme.DiaTrou / 1000 / 2
        GRAPH.gldir(0)

        For j = 1 To nyBa
            Dim i As Short
            i = iyBa(j)
            ' Each web bolt gives two horizontal edges at BouAme_Lst(i).Y ± r, spanning xv + zBaG
            ' to xv + zBaD.
            For sensy = -1 To 1 Step 2
                Y = (yv + Eclisse.BouAme_Lst(i).Y) + r * sensy
                Call Trait_BouAme_i_gosub(i)
                GRAPH.GLine(xv + zBaG, Y, xv + zBaD, Y)
            Next sensy
            ' Y is reset to the bolt centre for the axis and for the label, which starts r to the
            ' right of zBaD.
            Y = yv + Eclisse.BouAme_Lst(i).Y
            BL06_graph_BouAxe_ElevH(Y, xv + zBaG, xv + zBaD, r, Vue.BouAME_Axe)
            GRAPH.gmove(xv + zBaD + r, Y)
            Call BL06_graph_BouAME_label(i, 3, Vue.BouAME_Num, Vue.BouAME_Tx)
        Next j
        If Vue.BouAME_cdg Then
            GRAPH.PEN_set(COMMUN.penEFP, False, False)
            GRAPH.Gpoint(xv, yv + Eclisse.BouAme_Cal.cdg_y)
        End If
    End Sub

    Private Sub AxeDecaleVue_gosub(ByRef AxeTmp As Math2d.t_line2d, ByRef xv As Single, ByRef yv As Single)
        ' Both endpoints are moved in place. The line is ByRef, so the caller's axis moves from
        ' view-local to drawing coordinates.
        AxeTmp.Deb.x = AxeTmp.Deb.x + xv
        AxeTmp.Deb.y = AxeTmp.Deb.y + yv
        AxeTmp.fin.x = AxeTmp.fin.x + xv
        AxeTmp.fin.y = AxeTmp.fin.y + yv
    End Sub
    Private Sub Trait_BouAme_i_gosub(ByRef i As Short)
        ' The bolt pen is set first, then switched to the ruin colour when any of the three
        ' problem flags is set or tx is above 1.
        GRAPH.PEN_set(COMMUN.penBOU, False, False)
        With Eclisse.BouAme_Lst(i)
            'Proba?pourtour fera comme une proba trou
            If .pb_dist Or .pb_pince Or .pb_colli Or .tx > 1 Then GRAPH.GColRuin()
        End With
    End Sub
    Private Sub Trait_BouAil_i_gosub(ByRef i As Short)
        ' Same rule as for web bolts, applied to the flange bolt list.
        GRAPH.PEN_set(COMMUN.penBOU, False, False)
        With Eclisse.BouAil_Lst(i)
            'Proba?pourtour fera comme une proba trou
            If .pb_dist = True Or .pb_pince = True Or .tx > 1 Or .pb_colli Then GRAPH.GColRuin()
        End With
    End Sub
    Private Sub Decaler_Lignes_Elev(ByRef n As Short, ByRef Y() As Single, ByRef dy As Single)
        Dim i As Short
        ' Shifts Y(1..n) by dy in place; when n is 0 or less the array is left as it is.
        For i = 1 To n
            Y(i) = Y(i) + dy
        Next
    End Sub
    Private Sub BL06_Init_graph()

        ' Only projection and perspective modes change anything; any other ModeDessin leaves the
        ' settings untouched.
        Select Case CMN_PTQ_ATT.OptAffAtt(6).ModeDessin
            Case COMMUN.e_VueDessin.Projection
                g3d.VuePers = False
                ' When a stored offset equals -2147484, the fixed default is used (0.1 between
                ' elevation and section, 0.2 between elevation and top view); otherwise the stored
                ' value is used.
                If BL06_Vue_DxElevCoupe_ini = -2147484 Then
                    BL06_Vue_DxElevCoupe = 0.1
                Else
                    BL06_Vue_DxElevCoupe = BL06_Vue_DxElevCoupe_ini
                End If
                If BL06_Vue_DyElevDessus_ini = -2147484 Then
                    BL06_Vue_DyElevDessus = 0.2
                Else
                    BL06_Vue_DyElevDessus = BL06_Vue_DyElevDessus_ini
                End If
                ' Page margins are set only in projection mode.
                BOLERO1.MiseEnPage_MargeDEF(COMMUN.e_JType.Splice1)
            Case COMMUN.e_VueDessin.perspective
                ' Perspective mode switches VuePers on and recomputes the view coefficients,
                ' leaving the offsets and margins unchanged.
                g3d.VuePers = True
                g3d.G3D_InitCoefView()
        End Select

    End Sub


End Module
