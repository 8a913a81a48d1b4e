Option Strict Off
Option Explicit On

Partial Module COMMUN

#Region "Dessin dans une image (état VB6 dans Image.Tag)"
    ' These helpers draw into the bitmap a PictureBox (Image), a Panel or a Form
    ' (BackgroundImage) carries, with the VB6 drawing state (scale, current point, pen width and
    ' style, fill colour) kept in the bitmap's Tag as a Picture_VB6Data. Coordinates are in the
    ' image's scale: the user scale set by SetImageScale, otherwise its ScaleMode units, exactly
    ' as transformFromPixelsX/Y read them back.

    ''' <summary>
    ''' Gives the control its drawing bitmap and the VB6 drawing state, as a VB6 PictureBox with
    ''' AutoRedraw had them.
    ''' </summary>
    Public Sub initializeImage(ByVal ctrl As Control)
        Dim img As Image = Nothing
        getImageFromControl(ctrl, img)
        If img IsNot Nothing Then VB6Data(img)
    End Sub

    ''' <summary>
    ''' The VB6 drawing state of an image; an image made elsewhere (a loaded picture, a bitmap
    ''' of its own) starts with the default state.
    ''' </summary>
    Private Function VB6Data(ByVal img As Image) As Picture_VB6Data
        If Not TypeOf img.Tag Is Picture_VB6Data Then img.Tag = New Picture_VB6Data
        Return img.Tag
    End Function

    Private Function ScaleMultiplier(ByVal ScaleMode As Integer, ByVal horizontal As Boolean) As Single
        ' The same table as transformFromPixelsX/Y, so that a length measured there and a
        ' position drawn here agree.
        Select Case ScaleMode
            Case 3
                If horizontal Then
                    Return Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(1)
                Else
                    Return Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(1)
                End If
            Case 6 : Return 56.692944F
            Case Else : Return 1.0F
        End Select
    End Function

    Public Function transformToPixelsX(ByRef img As Image, ByVal x As Single) As Single
        With VB6Data(img)
            If Not .ScaleChanged Then
                Return Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(x) * ScaleMultiplier(.ScaleMode, True)
            End If
            If .Scale_xmax = .Scale_xmin Then Return 0
            Return (x - .Scale_xmin) * img.Width / (.Scale_xmax - .Scale_xmin)
        End With
    End Function

    Public Function transformToPixelsY(ByRef img As Image, ByVal y As Single) As Single
        With VB6Data(img)
            If Not .ScaleChanged Then
                Return Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(y) * ScaleMultiplier(.ScaleMode, False)
            End If
            If .Scale_ymax = .Scale_ymin Then Return 0
            Return (y - .Scale_ymin) * img.Height / (.Scale_ymax - .Scale_ymin)
        End With
    End Function

    Private Function VB6Pen(ByVal p As Picture_VB6Data, ByVal nColor As Integer, ByVal nDrawWidth As Integer) As Pen
        Dim pn As New Pen(ColorTranslator.FromOle(nColor), IIf(nDrawWidth < 0, Math.Max(p.DrawWidth, 1), Math.Max(nDrawWidth, 1)))
        ' VB6 DrawStyle: 0 solid, 1 dash, 2 dot, 3 dash-dot, 4 dash-dot-dot, 5 transparent,
        ' 6 inside solid.
        Select Case p.DrawStyle
            Case 1 : pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Case 2 : pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            Case 3 : pn.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
            Case 4 : pn.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
            Case 5 : pn.Color = Color.Transparent
        End Select
        Return pn
    End Function

    ''' <summary>
    ''' The VB6 Line method: a line from (x1, y1) to (x2, y2) in OLE colour nColor, with the
    ''' image's DrawWidth when nDrawWidth is -1 and its DrawStyle. nBox 1 draws the rectangle of
    ''' the two corners (B), 2 fills it with the image's FillColor (BF). The current point moves
    ''' to (x2, y2).
    ''' </summary>
    Public Sub DrawLineEx(ByRef img As Image, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal nColor As Integer, Optional ByVal nDrawWidth As Integer = -1, Optional ByVal nBox As Integer = 0)
        If img Is Nothing Then Exit Sub
        Dim p As Picture_VB6Data = VB6Data(img)
        Dim px1 As Single = transformToPixelsX(img, x1), py1 As Single = transformToPixelsY(img, y1)
        Dim px2 As Single = transformToPixelsX(img, x2), py2 As Single = transformToPixelsY(img, y2)
        Using g As Graphics = Graphics.FromImage(img), pn As Pen = VB6Pen(p, nColor, nDrawWidth)
            If nBox = 0 Then
                g.DrawLine(pn, px1, py1, px2, py2)
            Else
                Dim r As New RectangleF(Math.Min(px1, px2), Math.Min(py1, py2), Math.Abs(px2 - px1), Math.Abs(py2 - py1))
                If nBox = 2 Then
                    Using b As New SolidBrush(ColorTranslator.FromOle(p.FillColor))
                        g.FillRectangle(b, r)
                    End Using
                End If
                g.DrawRectangle(pn, r.X, r.Y, r.Width, r.Height)
            End If
        End Using
        p.CurrentX = x2
        p.CurrentY = y2
    End Sub

    ''' <summary>
    ''' The VB6 PSet method: a dot of the image's DrawWidth at (x, y); the current point moves
    ''' there.
    ''' </summary>
    Public Sub DrawPoint(ByVal ctrl As Control, ByVal x As Single, ByVal y As Single, ByVal nColor As Integer)
        Dim img As Image = Nothing
        getImageFromControl(ctrl, img)
        If img Is Nothing Then Exit Sub
        Dim p As Picture_VB6Data = VB6Data(img)
        Dim w As Single = Math.Max(p.DrawWidth, 1)
        Using g As Graphics = Graphics.FromImage(img), b As New SolidBrush(ColorTranslator.FromOle(nColor))
            g.FillRectangle(b, transformToPixelsX(img, x) - w / 2, transformToPixelsY(img, y) - w / 2, w, w)
        End Using
        p.CurrentX = x
        p.CurrentY = y
        ctrl.Invalidate()
    End Sub

    ''' <summary>
    ''' The VB6 Cls method: the drawing bitmap is made again at the control's size and painted
    ''' with its BackColor; the scale and pen are kept, the current point goes back to (0, 0).
    ''' </summary>
    Public Sub clearGraphics(ByVal ctrl As Control)
        Dim img As Image = Nothing
        getImageFromControl(ctrl, img, True)
        If img Is Nothing Then Exit Sub
        Using g As Graphics = Graphics.FromImage(img)
            g.Clear(ctrl.BackColor)
        End Using
        VB6Data(img).CurrentX = 0
        VB6Data(img).CurrentY = 0
        ctrl.Invalidate()
    End Sub

    Public Sub clearGraphics_PictureBox(ByVal pic As PictureBox)
        clearGraphics(pic)
    End Sub

    Public Sub clearGraphics_Panel(ByVal pnl As Panel)
        clearGraphics(pnl)
    End Sub

    Public Sub clearGraphics_Form(ByVal frm As Form)
        clearGraphics(frm)
    End Sub
#End Region

End Module
