' Builds, transforms and draws 2D outlines of metal profile sections, held as contours made of
' numbered polygons (1-based point arrays with an Npoints count) plus loose line segments.
' ContourRaid, ContourO, PolygoneO, PolygoneRond and PolygoneR fill these structures from profile
' dimensions. Contour_ChangeRepere, the two symmetry functions and Contour_Déplacer then move or
' mirror them, Gcontour and Gcontour_extrudé draw them, and contour_maxmin measures their extent.
' Separately, SecCst_Elev lists the ordinates of a section's edge lines into two caller-owned
' arrays through lv_add, lc_add and sym, and LorgProf gives the offset of a chosen anchor point.
' Every loop runs from 1 to the stored count, so counts must be kept in step with the arrays.
Imports CONSTANT
Imports System.math
Partial Module GRAPH

    ''' <summary>
    ''' Builds one six-point polygon to the right of the web, between the flanges. Its outer edge is
    ''' at x = b: half the flange width, or half the web thickness plus larg when larg is nonzero.
    ''' Its inner edge is on the web face x = tw/2, and its two web-side corners are cut by r.
    ''' Example: tw=10, b=100, h=200, tf=15, r=12 gives
    ''' (50,-85),(50,85),(17,85),(5,73),(5,-73),(17,-85).
    ''' </summary>
    Public Function ContourRaid(ByRef pro As METAL.Tprof, Optional larg As Single = 0) As t_contour
        Dim c As t_contour = New t_contour(0)
        Dim h, r As Single
        Dim dList As Single = pro.tw / 2
        Dim b As Single

        If larg = 0 Then
            b = pro.b / 2
        Else
            b = dList + larg
        End If

        ' h is half the clear height between the inner faces of the flanges, so the polygon spans
        ' from -h to +h.
        h = pro.h / 2 - pro.tf
        r = pro.r

        ' Only polygon 1 is filled, and Nsegments 0 keeps the segment loops elsewhere from reading
        ' Lignes.
        c.Nsegments = 0
        c.Npolygones = 1
        Dim j = 1
        c.Polygones(j).Npoints = 6
        c.Polygones(j).x(1) = b : c.Polygones(j).y(1) = -h
        c.Polygones(j).x(2) = b : c.Polygones(j).y(2) = h
        c.Polygones(j).x(3) = dList + r : c.Polygones(j).y(3) = h
        c.Polygones(j).x(4) = dList : c.Polygones(j).y(4) = h - r
        ' Point 5 mirrors point 4 and point 6 reuses point 3's x, so the outline is symmetric
        ' about y = 0.
        c.Polygones(j).x(5) = dList : c.Polygones(j).y(5) = -c.Polygones(j).y(4)
        c.Polygones(j).x(6) = c.Polygones(j).x(3) : c.Polygones(j).y(6) = -h

        ContourRaid = c
    End Function


    ''' <summary>
    ''' Delegates to formR2Contour with the web thickness, the total height and zero for its last
    ''' two arguments.
    ''' </summary>
    Public Function ContourR(ByRef pro As METAL.Tprof) As t_contour
        ContourR = formR2Contour(pro.tw, pro.h, 0, 0)
    End Function


    ''' <summary>
    ''' Builds a tube section: polygon 1 approximates the outer circle of diameter h with n_Ang
    ''' points. When detail is requested and tw is positive, a second polygon of diameter h - 2·tw
    ''' marks the bore. x and y are never assigned, so both circles are centred on the origin.
    ''' </summary>
    Public Function ContourO(ByRef pro As METAL.Tprof,
                             Optional ByRef detail As Boolean = False, Optional ByRef n_Ang As Short = 24) As t_contour
        Dim c As t_contour = New t_contour(0)       'OK , détaillé 
        Dim x As Single
        Dim y As Single

        c.Polygones(1).setFrom(PolygoneO(pro.h, x, y, n_Ang))
        c.Npolygones = 1
        c.Nsegments = 0
        ' The inner circle always uses 24 points, whatever n_Ang is.
        If pro.tw > 0! And detail Then
            'Dans tous les cas : contour intérieur en arc
            c.Polygones(2).setFrom(PolygoneO(pro.h - 2 * pro.tw, y, x, 24))
            c.Npolygones = 2
        End If
        Return c
    End Function


    ''' <summary>
    ''' Samples a circle of diameter dia centred at (x, y) at n_Ang equal angular steps, starting at
    ''' angle 0 and turning counter-clockwise. Example: dia=10 and n_Ang=4 give about
    ''' (5,0),(0,5),(-5,0),(0,-5). With n_Ang = 0 the loop does not run and Npoints is 0.
    ''' </summary>
    Public Function PolygoneO(dia As Double, Optional ByRef x As Single = 0!, Optional ByRef y As Single = 0!, Optional ByRef n_Ang As Short = 24) As t_polygone
        Dim polygone As t_polygone = New t_polygone(0)
        Dim pas As Single
        Dim teta As Single

        pas = 2 * PI / n_Ang
        teta = 0
        Dim r As Single = dia / 2

        For i As Short = 1 To n_Ang
            polygone.x(i) = x + r * Cos(teta)
            polygone.y(i) = y + r * Sin(teta)
            teta = teta + pas
        Next
        polygone.Npoints = n_Ang
        Return polygone
    End Function

    ''' <summary>
    ''' Outlines a b×h rectangle centred at (x, y) with rounded corners, using three points per
    ''' corner: the two points where the straight edges stop, r from the corner, and one point inset
    ''' by r1 from both edges. The 12 points run clockwise from the left end of the top edge.
    ''' Example: b=100, h=60, r=10 gives r1=2.93, so the top-right corner is
    ''' (40,30),(47.07,27.07),(50,20).
    ''' </summary>
    Public Function PolygoneRond(ByRef b As Single, ByRef h As Single, ByRef r As Single, Optional ByRef x As Single = 0, Optional ByRef y As Single = 0) As t_polygone
        Dim i As Short
        Dim np As Short
        Dim polygone As t_polygone = New t_polygone(0)
        Dim X_ As Single, Y_ As Single

        np = 0
        X_ = b / 2
        Y_ = h / 2
        Dim r1 As Single = r * 0.29300000000000004

        'Commencer en haut à gauche
        np = np + 1 : polygone.x(np) = -X_ + r : polygone.y(np) = Y_    'coin haut gauche
        np = np + 1 : polygone.x(np) = X_ - r : polygone.y(np) = Y_     'coin haut gauche

        np = np + 1 : polygone.x(np) = X_ - r1 : polygone.y(np) = Y_ - r1       'coin haut droit
        np = np + 1 : polygone.x(np) = X_ : polygone.y(np) = Y_ - r             'coin haut droit

        np = np + 1 : polygone.x(np) = X_ : polygone.y(np) = -Y_ + r       'coin bas droit
        np = np + 1 : polygone.x(np) = X_ - r1 : polygone.y(np) = -Y_ + r1 'coin bas droit

        np = np + 1 : polygone.x(np) = X_ - r : polygone.y(np) = -Y_    'coin droit bas sup
        np = np + 1 : polygone.x(np) = -X_ + r : polygone.y(np) = -Y_  'coin bas gauche sup

        np = np + 1 : polygone.x(np) = -X_ + r1 : polygone.y(np) = -Y_ + r1 'coin gauche bas
        np = np + 1 : polygone.x(np) = -X_ : polygone.y(np) = -Y_ + r  'coin gauche bas

        np = np + 1 : polygone.x(np) = -X_ : polygone.y(np) = Y_ - r       'coin gauche haut
        np = np + 1 : polygone.x(np) = -X_ + r1 : polygone.y(np) = Y_ - r1 'coin gauche haut

        ' All points are built around the origin first and then shifted by (x, y) in one pass.
        For i = 1 To np
            polygone.x(i) = polygone.x(i) + x
            polygone.y(i) = polygone.y(i) + y
        Next

        polygone.Npoints = np

        Return polygone
    End Function
    ''' <summary>
    ''' Returns a four-point rectangle centred at (x, y), starting at the top-left corner and going
    ''' clockwise with y increasing upward. Example: b=20, h=10 at the origin gives
    ''' (-10,5),(10,5),(10,-5),(-10,-5).
    ''' </summary>
    Public Function PolygoneR(b As Single, ByVal h As Single, Optional ByRef x As Single = 0, Optional ByRef y As Single = 0) As t_polygone
        Dim polygone As t_polygone = New t_polygone(0)

        polygone.Npoints = 4
        polygone.x(1) = x - b / 2 : polygone.y(1) = y + h / 2 'coin haut gauche
        polygone.x(2) = x + b / 2 : polygone.y(2) = polygone.y(1)
        polygone.x(3) = polygone.x(2) : polygone.y(3) = y - h / 2
        polygone.x(4) = polygone.x(1) : polygone.y(4) = polygone.y(3)
        Return polygone
    End Function

    ''' <summary>
    ''' Appends y to a 1-based list; nlv is both the count and the index of the last entry, so the
    ''' caller's array must have room for it.
    ''' </summary>
    Public Sub lv_add(ByRef nlv As Short, ByRef lv() As Single, ByVal y As Single)
        nlv = nlv + 1 : lv(nlv) = y
    End Sub
    ''' <summary>
    ''' Mirrors each list about zero: it writes the negated entries in reverse order after the
    ''' existing ones and doubles the count, so an ascending list of negative ordinates stays
    ''' ascending. Example: lv = -100, -85 (nlv 2) becomes -100, -85, 85, 100 with nlv 4. lc is
    ''' mirrored only when fLC is set; otherwise its entries and NLC are left as they are.
    ''' </summary>
    Public Sub sym(ByRef nlv As Short, ByRef lv() As Single, fLC As Boolean, ByRef NLC As Short, ByRef lc() As Single)
        Dim i As Short
        Dim nlv2 As Short

        ' nlv2 starts one past the final slot and is decremented before each write, so entry i
        ' lands in slot 2·nlv + 1 - i.
        nlv2 = 2 * nlv + 1
        For i = 1 To nlv
            nlv2 = nlv2 - 1
            lv(nlv2) = -lv(i)
        Next
        nlv = nlv * 2

        If fLC Then
            nlv2 = 2 * NLC + 1
            For i = 1 To NLC
                nlv2 = nlv2 - 1
                lc(nlv2) = -lc(i)
            Next
            NLC = NLC * 2
        End If
    End Sub
    ''' <summary>
    ''' Same append rule as lv_add, for the lc list.
    ''' </summary>
    Public Sub lc_add(ByRef NLC As Short, ByRef lc() As Single, ByRef y As Single)
        NLC = NLC + 1 : lc(NLC) = y
    End Sub

    Public Sub SecCst_Elev(cod As e_SectionForm,
                           ByRef p1 As METAL.Tprof,
                           ByRef nlv As Short, ByRef lv() As Single,
                           ByRef fLC As Boolean,
                           ByRef NLC As Short, ByRef lc() As Single, Optional ByRef vue_int_aile As Boolean = False)
        'c.f. suite calc_fleche.pas (Calc_Lignzt4, Calc_Lignzt5, Calc_Lignzt67, Calc_Lignzt9)

        Dim h As Single 'langeur totale  
        Dim tw As Single 'épaisseur du raidisseur  
        Dim b As Single 'largeur  
        Dim tf As Single 'epaisseur augmentée en cas de lèvre mobile pour suivre la géométrie apparente   
        Dim a As Single 'plat
        Dim y As Single
        Dim Y_ As Single, Yf As Single
        Dim lv_int(20) As Single, lc_int(20) As Single

        h = p1.h
        tw = p1.tw
        b = p1.b
        tf = p1.tf
        ' a is half the web thickness; only the H case uses it, as the offset of the web face.
        a = tw / 2
        Yf = h / 2
        Y_ = b / 2
        ' Both counts restart at zero, so earlier content of lv and lc is overwritten from index
        ' 1.
        nlv = 0
        NLC = 0

        Select Case cod
            Case e_SectionForm.I                                        'I 
                y = -Yf : lv_add(nlv, lv, y)
                y = -Yf + tf : lv_add(nlv, lv, y)                       'bord interne ailes
                sym(nlv, lv, fLC, NLC, lc)
            Case e_SectionForm.H                                        'H
                y = -Y_ : lv_add(nlv, lv, y)                            'bord gauche inf
                ' The web-face line goes to lc, so when fLC is false only lv is mirrored and lc
                ' keeps the single -a entry.
                y = -a : lc_add(NLC, lc, y)                             'bord gauche interne ailes
                sym(nlv, lv, fLC, NLC, lc)                              'droite
            Case e_SectionForm.K                                        'K
                y = -Yf : lv_add(nlv, lv, y)
                ' y += tf relies on y having just been set to -Yf, giving -Yf + tf; the O case
                ' does the same with tw.
                y += tf : lc_add(NLC, lc, y)                            'bord sup int ailes
                sym(nlv, lv, fLC, NLC, lc)
            Case e_SectionForm.O                                        'O
                y = -Yf : lv_add(nlv, lv, y)
                y += tw : lc_add(NLC, lc, y)                            'bord sup interne ailes
                sym(nlv, lv, fLC, NLC, lc)
            ' T and the rail forms give only the two outer lines ±h/2, which are already
            ' symmetric, so sym is not called.
            Case e_SectionForm.T
                y = -Yf : lv_add(nlv, lv, y)                            'T
                y = Yf : lv_add(nlv, lv, y)

            Case e_SectionForm.L, e_SectionForm.L_simple                'L
                y = -Yf : lv_add(nlv, lv, y)                            'bord sup ext ailes
                ' The inner flange line lies on the positive side for L (Yf - tf) but on the
                ' negative side for S (-Yf + tf).
                y = Yf - tf                                             'bord sup int ailes
                If vue_int_aile Then lv_add(nlv, lv, y) Else lc_add(NLC, lc, y) 'bord sup int ailes
                y = Yf : lv_add(nlv, lv, y)                             'bord inf ext ailes

            Case e_SectionForm.S, e_SectionForm.Z_simple                'S
                y = -Yf : lv_add(nlv, lv, y)                            'bord sup ext ailes
                y = -Yf + tf                                            'bord sup int ailes
                If vue_int_aile Then lv_add(nlv, lv, y) Else lc_add(NLC, lc, y) 'bord sup int ailes
                y = Yf : lv_add(nlv, lv, y)                             'bord inf ext ailes

            Case e_SectionForm.U                                        'U
                y = -Y_ : lv_add(nlv, lv, y)                            'bord sup
                y = -Y_ + tw : lc_add(NLC, lc, y)                       'bord sup int 
                y = Y_ : lv_add(nlv, lv, y)                             'bord inf

            Case e_SectionForm.C, e_SectionForm.C_renforcé              'C
                y = -Yf : lv_add(nlv, lv, y)                            'bord sup
                y = -Yf + tf                                            'bord sup interne aile
                ' Only the reinforced C puts its inner flange line in lc; a plain C shows it in
                ' lv.
                If cod = e_SectionForm.C_renforcé Then lc_add(NLC, lc, y) Else lv_add(nlv, lv, y)
                sym(nlv, lv, fLC, NLC, lc)                              'droite

            Case e_SectionForm.Omega                                    'omega
                y = -Y_ : lv_add(nlv, lv, y)                            'bord sup
                ' Omega puts its inner line at b/2 - tw on the positive side, while U puts it at
                ' -b/2 + tw.
                y = Y_ - tw : lc_add(NLC, lc, y)                        'bord sup interne aile
                y = Y_ : lv_add(nlv, lv, y)                             'bord inf

            Case e_SectionForm.R, e_SectionForm.R_d                     'rail
                y = -Yf : lv_add(nlv, lv, y)                            'bord sup
                y = Yf : lv_add(nlv, lv, y)                             'bord sup

            Case Else
                ' Forms not listed get a single line at 0.
                y = 0 : lv_add(nlv, lv, y)
        End Select
    End Sub

    ''' <summary>
    ''' Applies one change of frame, defined by the offset (dX, dy) and angle_radian, to a contour
    ''' in place. Polygons go through ChgRep on their coordinate arrays, and segment ends go through
    ''' ChgRepP with Cb0 built from the same offset, so both kinds of element move together.
    ''' </summary>
    Public Sub Contour_ChangeRepere(ByRef c As t_contour, Optional dX As Single = 0, Optional dy As Single = 0, Optional angle_radian As Double = 0)
        Dim ip As Short
        Dim Cb0 As point2D

        Cb0 = xy2p(dX, dy)

        For ip = 1 To c.Npolygones
            ChgRep(c.Polygones(ip).Npoints, c.Polygones(ip).x, c.Polygones(ip).y, dX, dy, angle_radian)
        Next
        ' The loop variable is bracketed because Is is a reserved word in Visual Basic.
        For [iS] = 1 To c.Nsegments
            c.Lignes([iS]).Deb = ChgRepP(c.Lignes([iS]).Deb, Cb0, angle_radian)
            c.Lignes([iS]).fin = ChgRepP(c.Lignes([iS]).fin, Cb0, angle_radian)
        Next
    End Sub

    ''' <summary>
    ''' Applies the same frame change to a dimension record: its reference points p0 and p1 and, for
    ''' each of the Nb entries, both p and pini.
    ''' </summary>
    Public Sub NewCotation_ChangeRepere(ByRef c As t_NewCotation, Optional ByRef dX As Single = 0, Optional ByRef dy As Single = 0, Optional angle_radian As Double = 0)
        Dim ip As Short
        Dim Cb0 As point2D

        Cb0 = xy2p(dX, dy)
        c.p0 = ChgRepP(c.p0, Cb0, angle_radian)
        c.p1 = ChgRepP(c.p1, Cb0, angle_radian)

        For ip = 1 To c.Nb
            c.p(ip) = ChgRepP(c.p(ip), Cb0, angle_radian)
            c.pini(ip) = ChgRepP(c.pini(ip), Cb0, angle_radian)
        Next
    End Sub

    ''' <summary>
    ''' Returns a mirror image about the x axis: c is loaded from c0 by setFrom, then every y of
    ''' polygon points and segment ends is negated. Example: (3, 4) becomes (3, -4).
    ''' </summary>
    Public Function Contour_Sym_Y(c0 As t_contour) As t_contour
        Dim c As t_contour = New t_contour(0)
        Dim i_pol, i_pt As Short

        c.setFrom(c0)
        For i_pol = 1 To c.Npolygones
            For i_pt = 1 To c.Polygones(i_pol).Npoints
                c.Polygones(i_pol).y(i_pt) = -c.Polygones(i_pol).y(i_pt)
            Next
        Next
        For i_seg = 1 To c.Nsegments
            c.Lignes(i_seg).Deb.y = -c.Lignes(i_seg).Deb.y
            c.Lignes(i_seg).fin.y = -c.Lignes(i_seg).fin.y
        Next
        Return c
    End Function

    ''' <summary>
    ''' Returns a mirror image about the y axis, with x values negated, so (3, 4) becomes (-3, 4).
    ''' </summary>
    Public Function Contour_Sym_X(c0 As t_contour) As t_contour
        Dim c As t_contour = New t_contour(0)
        Dim i_pol, i_pt As Short

        c.setFrom(c0)
        For i_pol = 1 To c.Npolygones
            For i_pt = 1 To c.Polygones(i_pol).Npoints
                c.Polygones(i_pol).x(i_pt) = -c.Polygones(i_pol).x(i_pt)
            Next
        Next
        For i_seg = 1 To c.Nsegments
            c.Lignes(i_seg).Deb.x = -c.Lignes(i_seg).Deb.x
            c.Lignes(i_seg).fin.x = -c.Lignes(i_seg).fin.x
        Next
        Return c
    End Function

    ''' <summary>
    ''' Works in place on the ByRef contour, unlike the two symmetry functions, which return their
    ''' result.
    ''' </summary>
    Public Sub Contour_Déplacer(ByRef c As t_contour, Optional dX As Single = 0, Optional dy As Single = 0)
        'déplace un contour de dX et dy
        Dim i_pol, i_pt As Short

        For i_pol = 1 To c.Npolygones
            For i_pt = 1 To c.Polygones(i_pol).Npoints
                c.Polygones(i_pol).x(i_pt) = c.Polygones(i_pol).x(i_pt) + dX
                c.Polygones(i_pol).y(i_pt) = c.Polygones(i_pol).y(i_pt) + dy
            Next
        Next
        For i_seg = 1 To c.Nsegments
            c.Lignes(i_seg).Deb.x = c.Lignes(i_seg).Deb.x + dX
            c.Lignes(i_seg).Deb.y = c.Lignes(i_seg).Deb.y + dy
            c.Lignes(i_seg).fin.x = c.Lignes(i_seg).fin.x + dX
            c.Lignes(i_seg).fin.y = c.Lignes(i_seg).fin.y + dy
        Next
    End Sub

    ''' <summary>
    ''' Draws a contour as an oblique prism. It first draws the contour itself, then a line from
    ''' each polygon point and segment end to the same point shifted by (dX, dy). Finally it draws a
    ''' copy built in c through setFrom and moved with Contour_ChangeRepere at zero angle.
    ''' </summary>
    Public Sub Gcontour_extrudé(ByRef c0 As t_contour, Optional dX As Single = 0, Optional dy As Single = 0)
        Dim c As t_contour = New t_contour(0)
        Dim i_pol, i_pt As Short

        Gcontour(c0)
        For i_pol = 1 To c0.Npolygones
            For i_pt = 1 To c0.Polygones(i_pol).Npoints
                gmove(c0.Polygones(i_pol).x(i_pt), c0.Polygones(i_pol).y(i_pt))
                gdraw(c0.Polygones(i_pol).x(i_pt) + dX, c0.Polygones(i_pol).y(i_pt) + dy)
            Next
        Next
        For i_seg = 1 To c0.Nsegments
            ' Each segment gives two connecting lines, one from Deb and one from fin.
            GmoveP(c0.Lignes(i_seg).Deb)
            gdraw(c0.Lignes(i_seg).Deb.x + dX, c0.Lignes(i_seg).Deb.y + dy)
            GmoveP(c0.Lignes(i_seg).fin)
            gdraw(c0.Lignes(i_seg).fin.x + dX, c0.Lignes(i_seg).fin.y + dy)
        Next
        c.setFrom(c0)
        Contour_ChangeRepere(c, dX, dy, 0)
        Gcontour(c)
    End Sub

    ''' <summary>
    ''' Draws each polygon as one polyline, closed unless its ouvert flag is set, then each segment
    ''' as a move to Deb followed by a draw to fin.
    ''' </summary>
    Public Sub Gcontour(ByRef c As t_contour)
        Dim i_pol, i_seg As Short

        For i_pol = 1 To c.Npolygones
            Gpolyline(c.Polygones(i_pol).Npoints, c.Polygones(i_pol).x, c.Polygones(i_pol).y, Not c.Polygones(i_pol).ouvert)
        Next
        For i_seg = 1 To c.Nsegments
            GmoveP(c.Lignes(i_seg).Deb)
            GdrawP(c.Lignes(i_seg).fin)
        Next
    End Sub
    ''' <summary>
    ''' Folds one point into the running bounds. While ini is False the bounds are seeded with this
    ''' point and ini becomes True, so later points go through Maxmin. ini is ByRef, so the switch
    ''' carries over between calls from contour_maxmin.
    ''' </summary>
    Private Sub maxmin_get(ByRef x As Single, ByRef Xmin As Single, ByRef Xmax As Single, ByRef y As Single, ByRef Ymin As Single, ByRef Ymax As Single, ByRef ini As Boolean)
        If ini Then
            Maxmin(x, Xmax, Xmin, True)
            Maxmin(y, Ymax, Ymin, True)
        Else
            Xmin = x : Xmax = x : Ymin = y : Ymax = y : ini = True
        End If
    End Sub
    ''' <summary>
    ''' Widens Xmin..Ymax to cover every polygon point and segment end. With the default ini = True
    ''' the values passed in count as existing bounds and are only extended; pass ini = False to
    ''' start from the contour's first point. An empty contour leaves the bounds and ini unchanged.
    ''' </summary>
    Public Sub contour_maxmin(ByRef c As t_contour, ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, Optional ByRef ini As Boolean = True)
        Dim i_pol, i_seg As Short
        Dim x As Single
        Dim y As Single

        For i_pol = 1 To c.Npolygones
            For i_pt = 1 To c.Polygones(i_pol).Npoints
                x = c.Polygones(i_pol).x(i_pt)
                y = c.Polygones(i_pol).y(i_pt)
                maxmin_get(x, Xmin, Xmax, y, Ymin, Ymax, ini)
            Next
        Next
        For i_seg = 1 To c.Nsegments
            x = c.Lignes(i_seg).Deb.x
            y = c.Lignes(i_seg).Deb.y
            maxmin_get(x, Xmin, Xmax, y, Ymin, Ymax, ini)
            x = c.Lignes(i_seg).fin.x
            y = c.Lignes(i_seg).fin.y
            maxmin_get(x, Xmin, Xmax, y, Ymin, Ymax, ini)
        Next
    End Sub

    Public Sub LorgProf(ByRef p As METAL.Tprof, ByRef dX As Single, ByRef dy As Single, Optional lorg As Short = -1)
        Dim ctrlorg As e_lorg  'ok obsolete
        If lorg = -1 Then
            ctrlorg = Qdessin(24)
        Else
            ctrlorg = lorg
        End If

        Select Case p.typ
            Case e_SectionForm.Q
            Case e_SectionForm.I
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.inf_gauche : dX = -p.b / 2
                    ' For I, the middle left and right anchors sit on the web faces (±tw/2), not
                    ' on the flange tips.
                    Case e_lorg.mil_gauche : dX = -p.tw / 2
                    Case e_lorg.mil_droite : dX = p.tw / 2
                    Case e_lorg.sup_droite, e_lorg.inf_droite : dX = p.b / 2
                    Case Else : dX = 0
                End Select
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.sup_milieu, e_lorg.sup_droite : dy = -p.h / 2
                    Case e_lorg.inf_gauche, e_lorg.inf_milieu, e_lorg.inf_droite : dy = p.h / 2
                    Case Else : dy = 0
                End Select
            ' T measures its height from the top: sup gives 0, mil gives -tf and inf gives -h; its
            ' bottom corners are at the web faces (±tw/2).
            Case e_SectionForm.T
                Select Case ctrlorg
                    Case e_lorg.mil_gauche, e_lorg.sup_gauche : dX = -p.b / 2
                    Case e_lorg.inf_gauche : dX = -p.tw / 2
                    Case e_lorg.inf_droite : dX = p.tw / 2
                    Case e_lorg.mil_droite, e_lorg.sup_droite : dX = p.b / 2
                    Case Else : dX = 0
                End Select
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.sup_milieu, e_lorg.sup_droite : dy = 0
                    Case e_lorg.mil_gauche, e_lorg.mil_milieu, e_lorg.mil_droite : dy = -p.tf
                    Case e_lorg.inf_gauche, e_lorg.inf_milieu, e_lorg.inf_droite : dy = -p.h
                    Case Else : dy = 0
                End Select
            Case e_SectionForm.C, e_SectionForm.K, e_SectionForm.L, e_SectionForm.C_renforcé, e_SectionForm.R
                Select Case ctrlorg
                    Case e_lorg.inf_gauche, e_lorg.mil_gauche, e_lorg.sup_gauche : dX = -p.b / 2
                    Case e_lorg.inf_droite, e_lorg.mil_droite, e_lorg.sup_droite : dX = p.b / 2
                    Case e_lorg.inf_milieu, e_lorg.mil_milieu, e_lorg.sup_milieu : dX = 0
                    Case Else : dX = 0
                End Select
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.sup_milieu, e_lorg.sup_droite : dy = -p.h / 2
                    Case e_lorg.inf_gauche, e_lorg.inf_milieu, e_lorg.inf_droite : dy = p.h / 2
                    Case Else : dy = 0
                End Select
            ' U is taken on its side here: the width offsets use h and the height offsets use b.
            Case e_SectionForm.U
                Select Case ctrlorg
                    Case e_lorg.inf_gauche, e_lorg.mil_gauche, e_lorg.sup_gauche : dX = -p.h / 2
                    Case e_lorg.inf_droite, e_lorg.mil_droite, e_lorg.sup_droite : dX = p.h / 2
                    Case e_lorg.inf_milieu, e_lorg.mil_milieu, e_lorg.sup_milieu : dX = 0
                    Case Else : dX = 0
                End Select
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.sup_milieu, e_lorg.sup_droite : dy = -p.b / 2
                    Case e_lorg.inf_gauche, e_lorg.inf_milieu, e_lorg.inf_droite : dy = p.b / 2
                    Case Else : dy = 0
                End Select
            ' O uses b in both directions.
            Case e_SectionForm.O
                Select Case ctrlorg
                    Case e_lorg.inf_gauche, e_lorg.mil_gauche, e_lorg.sup_gauche : dX = -p.b / 2
                    Case e_lorg.inf_droite, e_lorg.mil_droite, e_lorg.sup_droite : dX = p.b / 2
                    Case e_lorg.inf_milieu, e_lorg.mil_milieu, e_lorg.sup_milieu : dX = 0
                    Case Else : dX = 0
                End Select
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.sup_milieu, e_lorg.sup_droite : dy = -p.b / 2
                    Case e_lorg.inf_gauche, e_lorg.inf_milieu, e_lorg.inf_droite : dy = p.b / 2
                    Case Else : dy = 0
                End Select
            Case e_SectionForm.Z_simple
                Select Case ctrlorg
                    Case e_lorg.inf_gauche, e_lorg.mil_gauche, e_lorg.sup_gauche : dX = -p.b / 2
                    Case e_lorg.inf_droite, e_lorg.mil_droite, e_lorg.sup_droite : dX = p.b / 2
                    Case e_lorg.inf_milieu, e_lorg.mil_milieu, e_lorg.sup_milieu : dX = 0
                    Case Else : dX = 0
                End Select
                Select Case ctrlorg
                    Case e_lorg.sup_gauche, e_lorg.sup_milieu, e_lorg.sup_droite : dy = -p.h / 2
                    Case e_lorg.inf_gauche, e_lorg.inf_milieu, e_lorg.inf_droite : dy = p.h / 2
                    Case Else : dy = 0
                End Select
        End Select
    End Sub
End Module
