' Draws steel section profiles, builds their outlines as polygon contours, maps physical
' coordinates to pen units and handles panning and zooming of the graph area. Traceur_RecupCfg
' copies plot settings from a form into module variables and saves them as one configuration
' string. RformeT draws a T section point by point through ChgRep and Gpolyline, while Rforme gets
' a t_contour from contour, shifts it twice and draws it with Gcontour. The Contour functions each
' return a new t_contour centred on the origin, in the local axes stated in each function.
' ZoneDroiteGlisser and ZoneDroiteZoom both rewrite the shared bounds xminZoom, xmaxZoom, yminZoom
' and ymaxZoom, set NoZoomAuto and then call redess.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Imports System.Drawing.Graphics
Imports System.Drawing
Imports System.Drawing.Text
Partial Module GRAPH

    ''' <summary>
    ''' frm is untyped, so its controls are reached by late binding, which Option Strict Off allows.
    ''' </summary>
    Public Sub Traceur_RecupCfg(ByRef frm _
            )
        With frm
            ' ImprGraphColor is True only when the second entry, index 1, of the colour combo is
            ' selected.
            ImprGraphColor = (.cmbIMPRCOLOR.SelectedIndex = 1)
            GraphDrawWidthMode = .cmbTRAIT.SelectedIndex
            GrapTrait = Val(.txtGrapTrait.Text)
            ' Val gives 0 for empty or non-numeric text, so that case and any value below 1, such
            ' as 0.5, become a width of 5.
            If GrapTrait < 1 Then GrapTrait = 5
            EpAxe_tj_1 = .chkEpAxe_tj_1.CheckState
        End With
        ' The entry holds nine space-separated fields: the four settings in this order, then the
        ' fixed values 1 1 1 0 0. CStr of the Boolean writes True or False.
        COMMUN.WCfgStr("PRINTER2", "GRAPH", CStr(ImprGraphColor) & " " & CStr(GraphDrawWidthMode) & " " & CStr(GrapTrait) & " " & CStr(EpAxe_tj_1) & " 1 1 1 0 0", False)
    End Sub


    ''' <summary>
    ''' Draws a T profile with the flange on top, using y = 0 at the top face and y = -h at the foot
    ''' of the web. A positive r gives one outline with fillets. A negative r gives separate flange
    ''' and web rectangles plus chamfer lines.
    ''' </summary>
    Public Sub RformeT(ByRef prof As METAL.Tprof) 'RT
        Dim nbs As Single
        'Qdessin(41) : facteur d'impression des textes
        nbs = Qdessin(41)
        Dim X0 As Single, Y0 As Single
        'origine du repère du profil
        LorgProf(prof, X0, Y0, -1)

        Dim x() As Single, y() As Single
        ' Indices 1 to 40 are used and index 0 is not. The longest outline, with r > 0, needs 17
        ' points.
        ReDim x(40)
        ReDim y(40)
        Dim E As Double
        ' Point 1 is temporarily the negated profile origin. ChgRep converts it with a zero
        ' offset, and the result is added to the drawing origin Qdessin(39), Qdessin(40) to give
        ' the offset for every later ChgRep call.
        x(1) = -X0 : y(1) = -Y0

        ChgRep(1, x, y, 0, 0, nbs)
        Dim Xpon As Single, Ypon As Single
        Xpon = Qdessin(39) + x(1)
        Ypon = Qdessin(40) + y(1)
        Dim a As Double, i As Short
        Dim p1 As Short, p2 As Short, p3 As Short
        Dim xc As Single, yc As Single, Vp As Boolean
        E = prof.h
        ' Zero also takes this branch: the arc is skipped and the outline has 9 points instead of
        ' 17.
        If prof.r >= 0 Then
            x(1) = 0 : y(1) = 0
            x(2) = prof.b / 2 : y(2) = 0
            x(3) = x(2) : y(3) = -prof.tf
            x(4) = prof.tw / 2 + prof.r : y(4) = y(3)
            p1 = 4
            If prof.r > 0 Then
                ' The arc centre lies r below point 4. The angle runs from 22.5 to 90 degrees, so
                ' the last arc point (xc - r, yc) reaches the web face at x = tw/2, directly above
                ' the web foot in point p2.
                xc = x(4) : yc = y(4) - prof.r
                For i = 1 To 4
                    a = PI * i / 8
                    x(4 + i) = xc - prof.r * Sin(a)
                    y(4 + i) = yc + prof.r * Cos(a)
                Next i
                p1 = p1 + 4
            End If
            p2 = p1 + 1
            x(p2) = prof.tw / 2 : y(p2) = -E
            ' Only the right half is built. This loop writes points 2..p2 backwards into p3 down
            ' to p2+1 with x negated. With fillets, p2 = 9, so points 2..9 go to 17..10. The path
            ' therefore ends at (-b/2, 0).
            p3 = 2 * p2 - 1
            For i = 2 To p2
                x(p3) = -x(i) : y(p3) = y(i)
                p3 = p3 - 1
            Next i
            ' Total count is p2 + (p2 - 1): 17 with fillets, 9 without.
            p1 = p2 + (p2 - 1)
            ChgRep(p1, x, y, Xpon, Ypon, nbs)
            Vp = True
            Gpolyline(p1, x, y, Vp)
        Else
            p1 = 4
            x(1) = -prof.b / 2 : y(1) = 0
            x(2) = prof.b / 2 : y(2) = 0
            x(3) = prof.b / 2 : y(3) = -prof.tf
            x(4) = -prof.b / 2 : y(4) = y(3)
            ChgRep(p1, x, y, Xpon, Ypon, nbs)
            Vp = True
            Gpolyline(p1, x, y, Vp)
            x(1) = -prof.tw / 2 : y(1) = -prof.tf
            x(2) = prof.tw / 2 : y(2) = y(1)
            x(3) = prof.tw / 2 : y(3) = -prof.h
            x(4) = -prof.tw / 2 : y(4) = y(3)
            ChgRep(p1, x, y, Xpon, Ypon, nbs)
            Vp = True
            Gpolyline(p1, x, y, Vp)
            p1 = 4
            ' With r negative, r*1.414 is negative. For r = -5 the left chamfer runs from about
            ' 7.07 left of the web face on the flange underside to about 7.07 below the flange on
            ' the web face. Points 3 and 4 mirror this on the right.
            x(1) = -prof.tw / 2 + prof.r * 1.414 : y(1) = -prof.tf
            x(2) = -prof.tw / 2 : y(2) = y(1) + prof.r * 1.414
            x(3) = -x(1) : y(3) = y(1)
            x(4) = -x(2) : y(4) = y(2)
            ChgRep(p1, x, y, Xpon, Ypon, nbs)
            ' Draws only the pairs 1-2 and 3-4, which are two separate segments and not one
            ' polyline.
            For i = 1 To 3 Step 2
                GLine(x(i), y(i), x(i + 1), y(i + 1))
            Next i
        End If
    End Sub


    ' -- X POUR CONVERSION DES COORDONNEES PHYSIQUES
    ' --   EN COORDONNEE CRAYON (EN PAS DE 0.1 MM)
    ' -- 2 - CAS D ECHELLE DES Y EN LOG
    Public Function Xltrad(ByVal x As Single) As Single
        ' Both branches give the same result: scale Qdessin(33) applied to the distance from the
        ' physical origin Qdessin(35), plus the pen origin Qdessin(31). Example: scale 10, origin
        ' 5, pen origin 100 turns x = 7 into 120.
        If Qdessin(9) = 9 Then
            Xltrad = Qdessin(33) * (x - Qdessin(35)) + Qdessin(31)
        Else
            ' -- ECHELLE LINEAIRE
            Xltrad = Qdessin(33) * (x - Qdessin(35)) + Qdessin(31)
        End If
    End Function
    Public Function Yltrad(ByVal y As Single) As Single
        ' Same mapping as Xltrad with Qdessin(34), Qdessin(36) and Qdessin(32), plus an extra
        ' factor Qdessin(14) on the scaled term. Both branches compute the same value.
        If Qdessin(9) = 9 Then
            Yltrad = Qdessin(14) * Qdessin(34) * (y - Qdessin(36)) + Qdessin(32)
        Else
            Yltrad = Qdessin(14) * (Qdessin(34) * (y - Qdessin(36))) + Qdessin(32)
        End If
    End Function

    ''' <summary>
    ''' Pans the view by the drag distance since PanDebX, PanDebY. The shift is start minus current,
    ''' so dragging from 100 to 130 moves both x bounds by -30 and the content follows the pointer.
    ''' </summary>
    Public Sub ZoneDroiteGlisser(ByRef x As Single, ByRef y As Single)
        PanFinX = Gxphylog(x)
        PanFinY = GyPhyLog(y)
        Dim gx As Single = PanDebX - PanFinX
        Dim gy As Single = PanDebY - PanFinY
        ' A move below DimZoomMini on both axes is treated as a click, so the bounds stay
        ' unchanged and nothing is redrawn.
        If (Math.Abs(gx) > DimZoomMini) Or (Math.Abs(gy) > DimZoomMini) Then
            'c'est à dire que ça bouge à l'oeil et que çà risque pas 
            'd'être un simple click
            NoZoomAuto = True
            xminZoom = xminZoom + gx
            xmaxZoom = xmaxZoom + gx
            yminZoom = yminZoom + gy
            ymaxZoom = ymaxZoom + gy
            redess()
        End If
    End Sub

    ''' <summary>
    ''' Ends a rubber-band zoom begun at iniZoomX, iniZoomY. The selection is ordered into min and
    ''' max, converted with Gxphylog and GyPhyLog, widened if needed to match the graph control's
    ''' aspect ratio, and applied only if it exceeds DimZoomMini on both axes.
    ''' </summary>
    Public Sub ZoneDroiteZoom(ByRef x As Single, ByRef y As Single)
        Dim newy As Single, newx As Single 'zoom bloqué au ratio (pour garder les circonfs)
        Dim ymin As Single, ymax As Single, hauteurZone As Single
        Dim dimZone As Single
        'pour effacer l'ancien rectangle
        newzoom(x, y)
        Dim hgr As System.Drawing.Graphics
        Dim rect As Rectangle

        ' The focus rectangle for the current fenZoom is drawn once more over the same area.
        ' fenZoom is in twips and is turned into pixels for the Graphics taken from the control's
        ' handle. The Graphics is disposed right after.
        hgr = Graphics.FromHwnd(MainForm.GRAPH.Handle)
        rect = New Rectangle(CInt(TwipsToPixelsX(fenZoom.Left)), _
                        CInt(TwipsToPixelsY(fenZoom.Top)), _
                        CInt(TwipsToPixelsX(fenZoom.Right - fenZoom.Left)), _
                        CInt(TwipsToPixelsY(fenZoom.Bottom - fenZoom.Top)))
        'enleve le focus
        ControlPaint.DrawFocusRectangle(hgr, rect)
        hgr.Dispose()

        ' The press point and the current point are ordered so min is below max. An equal
        ' coordinate means a zero-size box, and the sub returns before any redraw.
        Select Case x
            Case Is > iniZoomX
                xminZoom = iniZoomX : xmaxZoom = x
            Case iniZoomX
                Exit Sub
            Case Is < iniZoomX
                xminZoom = x : xmaxZoom = iniZoomX
        End Select
        Select Case y
            Case Is > iniZoomY
                yminZoom = iniZoomY : ymaxZoom = y
            Case iniZoomY
                Exit Sub
            Case Is < iniZoomY
                yminZoom = y : ymaxZoom = iniZoomY
        End Select
        ' The names do not match the axis: newy holds the converted left bound and newx the
        ' converted right bound.
        newy = Gxphylog(xminZoom)
        ymin = GyPhyLog(yminZoom)
        newx = Gxphylog(xmaxZoom)
        ymax = GyPhyLog(ymaxZoom)
        dimZone = Math.Abs(newx - newy)
        hauteurZone = Math.Abs(ymax - ymin)
        ' Guards the ratio test below against division by a zero width.
        If dimZone = 0 Or hauteurZone = 0 Then Exit Sub

        'pour faire un  zoom respectant le ratio :
        If hauteurZone / dimZone > PixelsToTwipsY(MainForm.GRAPH.Height) / PixelsToTwipsX(MainForm.GRAPH.Width) Then
            'si la zone est plus haute que le d'espace,il faut l'élargir
            dimZone = hauteurZone * PixelsToTwipsX(MainForm.GRAPH.Width) / PixelsToTwipsY(MainForm.GRAPH.Height)
            newy = (newx + newy) / 2 'milieu de la sélection
            newx = newy + dimZone / 2
            newy = newy - dimZone / 2
        End If
        '-- TEST POUR VERIFIER QUE LA TAILLE MINI EST RESPECTEE
        If dimZone > DimZoomMini And hauteurZone > DimZoomMini Then
            NoZoomAuto = True
            xminZoom = newy : yminZoom = ymin
            xmaxZoom = newx : ymaxZoom = ymax
            redess()
        End If
    End Sub

    ''' <summary>
    ''' Draws any profile outline supplied by contour. It is first shifted by the profile origin
    ''' from LorgProf with scale nbs, then by the drawing origin Qdessin(39), Qdessin(40) with 0 as
    ''' the last argument. The two shifts are applied in that order.
    ''' </summary>
    Public Sub Rforme(ByRef pro As METAL.Tprof, Optional ByRef detail As Boolean = False)
        Dim nbs As Single
        nbs = Qdessin(41)
        Dim cont As t_contour = New t_contour(0)
        Dim X0 As Single, Y0 As Single
        'origine du repère du profil
        LorgProf(pro, X0, Y0, -1)
        Dim Xpon As Single, Ypon As Single
        Xpon = Qdessin(39)
        Ypon = Qdessin(40)
        cont.setFrom(contour(pro, detail, 0))
        Contour_ChangeRepere(cont, X0, Y0, nbs)
        Contour_ChangeRepere(cont, Xpon, Ypon, 0)
        Gcontour(cont)
    End Sub

    ''' <summary>
    ''' Channel outline: h lies along x and b along y, the flange is at x = -h/2, and the web runs
    ''' along the bottom from y = -b/2 to -b/2 + tw. The right half is a mirror of the left half.
    ''' </summary>
    Public Function ContourU(ByRef pro As METAL.Tprof, Optional ByRef detail As Boolean = False) As t_contour
        Dim b As Single, tw As Single, tf As Single, r As Single, a As Single
        Dim i As Integer, p As Integer
        Dim xc As Single, yc As Single, j As Short
        'ce contour est considéré avec x horizontal  (cas tw horizontal)
        Dim k As Short
        ContourU = New t_contour(0)
        ContourU.Npolygones = 1
        tf = pro.tf
        tw = pro.tw
        b = pro.b
        a = pro.h
        r = pro.r
        i = 1
        'partie haute du profil
        ContourU.Polygones(i).x(1) = -a / 2
        ContourU.Polygones(i).y(1) = -b / 2
        ContourU.Polygones(i).x(2) = ContourU.Polygones(i).x(1)
        ContourU.Polygones(i).y(2) = ContourU.Polygones(i).y(1) + b
        ContourU.Polygones(i).x(3) = ContourU.Polygones(i).x(2) + tf
        ContourU.Polygones(i).y(3) = ContourU.Polygones(i).y(2)
        ContourU.Polygones(i).x(4) = ContourU.Polygones(i).x(3)
        ContourU.Polygones(i).y(4) = ContourU.Polygones(i).y(1) + tw
        p = 4
        ' The fillet lifts point 4 by r and centres the arc r to its right. At j = 4 the arc ends
        ' at (xc, yc - r), back on the web face y = -b/2 + tw.
        If r > 0 And detail Then
            ContourU.Polygones(i).y(4) = ContourU.Polygones(i).y(4) + r
            xc = ContourU.Polygones(i).x(4) + r
            yc = ContourU.Polygones(i).y(4)
            For j = 1 To 4
                ContourU.Polygones(i).x(4 + j) = xc - r * Cos(PI * j / 8)
                ContourU.Polygones(i).y(4 + j) = yc - r * Sin(PI * j / 8)
            Next j
            p = p + 4
        End If
        ' Points 1..p are written in reverse into 2p..p+1 with x negated, so the outline runs on
        ' without crossing. That gives 8 points plain or 16 with fillets.
        k = 2 * p + 1
        For j = 1 To p
            k = k - 1
            ContourU.Polygones(i).x(k) = -ContourU.Polygones(i).x(j)
            ContourU.Polygones(i).y(k) = ContourU.Polygones(i).y(j)
        Next j
        ContourU.Polygones(i).Npoints = 2 * p
    End Function

    ''' <summary>
    ''' Angle outline in a b by h box centred on the origin: the horizontal leg of thickness tf is
    ''' at the bottom and the vertical leg of thickness tw is on the left. A zero thickness takes
    ''' the other one's value.
    ''' </summary>
    Public Function ContourL(ByRef pro As METAL.Tprof, Optional ByRef detail As Boolean = False) As t_contour
        Dim tw As Single, tf As Single, b As Single, a As Single, r As Single, angle As Single
        Dim i As Integer, j As Short
        Dim xc As Single, yc As Single, xp As Single
        ContourL = New t_contour(0)
        ContourL.Npolygones = 1
        tf = pro.tf
        tw = pro.tw
        b = pro.b
        a = pro.h
        r = pro.r
        If tf = 0 Then tf = tw
        If tw = 0 Then tw = tf
        i = 1
        ContourL.Polygones(i).x(1) = -b / 2
        ContourL.Polygones(i).y(1) = -a / 2
        ContourL.Polygones(i).x(2) = ContourL.Polygones(i).x(1) + b
        ContourL.Polygones(i).y(2) = ContourL.Polygones(i).y(1)
        ContourL.Polygones(i).x(3) = ContourL.Polygones(i).x(2)
        ContourL.Polygones(i).y(3) = ContourL.Polygones(i).y(2) + tf
        j = 3
        If detail And r > 0 Then
            xc = -b / 2 + tw + r : yc = -a / 2 + tf + r
            ' Angles are in tenths of a degree: 270, 247.5, 225, 202.5 and 180 give five arc
            ' points (j = 4..8). They run from (xc, -a/2 + tf) on the leg face to (-b/2 + tw, yc)
            ' on the other leg.
            For angle = 2700 To 1800 Step -225
                xp = angle / 1800 * PI
                j = j + 1
                ContourL.Polygones(i).x(j) = xc + r * Cos(xp)
                ContourL.Polygones(i).y(j) = yc + r * Sin(xp)
            Next
        Else
            j = j + 1
            ContourL.Polygones(i).x(j) = ContourL.Polygones(i).x(1) + tw
            ContourL.Polygones(i).y(j) = ContourL.Polygones(i).y(3)
        End If
        ' Point 5 plain or point 9 with fillet is the top of the vertical leg, and the last point
        ' closes along y = a/2. The count is 6 plain or 10 with fillet.
        j = j + 1
        ContourL.Polygones(i).x(j) = ContourL.Polygones(i).x(1) + tw
        ContourL.Polygones(i).y(j) = ContourL.Polygones(i).y(1) + a
        j = j + 1
        ContourL.Polygones(i).x(j) = ContourL.Polygones(i).x(1)
        ContourL.Polygones(i).y(j) = ContourL.Polygones(i).y(j - 1)
        ContourL.Polygones(i).Npoints = j
    End Function

    Public Function ContourI(ByRef pro As METAL.Tprof, Optional ByRef detail As Boolean = True) As t_contour
        'contourI considéré avec repère à droite h horizontal )
        'pour extraire les points sur les bords (multi lévres)
        'on utilise DétailContour.p(numero_polygone,numero_point)
        Dim i As Short, j As Short, n As Short
        Dim tw, tf, b, rw, r, h As Single
        Dim bf As Single, hw As Single
        Dim xc As Single, yc As Single
        Dim p As Short
        Dim tf_inf As Single, b_inf As Single, dinf As Single
        ContourI = New t_contour(0)
        'dimensions mesurées suivant les axes du profil (plus aisé)
        tf = pro.tf
        b = pro.b
        h = pro.h
        tw = pro.tw
        rw = tw / 2
        hw = h / 2
        bf = b / 2
        tf_inf = pro.tf_inf
        If tf_inf = 0 Then tf_inf = tf
        b_inf = pro.b_inf
        If b_inf = 0 Then b_inf = b
        dinf = b_inf / 2
        ' Any unequal flange, no detail, or r = 0 gives a single 12-point outline with sharp
        ' corners, even when r is negative.
        If Not detail Or pro.r = 0 Or pro.tf_inf <> 0 Or pro.b_inf <> 0 Then
            ContourI.Npolygones = 1
            i = 1
            ContourI.Polygones(i).Npoints = 12
            ContourI.Polygones(i).x(1) = dinf
            ContourI.Polygones(i).y(1) = -hw
            ContourI.Polygones(i).x(2) = ContourI.Polygones(i).x(1)
            ContourI.Polygones(i).y(2) = ContourI.Polygones(i).y(1) + tf_inf
            ContourI.Polygones(i).x(3) = rw
            ContourI.Polygones(i).y(3) = ContourI.Polygones(i).y(2)
            ContourI.Polygones(i).x(4) = ContourI.Polygones(i).x(3)
            ContourI.Polygones(i).y(4) = hw - tf
            ContourI.Polygones(i).x(5) = bf
            ContourI.Polygones(i).y(5) = ContourI.Polygones(i).y(4)
            ContourI.Polygones(i).x(6) = ContourI.Polygones(i).x(5)
            ContourI.Polygones(i).y(6) = hw
            ' n = 13 - j maps points 1..6 onto 12..7 with x negated, so the left half follows the
            ' right half in order.
            For j = 1 To 6
                n = 13 - j
                ContourI.Polygones(i).x(n) = -ContourI.Polygones(i).x(j)
                ContourI.Polygones(i).y(n) = ContourI.Polygones(i).y(j)
            Next j
        Else
            ContourI.Nsegments = 0
            If pro.r > 0 Then
                'cas de bords arrondis le calcul est plus fastidieux
                i = 1
                ' Builds the top-right quarter from the top centre (0, hw). The arc below point 4
                ' follows the same construction as in RformeT.
                ContourI.Polygones(i).x(1) = 0
                ContourI.Polygones(i).y(1) = hw
                ContourI.Polygones(i).x(2) = bf
                ContourI.Polygones(i).y(2) = ContourI.Polygones(i).y(1)
                ContourI.Polygones(i).x(3) = ContourI.Polygones(i).x(2)
                ContourI.Polygones(i).y(3) = ContourI.Polygones(i).y(1) - tf
                ContourI.Polygones(i).x(4) = pro.tw / 2
                ContourI.Polygones(i).y(4) = ContourI.Polygones(i).y(3)
                p = 4
                If pro.r > 0 And detail Then
                    ContourI.Polygones(i).x(4) = ContourI.Polygones(i).x(4) + pro.r
                    xc = ContourI.Polygones(i).x(4)
                    yc = ContourI.Polygones(i).y(4) - pro.r
                    DétailContour.p(1, 4) = True
                    For j = 1 To 4
                        ContourI.Polygones(i).x(4 + j) = xc - pro.r * Sin(PI * j / 8)
                        ContourI.Polygones(i).y(4 + j) = yc + pro.r * Cos(PI * j / 8)
                        DétailContour.p(1, 4 + j) = True
                    Next j
                    p = p + 4
                End If
                ' First mirror is about y = 0: points 1..8 go into 16..9 with y negated, so 16 is
                ' the bottom centre (0, -hw).
                n = 2 * p
                For j = 1 To p
                    ContourI.Polygones(i).x(n) = ContourI.Polygones(i).x(j)
                    ContourI.Polygones(i).y(n) = -ContourI.Polygones(i).y(j)
                    DétailContour.p(1, n) = DétailContour.p(1, j)
                    n = n - 1
                Next j
                p = p + p
                ' Second mirror is about x = 0: points 2..15 go into 30..17 with x negated. This
                ' closes the path from (-bf, -hw) back up to (-bf, hw) and leaves 30 points.
                n = 2 * p - 2
                For j = 2 To p - 1
                    ContourI.Polygones(i).x(n) = -ContourI.Polygones(i).x(j)
                    ContourI.Polygones(i).y(n) = ContourI.Polygones(i).y(j)
                    DétailContour.p(1, n) = DétailContour.p(1, j)
                    n = n - 1
                Next j
                p = p + (p - 2)
                ContourI.Polygones(i).Npoints = p
                p = 0
                ' Drops points 1 and 16, the two centre points that lie on straight flange edges,
                ' and shifts the rest and their DétailContour flags down.
                For j = 1 To ContourI.Polygones(i).Npoints
                    If j <> 1 And j <> 16 Then
                        p = p + 1
                        ContourI.Polygones(i).x(p) = ContourI.Polygones(i).x(j)
                        ContourI.Polygones(i).y(p) = ContourI.Polygones(i).y(j)
                        DétailContour.p(1, p) = DétailContour.p(1, j)
                    End If
                Next j
                ContourI.Npolygones = 1
            Else
                '3 polygones rectangulaires
                i = 1
                ContourI.Polygones(i).Npoints = 4
                ContourI.Polygones(i).x(1) = -bf
                ContourI.Polygones(i).y(1) = hw
                ContourI.Polygones(i).x(2) = -ContourI.Polygones(i).x(1)
                ContourI.Polygones(i).y(2) = ContourI.Polygones(i).y(1)
                ContourI.Polygones(i).x(3) = ContourI.Polygones(i).x(2)
                ContourI.Polygones(i).y(3) = hw - tf
                ContourI.Polygones(i).x(4) = ContourI.Polygones(i).x(1)
                ContourI.Polygones(i).y(4) = ContourI.Polygones(i).y(3)
                i = 2
                ContourI.Polygones(i).Npoints = 4
                ContourI.Polygones(i).x(1) = -b_inf / 2
                ContourI.Polygones(i).y(1) = -hw
                ContourI.Polygones(i).x(2) = -ContourI.Polygones(i).x(1)
                ContourI.Polygones(i).y(2) = ContourI.Polygones(i).y(1)
                ContourI.Polygones(i).x(3) = ContourI.Polygones(i).x(2)
                ContourI.Polygones(i).y(3) = -hw + tf_inf
                ContourI.Polygones(i).x(4) = ContourI.Polygones(i).x(1)
                ContourI.Polygones(i).y(4) = ContourI.Polygones(i).y(3)
                i = 3
                ContourI.Polygones(i).Npoints = 4
                ContourI.Polygones(i).x(1) = -pro.tw / 2
                ContourI.Polygones(i).y(1) = hw - tf
                ContourI.Polygones(i).x(2) = -ContourI.Polygones(i).x(1)
                ContourI.Polygones(i).y(2) = ContourI.Polygones(i).y(1)
                ContourI.Polygones(i).x(3) = ContourI.Polygones(i).x(2)
                ContourI.Polygones(i).y(3) = -hw + tf_inf
                ContourI.Polygones(i).x(4) = ContourI.Polygones(i).x(1)
                ContourI.Polygones(i).y(4) = ContourI.Polygones(i).y(3)
                If pro.r < 0 And detail Then
                    'arrondis en creux
                    r = -pro.r
                    ' Each segment is a 45-degree chamfer from the web face, r inside the flange
                    ' face, out to r along the flange. Example: rw = 5, hw = 100, tf = 10, r = 8
                    ' gives a line from (5, 82) to (13, 90).
                    ContourI.Nsegments = 4
                    i = 1
                    ContourI.Lignes(i).Deb = xy2p(rw, hw - tf - r)
                    ContourI.Lignes(i).fin = xy2p(rw + r, hw - tf)
                    i = 2
                    ContourI.Lignes(i).Deb = xy2p(-rw, hw - tf - r)
                    ContourI.Lignes(i).fin = xy2p(-rw - r, hw - tf)
                    i = 3
                    ContourI.Lignes(i).Deb = xy2p(rw, -(hw - tf_inf - r))
                    ContourI.Lignes(i).fin = xy2p(rw + r, -(hw - tf_inf))
                    i = 4
                    ContourI.Lignes(i).Deb = xy2p(-rw, -(hw - tf_inf - r))
                    ContourI.Lignes(i).fin = xy2p(-rw - r, -(hw - tf_inf))
                End If
                ContourI.Npolygones = 3
            End If
        End If
    End Function

    ''' <summary>
    ''' T outline centred vertically: after adding hw, the flange top is at +h/2 and the web foot at
    ''' -h/2.
    ''' </summary>
    Public Function ContourT(ByRef p As METAL.Tprof, Optional ByRef Jdx As Single = 0) As t_contour
        'cette fonction donne la contour d'un table avec x à droite
        'jdx (gorge)
        Dim J As Short, A As Short, i As Integer
        Dim hw As Single
        ContourT = New t_contour(0)
        hw = p.h / 2 : ContourT.Npolygones = 1
        i = 1
        If Jdx = 0 Then
            ContourT.Polygones(i).Npoints = 8
            ContourT.Polygones(i).x(1) = p.tw / 2
            ContourT.Polygones(i).y(1) = -p.h
            ContourT.Polygones(i).x(2) = ContourT.Polygones(i).x(1)
            ContourT.Polygones(i).y(2) = -p.tf
            ContourT.Polygones(i).x(3) = p.b / 2
            ContourT.Polygones(i).y(3) = ContourT.Polygones(i).y(2)
            ContourT.Polygones(i).x(4) = ContourT.Polygones(i).x(3)
            ContourT.Polygones(i).y(4) = 0
            ' One pass fills the mirrored point A = 9 - J with negated x and shifts y(J) by hw
            ' before copying it. This keeps points 5..8 consistent with the shifted 1..4.
            For J = 1 To 4
                A = 9 - J
                ContourT.Polygones(i).x(A) = -ContourT.Polygones(i).x(J)
                ContourT.Polygones(i).y(J) = ContourT.Polygones(i).y(J) + hw
                ContourT.Polygones(i).y(A) = ContourT.Polygones(i).y(J)
            Next J
        Else
            ContourT.Npolygones = 2
            i = 1
            ContourT.Polygones(i).Npoints = 6
            ' A non-zero Jdx splits the T into two mirrored 6-point halves separated by a gap of
            ' Jdx. A negative Jdx gives halves that touch at x = 0. Widths are measured from the
            ' gap edge, so Jdx = 10, b = 100 and tw = 8 give a right flange from 5 to 55 and a
            ' right web from 5 to 9.
            ContourT.Polygones(i).x(1) = IIf(Jdx > 0, Jdx / 2, 0)
            ContourT.Polygones(i).y(1) = -p.h
            ContourT.Polygones(i).x(2) = ContourT.Polygones(i).x(1) + p.tw / 2
            ContourT.Polygones(i).y(2) = ContourT.Polygones(i).y(1)
            ContourT.Polygones(i).x(3) = ContourT.Polygones(i).x(2)
            ContourT.Polygones(i).y(3) = -p.tf
            ContourT.Polygones(i).x(4) = ContourT.Polygones(i).x(1) + p.b / 2
            ContourT.Polygones(i).y(4) = ContourT.Polygones(i).y(3)
            ContourT.Polygones(i).x(5) = ContourT.Polygones(i).x(4)
            ContourT.Polygones(i).y(5) = 0
            ContourT.Polygones(i).x(6) = ContourT.Polygones(i).x(1)
            ContourT.Polygones(i).y(6) = 0
            For J = 1 To ContourT.Polygones(i).Npoints
                ContourT.Polygones(i).y(J) = ContourT.Polygones(i).y(J) + hw
            Next J
            ' The second half is a copy of the first with x negated.
            ContourT.Polygones(2).setFrom(ContourT.Polygones(1))
            For J = 1 To ContourT.Polygones(2).Npoints
                ContourT.Polygones(2).x(J) = -ContourT.Polygones(2).x(J)
            Next J
        End If
    End Function

    ''' <summary>
    ''' Hollow rectangle: the inner polygon is smaller by 2tw in width and 2tf in height. With r
    ''' non-zero both polygons use the same corner radius. Without detail only the outer rectangle
    ''' is returned.
    ''' </summary>
    Public Function ContourK(ByRef pro As METAL.Tprof, Optional ByRef detail As Boolean = False) As t_contour
        ContourK = New t_contour(0)
        If detail Then
            If pro.r = 0 Then
                ContourK.Polygones(1).setFrom(PolygoneR(pro.b, pro.h, 0, 0))
                ContourK.Polygones(2).setFrom(PolygoneR(pro.b - 2 * pro.tw, pro.h - 2 * pro.tf, 0, 0))
            Else
                ContourK.Polygones(1).setFrom(PolygoneRond(pro.b, pro.h, pro.r, 0, 0))
                ContourK.Polygones(2).setFrom(PolygoneRond(pro.b - 2 * pro.tw, pro.h - 2 * pro.tf, pro.r, 0, 0))
            End If
            ContourK.Npolygones = 2
        Else
            ContourK.Polygones(1).setFrom(PolygoneR(pro.b, pro.h, 0, 0))
            ContourK.Npolygones = 1
        End If
    End Function

    ''' <summary>
    ''' Fills an existing contour in place, while formR2Contour below returns a new one. Segments
    ''' are cleared and polygon 1 becomes a b by h rectangle.
    ''' </summary>
    Sub sub_formR2Contour(ByRef c As t_contour, ByVal b As Double, ByVal h As Double, Optional ByVal x As Single = 0, Optional ByVal y As Single = 0)
        c.Nsegments = 0
        c.Polygones(1).setFrom(PolygoneR(b, h, x, y))
        c.Npolygones = 1
    End Sub

    Public Function formR2Contour(ByVal b As Double, ByVal h As Double, Optional ByVal x As Single = 0, Optional ByVal y As Single = 0) As t_contour
        formR2Contour = New t_contour(0)
        formR2Contour.Nsegments = 0
        formR2Contour.Polygones(1).setFrom(PolygoneR(b, h, x, y))
        formR2Contour.Npolygones = 1
    End Function

    ''' <summary>
    ''' The circle is a 24-vertex polygon. A wall thickness ep &gt; 0 adds an inner circle of
    ''' diameter dia - 2ep as polygon 2.
    ''' </summary>
    Public Function formO2Contour(ByVal dia As Double, Optional ByRef ep As Double = 0, Optional ByVal x As Single = 0, _
                                  Optional ByVal y As Single = 0) As t_contour
        formO2Contour = New t_contour(0)
        formO2Contour.Polygones(1).setFrom(PolygoneO(dia, x, y, 24))
        formO2Contour.Npolygones = 1
        formO2Contour.Nsegments = 0
        If ep > 0 Then
            formO2Contour.Npolygones = 2
            formO2Contour.Polygones(2).setFrom(PolygoneO(dia - (2 * ep), x, y, 24))
        End If
    End Function

End Module
