' Stand-in for Microsoft.VisualBasic.Compatibility (the VB6 compatibility library), which is not on
' Linux: the Support functions the forms and modules call, the constants they name, and
' FixedLengthString. Written from their callers.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Enum FormShowConstants
        Modeless = 0
        Modal = 1
    End Enum

    Public Enum MouseButtonConstants
        LeftButton = 1
        RightButton = 2
        MiddleButton = 4
    End Enum

    ''' <summary>A string that always holds Length characters: padded with spaces or cut.</summary>
    Public Class FixedLengthString
        Private ReadOnly m_Length As Integer
        Private m_Value As String

        Public Sub New(ByVal MaxChars As Integer)
            m_Length = MaxChars
            m_Value = New String(ChrW(0), MaxChars)
        End Sub

        Public Sub New(ByVal MaxChars As Integer, ByVal InitialValue As String)
            Me.New(MaxChars)
            Value = InitialValue
        End Sub

        Public Property Value() As String
            Get
                Return m_Value
            End Get
            Set(ByVal v As String)
                If v Is Nothing Then v = ""
                If v.Length >= m_Length Then
                    m_Value = v.Substring(0, m_Length)
                Else
                    m_Value = v & New String(" "c, m_Length - v.Length)
                End If
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return m_Value
        End Function
    End Class

    Public Module Support

        Private m_TwipsPerPixelX As Single = 0
        Private m_TwipsPerPixelY As Single = 0

        ''' <summary>Item data of list and combo boxes, by control: the item and its data, by index.</summary>
        Private ReadOnly m_ItemData As New ConditionalWeakTable(Of Control, Dictionary(Of Integer, KeyValuePair(Of Object, Integer)))

        ''' <summary>VB6 Form.Show: modal (1) waits for the form to close.</summary>
        Public Sub ShowForm(ByVal Form As Form, Optional ByVal Modal As Integer = 0, Optional ByVal OwnerForm As Form = Nothing)
            If Modal = FormShowConstants.Modal Then
                If OwnerForm Is Nothing Then
                    Form.ShowDialog()
                Else
                    Form.ShowDialog(OwnerForm)
                End If
            ElseIf OwnerForm Is Nothing OrElse OwnerForm Is Form Then
                Form.Show()
            Else
                Form.Show(OwnerForm)
            End If
        End Sub

        ''' <summary>
        ''' VB6 Format. Numbers and strings go to Strings.Format; a date style is read as VB6 reads it:
        ''' m and mm are minutes after an hour or before a second, months elsewhere, n is a minute,
        ''' and h/hh count 0-23 unless the style has AM/PM. DayOfWeek and WeekOfYear would count weeks
        ''' (w, ww), which no caller's style has.
        ''' </summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As String
            ' DayOfWeek and WeekOfYear are never read. A w or ww in a date style is therefore
            ' escaped by DateStyle and printed as the letter itself, where VB6's Format prints the
            ' weekday or week number that these arguments govern.
            If Style Is Nothing Then Style = ""
            ' An enum is a plain number in VB6.
            If TypeOf Expression Is [Enum] Then Expression = Convert.ToInt64(Expression)
            If TypeOf Expression Is String AndAlso Style <> "" Then
                If IsNumeric(Expression) Then
                    Expression = CDbl(Expression)
                ElseIf IsDate(Expression) Then
                    Expression = CDate(Expression)
                End If
            End If
            If TypeOf Expression Is Date AndAlso Style <> "" Then
                Return CDate(Expression).ToString(DateStyle(Style))
            End If
            If Style.Contains("%") AndAlso TypeOf Expression Is IFormattable AndAlso IsNumeric(Expression) Then
                ' VB6 writes % as it is, whatever the culture's percent sign.
                Dim nfi As Globalization.NumberFormatInfo = CType(Globalization.CultureInfo.CurrentCulture.NumberFormat.Clone(), Globalization.NumberFormatInfo)
                nfi.PercentSymbol = "%"
                Return CType(Expression, IFormattable).ToString(Style, nfi)
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Private Function DateStyle(ByVal Style As String) As String
            Select Case LCase(Style)
                Case "general date", "long date", "medium date", "short date", "long time", "medium time", "short time"
                    Return Style
            End Select
            Dim ampm As Boolean = InStr(Style, "AM/PM", CompareMethod.Text) > 0
            If ampm Then Style = Replace(Style, "AM/PM", ChrW(1), 1, -1, CompareMethod.Text)
            Dim tokens As New List(Of String)
            Dim i As Integer = 0
            While i < Style.Length
                Dim c As Char = Style(i)
                Dim j As Integer = i + 1
                If "dDmMyYhHnNsS".IndexOf(c) >= 0 Then
                    While j < Style.Length AndAlso Char.ToLower(Style(j)) = Char.ToLower(c)
                        j += 1
                    End While
                ElseIf c = """"c Then
                    j = Style.IndexOf(""""c, i + 1) + 1
                    If j = 0 Then j = Style.Length
                ElseIf c = "\"c AndAlso i + 1 < Style.Length Then
                    j = i + 2
                End If
                tokens.Add(Style.Substring(i, j - i))
                i = j
            End While
            Dim sb As New System.Text.StringBuilder
            For k As Integer = 0 To tokens.Count - 1
                Dim t As String = tokens(k)
                Dim c As Char = Char.ToLower(t(0))
                Select Case c
                    ' A lone y stays .NET's y, the year of the century, where VB6 reads y as the
                    ' day of the year. Likewise ddddd and dddddd, which are VB6's short and long
                    ' date, become .NET's full weekday name here.
                    Case "d"c, "y"c, "s"c
                        sb.Append(t.ToLower())
                    Case "h"c
                        sb.Append(If(ampm, t.ToLower(), t.ToUpper()))
                    Case "n"c
                        sb.Append(New String("m"c, Math.Min(t.Length, 2)))
                    Case "m"c
                        If t.Length <= 2 AndAlso (NearToken(tokens, k, -1, "h"c) OrElse NearToken(tokens, k, 1, "s"c)) Then
                            sb.Append(t.ToLower())
                        Else
                            sb.Append(t.ToUpper())
                        End If
                    Case Else
                        If t.StartsWith("""") Then
                            sb.Append("'" & t.Trim(""""c) & "'")
                        ElseIf t = ChrW(1) Then
                            sb.Append("tt")
                        ElseIf t = "/" OrElse t = ":" OrElse t.StartsWith("\") Then
                            sb.Append(t)
                        ElseIf Char.IsLetter(t(0)) Then
                            sb.Append("\" & t)
                        Else
                            sb.Append(t)
                        End If
                End Select
            Next
            ' A one-letter .NET style is a standard pattern: % makes it a custom one.
            If sb.Length = 1 Then sb.Insert(0, "%")
            Return sb.ToString()
        End Function

        ''' <summary>True when the nearest date/time token before (dir -1) or after (dir 1) token k is kind.</summary>
        Private Function NearToken(ByVal tokens As List(Of String), ByVal k As Integer, ByVal dir As Integer, ByVal kind As Char) As Boolean
            Dim j As Integer = k + dir
            While j >= 0 AndAlso j < tokens.Count
                Dim c As Char = Char.ToLower(tokens(j)(0))
                If "dmyhns".IndexOf(c) >= 0 Then Return c = kind
                j += dir
            End While
            Return False
        End Function

        Private Sub ReadScreenResolution()
            If m_TwipsPerPixelX > 0 Then Return
            Dim dpiX As Single = 96, dpiY As Single = 96
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    If g.DpiX > 0 Then dpiX = g.DpiX
                    If g.DpiY > 0 Then dpiY = g.DpiY
                End Using
            Catch ex As Exception
                ' No display: the usual 96 dots per inch.
            End Try
            m_TwipsPerPixelX = 1440.0! / dpiX
            m_TwipsPerPixelY = 1440.0! / dpiY
        End Sub

        Public Function TwipsPerPixelX() As Single
            ReadScreenResolution()
            Return m_TwipsPerPixelX
        End Function

        Public Function TwipsPerPixelY() As Single
            ReadScreenResolution()
            Return m_TwipsPerPixelY
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixelX()
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixelY()
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixelX()
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixelY()
        End Function

        Private Function ListItems(ByVal LB As Object) As IList
            If TypeOf LB Is ListBox Then Return CType(LB, ListBox).Items
            Return CType(LB, ComboBox).Items
        End Function

        ''' <summary>VB6 List(Index) of a list or combo box: the item's shown text.</summary>
        Public Function GetItemString(ByVal LB As Object, ByVal Index As Integer) As String
            Return CType(LB, ListControl).GetItemText(ListItems(LB)(Index))
        End Function

        ''' <summary>VB6 ItemData(Index) = ItemData. The data stays with the item it was set for.</summary>
        Public Sub SetItemData(ByVal LB As Object, ByVal Index As Integer, ByVal ItemData As Integer)
            Dim items As IList = ListItems(LB)
            If Index < 0 OrElse Index >= items.Count Then Throw New ArgumentOutOfRangeException("Index")
            m_ItemData.GetOrCreateValue(CType(LB, Control))(Index) = New KeyValuePair(Of Object, Integer)(items(Index), ItemData)
        End Sub

        ''' <summary>VB6 ItemData(Index): the data set for this item, 0 if none was.</summary>
        Public Function GetItemData(ByVal LB As Object, ByVal Index As Integer) As Integer
            Dim items As IList = ListItems(LB)
            If Index < 0 OrElse Index >= items.Count Then Throw New ArgumentOutOfRangeException("Index")
            Dim data As Dictionary(Of Integer, KeyValuePair(Of Object, Integer)) = Nothing
            If Not m_ItemData.TryGetValue(CType(LB, Control), data) Then Return 0
            Dim item As Object = items(Index)
            Dim entry As KeyValuePair(Of Object, Integer) = Nothing
            If data.TryGetValue(Index, entry) AndAlso entry.Key Is item Then Return entry.Value
            ' The item has moved since (an insert or removal above it): find it by itself.
            For Each kv As KeyValuePair(Of Integer, KeyValuePair(Of Object, Integer)) In data
                If kv.Value.Key Is item Then Return kv.Value.Value
            Next
            Return 0
        End Function

        Private Function FontChange(ByVal CurrentFont As Font, ByVal Style As FontStyle, ByVal Value As Boolean) As Font
            Dim s As FontStyle = If(Value, CurrentFont.Style Or Style, CurrentFont.Style And Not Style)
            Return New Font(CurrentFont, s)
        End Function

        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            Return FontChange(CurrentFont, FontStyle.Bold, Bold)
        End Function

        Public Function FontChangeItalic(ByVal CurrentFont As Font, ByVal Italic As Boolean) As Font
            Return FontChange(CurrentFont, FontStyle.Italic, Italic)
        End Function

        Public Function FontChangeUnderline(ByVal CurrentFont As Font, ByVal Underline As Boolean) As Font
            Return FontChange(CurrentFont, FontStyle.Underline, Underline)
        End Function

        Public Function FontChangeStrikeout(ByVal CurrentFont As Font, ByVal Strikeout As Boolean) As Font
            Return FontChange(CurrentFont, FontStyle.Strikeout, Strikeout)
        End Function

        Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function

        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function

        ''' <summary>The instance handle of the program's main module.</summary>
        Public Function GetHInstance() As IntPtr
            Dim a As System.Reflection.Assembly = If(System.Reflection.Assembly.GetEntryAssembly(), System.Reflection.Assembly.GetCallingAssembly())
            Return System.Runtime.InteropServices.Marshal.GetHINSTANCE(a.GetModules()(0))
        End Function

    End Module

End Namespace
