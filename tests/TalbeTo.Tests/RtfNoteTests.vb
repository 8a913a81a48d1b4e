''' <summary>
''' Writes a short note through RTF_module into a scratch NOTE.RTF and checks its text for balanced
''' braces, a table row, an escaped accent and a page break. The calls run in the order the module's
''' writer follows: Init_EdRTF opens the file, the table gets its column count, titles and widths
''' before RTFtab_Start, each row fills RTFtab_text before RTFtab_WriteLine, and Close_EdRTF ends
''' the document before it is read. Where LibreOffice exists, the note is converted to PDF and its
''' pages counted.
''' </summary>
Public Class RtfNoteTests
    ' A note as RTF_module writes one: open, title, table, text, page break, close.
    <Fact>
    Public Sub Note_TitleTableTextAndPageBreak_GiveATwoPageRtf()
        MainWindow()
        Dim dir As String = NewFolder("rtfnote")
        Dim file As String = Path.Combine(dir, "NOTE.RTF")
        Dim rtf As GrRtfDocumentEngine = New GrRtfDocumentEngine
        RTF_module.uRTF = True
        RTF_module.RTF_AutoNumFile = False
        RTF_module.RTF_PaperSize = gr.GrRtfEnginePaperSizeA4
        RTF_module.RTF_Landscape = False
        RTF_module.RTF_LeftMargin = 2 : RTF_module.RTF_RightMargin = 2
        RTF_module.RTF_TopMargin = 2 : RTF_module.RTF_BottomMargin = 2

        RTF_module.Init_EdRTF(rtf, file)
        RTF_module.rtfPtitre(rtf, "Profilés IPE")
        RTF_module.RTFtab_NbCol = 3
        RTF_module.RTFtab_init_Titre()
        RTF_module.RTFtab_set_Width(4, 1, 3)
        RTF_module.RTFtab_title(1, "Nom")
        RTF_module.RTFtab_title(2, "h (mm)")
        RTF_module.RTFtab_title(3, "A (cm2)")
        RTF_module.RTFtab_Start(rtf, "Caractéristiques", False, True)
        RTF_module.RTFtab_text(1) = "IPE 200" : RTF_module.RTFtab_text(2) = "200" : RTF_module.RTFtab_text(3) = "28,5"
        RTF_module.RTFtab_WriteLine(rtf)
        RTF_module.RTFtab_end(rtf)
        RTF_module.rtfPRINT(rtf, "Limite élastique 235 MPa", True, True, True)
        RTF_module.rtfPtitre(rtf, "Suite", PageJump:=True)
        RTF_module.rtfPRINT(rtf, "Fin de la note", True, True, True)
        RTF_module.Close_EdRTF(rtf)

        Dim content As String = IO.File.ReadAllText(file)
        Assert.StartsWith("{\rtf1", content)
        ' "\\" goes first: in "\\{" it leaves a real "{", which the later replacements must keep.
        Dim unescaped As String = content.Replace("\\", "").Replace("\{", "").Replace("\}", "")
        ' Split gives one more piece than separators, so equal lengths mean as many "{" as "}".
        Assert.Equal(unescaped.Split("{"c).Length, unescaped.Split("}"c).Length)
        Assert.Contains("IPE 200", content)
        Assert.Contains("\row", content)
        Assert.Contains("Limite \u233?lastique 235 MPa", content)
        Assert.Contains("\page", content)
        ' where LibreOffice is installed, it renders the note on two pages
        If IO.File.Exists("/usr/bin/libreoffice") Then
            Dim psi As New Diagnostics.ProcessStartInfo("/usr/bin/libreoffice", "--headless --convert-to pdf --outdir """ & dir & """ """ & file & """")
            psi.UseShellExecute = False
            Using p As Diagnostics.Process = Diagnostics.Process.Start(psi)
                Assert.True(p.WaitForExit(180000))
            End Using
            ' Latin-1 maps each byte to one character, so the binary PDF reads without loss.
            Dim pdf As String = IO.File.ReadAllText(Path.Combine(dir, "NOTE.pdf"), Text.Encoding.GetEncoding(28591))
            ' The lookahead drops the "/Pages" tree node, counting only page objects.
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(pdf, "/Type\s*/Page(?!s)").Count)
        End If
    End Sub
End Class
