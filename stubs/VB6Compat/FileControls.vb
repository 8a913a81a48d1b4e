' Stand-in for the VB6 file-system controls of Microsoft.VisualBasic.Compatibility.VB6 (the VB6
' compatibility library, which is not on Linux): DriveListBox, DirListBox and FileListBox, as the
' file-open form uses them. Patterns match file names without regard to case, as on Windows.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>The drives (mount points here), one a line; Drive is the one selected.</summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Items.Add(d.Name)
            Next
            If Items.Count > 0 Then SelectedIndex = 0
        End Sub

        Public Property Drive() As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return CStr(Items(SelectedIndex))
            End Get
            Set(ByVal value As String)
                ' The drive is the one whose name starts the value ("c:" of "c:\data", "/" of "/home").
                Dim best As Integer = -1, bestLength As Integer = 0
                For i As Integer = 0 To Items.Count - 1
                    Dim d As String = CStr(Items(i)).TrimEnd("\"c)
                    If d.Length > bestLength AndAlso value.StartsWith(d, StringComparison.OrdinalIgnoreCase) Then
                        best = i
                        bestLength = d.Length
                    End If
                Next
                If best >= 0 Then
                    SelectedIndex = best
                    Return
                End If
                Throw New IOException("Device unavailable: " & value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The folders from the root down to Path, then Path's subfolders. A double click opens the
    ''' folder; each change of Path raises Change.
    ''' </summary>
    Public Class DirListBox
        Inherits ListBox

        Public Event Change As EventHandler

        Private m_Path As String = Directory.GetCurrentDirectory()
        Private ReadOnly m_Paths As New List(Of String)

        Public Sub New()
            FillList()
        End Sub

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal value As String)
                Dim full As String = System.IO.Path.GetFullPath(value)
                If Not Directory.Exists(full) Then Throw New DirectoryNotFoundException("Path not found: " & value)
                Dim changed As Boolean = full <> m_Path
                m_Path = full
                FillList()
                If changed Then RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Sub Refresh()
            FillList()
            MyBase.Refresh()
        End Sub

        Private Sub FillList()
            Dim chain As New List(Of String)
            Dim d As DirectoryInfo = New DirectoryInfo(m_Path)
            While d IsNot Nothing
                chain.Insert(0, d.FullName)
                d = d.Parent
            End While
            m_Paths.Clear()
            BeginUpdate()
            Items.Clear()
            For i As Integer = 0 To chain.Count - 1
                m_Paths.Add(chain(i))
                Items.Add(New String(" "c, 2 * i) & If(i = 0, chain(i), System.IO.Path.GetFileName(chain(i))))
            Next
            Dim subs As String() = New String() {}
            Try
                subs = Directory.GetDirectories(m_Path)
            Catch ex As UnauthorizedAccessException
            End Try
            Array.Sort(subs, StringComparer.OrdinalIgnoreCase)
            For Each s As String In subs
                m_Paths.Add(s)
                Items.Add(New String(" "c, 2 * chain.Count) & System.IO.Path.GetFileName(s))
            Next
            SelectedIndex = chain.Count - 1
            EndUpdate()
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 Then Path = m_Paths(SelectedIndex)
        End Sub
    End Class

    ''' <summary>The files of Path whose names match Pattern (several patterns are separated by ;).</summary>
    Public Class FileListBox
        Inherits ListBox

        Private m_Path As String = Directory.GetCurrentDirectory()
        Private m_Pattern As String = "*.*"

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal value As String)
                Dim full As String = System.IO.Path.GetFullPath(value)
                If Not Directory.Exists(full) Then Throw New DirectoryNotFoundException("Path not found: " & value)
                m_Path = full
                FillList()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return m_Pattern
            End Get
            Set(ByVal value As String)
                m_Pattern = value
                FillList()
            End Set
        End Property

        Public Overrides Sub Refresh()
            FillList()
            MyBase.Refresh()
        End Sub

        Private Sub FillList()
            Dim names As New List(Of String)
            Dim patterns As String() = LCase(m_Pattern).Split(";"c)
            Try
                For Each f As String In Directory.GetFiles(m_Path)
                    Dim n As String = System.IO.Path.GetFileName(f)
                    For Each p As String In patterns
                        ' *.* also takes names without a dot, as on Windows.
                        If LCase(n) Like Trim(p) OrElse Trim(p) = "*.*" Then
                            names.Add(n)
                            Exit For
                        End If
                    Next
                Next
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
            names.Sort(StringComparer.OrdinalIgnoreCase)
            BeginUpdate()
            Items.Clear()
            For Each n As String In names
                Items.Add(n)
            Next
            EndUpdate()
        End Sub
    End Class

End Namespace
