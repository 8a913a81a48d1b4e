''' <summary>
''' The notes, the drawing's print and copy, the display and note options, the title blocks, the
''' preferences and the help, run as a user runs them: the menu commands and icons of the main
''' window, the option windows filled and validated, then the note or drawing that reads them.
''' The joints are the pinned angle clip (type 03), which calculates and draws, and the fixed
''' beam-beam joint (type 07) for the note options. Each test works in a study folder
''' of its own and puts back the options it changed.
''' </summary>
Public Class NotesDisplayOptionsTests
    ''' <summary>Runs a window's own command routine, as its buttons do; a window left open by a failure is closed.</summary>
    Private Shared Function Cmd(ByVal name As String, ByVal c As String) As Action(Of Form)
        Return Sub(f)
                   Try
                       f.GetType().GetMethod(name, Hidden).Invoke(f, New Object() {c})
                   Catch
                       CloseDialog(f)
                       Throw
                   End Try
               End Sub
    End Function

    ''' <summary>The lines the text-note viewer shows, then closes it.</summary>
    Private Shared Function Read(ByVal lines As List(Of String)) As Action(Of Form)
        Return Sub(f As Form)
                   lines.AddRange(CType(f, EDITION).lstEd.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                   CloseDialog(f)
               End Sub
    End Function

    ''' <summary>A new fixed beam-beam joint (type 07), saved as j.BLF07 in the study folder.</summary>
    Private Shared Function Joint07(ByVal dir As String) As String
        Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
        Dim f As String = Path.Combine(dir, "j.BLF07")
        SaveDATA(f)
        Return f
    End Function

    ''' <summary>
    ''' A program that stands for the word processor or the browser a user configures: it writes
    ''' the arguments it is started with into args.txt beside it, a line each time.
    ''' </summary>
    Private Shared Function Recorder(ByVal dir As String) As String
        Dim f As String = Path.Combine(dir, "viewer.sh")
        File.WriteAllText(f, "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & Path.Combine(dir, "args.txt") & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & f & """").WaitForExit()
        Return f
    End Function

    ''' <summary>What the recorder was started with, once it has run (its record is then cleared).</summary>
    Private Shared Function Recorded(ByVal dir As String) As String
        Dim f As String = Path.Combine(dir, "args.txt")
        For i As Integer = 1 To 50
            If File.Exists(f) AndAlso File.ReadAllText(f).EndsWith(vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim args As String = If(File.Exists(f), File.ReadAllText(f).Trim(), "")
        File.Delete(f)
        Return args
    End Function

    ''' <summary>Runs test in a study folder (see InStudy) with the recorder as the word processor.</summary>
    Private Shared Sub WithEditor(ByVal test As Action(Of String))
        Dim oldEditor As String = RTF_Editor
        InStudy(Sub(dir)
                    Try
                        RTF_Editor = Recorder(dir)
                        test(dir)
                    Finally
                        RTF_Editor = oldEditor
                    End Try
                End Sub)
    End Sub

    ' The calculation note of a joint, in RTF with its drawing, opened in the word processor
    ' a user configures, and in text; the RTF print goes to the printer, not to the word processor.
    <Fact>
    Public Sub NoteOfAJointInRtfAndInText()
        WithEditor(Sub(dir)
                       Run("ART_POUPOU", GetType(BL03), Shut)
                       Dim j As String = Path.Combine(dir, "p.BLF03")
                       SaveDATA(j)
                       Run("EDITER_PRIN.RTF")
                       Assert.True(File.Exists(j & ".RTF"))
                       Run("EDITER_EDIT.RTF")
                       Assert.Single(Recorded(dir).Split(ControlChars.Lf), Function(l) l.EndsWith("p.BLF03.RTF"))
                       Dim rtf As String = File.ReadAllText(j & ".RTF")
                       Assert.Contains("IPE 300", rtf)
                       ' the drawing, a JPEG in hexadecimal, on its white sheet
                       Dim hex As String = rtf.Substring(rtf.IndexOf(vbLf, rtf.IndexOf("{\pict\jpegblip")) + 1)
                       hex = hex.Substring(0, hex.IndexOf("}")).Replace(vbCr, "").Replace(vbLf, "")
                       Dim jpeg(hex.Length \ 2 - 1) As Byte
                       For i As Integer = 0 To jpeg.Length - 1
                           jpeg(i) = Convert.ToByte(hex.Substring(2 * i, 2), 16)
                       Next
                       Using img As New Drawing.Bitmap(New MemoryStream(jpeg))
                           Assert.True(img.GetPixel(5, img.Height \ 2).GetBrightness() > 0.9)
                       End Using
                       Dim lines As New List(Of String)
                       Run("EDITER_EDIT.TXT", GetType(EDITION), Read(lines))
                       Assert.Contains(lines, Function(l) l.StartsWith("Profilé : IPE 300"))
                   End Sub)
    End Sub

    ' The note options. A chapter unticked in the main note options of the joint is left
    ' out of the note that follows them (the note command's options produce the note once
    ' validated); the text note's options window opens.
    <Fact>
    Public Sub NoteOptionsSavedAreReadByTheNextNote()
        InStudy(Sub(dir)
                    Joint07(dir)
                    Dim lines As New List(Of String)
                    Try
                        Run("EDITER_OPT1", GetType(BL_Ed_Opt1), New Action(Of Form)(
                            Sub(f)
                                CType(f, BL_Ed_Opt1).chg_Gen.CheckState = CheckState.Unchecked
                                Cmd("cmd", "VALIDER")(f)
                            End Sub), GetType(EDITION), Read(lines))
                        Assert.NotEmpty(lines)
                        Assert.DoesNotContain(lines, Function(l) l.Contains("NFP22-460"))
                        ' kept in the settings for the next start
                        AttOptED(e_JType.Enc_PouPou).Gen = True
                        AttOptED_Gcfg(e_JType.Enc_PouPou)
                        Assert.False(AttOptED(e_JType.Enc_PouPou).Gen)
                    Finally
                        AttOptED(e_JType.Enc_PouPou).Gen = True
                        AttOptED_Wcfg(e_JType.Enc_PouPou)
                    End Try
                    Dim shown As New List(Of Form)
                    Run("EDITER_OPT.TXT", GetType(Cfg_Ed), Noted(shown))
                    Assert.Single(shown)
                End Sub)
    End Sub

    ' The last note. With no RTF note in the study the last RTF note is refused (a check of
    ' the code); then the newest RTF note, an RTF note chosen, and the last text note reopen in
    ' their viewers.
    <Fact>
    Public Sub LastNoteReopensInItsViewer()
        WithEditor(Sub(dir)
                       Messages.Clear()
                       Run("CONSULT.DERNOTE.RTF")
                       Assert.Contains(Messages, Function(m) m.Contains("aucun fichier RTF"))
                       Dim j As String = Joint07(dir)
                       Run("EDITER_EDIT.RTF")
                       Assert.EndsWith("j.BLF07.RTF", Recorded(dir))
                       Run("CONSULT.DERNOTE.RTF")
                       Assert.EndsWith("j.BLF07.RTF", Recorded(dir))
                       Dim other As String = Path.Combine(dir, "other.RTF")
                       File.Copy(j & ".RTF", other)
                       Run("OUVRIR.RTF", DialogForm, Typed(other))
                       Assert.Equal(other, Recorded(dir))
                       Run("EDITER_EDIT.TXT", GetType(EDITION), Shut)
                       For Each c As String In {"CONSULT.DERNOTE.TXT", "OUVRE.EDITION.DER"}
                           Dim lines As New List(Of String)
                           Run(c, GetType(EDITION), Read(lines))
                           Assert.Contains(lines, Function(l) l.StartsWith("Poutre IPE 300"))
                       Next
                   End Sub)
    End Sub

    ' The drawing printed (the printer is a device: its stand-in, which the drawing ends
    ' with its page done) and copied to the clipboard.
    <Fact>
    Public Sub DrawingPrintedAndCopied()
        Run("ART_POUPOU", GetType(BL03), Shut)
        For Each c As String In {"TRACER", "GRA.IMPR"}
            Printer.CurrentX = 100
            Run(c)
            Assert.Equal(0.0!, Printer.CurrentX)
        Next
        Clipboard.Clear()
        Run("GRA.COPIER")
        Assert.True(Clipboard.ContainsImage())
    End Sub

    ' The zoom icon's right click redraws the joint; the turbo text switch redraws the texts
    ' in the system's font; the help icon's right and middle clicks open the product's pages in
    ' the browser a user configures.
    <Fact>
    Public Sub IconClicksAndTurboText()
        Dim w = MainWindow()
        Dim oldBrowser As String = FullPathNavigator
        InStudy(Sub(dir)
                    Try
                        Run("ART_POUPOU", GetType(BL03), Shut)
                        Dim sheet As Drawing.Bitmap = w.GRAPH.BackgroundImage
                        Using g = Drawing.Graphics.FromImage(sheet)
                            g.Clear(Drawing.Color.Red)
                        End Using
                        Click(w, "imgRECADRE", MouseButtons.Right)
                        Assert.NotEqual(Drawing.Color.Red.ToArgb(), CType(w.GRAPH.BackgroundImage, Drawing.Bitmap).GetPixel(5, 5).ToArgb())
                        ' the texts drawn in the system's font (turbo), kept for the next start, then back
                        Dim stroked As Integer = Ink()
                        w.mnuOptAff_TextTurbo.PerformClick()
                        Assert.Equal(-1S, GCfgInt(Prog, "TEXT_TURBO", 0))
                        Assert.NotEqual(stroked, Ink())
                        w.mnuOptAff_TextTurbo.PerformClick()
                        Assert.Equal(stroked, Ink())
                        FullPathNavigator = Recorder(dir)
                        Click(w, "imgAIDE", MouseButtons.Right)
                        Assert.Contains("avantages", Recorded(dir))
                        Click(w, "imgAIDE", MouseButtons.Middle)
                        Assert.Equal("http://www.vendor.example", Recorded(dir))
                    Finally
                        FullPathNavigator = oldBrowser
                    End Try
                End Sub)
    End Sub

    ''' <summary>
    ''' A click on an icon of the main window with the given mouse button, answering the windows it
    ''' opens; the button the program keeps for the next click is put back.
    ''' </summary>
    Private Shared Sub Click(ByVal w As Global.IxveLin.MainForm, ByVal icon As String, ByVal button As MouseButtons, ParamArray steps As Object())
        Dim pic As Control = w.GetType().GetProperty(icon).GetValue(w)
        Dim kept As CONSTANT.e_MouseButton = DerButtonMouse
        Try
            Run(Sub()
                    w.GetType().GetMethod(icon & "_MouseDown", Hidden).Invoke(w, {pic, New MouseEventArgs(button, 1, 1, 1, 0)})
                    w.GetType().GetMethod(icon & "_Click", Hidden).Invoke(w, {pic, EventArgs.Empty})
                End Sub, steps)
        Finally
            DerButtonMouse = kept
        End Try
    End Sub

    ''' <summary>The inked pixels of the drawing.</summary>
    Private Shared Function Ink() As Integer
        Dim sheet As Drawing.Bitmap = MainWindow().GRAPH.BackgroundImage
        Dim n As Integer = 0
        For x As Integer = 0 To sheet.Width - 1 Step 2
            For y As Integer = 0 To sheet.Height - 1 Step 2
                If sheet.GetPixel(x, y).ToArgb() <> Drawing.Color.White.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ' The display options. The dimensions switched off in the main display options are
    ' kept in the settings and leave the drawing; the dimensions' switch and the display file
    ' saved then loaded bring them back; the joint data display options open on the joint's own
    ' type even after another window was asked for another tab (the default files, tab 4).
    <Fact>
    Public Sub DisplayOptionsSavedAreReadByTheDrawing()
        Const t As e_JType = e_JType.Clip_AngleSimple
        InStudy(Sub(dir)
                    Run("ART_POUPOU", GetType(BL03), Shut)
                    OptAffAtt(t).AffCota = True
                    Run("REDESS")
                    Dim dimensioned As Integer = Ink()
                    Try
                        Run("AFFICHER_OPT1", GetType(PROP_TYJ), New Action(Of Form)(
                            Sub(f)
                                CType(f, PROP_TYJ).chg_AffCota.CheckState = CheckState.Unchecked
                                Cmd("xcmd", "APPLIQUER")(f)
                                Cmd("xcmd", "VALIDER")(f)
                            End Sub))
                        Assert.True(Ink() < dimensioned)
                        OptAffAtt(t).AffCota = True
                        OptAffAtt_Gcfg(t)
                        Assert.False(OptAffAtt(t).AffCota)
                        Run("AFFICHER_SAVE", DialogForm, Typed(Path.Combine(dir, "d.BLG03")))
                        Run("AFFICHER_COT")
                        Assert.Equal(dimensioned, Ink())
                        Run("AFFICHER_LOAD", DialogForm, Typed(Path.Combine(dir, "d.BLG03")))
                        Assert.False(OptAffAtt(t).AffCota)
                        ' the file reframes the drawing: its dimensions, switched on again, add to it
                        Dim loaded As Integer = Ink()
                        Run("AFFICHER_COT")
                        Assert.True(Ink() > loaded)
                        Run("FICDEF", GetType(FIC_DEFAUT), Shut)
                        Dim tab As Integer = -1
                        Run("OPT.AFF", GetType(OptAff_Don), New Action(Of Form)(
                            Sub(f)
                                tab = CType(f, OptAff_Don).SSTab1.SelectedIndex
                                CType(f, OptAff_Don).txtTitre.Text = "Essai"
                                Cmd("xcmd", "VALIDER")(f)
                            End Sub))
                        Assert.Equal(CInt(t), tab)
                        Assert.Equal("Essai", GCfgStr("ML_ATT03", "OptAff_TITRE", "", False))
                    Finally
                        OptAffAtt(t).AffCota = True
                        OptAffAtt(t).TitreDessin = ""
                        OptAffAtt_Wcfg(t)
                        WCfgStr("ML_ATT03", "OptAff_TITRE", "*", True)
                    End Try
                End Sub)
    End Sub

    ' The fixed beam-beam joint (07): MINI and MAXI of its display options clear and tick
    ' their boxes; its hook points, saved in its display file, are read back by the load command;
    ' the joint data display options open on its own page.
    <Fact>
    Public Sub FixedJointDisplayOptions()
        Dim kept As Short = BL07_Module_EncPouPou.A07_AffPointAccroch, keptErr As Boolean = BL07_Module_EncPouPou.A07_NoErrPouG
        InStudy(Sub(dir)
                    Try
                        Joint07(dir)
                        Dim states As New List(Of CheckState)
                        Run("AFFICHER_OPT2", GetType(BL07_OptAff), New Action(Of Form)(
                            Sub(f)
                                With CType(f, BL07_OptAff)
                                    For Each c As String In {"MINI", "MAXI"}
                                        Xcmd(f, c)
                                        states.Add(.chg_Elev_NomProf.CheckState) : states.Add(.chk_NoErrPouG.CheckState)
                                    Next
                                End With
                                CloseDialog(f)
                            End Sub))
                        Assert.Equal("Unchecked Checked Checked Unchecked", String.Join(" ", states))
                        BL07_Module_EncPouPou.A07_AffPointAccroch = 1 : BL07_Module_EncPouPou.A07_NoErrPouG = True
                        Run("AFFICHER_SAVE", DialogForm, Typed(Path.Combine(dir, "d.BLG07")))
                        BL07_Module_EncPouPou.A07_AffPointAccroch = 0 : BL07_Module_EncPouPou.A07_NoErrPouG = False
                        Run("AFFICHER_LOAD", DialogForm, Typed(Path.Combine(dir, "d.BLG07")))
                        Assert.Equal(1S, BL07_Module_EncPouPou.A07_AffPointAccroch)
                        Assert.True(BL07_Module_EncPouPou.A07_NoErrPouG, "the hidden left-beam errors are lost")
                        Dim tab As Integer = -1
                        Run("OPT.AFF", GetType(OptAff_Don), New Action(Of Form)(
                            Sub(f)
                                tab = CType(f, OptAff_Don).SSTab1.SelectedIndex
                                CloseDialog(f)
                            End Sub))
                        Assert.Equal(CInt(e_JType.Enc_PouPou), tab)
                    Finally
                        BL07_Module_EncPouPou.A07_AffPointAccroch = kept : BL07_Module_EncPouPou.A07_NoErrPouG = keptErr
                    End Try
                End Sub)
    End Sub

    ' The welded tube joint (11): its display options open with their toolbar and their
    ' captions read from the messages.
    <Fact>
    Public Sub WeldedTubesDisplayOptionsOpen()
        Dim shown As New List(Of String)
        Run("CREA_NOE_TUB_R", GetType(BL11), Shut)
        Run("AFFICHER_OPT2", GetType(BL11_OptAff), New Action(Of Form)(
            Sub(f)
                With CType(f, BL11_OptAff)
                    shown.Add(.chk_AffCota.Text)
                    shown.Add(CStr(.imgQUIT.Image IsNot Nothing))
                End With
                CloseDialog(f)
            End Sub))
        MainWindow()
        Assert.Equal({"cotations", "True"}, shown)
    End Sub

    ' Colours, pens and fonts. The drawing's background colour chosen in the colours window
    ' is applied, kept in the settings, and read back at the next start; the pen and font tables
    ' open.
    <Fact>
    Public Sub ColourChosenIsDrawnAndKept()
        Dim w = MainWindow()
        Dim paper As Drawing.Color = Drawing.Color.FromArgb(255, 255, 224)
        Run("ART_POUPOU", GetType(BL03), Shut)
        Try
            Run("AFFICHER_PEN", GetType(Cfg_Couleurs), New Action(Of Form)(
                Sub(f)
                    CType(f, Cfg_Couleurs).pic(10).BackColor = paper
                    f.GetType().GetMethod("imgAPPLIQUER_Click", Hidden).Invoke(f, {Nothing, EventArgs.Empty})
                    CloseDialog(f)
                End Sub))
            Assert.Equal(paper.ToArgb(), CType(w.GRAPH.BackgroundImage, Drawing.Bitmap).GetPixel(w.GRAPH.Width \ 2, 5).ToArgb())
            w.GRAPH.BackColor = Drawing.Color.White
            GRAPH.LecCfgColor()
            Assert.Equal(paper.ToArgb(), w.GRAPH.BackColor.ToArgb())
        Finally
            WCfgStr("GraphicsColors", "BackColor", CStr(Drawing.ColorTranslator.ToOle(Drawing.Color.White)), False)
            GRAPH.LecCfgColor()
        End Try
        Dim shown As New List(Of Form)
        Run("TAB_PEN", GetType(MX_tab_Pen), Noted(shown))
        Run("TAB_FNT", GetType(MX_tab_Fnt), Noted(shown))
        Assert.Equal(2, shown.Count)
    End Sub

    ''' <summary>The pixels of a colour in the drawing.</summary>
    Private Shared Function Count(ByVal c As Drawing.Color) As Integer
        Dim sheet As Drawing.Bitmap = MainWindow().GRAPH.BackgroundImage
        Dim n As Integer = 0
        For x As Integer = 0 To sheet.Width - 1
            For y As Integer = 0 To sheet.Height - 1
                If sheet.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ' The title blocks. A new pinned joint is drawn in the shipped title block of its type;
    ' a title block opened for the joint is kept under its type's settings and drawn at the next
    ' redraw.
    <Fact>
    Public Sub TitleBlockDrawnWithTheJoint()
        Const t As e_JType = e_JType.Clip_AngleSimple
        Dim w = MainWindow()
        Dim kept() As Object = {BL_Tpl(t, 0), BL_Tpl(t, 1), BL_TPL_FileName(t, 0), BL_TPL_FileName(t, 1)}
        InStudy(Sub(dir)
                    Try
                        Run("ART_POUPOU", GetType(BL03), Shut)
                        Assert.Equal(2S, BL_Tpl(t, 0))
                        Assert.EndsWith("Articulations de poutres.BL_TPL03", TPL_FileName(0))
                        ' the divider of the title block's lower row, at 80 % of the width
                        Dim sheet As Drawing.Bitmap = w.GRAPH.BackgroundImage
                        Dim inked As Integer = 0
                        For y As Integer = sheet.Height * 95 \ 100 To sheet.Height * 99 \ 100
                            For x As Integer = sheet.Width * 80 \ 100 - 6 To sheet.Width * 80 \ 100 + 6
                                If sheet.GetPixel(x, y).ToArgb() <> Drawing.Color.White.ToArgb() Then inked += 1 : Exit For
                            Next
                        Next
                        Assert.True(inked > sheet.Height * 3 \ 100, "no title block")
                        Dim mine As String = Path.Combine(dir, "mine.BL_TPL03")
                        File.WriteAllLines(mine, {"COULEUR MAGENTA", "RECT 1 1 99 99"})
                        Run("OUVRE.TPL", DialogForm, Typed(mine))
                        Click(w, "imgRECADRE", MouseButtons.Right)
                        Assert.True(Count(Drawing.Color.Magenta) > w.GRAPH.Width)
                        Assert.Equal(mine, GCfgStr(Prog, "BL3_TEMPLATE_NAME_0", "", False))
                    Finally
                        BL_Tpl(t, 0) = kept(0) : BL_Tpl(t, 1) = kept(1)
                        BL_TPL_FileName(t, 0) = kept(2) : BL_TPL_FileName(t, 1) = kept(3)
                        Aff_Tpl(0) = kept(0) : Aff_Tpl(1) = kept(1)
                        TPL_FileName(0) = kept(2) : TPL_FileName(1) = kept(3)
                        TPL_STD_SaveCfg("BL3_")
                    End Try
                End Sub)
    End Sub

    ' A title block's parameters: a line of ten words is read, and @12 takes its own value.
    <Fact>
    Public Sub TitleBlockParametersKeepTheirNumbers()
        Dim kept As String = TPL_FileName(0)
        InStudy(Sub(dir)
                    Try
                        TPL_FileName(0) = Path.Combine(dir, "para.BL_TPL03")
                        File.WriteAllLines(TPL_FileName(0), {"PARA 1 5 12 90 3 3 4 4 5", "RECT 1 1 @12 99"})
                        Assert.True(TPL_Load(0))
                        Assert.Equal(90, CInt(TPL_shap(0, 1).x1))
                    Finally
                        TPL_FileName(0) = kept
                        TPL_Load(0)
                    End Try
                End Sub)
    End Sub

    ' The preferences. The note icon's left click set in the module preferences gives the
    ' text note; the suite preference is kept for the next start; the default values are
    ' validated with the default bolt class (10.9) in the ordinary bolts file chosen; a default
    ' file chosen for the new column bases is the one a new base opens.
    <Fact>
    Public Sub PreferencesSavedAreReadByTheirJobs()
        Dim w = MainWindow()
        Dim icons As String = GCfgStr(Prog, "ICO_NOTE", "", False)
        Dim bolts() As Object = {BL01_module.BL1_FicBou_Defaut, BL01_module.BL1_ClsBou_Defaut}
        InStudy(Sub(dir)
                    Try
                        Joint07(dir)
                        Run("ENVIRON", GetType(ENVIRONT), New Action(Of Form)(
                            Sub(f)
                                CType(f, ENVIRONT).cmbIcoNOTE_S1.SelectedIndex = BL_module_interface.e_icoNOTE.editTXT
                                Cmd("cmd", "VALIDER")(f)
                            End Sub))
                        Dim lines As New List(Of String)
                        Click(w, "imgNOTE", MouseButtons.Left, GetType(EDITION), Read(lines))
                        Assert.Contains(lines, Function(l) l.StartsWith("Poutre IPE 300"))

                        Run("OUVRE.XX_PREFER", GetType(XX_Preferences), New Action(Of Form)(
                            Sub(f)
                                CType(f, XX_Preferences).chk_CmbDetail_CondensEX.Checked = False
                                Cmd("xcmd", "VALIDER")(f)
                            End Sub))
                        Assert.Equal(0S, GCfgInt("MELODY", "CMBdetail.CondensEX", -1))

                        Run("ART_POUPOU", GetType(BL03), Shut)
                        Dim chosen As String = ""
                        Run("VALDEF", GetType(VAL_DEFAUT), New Action(Of Form)(
                            Sub(f)
                                chosen = CType(f, VAL_DEFAUT).cmbFICBOU.Text
                                Cmd("cmd", "VALIDER")(f)
                            End Sub))
                        MainWindow()
                        Assert.Equal("ORDINAIR", chosen)
                        Assert.Equal(10.9!, BL01_module.BL1_ClsBou_Defaut)
                        Assert.StartsWith("ORDINAIR 10", GCfgStr(Prog, "FIC.BOU", "", False))

                        ' the default file of the new column bases, and of a tube joint
                        Run("NOUVEAU_PIED_ENC", GetType(BL02), Shut)
                        pgam = "HEA" : pref = 200
                        METAL.profcar(pgam, pref, 0, New METAL.Tcar, poto, 0)
                        SaveDATA(Path.Combine(dir, "base.BLF02"))
                        Run("FICDEF", GetType(FIC_DEFAUT), New Action(Of Form)(
                            Sub(f)
                                With CType(f, FIC_DEFAUT)
                                    .lblFilePied(0).Text = Path.Combine(dir, "base.BLF02")
                                    .chkMenuPied(0).CheckState = CheckState.Checked
                                    .lblFileTube(0).Text = Path.Combine(dir, "tube.BLF05")
                                    .chkMenuTube(0).CheckState = CheckState.Checked
                                End With
                                Cmd("xcmd", "VALIDER")(f)
                            End Sub))
                        Run("NOUVEAU_PIED_ART", GetType(BL02), Shut)
                        Assert.Equal("HEA", pgam)
                        Assert.StartsWith("-1", GCfgStr("MELODY_ATTACHES_TUBES", "Use_DefaultFile", "", False))
                    Finally
                        WCfgStr(Prog, "ICO_NOTE", icons, False)
                        ico_Gcfg()
                        CmbDetail_CondensEX = True
                        wcfgInt("MELODY", "CMBdetail.CondensEX", -1)
                        WCfgStr(Prog, "FIC.BOU", "HR 10.9", False)
                        BL01_module.BL1_FicBou_Defaut = bolts(0)
                        BL01_module.BL1_ClsBou_Defaut = bolts(1)
                        BL02_module_PIEDS.O2_UseDefaultFile(0) = 0
                        BL05_module.O5_UseDefaultFile(0) = 0
                        WCfgStr("MELODY_ATTACHES_PIEDS", "Use_DefaultFile", " 0 0", False)
                        WCfgStr("MELODY_ATTACHES_TUBES", "Use_DefaultFile", " 0 0 0 0 0 0 0", False)
                    End Try
                End Sub)
    End Sub

    ' The help. The keyboard shortcuts' list is a page of the program's help file, shown
    ' by the help viewer (a host program); none ships, and the program says which file it looks for.
    <Fact>
    Public Sub ShortcutListLooksForTheHelpFile()
        Messages.Clear()
        Run("LST_SHORTS")
        Assert.Contains(Messages, Function(m) m.Contains("FRA_MEL_ATT.CHM"))
    End Sub

    ' The line width retyped in the colours window: the field emptied on the way, as a user does
    ' before typing the new width, which the spin box then takes.
    <Fact>
    Public Sub LineWidthRetypedInTheColoursWindow()
        Dim width As Decimal
        Dim failure As Exception = Nothing
        Run("AFFICHER_PEN", GetType(Cfg_Couleurs), New Action(Of Form)(
            Sub(f)
                Dim c = CType(f, Cfg_Couleurs)
                Try
                    c.txtGrapTrait.Text = ""
                    c.txtGrapTrait.Text = "3"
                    width = c.UpDown1.Value
                Catch ex As Exception
                    failure = ex
                End Try
                CloseDialog(f)
            End Sub))
        Assert.Null(failure)
        Assert.Equal(3D, width)
    End Sub

    ' The default values validated with a tube box left empty: no conversion fails, and the
    ' window stays open for the value.
    <Fact>
    Public Sub DefaultsValidatedWithAnEmptyTubeBox()
        Dim failure As Exception = Nothing
        Dim open As Boolean
        Run("VALDEF", GetType(VAL_DEFAUT), New Action(Of Form)(
            Sub(f)
                CType(f, VAL_DEFAUT).txtO5_jeu_ecrou_soud.Text = ""
                Try
                    f.GetType().GetMethod("cmd", Hidden).Invoke(f, New Object() {"VALIDER"})
                Catch ex As Exception
                    failure = ex
                End Try
                open = f.Visible
                CloseDialog(f)
            End Sub))
        Assert.Null(failure)
        Assert.True(open)
    End Sub
End Class
