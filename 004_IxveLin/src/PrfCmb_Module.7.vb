Option Strict Off
Option Explicit On

Partial Module PrfCmb_Module

    Private Const rad90 As Single = System.Math.PI / 2
    Private Const rad180 As Single = System.Math.PI

    ''' <summary>
    ''' Characteristics of an arrangement described by an operation list (PrfCmb_Op_Lst): the
    ''' outlines of profile 1 (contour 1) and profile 2 (contour 2) are placed by the operations as
    ''' PrfCmb_Op_CON places them, then turned by AngTourne (degrees) as a whole. Each piece keeps
    ''' its catalogue area and inertias (C1 or c2), turned with it; its outline gives its centroid
    ''' and the extreme fibres. Returns C (inertias, moduli, shear areas), yyy (height), Jb (width),
    ''' Jey and Jex (offsets of the centroid from the middle of the height and of the width).
    ''' </summary>
    Private Sub PrfCmb_Op_Car(ByRef nbOp As Short, ByRef TbOp() As t_Ope_CmbPrf,
                              ByRef C1 As METAL.Tcar, ByRef c2 As METAL.Tcar,
                              ByRef p1 As METAL.Tprof, ByRef p2 As METAL.Tprof,
                              ByRef C As METAL.Tcar, ByRef yyy As Single, ByRef Jb As Single,
                              ByRef AngTourne As Short, ByRef Jey As Single, ByRef Jex As Single)
        Dim con(10) As GRAPH.t_contour
        Dim Nc As Short, k As Short, i As Short, ip As Short
        Dim pr2 As METAL.Tprof = p2, ca2 As METAL.Tcar = c2
        Dim Ap, Cx, Cy, Ixx, Iyy As Double
        Dim Ixx0(2), Iyy0(2) As Double
        Dim A, Sx, Sy, xg, yg As Double
        Dim pa(10), px(10), py(10), pIx(10), pIy(10), pAvz(10), pAvy(10) As Double
        Dim xmin, xmax, ymin, ymax As Double, ini As Boolean
        Dim cos2 As Double
        Dim car As METAL.Tcar

        ' A missing second profile means the arrangement doubles profile 1.
        If pr2.h <= 0 Then pr2 = p1 : ca2 = C1

        con(1).setFrom(GRAPH.contour(p1, True, 0)) : con(1).nuprf = 1
        con(2).setFrom(GRAPH.contour(pr2, True, 0)) : con(2).nuprf = 2
        ' Untouched outlines: their inertias tell how far each placed piece has been turned.
        For k = 1 To 2
            PolyCar(con(k).Polygones(1), Ap, Cx, Cy, Ixx0(k), Iyy0(k))
        Next
        OpCmbPrf_Contours(nbOp, TbOp, Nc, con)
        If AngTourne <> 0 Then
            For k = 1 To Nc
                GRAPH.Contour_ChangeRepere(con(k), 0, 0, Math2d.D2R(AngTourne))
            Next
        End If

        A = 0 : Sx = 0 : Sy = 0
        For k = 1 To Nc
            If con(k).Npolygones < 1 Then Continue For
            car = IIf(con(k).nuprf = 2, ca2, C1)
            PolyCar(con(k).Polygones(1), Ap, Cx, Cy, Ixx, Iyy)
            ' cos² of the turn: 1 leaves iy about the horizontal axis, 0 swaps iy and Iz.
            i = IIf(con(k).nuprf = 2, 2, 1)
            If System.Math.Abs(Ixx0(i) - Iyy0(i)) > 0.000001 * (Ixx0(i) + Iyy0(i)) Then
                cos2 = System.Math.Min(1, System.Math.Max(0, (Ixx - Iyy0(i)) / (Ixx0(i) - Iyy0(i))))
            Else
                cos2 = 1
            End If
            pa(k) = car.a
            px(k) = Cx : py(k) = Cy
            pIx(k) = car.iy * cos2 + car.Iz * (1 - cos2)
            pIy(k) = car.Iz * cos2 + car.iy * (1 - cos2)
            pAvz(k) = car.Avz * cos2 + car.Avy * (1 - cos2)
            pAvy(k) = car.Avy * cos2 + car.Avz * (1 - cos2)
            A += pa(k) : Sx += pa(k) * Cx : Sy += pa(k) * Cy
            For ip = 1 To con(k).Npolygones
                With con(k).Polygones(ip)
                    For i = 1 To .Npoints
                        If Not ini Then
                            xmin = .x(i) : xmax = .x(i) : ymin = .y(i) : ymax = .y(i) : ini = True
                        Else
                            xmin = System.Math.Min(xmin, .x(i)) : xmax = System.Math.Max(xmax, .x(i))
                            ymin = System.Math.Min(ymin, .y(i)) : ymax = System.Math.Max(ymax, .y(i))
                        End If
                    Next
                End With
            Next
        Next
        If A <= 0 Or Not ini Then Exit Sub
        xg = Sx / A : yg = Sy / A

        ' Parallel axis rule about the common centroid.
        Ixx = 0 : Iyy = 0 : C.Avz = 0 : C.Avy = 0
        For k = 1 To Nc
            If pa(k) = 0 Then Continue For
            Ixx += pIx(k) + pa(k) * (py(k) - yg) ^ 2
            Iyy += pIy(k) + pa(k) * (px(k) - xg) ^ 2
            C.Avz += pAvz(k) : C.Avy += pAvy(k)
        Next
        C.iy = Ixx
        C.Iz = Iyy
        If ymax > yg Then C.WelYs = Ixx / (ymax - yg)
        If yg > ymin Then C.WelYi = Ixx / (yg - ymin)
        If System.Math.Max(xmax - xg, xg - xmin) > 0 Then C.WelZ = Iyy / System.Math.Max(xmax - xg, xg - xmin)
        C.Wply = 0
        C.Wplz = 0
        yyy = ymax - ymin
        Jb = xmax - xmin
        Jey = yyy / 2 - (yg - ymin)
        Jex = Jb / 2 - (xg - xmin)
    End Sub

    ''' <summary>Area, centroid and centroidal second moments (about the x and y axes) of a closed polygon.</summary>
    Private Sub PolyCar(ByRef pol As GRAPH.t_polygone, ByRef A As Double, ByRef Cx As Double, ByRef Cy As Double,
                        ByRef Ixx As Double, ByRef Iyy As Double)
        Dim i, j As Short
        Dim cr, sx, sy, sxx, syy As Double
        A = 0 : sx = 0 : sy = 0 : sxx = 0 : syy = 0
        For i = 1 To pol.Npoints
            j = IIf(i = pol.Npoints, 1, i + 1)
            cr = CDbl(pol.x(i)) * pol.y(j) - CDbl(pol.x(j)) * pol.y(i)
            A += cr / 2
            sx += (pol.x(i) + pol.x(j)) * cr
            sy += (pol.y(i) + pol.y(j)) * cr
            syy += (CDbl(pol.y(i)) ^ 2 + CDbl(pol.y(i)) * pol.y(j) + CDbl(pol.y(j)) ^ 2) * cr
            sxx += (CDbl(pol.x(i)) ^ 2 + CDbl(pol.x(i)) * pol.x(j) + CDbl(pol.x(j)) ^ 2) * cr
        Next
        Cx = 0 : Cy = 0 : Ixx = 0 : Iyy = 0
        If A = 0 Then Exit Sub
        Cx = sx / (6 * A)
        Cy = sy / (6 * A)
        ' A clockwise outline gives negative sums: the signs cancel in Cx and Cy, Abs restores the others.
        Ixx = System.Math.Abs(syy / 12) - System.Math.Abs(A) * Cy ^ 2
        Iyy = System.Math.Abs(sxx / 12) - System.Math.Abs(A) * Cx ^ 2
        A = System.Math.Abs(A)
    End Sub
End Module
