Option Strict Off
Option Explicit On
''' <summary>
''' Drawing of a section in a PictureBox (SECTION, BL17): coordinates in section units are turned
''' by GPIC_rot about the origin, moved by (GPIC_xc, GPIC_yc), then scaled to pixels by GPIC_qx
''' and GPIC_qy (negative, the picture's y runs down) with the origin at the point GPIC_Scale or
''' GPIC_ScaleMax centres. GPIC_derX, GPIC_derY and GPIC_derCOL keep the end and colour of the
''' last line, from which a stroke can be continued.
''' </summary>
Module Dessin_PictureBox
    Public GPIC_xc As Single
    Public GPIC_yc As Single
    Public GPIC_rot As Single
    Public GPIC_qx As Single = 1
    Public GPIC_qy As Single = -1
    Public GPIC_derX As Single
    Public GPIC_derY As Single
    Public GPIC_derCOL As Integer
    ' Origin of the drawing, in the units that GPIC_qx and GPIC_qy turn into pixels.
    Private GPIC_ox As Single
    Private GPIC_oy As Single

    ''' <summary>A blank image the size of the picture, with its drawing state, and no move or turn.</summary>
    Public Sub GPIC_Init(ByVal pic As System.Windows.Forms.PictureBox)
        Dim w As Integer = System.Math.Max(pic.ClientSize.Width, 1)
        Dim h As Integer = System.Math.Max(pic.ClientSize.Height, 1)
        If pic.Image Is Nothing OrElse pic.Image.Width <> w OrElse pic.Image.Height <> h Then
            pic.Image = New System.Drawing.Bitmap(w, h)
        End If
        initializeImage(pic)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(pic.Image)
            g.Clear(pic.BackColor)
        End Using
        GPIC_xc = 0 : GPIC_yc = 0 : GPIC_rot = 0
        GPIC_derCOL = System.Drawing.ColorTranslator.ToOle(pic.ForeColor)
        pic.Invalidate()
    End Sub

    ''' <summary>
    ''' Scale for a drawing dX wide and dY high centred on the origin, which lies at the centre of
    ''' the picture; with axe the two axes through the origin are drawn and more room is left.
    ''' </summary>
    Public Sub GPIC_Scale(ByVal pic As System.Windows.Forms.PictureBox, ByVal dX As Single, ByVal dY As Single, ByVal axe As Boolean)
        GPIC_ScaleMax(pic, -dX / 2, dX / 2, -dY / 2, dY / 2, axe)
    End Sub

    ''' <summary>Scale and origin so that the box xmin..xmax, ymin..ymax fills the picture.</summary>
    Public Sub GPIC_ScaleMax(ByVal pic As System.Windows.Forms.PictureBox, ByVal xmin As Single, ByVal xmax As Single,
                             ByVal ymin As Single, ByVal ymax As Single, ByVal axe As Boolean)
        Dim w As Single, h As Single, s As Single, marge As Single
        If pic.Image Is Nothing Then GPIC_Init(pic)
        w = pic.Image.Width : h = pic.Image.Height
        marge = IIf(axe, 1.4F, 1.1F)
        If xmax - xmin > 0 Then s = w / ((xmax - xmin) * marge)
        If ymax - ymin > 0 Then s = IIf(s > 0, System.Math.Min(s, h / ((ymax - ymin) * marge)), h / ((ymax - ymin) * marge))
        If s <= 0 Then s = 1
        GPIC_qx = s
        GPIC_qy = -s
        GPIC_ox = w / 2 / GPIC_qx - (xmin + xmax) / 2
        GPIC_oy = h / 2 / GPIC_qy - (ymin + ymax) / 2
        ' the same scale for the text written at the drawing's current point (CurrentX, CurrentY)
        SetImageScale(pic.Image, -GPIC_ox, -GPIC_oy, w / GPIC_qx - GPIC_ox, h / GPIC_qy - GPIC_oy)
        If axe Then
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(pic.Image)
                Using p As New System.Drawing.Pen(System.Drawing.Color.Gray)
                    p.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
                    g.DrawLine(p, 0, (0 + GPIC_oy) * GPIC_qy, w, (0 + GPIC_oy) * GPIC_qy)
                    g.DrawLine(p, (0 + GPIC_ox) * GPIC_qx, 0, (0 + GPIC_ox) * GPIC_qx, h)
                End Using
            End Using
            pic.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Turns (x, y) by GPIC_rot, moves it by (GPIC_xc, GPIC_yc) and adds the origin: multiplied by
    ''' GPIC_qx and GPIC_qy, xx and yy are then pixels.
    ''' </summary>
    Public Sub GPIC_chgREP(ByVal x As Single, ByVal y As Single, ByRef xx As Single, ByRef yy As Single)
        Dim ca As Double = System.Math.Cos(GPIC_rot)
        Dim sa As Double = System.Math.Sin(GPIC_rot)
        xx = GPIC_xc + x * ca - y * sa + GPIC_ox
        yy = GPIC_yc + x * sa + y * ca + GPIC_oy
    End Sub

    ''' <summary>A line from (x1, y1) to (x2, y2); its end becomes the current point.</summary>
    Public Sub GPIC_Line(ByVal pic As System.Windows.Forms.PictureBox, ByVal x1 As Single, ByVal y1 As Single,
                         ByVal x2 As Single, ByVal y2 As Single, ByVal col As Integer)
        Dim xx1, yy1, xx2, yy2 As Single
        If pic.Image Is Nothing Then GPIC_Init(pic)
        GPIC_chgREP(x1, y1, xx1, yy1)
        GPIC_chgREP(x2, y2, xx2, yy2)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(pic.Image)
            Using p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromOle(col))
                g.DrawLine(p, xx1 * GPIC_qx, yy1 * GPIC_qy, xx2 * GPIC_qx, yy2 * GPIC_qy)
            End Using
        End Using
        GPIC_derX = x2 : GPIC_derY = y2 : GPIC_derCOL = col
        pic.Image.Tag.CurrentX = xx2 - GPIC_ox : pic.Image.Tag.CurrentY = yy2 - GPIC_oy
        pic.Invalidate()
    End Sub

    ''' <summary>The rectangle of corners (x1, y1) and (x2, y2), outlined or filled.</summary>
    Public Sub GPIC_Rectangle(ByVal pic As System.Windows.Forms.PictureBox, ByVal x1 As Single, ByVal y1 As Single,
                              ByVal x2 As Single, ByVal y2 As Single, ByVal col As Integer, ByVal plein As Boolean)
        Dim pts(3) As System.Drawing.PointF
        Dim xs() As Single = {x1, x2, x2, x1}
        Dim ys() As Single = {y1, y1, y2, y2}
        Dim xx, yy As Single
        If pic.Image Is Nothing Then GPIC_Init(pic)
        For i As Integer = 0 To 3
            GPIC_chgREP(xs(i), ys(i), xx, yy)
            pts(i) = New System.Drawing.PointF(xx * GPIC_qx, yy * GPIC_qy)
        Next
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(pic.Image)
            If plein Then
                Using b As New System.Drawing.SolidBrush(System.Drawing.ColorTranslator.FromOle(col))
                    g.FillPolygon(b, pts)
                End Using
            Else
                Using p As New System.Drawing.Pen(System.Drawing.ColorTranslator.FromOle(col))
                    g.DrawPolygon(p, pts)
                End Using
            End If
        End Using
        GPIC_derCOL = col
        pic.Invalidate()
    End Sub

    ''' <summary>A point (a small dot) in the colour of the last line; it becomes the current point.</summary>
    Public Sub GPIC_pset(ByVal pic As System.Windows.Forms.PictureBox, ByVal x As Single, ByVal y As Single)
        Dim xx, yy As Single
        If pic.Image Is Nothing Then GPIC_Init(pic)
        GPIC_chgREP(x, y, xx, yy)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(pic.Image)
            Using b As New System.Drawing.SolidBrush(System.Drawing.ColorTranslator.FromOle(GPIC_derCOL))
                g.FillRectangle(b, xx * GPIC_qx - 1, yy * GPIC_qy - 1, 3, 3)
            End Using
        End Using
        GPIC_derX = x : GPIC_derY = y
        pic.Image.Tag.CurrentX = xx - GPIC_ox : pic.Image.Tag.CurrentY = yy - GPIC_oy
        pic.Invalidate()
    End Sub
End Module
