
''' <summary>
''' The column bases (BL02, BL12, BL13, BL14) and the rod and shear-key tools (BL95, BL96), run as
''' a user runs them: the main window's commands, the forms' own commands, the reactions window and
''' the file windows answered on screen.
''' </summary>
Public Class ColumnBaseTests
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Private Shared Sub Xcmd(ByVal f As Form, ByVal c As String)
        f.GetType().GetMethod("xcmd", Flags).Invoke(f, New Object() {c})
    End Sub

    ''' <summary>The window the file windows of the program (Open, Save as) show.</summary>
    Private Shared ReadOnly FileWindow As Type = GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)

    ''' <summary>Types a file name in a file window and presses its Open or Save button.</summary>
    Private Shared Function TypeFileName(ByVal name As String) As Action(Of Form)
        Return Sub(f)
                   Dim boxes = Controls(f).OfType(Of ComboBox)().Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
                   boxes.Last().Text = name.Replace("\", "/")
                   Controls(f).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Private Shared Function Controls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    ''' <summary>Enters the load cases (name, then Rx Ry Rz Mx My Mz) in the 3D reactions window and validates.</summary>
    Private Shared Function EnterReactions(ByVal ParamArray rows As Object()()) As Action(Of Form)
        Return Sub(r)
                   Do While CMN_CM.nbcas < rows.Length : Xcmd(r, "AJOUT.POND") : Loop
                   For k As Short = 1 To CShort(rows.Length)
                       CallByName(r, "txtNOM", CallType.Get)(k).Text = CStr(rows(k - 1)(0))
                       Dim names = {"txtRX", "txtRY", "txtRZ", "txtMX", "txtMY", "txtMZ"}
                       For i = 0 To 5
                           CallByName(r, names(i), CallType.Get)(k).Text = CStr(rows(k - 1)(i + 1))
                       Next
                   Next
                   r.GetType().GetMethod("valide", Flags).Invoke(r, Nothing)
                   If r.Visible Then r.Close()
               End Sub
    End Function

    Private Shared Sub Run(ByVal w As Global.IxveLin.MainForm, ByVal command As String, ByVal ParamArray steps As Object())
        Dim t As Timer = Answer(steps)
        Try
            w.tag2cmd(command)
        Finally
            t.Stop()
        End Try
        ' an exception in a window's event is thrown here
        MainWindow()
    End Sub

    ''' <summary>
    ''' BL12, the rectangular-tube base: created by CREA_PIED.TUBR, two load cases through the
    ''' reactions window, APPLIQUER gives the plate's ratio (10 mm too thin for them), saved with
    ''' ENREG and reopened through File>Open with the same loads and ratio; the display options
    ''' open the joint types' display window.
    ''' </summary>
    <Fact>
    Public Sub RectTubeBaseComputesSavesAndReopens()
        Dim w = MainWindow()
        Dim disc0 As String = disc
        disc = NewFolder("bl12") & "\"
        Dim ratio As Single, unloaded As Single = -1, saved As String = ""
        Try
            Run(w, "CREA_PIED.TUBR", GetType(BL12), New Action(Of Form)(
                Sub(f)
                    Xcmd(f, "APPLIQUER")
                    unloaded = BL12_PiedRect.PiedR.txtrv
                    Answer(GetType(BL_REA3D), EnterReactions({"G", 2, -10, 1, 0.5, 0.3, 0.2}, {"Q", -1, 3, 0.5, 0, 0, 0}))
                    Xcmd(f, "EFFORTS")
                    Xcmd(f, "APPLIQUER")
                    ratio = BL12_PiedRect.PiedR.txtrv
                    Answer(GetType(PROP_TYJ), New Action(Of Form)(AddressOf CloseDialog))
                    Xcmd(f, "AFFICHER_OPT2")
                    Xcmd(f, "ENREG")
                    saved = fic
                    f.Close()
                End Sub))
            Assert.Equal(0.0!, unloaded)
            Assert.Equal(BL12_PiedRect.PiedR.PLA_tx, ratio)
            Assert.InRange(ratio, 1.0!, 10.0!)
            Assert.True(File.Exists(saved), "no .BLF12 written")
            Assert.Empty(Messages.Where(Function(m) m.Contains("pas d'options")))
            ATT_info(1).eff(1, 1, 2) = 0
            Run(w, "OUVRE.BLF12", FileWindow, TypeFileName(saved), GetType(BL12), New Action(Of Form)(
                Sub(f)
                    Xcmd(f, "APPLIQUER")
                    f.Close()
                End Sub))
            Assert.Equal(-10.0, ATT_info(1).eff(1, 1, 2))
            Assert.Equal(ratio, BL12_PiedRect.PiedR.txtrv)
        Finally
            disc = disc0
        End Try
    End Sub

    ''' <summary>
    ''' BL13, the circular tube on a base plate: created by CREA_PIED.TUBCIRC.PLA, no load gives a
    ''' zero ratio, two load cases a ratio the plate and rods decide, drawn with the ratio; the note
    ''' is an RTF file that names the tube; the display options open its own window.
    ''' </summary>
    <Fact>
    Public Sub CircularTubeBaseComputesDrawsAndWritesItsNote()
        Dim w = MainWindow()
        Dim disc0 As String = disc
        disc = NewFolder("bl13") & "\"
        Dim unloaded As Single = -1, ratio As Single
        Try
            Run(w, "CREA_PIED.TUBCIRC.PLA", GetType(BL13), New Action(Of Form)(
                Sub(f)
                    Xcmd(f, "APPLIQUER")
                    unloaded = BL13_PiedCirc_PLA.PiedCirc_PLA.txtrv
                    Answer(GetType(BL_REA3D), EnterReactions({"G", 2, -10, 1, 0.5, 0.3, 0.2}, {"Q", -1, 3, 0.5, 0, 0, 0}))
                    Xcmd(f, "EFFORTS")
                    Xcmd(f, "APPLIQUER")
                    ratio = BL13_PiedCirc_PLA.PiedCirc_PLA.txtrv
                    Answer(GetType(BL13_OptAff), New Action(Of Form)(AddressOf CloseDialog))
                    Xcmd(f, "AFFICHER_OPT2")
                    Answer(FileWindow, New Action(Of Form)(AddressOf CloseDialog))
                    Xcmd(f, "EDITER_EDIT.RTF")
                    f.Close()
                End Sub))
            Assert.Equal(0.0!, unloaded)
            Assert.InRange(ratio, 0.1!, 1.0!)
            Assert.NotNull(w.GRAPH.BackgroundImage)
            Dim note As String = File.ReadAllText(RTFoutputFILE)
            Assert.Contains("219", note)
        Finally
            disc = disc0
        End Try
    End Sub

    ''' <summary>
    ''' A tool form's check (BL95 rod, BL96 shear key): with the other load at zero, the load typed in
    ''' box raises the ratio the form's record holds; the data saved with ENREG_SOUS and opened again
    ''' with OUVRIR bring the load and the ratio back; EDITER writes the note file. Returns the two
    ''' ratios, the load and ratio read back, and the note.
    ''' </summary>
    Private Shared Function ToolRoundTrip(ByVal command As String, ByVal form As Type, ByVal box As String, ByVal other As String, ByVal noteName As String) As Object()
        Dim w = MainWindow()
        Dim disc0 As String = disc
        disc = NewFolder("tool") & "\"
        Dim file As String = disc & "essai." & CStr(form.GetField("eprg", Flags Or Reflection.BindingFlags.Static).GetValue(Nothing))
        Dim rec As String = If(form Is GetType(BL95_VerifTIG), "TIG", "BCH")
        Dim ratio = Function(f As Form) CSng(CallByName(form.GetField(rec, Flags).GetValue(f), "tx", CallType.Get))
        Dim r1, r2, r3 As Single, text As String = ""
        Try
            Run(w, command, form, New Action(Of Form)(
                Sub(f)
                    f.Controls.Find(other, True)(0).Text = "0"
                    Dim t As TextBox = CType(f.Controls.Find(box, True)(0), TextBox)
                    t.Text = "1" : r1 = ratio(f)
                    t.Text = "2" : r2 = ratio(f)
                    Answer(FileWindow, TypeFileName(file))
                    Xcmd(f, "ENREG_SOUS")
                    t.Text = "0"
                    Answer(FileWindow, TypeFileName(file))
                    Xcmd(f, "OUVRIR")
                    text = t.Text : r3 = ratio(f)
                    Answer(FileWindow, New Action(Of Form)(AddressOf CloseDialog))
                    Xcmd(f, "EDITER")
                    f.Close()
                End Sub))
            Return {r1, r2, text, r3, IO.File.ReadAllText(disc & noteName)}
        Finally
            disc = disc0
        End Try
    End Function

    <Fact>
    Public Sub RodToolChecksSavesAndReopens()
        Dim r = ToolRoundTrip("TOOL|TIG_VERIF", GetType(BL95_VerifTIG), "txtN", "txtV", "CalculTige.RTF")
        Assert.InRange(CSng(r(0)), 0.01!, CSng(r(1)) - 0.01!)
        Assert.Equal("2", r(2))
        Assert.Equal(r(1), r(3))
        Assert.Contains("TIGES", CStr(r(4)))
    End Sub

    <Fact>
    Public Sub ShearKeyToolChecksSavesAndReopens()
        Dim r = ToolRoundTrip("TOOL|BCH_VERIF", GetType(BL96_VerifBCH), "txtV2", "txtV1", "CalculBeche.RTF")
        Assert.InRange(CSng(r(0)), 0.01!, CSng(r(1)) - 0.01!)
        Assert.Equal("2", r(2))
        Assert.Equal(r(1), r(3))
        Assert.Contains("figure125", CStr(r(4)))
    End Sub
End Class
