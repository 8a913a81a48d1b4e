Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module GRAPH

    Public Sub Gplot0(ByRef qx As Single, ByRef qy As Single)

        '-- Causes the pen to move from current position to (x,y)
        '--  Qx,Qy: (input) abcissa and ordinate position of point

        Dim modif As Boolean '--- vrai si modification des lignes de rappel
        Dim U1 As Single, V1 As Single '1er Point
        Dim U2 As Single, V2 As Single '2eme point
        Dim x1 As Single, y1 As Single '1er point apres Gmodif
        Dim newx As Single, newy As Single
        Dim mode As e_Periph_graph

        mode = Qdessin(9)
        U1 = Xltrad(Qdessin(39))
        V1 = Yltrad(Qdessin(40))
        newx = Xltrad(qx)
        newy = Yltrad(qy)

        x1 = U1
        y1 = V1
        U2 = newx
        V2 = newy
        ' Gmodif may move the ends. The move to the start is only sent when the start point
        ' changed and Qdessin(23) is non-zero.
        Gmodif(x1, U2, y1, V2, modif)
        Select Case mode
            Case 3, 4, 5, e_Periph_graph.fic_hpgl
                If Not modif Then
                    '-- Move to start of line
                    If ((x1 <> U1) Or (y1 <> V1)) And Qdessin(23) <> 0 Then Print(nuGraOut, "PU;PA" & Uformat(x1) & "," & Uformat(y1) & ";PD;")
                    '-- Draw the line (Move to end of line)
                    PrintLine(nuGraOut, "PA" & Uformat(U2) & "," & Uformat(V2) & ";")
                End If
            ' DXF output takes data coordinates unchanged, not the translated plot units.
            Case -9, e_Periph_graph.fic_dxf
                If Qdessin(23) <> 0 Then GDxfLine(Qdessin(39), Qdessin(40), qx, qy)
            Case Else
                If Not modif And (Qdessin(23) <> 0) Then gLine0(x1, y1, U2, V2)
        End Select

        ' The last point is stored unclipped, in both plot units (37, 38) and data units (39, 40).
        ' The next segment therefore starts from the true end, not from the clipped one.
        Qdessin(37) = newx
        Qdessin(38) = newy
        Qdessin(39) = qx
        Qdessin(40) = qy
        Qdessin(46) = 0

    End Sub

    Public Sub GpointP(ByRef p As point2D)
        Gpoint(p.x, p.y)
    End Sub

    Public Sub Gpoint(ByVal x1 As Single, ByVal y1 As Single)

        '-- Draws a point in a given coordinates value in lithological units.
        '--  x1: (input) abcissa position
        '--  y1: (input) ordinate position

        '-- Local variables ----------------------------------------------------

        Dim uux As Single, uuy As Single '--positions en coordonnees physiques
        Dim Xmin As Single, Xmax As Single
        Dim ymin As Single, ymax As Single

        '--- Recupere les valeurs physiques de la fenetre dans
        '          laquelle on travail
        If Qdessin(9) = 1 Then
            '-- Transforms in mm the coordinates of the point.
            uux = Xltrad(x1)
            uuy = Yltrad(y1)

            '--------------------------------------------------------------------
            '-- Set up variables to test the point is inside the graph area.
            Xmin = Qdessin(5)
            Xmax = Qdessin(6)
            ' When Qdessin(14) is negative the y axis is inverted, so the plot limits swap.
            If Qdessin(14) < 0 Then
                ymin = Qdessin(8)
                ymax = Qdessin(7)
            Else
                ymin = Qdessin(7)
                ymax = Qdessin(8)

            End If
            '-- Test if the point is inside the graph area.
            If uux < Xmin Or uux > Xmax Then Exit Sub
            If uuy < ymin Or uuy > ymax Then Exit Sub
            '-- Visual Basic call to trace the point in the graphic.
            If IsUINT(uux) And (IsUINT(uuy)) Then
                With MainForm
                    DrawPoint(.GRAPH, uux, uuy, qcolor)
                End With
            End If

        Else
            '--------------------------------------
            '--Plot point using general rouitine
            '--------------------------------------

            GLine(x1, y1, x1, y1)

        End If

    End Sub

    Public Sub Gpolyline(ByRef nseg As Short, ByRef x() As Single, ByRef y() As Single, Optional ByRef ferm As Boolean = True)
        '-- Draws a continuous set of line segments
        '-- from a start point to an end point.
        '-- nseg:  (input) number of line segments.
        '-- x(nseg),y(nseg): (input) table of abcissas and ordinates of extremities.
        '-- ferm:  (input) value true if closing needed.

        '-- Local variables ------------------------------------
        Dim i As Short


        ' DXF modes 9 and -9 write one polyline entity instead of separate moves and draws.
        If Math.Abs(Qdessin(9)) = 9 Then
            GDxfPline(nseg, x, y, -1)
        Else

            gmove(x(1), y(1))

            ' nseg is the number of points, from 1-based arrays. With ferm the closing segment
            ' makes nseg segments in all.
            For i = 2 To nseg
                gdraw(x(i), y(i))
            Next i

            If ferm Then gdraw(x(1), y(1))

        End If

    End Sub

    ''' <summary>
    ''' Unlike Gpolyline, ferm defaults to False here.
    ''' </summary>
    Public Sub GpolylineP(ByVal Np As Short, ByRef listp() As point2D, Optional ByRef ferm As Boolean = False)

        GmoveP(listp(1))
        For i As Short = 2 To Np
            GdrawP(listp(i))
        Next

        If ferm Then GdrawP(listp(1))

    End Sub

    Public Sub GpolylineOpen(ByRef nseg As Short, ByRef x() As Single, ByRef y() As Single)
        '-- Draws a continuous set of line segments
        '-- from a start point to an end point (Penup for aut lines).
        '-- nseg:  (input) number of line segments.
        '-- x(nseg),y(nseg): (input) table of abcissas and ordinates of extremities.

        '-- Local variables ------------------------------------
        Dim i As Short

        'When a break line is to be done, a pen up is detected
        Gplot(x(1), y(1), -2)

        For i = 2 To nseg
            Gplot(x(i), y(i), -1)
        Next i

    End Sub

    Public Function gqdessin(ByRef n As Short) As Double

        '-- Gets the value of the "dessin" variable #n.
        '-- n: number of table element.

        '-- Local variables ----------------------------------------
        Dim valeur As Single = 0.0#

        ' Only indices 1 to 100 are read. Any other n returns 0.
        If (0 < n And n <= 100) Then
            '-- Table Qdessin.
            valeur = Qdessin(n)
        End If

        Return valeur

    End Function

    Public Sub gqvaleur(ByRef n As Short, ByRef v As Single)

        '-- Changes the value of the "Qdessin(n)" variable to "v".
        '-- n: the index of the xad variable to be set.
        '-- v: the value of Qdessin(n)which is to be set.

        If (0 < n And n <= 100) Then Qdessin(n) = v

    End Sub

    Public Sub Gradian()
        '-- Changes the degree into radian.
        Qdessin(19) = 0.0#
    End Sub

    Public Sub GraphKeyDown(ByRef keycode As Short, ByRef Shift As Short)
        Dim dx As Single, dy As Single
        Select Case keycode
            Case Keys.Right
                ' Arrow keys pan by a quarter of the visible span. Example: 0..100 becomes 25..125
                ' with Right. Abs keeps the step sign right even when min exceeds max.
                dx = Math.Abs(xminZoom - xmaxZoom) / 4
                xminZoom = xminZoom + dx
                xmaxZoom = xmaxZoom + dx
                ' Stops the automatic fit from undoing the manual pan.
                NoZoomAuto = True
            Case Keys.Left
                dx = Math.Abs(xminZoom - xmaxZoom) / 4
                xminZoom = xminZoom - dx
                xmaxZoom = xmaxZoom - dx
                NoZoomAuto = True
            Case Keys.Up
                dy = Math.Abs(yminZoom - ymaxZoom) / 4
                yminZoom = yminZoom + dy
                ymaxZoom = ymaxZoom + dy
                NoZoomAuto = True
            Case Keys.Down
                dy = Math.Abs(yminZoom - ymaxZoom) / 4
                yminZoom = yminZoom - dy
                ymaxZoom = ymaxZoom - dy
                NoZoomAuto = True
        End Select
    End Sub

    Public Sub GraphMouseClick()
        Dim dx As Single, dy As Single, d As Single
        Dim message As String = ""

        Select Case DerButtonMouse
            Case buttonDepl
                ' The first click only records and shows a point. Each later click measures from
                ' the previous click, so distances chain along the clicks.
                If NclickXY = 0 Then
                    NclickXY = 1
                    MainMESSAGE("(" & VB6.Format(PanDebX, "0.000") & "," & VB6.Format(PanDebY, "0.000") & ")", False)
                    clickX2 = PanDebX
                    clickY2 = PanDebY

                Else
                    clickX1 = clickX2
                    clickY1 = clickY2

                    clickX2 = PanDebX
                    clickY2 = PanDebY

                    dx = clickX2 - clickX1
                    dy = clickY2 - clickY1
                    d = CSng(Math.Sqrt(dx * dx + dy * dy))
                    message = message & " Dx=" & VB6.Format(dx, "0.000") & " Dy=" & VB6.Format(dy, "0.000") & " D=" & VB6.Format(d, "0.000")

                    MainMESSAGE(message, False)
                End If

            Case CONSTANT.e_MouseButton.RIGHT
            Case CONSTANT.e_MouseButton.MIDDLE
        End Select

    End Sub

    Public Sub graphMouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)

        DerButtonMouse = Button

        Select Case Button
            Case buttonZoom
                ' The zoom frame starts with zero size at the press point.
                iniZoomX = x
                iniZoomY = y
                fenZoom.left = x
                fenZoom.top = y
                fenZoom.right = x
                fenZoom.bottom = y
            Case buttonDepl
                ' Start and end are both set, so a press with no move gives a zero drag.
                PanDebX = Gxphylog(x)
                PanDebY = GyPhyLog(y)

                PanFinX = Gxphylog(x)
                PanFinY = GyPhyLog(y)
        End Select

    End Sub

    Public Sub graphMouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
        Dim p As Point
        '-- Changement souris de position (DEPLACEMENT ET ZOOM)
        Select Case Button
            Case buttonZoom
                ' fenZoom is held in twips and converted to screen pixels before drawing.
                p = New Point(VB6.TwipsToPixelsX(fenZoom.left), VB6.TwipsToPixelsY(fenZoom.top))
                p = MainForm.GRAPH.PointToScreen(p)
                Dim r1 As New Rectangle(p.X, p.Y, VB6.TwipsToPixelsX(fenZoom.right - fenZoom.left), VB6.TwipsToPixelsY(fenZoom.bottom - fenZoom.top))
                ' DrawReversibleFrame inverts the pixels, so drawing the same rectangle twice
                ' erases it. The old frame must be redrawn before newzoom changes fenZoom, or a
                ' trail of frames stays on screen.
                ControlPaint.DrawReversibleFrame(r1, Color.Black, FrameStyle.Dashed) ' efface ancien rectangle
                newzoom(x, y)
                '-- Affiche le rectangle de zoom : (X1,Y1)-(X2,Y2)
                p = New Point(VB6.TwipsToPixelsX(fenZoom.left), VB6.TwipsToPixelsY(fenZoom.top))
                p = MainForm.GRAPH.PointToScreen(p)
                r1 = New Rectangle(p.X, p.Y, VB6.TwipsToPixelsX(fenZoom.right - fenZoom.left), VB6.TwipsToPixelsY(fenZoom.bottom - fenZoom.top))
                ControlPaint.DrawReversibleFrame(r1, Color.Black, FrameStyle.Dashed)
            Case buttonDepl
                PanFinX = Gxphylog(x)
                PanFinY = GyPhyLog(y)

            Case Else
                PanFinX = Gxphylog(x) : PanFinY = GyPhyLog(y)

                If rac = "BL" And att_typ > 0 Then
                    MainMESSAGE(valDIM(PanFinX, False, False) & " " & valDIM(PanFinY, False, False), True)
                End If
        End Select

    End Sub

    Public Sub graphMouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)

        Select Case Button
            Case buttonZoom
                ZoneDroiteZoom(x, y)
            Case buttonDepl
                ZoneDroiteGlisser(x, y)
            Case Else
        End Select

    End Sub

    Public Sub Gratio(ByRef qx As Single)
        qx = Qdessin(20)
    End Sub

    Public Sub Grectangle(ByVal Qx1 As Single, ByVal Qx2 As Single, ByVal Qy1 As Single, ByVal Qy2 As Single, Optional ByRef dX As Single = 0, Optional ByRef dy As Single = 0)
        Dim x(4) As Single ' coordonnees liste des points a dessiner
        Dim y(4) As Single

        x(1) = Qx1 + dX : y(1) = Qy1 + dy
        x(2) = Qx2 + dX : y(2) = Qy1 + dy
        x(3) = Qx2 + dX : y(3) = Qy2 + dy
        x(4) = Qx1 + dX : y(4) = Qy2 + dy
        Gpolyline(4, x, y)

    End Sub


    Public Sub grem(ByRef r As String)

        ' 999 is the DXF comment group code, so r goes into the file as a comment.
        If Qdessin(9) = 9 Then _
            PrintLine(nuGraOut, "999" & cr & r)

    End Sub

    Public Sub Gscale(ByRef Qx1 As Single, ByRef Qx2 As Single, ByRef Qy1 As Single, ByRef Qy2 As Single)

        Dim Largeur As Single, Hauteur As Single, Xmilieu As Single, Ymilieu As Single

        '-- Change les valeurs d'echelle des unites de mesure pour la fenetre
        '-- considh. Il retablit l'echelle des unites de mesure, pour qu'elle
        '-- soit coherente avec la surface de trace delimitee par Gzon.

        '-- Largeur , Hauteur: (local) variables for checking coherence between
        '--                       each graph area and units x, y.
        '-- Xmilieu, YMilieu:  (local) coordinates of the center of the zone.

        If Qx1 <> Qx2 Then Largeur = Qx2 - Qx1 Else Largeur = 1.0#
        ' A zero range becomes 1 around its centre so the scale division is defined. Example:
        ' Qx1=Qx2=5 gives a lower-left x of 4.5.
        If Qy1 <> Qy2 Then Hauteur = Qy2 - Qy1 Else Hauteur = 1.0#
        Xmilieu = (Qx2 + Qx1) / 2
        Ymilieu = (Qy2 + Qy1) / 2
        Qdessin(35) = Xmilieu - Largeur / 2
        Qdessin(36) = Ymilieu - Hauteur / 2
        Qdessin(33) = Qdessin(11) / Largeur
        Qdessin(34) = Qdessin(12) / Hauteur

        ' The data position of the pen is recomputed from its unchanged plot position under the
        ' new scale.
        Qdessin(39) = Gxphylog(Qdessin(37))
        Qdessin(40) = GyPhyLog(Qdessin(38))

    End Sub

    Public Sub Gshow(ByVal QQx1 As Single, ByVal QQx2 As Single, ByVal QQy1 As Single, ByVal QQy2 As Single)

        Dim Largeur As Single, Hauteur As Single, Xmilieu As Single, Ymilieu As Single, dX As Single, dy As Single
        Dim Qx1 As Single, Qx2 As Single, Qy1 As Single, Qy2 As Single
        Dim Zoom As Single

        '-- Recalculates x and y unit
        '-- Recalculates Ipux & ipuy scale
        '-- Qx1,Qx2,Qy1,Qy2: (input) positions of the top left corner (qx1,qy1) and
        '--                    bottom right corner (qx2,qy2) of the ZOOM screen.

        If G_Gzon Then
            Xmilieu = (QQx1 + QQx2) / 2 : dX = CSng((G_Gzon_x0 + G_Gzon_x1) / 200 - 0.5)
            ' Each zone edge is a percentage of the area. The requested range is widened by
            ' 100/(x1-x0) and shifted so it fills just that part. Example: G_Gzon_x0=0,
            ' G_Gzon_x1=50 and range width w give dX=-0.25 and Zoom=2, so Qx1=mid-0.5w and
            ' Qx2=mid+1.5w, and the data lands in the left half.
            Zoom = CSng(100 / (G_Gzon_x1 - G_Gzon_x0))
            dy = (QQx2 - QQx1) * dX * Zoom : dX = (QQx2 - QQx1) * Zoom / 2
            Qx1 = Xmilieu - dX - dy : Qx2 = Xmilieu + dX - dy
            Ymilieu = (QQy1 + QQy2) / 2 : dX = CSng((G_Gzon_y0 + G_Gzon_y1) / 200 - 0.5)
            Zoom = CSng(100 / (G_Gzon_y1 - G_Gzon_y0))
            dy = (QQy2 - QQy1) * dX * Zoom : dX = (QQy2 - QQy1) * Zoom / 2
            Qy1 = Ymilieu - dX - dy : Qy2 = Ymilieu + dX - dy

            Qdessin(5) = Qdessin(11) * G_Gzon_x0 / 100
            Qdessin(6) = Qdessin(11) * G_Gzon_x1 / 100
            Qdessin(7) = Qdessin(12) * (1 - G_Gzon_y0 / 100)

            Qdessin(8) = Qdessin(12) * (1 - G_Gzon_y1 / 100)

            Qdessin(13) = Qdessin(11) * (G_Gzon_x1 - G_Gzon_x0) / (Qdessin(12) * (G_Gzon_y1 - G_Gzon_y0))

            Qdessin(13) = 1.0# / Qdessin(13) / 0.65
            '-- Gets the scale factor for the different units to have the conditions
            '-- visualised in the gzon area.
        Else
            Qx1 = QQx1 : Qx2 = QQx2
            Qy1 = QQy1 : Qy2 = QQy2
        End If

        '-- Takes the mean value of abcissas and ordinates (scale of unit displayed)
        Largeur = Qx2 - Qx1 : Hauteur = Qy2 - Qy1
        ' A zero width takes 1% of the height, and the reverse. If both are zero they become 1, so
        ' the scale divisions that follow never divide by zero.
        If (Largeur = 0.0#) Then Largeur = Hauteur / 100
        If (Hauteur = 0.0#) Then Hauteur = Largeur / 100
        If ((Largeur = 0.0#) And (Hauteur = 0.0#)) Then Largeur = 1.0# : Hauteur = 1.0#
        ' Whichever axis is relatively too small is widened so both axes share one scale,
        ' corrected by Qdessin(13). The centre stays put.
        If ((Largeur / (Qdessin(6) - Qdessin(5))) < (Hauteur * Qdessin(13) / Math.Abs(Qdessin(8) - Qdessin(7)))) Then
            Largeur = CSng(Hauteur * Qdessin(13) * (Qdessin(6) - Qdessin(5)) / Math.Abs(Qdessin(8) - Qdessin(7)))
        Else
            Hauteur = CSng(Largeur * Math.Abs(Qdessin(8) - Qdessin(7)) / (Qdessin(13) * (Qdessin(6) - Qdessin(5))))
        End If
        '-- Now, Largeur (Zoom window coordinates) and Hauteur

        Xmilieu = (Qx1 + Qx2) / 2 : Ymilieu = (Qy1 + Qy2) / 2

        '-- Heure to get the lower left coordinates (qx1,qy1) in the zoom coordinate system.
        Qdessin(35) = Xmilieu - Largeur / 2
        Qdessin(36) = Ymilieu - Hauteur / 2
        '-- Sets the scale factor along x and y.
        Qdessin(33) = Qdessin(11) / Largeur
        Qdessin(34) = Qdessin(12) / Hauteur
        '-- Set x & y value of the last point.
        Qdessin(39) = Gxphylog(Qdessin(37))
        Qdessin(40) = GyPhyLog(Qdessin(38))

    End Sub

    Public Sub Gview(ByRef x1 As Single, ByRef x2 As Single, ByRef y1 As Single, ByRef y2 As Single)
        '-- Change data coordinate ranges for the graphical screen.

        Dim inverser As Short

        '-- Codes whether the variable "y" is inverted or not.
        inverser = Qdessin(14)
        '-- Computes the values of the Xmin, Xmax, Ymin, Ymax of
        '-- the image box (rectangle of image)
        Qdessin(5) = Qdessin(1) + (x1 / 100) / Qdessin(20) * (Qdessin(2) - Qdessin(1))
        ' x1..y2 are percentages of the page Qdessin(1..4), with x also divided by the ratio
        ' Qdessin(20). Example: page 0..200, ratio 1, x1=10, x2=60 gives 20..120.
        Qdessin(6) = Qdessin(1) + (x2 / 100) / Qdessin(20) * (Qdessin(2) - Qdessin(1))
        Qdessin(7) = Qdessin(3) + (y1 / 100) * (Qdessin(4) - Qdessin(3))
        Qdessin(8) = Qdessin(3) + (y2 / 100) * (Qdessin(4) - Qdessin(3))

        Qdessin(55) = x1
        Qdessin(56) = x2
        Qdessin(57) = y1
        Qdessin(58) = y2

        Dim rapxp As Single, rapyp As Single

        Dim x1gr As Single, y1gr As Single, x2gr As Single, y2gr As Single

        '-- Computes pour the ratio of x, y for the screen of the screen
        '-- print the total surface.
        rapxp = CSng(Qdessin(11) / Qdessin(33))
        rapyp = CSng(Qdessin(12) / Qdessin(34))
        '-- Computes the new positions of the units application of a zoom.
        Qdessin(11) = Qdessin(6) - Qdessin(5)
        ' The height is multiplied by the y sign so that it stays the same sign as the width when
        ' y is inverted.
        Qdessin(12) = (Qdessin(8) - Qdessin(7)) * inverser
        Qdessin(33) = Qdessin(11) / rapxp
        Qdessin(34) = Qdessin(12) / rapyp

        Qdessin(31) = Qdessin(5)
        Qdessin(32) = Qdessin(7)
        '-- Conserves the value of the screen in the id
        '-- of the type of work screen.
        Dim mode As e_Periph_graph
        mode = Qdessin(9)


        '--------------------------------------------------------------------------------
        Select Case mode
            ' Modes 3 and 5 also send the window as an HPGL IW clip area.
            Case 3, 5
                'Clip area
                x1gr = Qdessin(5) : y1gr = Qdessin(7)
                x2gr = Qdessin(6) : y2gr = Qdessin(8)
                PrintLine(nuGraOut, "IW " & x1gr & "," & y1gr & "," & x2gr & "," & y2gr & ";")
        End Select
        '--------------------------------------------------------------------------------

    End Sub

    '-- Function to switch from Lithological units to graphics units "Mm"
    Public Function Gxlogphy(ByVal x As Single) As Single
        If Qdessin(9) = 9 Then
            ' Data to plot units: Qdessin(31) is the plot origin, Qdessin(33) the scale and
            ' Qdessin(35) the data value at that origin. Example: 31=10, 33=2, 35=5 turns x=8 into
            ' 16.
            Gxlogphy = Qdessin(31) + Qdessin(33) * (x - Qdessin(35))
        Else
            Gxlogphy = Qdessin(31) + Qdessin(33) * (x - Qdessin(35))
        End If
    End Function

    '-- Function to switch from graphics units to lithological units
    Public Function Gxphylog(ByVal x As Single) As Single
        ' Inverse of Gxlogphy. With the same values, 16 gives back 8.
        Gxphylog = Qdessin(35) + (x - Qdessin(31)) / Qdessin(33)
    End Function

    '-- Function to switch from lithological units to graphics "Mm"
    Public Function Gylogphy(ByVal y As Single) As Single
        If Qdessin(9) = 9 Then
            ' Qdessin(14) carries the sign of the y axis, so a negative value flips it.
            Gylogphy = Qdessin(32) + Qdessin(14) * Qdessin(34) * (y - Qdessin(36))
        Else
            Gylogphy = Qdessin(32) + Qdessin(14) * (Qdessin(34) * (y - Qdessin(36)))
        End If

    End Function

    '-- Function to switch from graphics units to lithological units.
    Public Function GyPhyLog(ByVal y As Single) As Single
        ' Qdessin(14) is multiplied here rather than divided. This is only the inverse of Gylogphy
        ' while Qdessin(14) is 1 or -1.
        GyPhyLog = Qdessin(36) + Qdessin(14) * (y - Qdessin(32)) / Qdessin(34)
    End Function

    ' read the color pen from the configuration file
    Public Sub LecCfgColor()
        'Color map
        DecompCfgStr("NOE", vbBlack & " " & ColorTranslator.ToOle(Color.Blue) & " " & ColorTranslator.ToOle(Color.Red), False, "COULEURS")
        ' DecompCfgStr fills xad and xai from the named entry, or from the default string. Field 1
        ' of NOE and NODES is not used here.
        table(1, 14).col = CInt(xad(2)) : table(1, 16).col = CInt(xad(3))

        DecompCfgStr("BackColor", ColorTranslator.ToOle(Color.White).ToString, False, "GraphicsColors")
        GraphBackColor = CInt(xad(1))
        MainForm.GRAPH.BackColor = ColorTranslator.FromOle(GraphBackColor)

        DecompCfgStr("NODES", "1 4 8 1 1 1 1 1 1", False, "DRAW_WIDTH")
        table(1, 14).ep = xai(2) : table(1, 16).ep = xai(3)

        DecompCfgStr("GRAPH", "-1 0 3 1", False, "PRINTER2")
        ImprGraphColor = xai(1)
        GraphDrawWidthMode = xai(2)
        ' A width below 1 falls back to 3.
        GrapTrait = xai(3) : If GrapTrait < 1 Then GrapTrait = 3
        EpAxe_tj_1 = xai(4)

    End Sub

    Public Sub Traceur_AffiCfg(ByRef frm As Object)
        With frm
            '--- Couleur
            With .cmbIMPRCOLOR
                With .Items
                    .Add("Imprimante Noir & Blanc")
                    .Add("Imprimante Couleur")
                End With
                ' Abs maps the default -1 to index 1. EpAxe_tj_1 is treated the same for the check
                ' state.
                .SelectedIndex = Math.Abs(ImprGraphColor)
            End With
            '--- Epaisseur Trait
            With .cmbTRAIT
                With .Items
                    .Add("Ecran et imprimante")
                    .Add("Juste écran")
                    .Add("Juste imprimante")
                End With
                ' GraphDrawWidthMode must stay in 0..2 to match the three items.
                .SelectedIndex = GraphDrawWidthMode
            End With
            .txtGrapTrait.Text = GrapTrait.ToString
            .chkEpAxe_tj_1.CheckState = Math.Abs(EpAxe_tj_1)

        End With

    End Sub

End Module
