' Stand-in for the Windows text editor, which the programs start as NOTEPAD.EXE (Shell, and ExecCmd
' through CreateProcessA) on a settings file, a history, a title block or a blank bolt file. A host
' program: plain stand-in. It shows the file named on its command line (the whole line, as the
' Windows editor takes it), File > Save (Ctrl+S) writes it back in the encoding it was read in
' (UTF-8 with its byte-order mark only if it had one; a file that is not UTF-8 is ANSI, the Windows
' Western code page), and closing the window ends it, which lets a caller waiting for the editor go on.
Public Class Notepad
    Inherits Form

    Private ReadOnly fileName As String
    Private ReadOnly box As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                              .Dock = DockStyle.Fill, .Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 10)}
    Private encoding As System.Text.Encoding = New System.Text.UTF8Encoding(False, True)

    Public Sub New(ByVal file As String)
        fileName = file
        Text = Path.GetFileName(file) & " - Bloc-notes"
        Size = New Drawing.Size(800, 600)
        If IO.File.Exists(file) Then
            Try
                Read()
            Catch ex As System.Text.DecoderFallbackException
                encoding = System.Text.Encoding.GetEncoding(1252)
                Read()
            End Try
        End If
        Dim menu As New MenuStrip
        Dim fichier As New ToolStripMenuItem("&Fichier")
        fichier.DropDownItems.Add(New ToolStripMenuItem("&Enregistrer", Nothing, AddressOf Save, Keys.Control Or Keys.S))
        fichier.DropDownItems.Add(New ToolStripMenuItem("&Quitter", Nothing, Sub() Close()))
        menu.Items.Add(fichier)
        Controls.Add(box)
        Controls.Add(menu)
        MainMenuStrip = menu
        AddHandler Shown, Sub() box.Select(0, 0)
    End Sub

    Private Sub Read()
        Using r As New StreamReader(fileName, encoding, True)
            box.Text = r.ReadToEnd()
            encoding = r.CurrentEncoding
        End Using
    End Sub

    Private Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        IO.File.WriteAllText(fileName, box.Text, encoding)
    End Sub

    ' Mono's menu strip does not see its items' shortcut keys while the text box has the focus.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = (Keys.Control Or Keys.S) Then Save(Me, EventArgs.Empty) : Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Public Shared Sub Main(ByVal args As String())
        Application.Run(New Notepad(String.Join(" ", args).Replace("\"c, Path.DirectorySeparatorChar)))
    End Sub
End Class
