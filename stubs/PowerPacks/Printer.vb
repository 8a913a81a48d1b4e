' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6 (the VB6 Printer object
' and Printers collection), which is not on Linux. A printer is a device: this is a plain stand-in.
' It keeps the printer's state (position, scale, pen, font, page number) and measures text, so the
' program's page layout runs, but it puts nothing on paper. The page is an A4 sheet; Printers lists
' the printers the system reports.

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Class Printer
        ' A4 in twips (1440 a inch).
        Private Const PageShortTwips As Single = 11906
        Private Const PageLongTwips As Single = 16838
        ' Units a inch for ScaleMode 1 (twip), 2 (point), 3 (pixel at 600 dpi), 5 (inch),
        ' 6 (millimetre), 7 (centimetre).
        Private Shared ReadOnly UnitsPerInch As New Dictionary(Of Short, Single) From {
            {1, 1440}, {2, 72}, {3, 600}, {5, 1}, {6, 25.4}, {7, 2.54}}

        Private ReadOnly m_DeviceName As String
        Private m_Orientation As Short = 1
        Private m_ScaleMode As Short = 1
        Private m_UserWidth As Single
        Private m_UserHeight As Single

        Public Property CurrentX() As Single
        Public Property CurrentY() As Single
        Public Property DrawWidth() As Short = 1
        Public Property DrawStyle() As Short = 0
        Public Property ForeColor() As Integer = 0
        Public Property FontName() As String = "Arial"
        Public Property FontSize() As Single = 10
        Public Property FontBold() As Boolean
        Public Property FontItalic() As Boolean
        Public Property FontUnderline() As Boolean
        Public Property FontStrikethru() As Boolean
        Public ReadOnly Property Page() As Short = 1

        ''' <summary>The system's default printer.</summary>
        Public Sub New()
            Dim name As String = ""
            Try
                name = New PrinterSettings().PrinterName
            Catch ex As Exception
                ' No print system: a printer without a name.
            End Try
            m_DeviceName = If(name, "")
        End Sub

        Friend Sub New(ByVal DeviceName As String)
            m_DeviceName = DeviceName
        End Sub

        Public ReadOnly Property DeviceName() As String
            Get
                Return m_DeviceName
            End Get
        End Property

        ''' <summary>1 portrait, 2 landscape.</summary>
        Public Property Orientation() As Short
            Get
                Return m_Orientation
            End Get
            Set(ByVal value As Short)
                m_Orientation = value
            End Set
        End Property

        ''' <summary>Page width in twips.</summary>
        Public Property Width() As Integer
            Get
                Return CInt(If(m_Orientation = 2, PageLongTwips, PageShortTwips))
            End Get
            Set(ByVal value As Integer)
                ' The sheet is fixed: a width that fits the other way turns the page.
                m_Orientation = CShort(If(value > PageShortTwips, 2, 1))
            End Set
        End Property

        Private ReadOnly Property HeightTwips() As Single
            Get
                Return If(m_Orientation = 2, PageShortTwips, PageLongTwips)
            End Get
        End Property

        Public Property ScaleMode() As Short
            Get
                Return m_ScaleMode
            End Get
            Set(ByVal value As Short)
                If value <> 0 AndAlso Not UnitsPerInch.ContainsKey(value) Then Throw New ArgumentException("ScaleMode " & value & " is not supported.")
                m_ScaleMode = value
            End Set
        End Property

        ''' <summary>Scale units per twip in each direction.</summary>
        Private Function UnitsPerTwip(ByVal horizontal As Boolean) As Single
            If m_ScaleMode = 0 Then
                Return If(horizontal, m_UserWidth / Width, m_UserHeight / HeightTwips)
            End If
            Return UnitsPerInch(m_ScaleMode) / 1440
        End Function

        Public Property ScaleWidth() As Single
            Get
                Return Width * UnitsPerTwip(True)
            End Get
            Set(ByVal value As Single)
                m_UserHeight = ScaleHeight
                m_UserWidth = value
                m_ScaleMode = 0
            End Set
        End Property

        Public Property ScaleHeight() As Single
            Get
                Return HeightTwips * UnitsPerTwip(False)
            End Get
            Set(ByVal value As Single)
                m_UserWidth = ScaleWidth
                m_UserHeight = value
                m_ScaleMode = 0
            End Set
        End Property

        Private Function CurrentFont() As Font
            Dim style As FontStyle = FontStyle.Regular
            If FontBold Then style = style Or FontStyle.Bold
            If FontItalic Then style = style Or FontStyle.Italic
            If FontUnderline Then style = style Or FontStyle.Underline
            If FontStrikethru Then style = style Or FontStyle.Strikeout
            Return New Font(FontName, FontSize, style, GraphicsUnit.Point)
        End Function

        ''' <summary>Size of the text in twips: the widest line, and the line height times the lines.</summary>
        Private Function MeasureTwips(ByVal text As String) As SizeF
            Dim lines As String() = If(text, "").Replace(vbCrLf, vbLf).Split(ChrW(10))
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp), f As Font = CurrentFont()
                g.PageUnit = GraphicsUnit.Point
                Dim w As Single = 0
                For Each l As String In lines
                    If l <> "" Then w = Math.Max(w, g.MeasureString(l, f, PointF.Empty, StringFormat.GenericTypographic).Width)
                Next
                Return New SizeF(w * 20, f.GetHeight(g) * 20 * lines.Length)
            End Using
        End Function

        Public Function TextWidth(ByVal text As String) As Single
            Return MeasureTwips(text).Width * UnitsPerTwip(True)
        End Function

        Public Function TextHeight(ByVal text As String) As Single
            Return MeasureTwips(text).Height * UnitsPerTwip(False)
        End Function

        ''' <summary>Prints the values one after the other, then goes to the start of the next line.</summary>
        Public Sub Print(ByVal ParamArray args() As Object)
            Dim text As String = ""
            For Each a As Object In args
                text &= CStr(If(a, ""))
            Next
            PrintLine(text)
        End Sub

        ''' <summary>Prints the values separated by commas, strings in quotes, then a new line.</summary>
        Public Sub Write(ByVal ParamArray args() As Object)
            Dim parts As New List(Of String)
            For Each a As Object In args
                If TypeOf a Is String Then parts.Add("""" & CStr(a) & """") Else parts.Add(CStr(If(a, "")))
            Next
            PrintLine(String.Join(",", parts))
        End Sub

        Private Sub PrintLine(ByVal text As String)
            Dim h As Single = TextHeight(text)
            If CurrentY + h > ScaleHeight Then NewPage()
            CurrentX = 0
            CurrentY += h
        End Sub

        Public Sub PSet(ByVal x As Single, ByVal y As Single)
            PSet(False, x, y, ForeColor)
        End Sub

        Public Sub PSet(ByVal x As Single, ByVal y As Single, ByVal color As Integer)
            PSet(False, x, y, color)
        End Sub

        Public Sub PSet(ByVal relativeStart As Boolean, ByVal x As Single, ByVal y As Single, ByVal color As Integer)
            If relativeStart Then
                CurrentX += x
                CurrentY += y
            Else
                CurrentX = x
                CurrentY = y
            End If
        End Sub

        Public Sub Line(ByVal x2 As Single, ByVal y2 As Single)
            CurrentX = x2
            CurrentY = y2
        End Sub

        Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, Optional ByVal color As Integer = -1, Optional ByVal box As Boolean = False, Optional ByVal fill As Boolean = False)
            Line(False, x1, y1, False, x2, y2, color, box, fill)
        End Sub

        ''' <summary>A relative start is taken from the current point, a relative end from the start.</summary>
        Public Sub Line(ByVal relativeStart As Boolean, ByVal x1 As Single, ByVal y1 As Single, ByVal relativeEnd As Boolean, ByVal x2 As Single, ByVal y2 As Single, Optional ByVal color As Integer = -1, Optional ByVal box As Boolean = False, Optional ByVal fill As Boolean = False)
            If relativeStart Then
                x1 += CurrentX
                y1 += CurrentY
            End If
            If relativeEnd Then
                x2 += x1
                y2 += y1
            End If
            CurrentX = x2
            CurrentY = y2
        End Sub

        Public Sub NewPage()
            _Page = CShort(_Page + 1)
            CurrentX = 0
            CurrentY = 0
        End Sub

        ''' <summary>Ends the document: the next one starts on page 1.</summary>
        Public Sub EndDoc()
            _Page = 1
            CurrentX = 0
            CurrentY = 0
        End Sub
    End Class

    Public Class PrinterCollection
        Implements IEnumerable

        Private ReadOnly m_List As New List(Of Printer)

        Friend Sub New()
            Try
                For Each n As String In PrinterSettings.InstalledPrinters
                    m_List.Add(New Printer(n))
                Next
            Catch ex As Exception
                ' No print system: no printers.
            End Try
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Printer
            Get
                Return m_List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    Public Module GlobalModule
        ''' <summary>The installed printers, read at each call.</summary>
        Public ReadOnly Property Printers() As PrinterCollection
            Get
                Return New PrinterCollection()
            End Get
        End Property
    End Module

End Namespace
