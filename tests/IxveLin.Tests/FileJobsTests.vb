
''' <summary>
''' The main window's file jobs, run as a user runs them: the menu commands through tag2cmd, the
''' open and save dialogs answered as a user fills them, the data forms closed once shown. Each test
''' works in a study folder of its own (disc) and puts back the folders it changed.
''' </summary>
Public Class FileJobsTests
    ''' <summary>A fixed beam-beam joint (IPE 240 both sides, a plate with four M20) as BL01_Save writes it.</summary>
    Private Const FixedJoint As String = """ML_ATT"",""2013.13_SP1""" & vbCrLf & vbCrLf &
        "GEN" & vbCrLf & "  BOU     1 0.3 HR" & vbCrLf & "FIN" & vbCrLf &
        "TRA D" & vbCrLf & "  MAT S275" & vbCrLf & "  PRO IPE 240" & vbCrLf & "  ANG 0" & vbCrLf &
        "  PLA.E 20" & vbCrLf & "  PLA.B 200" & vbCrLf & "  PLA.H 400" & vbCrLf & "  PLA.Y 0" & vbCrLf &
        "  FIL 2 100 80" & vbCrLf & "  BOU.DIA 20" & vbCrLf & "  BOU.CLS 8.8" & vbCrLf & "FIN" & vbCrLf &
        "TRA G" & vbCrLf & "  MAT S275" & vbCrLf & "  PRO IPE 240" & vbCrLf & "  ANG 0" & vbCrLf & "FIN" & vbCrLf

    ''' <summary>A new joint of the given command, saved in the study folder under name.</summary>
    Private Shared Function Saved(ByVal newJoint As String, ByVal form As Type, ByVal name As String) As String
        ' Leaves the new joint open in memory, with its data form closed, so SaveDATA writes that
        ' joint; disc is joined to the name with no separator, so it must end in a backslash, as
        ' the folder tests assert.
        Run(newJoint, form, Shut)
        Dim f As String = disc & name
        SaveDATA(f)
        Return f
    End Function

    ''' <summary>The fixed joint written in the study folder under name, with no joint open.</summary>
    Private Shared Function Written(ByVal dir As String, ByVal name As String) As String
        Dim f As String = Path.Combine(dir, name)
        ' The text already holds the whole file, so nothing of the program is needed to write it.
        File.WriteAllText(f, FixedJoint)
        ' Resets the joint type after writing, so a later check on ATT_typ can only pass if
        ' opening the file set it.
        ATT_typ = e_JType.Aucun
        Return f
    End Function

    <Fact>
    Public Sub NewJointOpensItsDataFormWithTheDefaultsDrawn()
        Dim w = MainWindow()
        ' (command, data form, type, drawn): drawn says whether the test looks for the joint's
        ' drawing in the middle of the sheet
        For Each c As Object() In {
            New Object() {"NOUVEAU_PIED_ART", GetType(BL02), e_JType.Base_Isection, True},
            New Object() {"NOUVEAU_PIED_ENC", GetType(BL02), e_JType.Base_Isection, True},
            New Object() {"ART_POUPOU", GetType(BL03), e_JType.Clip_AngleSimple, True},
            New Object() {"ART_POUPOT", GetType(BL03), e_JType.Clip_AngleSimple, True},
            New Object() {"ART_POTPOU", GetType(BL03), e_JType.Clip_AngleSimple, True},
            New Object() {"BL06.NOUVEAU.DEFAUT1", GetType(BL06), e_JType.Splice1, False},
            New Object() {"BL06.NOUVEAU.DEFAUT2", GetType(BL06), e_JType.Splice2, False},
            New Object() {"BL07.NOUVEAU.DEFAUT", GetType(BL07), e_JType.Enc_PouPou, False},
            New Object() {"BL09.NOUVEAU.DEFAUT", GetType(BL09), e_JType.TubeBride, False},
            New Object() {"CREA_PIED.TUBR", GetType(BL12), e_JType.Base_RectTube, False},
            New Object() {"CREA_PIED.TUBCIRC.PLA", GetType(BL13), e_JType.Pied_TubeCirc_PLA, False}}
            ' Whitens the sheet before each command, so ink found afterwards can only come from
            ' that command's drawing.
            Dim shown As New List(Of Form)
            Dim sheet As Drawing.Bitmap = w.GRAPH.BackgroundImage
            Using g = Drawing.Graphics.FromImage(sheet)
                g.Clear(Drawing.Color.White)
            End Using
            ' The reset lets the next assertion prove that the command set the joint type, rather
            ' than an earlier row.
            ATT_typ = e_JType.Aucun
            Run(CStr(c(0)), c(1), Noted(shown))
            Assert.True(shown.Count = 1, c(0) & " opened no data form")
            Assert.Equal(c(2), ATT_typ)
            ' the joint itself is drawn in the middle of the sheet, not only the frame and title block
            sheet = w.GRAPH.BackgroundImage
            Dim inked As Boolean = False
            ' Scans the middle half across and the band from one tenth to eight tenths down; on a
            ' 1000 x 800 sheet that is x 250 to 750 and y 80 to 640, which leaves the frame and
            ' title block out.
            For x As Integer = sheet.Width \ 4 To sheet.Width * 3 \ 4
                For y As Integer = sheet.Height \ 10 To sheet.Height * 8 \ 10
                    ' Exit For leaves only the inner y loop; the check after it leaves the x loop
                    ' as soon as one pixel that is not white is found.
                    If sheet.GetPixel(x, y).ToArgb() <> Drawing.Color.White.ToArgb() Then inked = True : Exit For
                Next
                If inked Then Exit For
            Next
            ' For rows whose drawn flag is False, the assertion holds whatever the sheet shows, so
            ' only the first five commands are checked for a drawing.
            Assert.True(inked OrElse Not c(3), c(0) & " drew nothing")
        Next
    End Sub

    <Fact>
    Public Sub NewFromAStandardFileOpensThatFile()
        Dim w = MainWindow()
        Dim oldStd As String = dSTANDARD
        ' The two fields are reached through reflection because the test must set them as the
        ' start would.
        Dim nFicStd = GetType(Global.IxveLin.MainForm).GetField("nFicStd", Hidden)
        Dim LstFicStd = GetType(Global.IxveLin.MainForm).GetField("LstFicStd", Hidden)
        Dim item As ToolStripItem = Nothing
        Try
            ' Ends the folder with a backslash because file names are appended directly, as in the
            ' save just below.
            dSTANDARD = NewFolder("standards") & "\"
            Run("NOUVEAU_PIED_ENC", GetType(BL02), Shut)
            pgam = "HEA" : pref = 200
            ' Loads the HEA 200 section into poto; the last assertion expects the 190 height that
            ' this gives back once the file is reopened.
            METAL.profcar(pgam, pref, 0, New METAL.Tcar, poto, 0)
            SaveDATA(dSTANDARD & "HEA200.BLF02")
            ' what the start does with the standards folder (Main_Load, after the licence check)
            CType(nFicStd.GetValue(w), Short())(2) = 1
            CType(LstFicStd.GetValue(w), String(,))(2, 1) = "HEA200.BLF02"
            w.BL02_Ini_MnuFicSTD()
            ' The standard file appears as the fourth entry of the base menu.
            item = w.mnuNewPied.DropDownItems(3)
            Assert.Equal("HEA200.BLF02", item.Text)
            ' Opening a different new base first puts IPE in pgam, so HEA can only come back from
            ' reading the standard file.
            Run("NOUVEAU_PIED_ART", GetType(BL02), Shut)
            Assert.Equal("IPE", pgam)
            Dim shown As New List(Of Form)
            Run(Sub() item.PerformClick(), GetType(BL02), Noted(shown))
            Assert.Single(shown)
            Assert.Equal("HEA", pgam)
            Assert.Equal(190.0!, poto.h, 1)
        Finally
            ' Cleanup removes the added menu entry and zeroes the count, so later tests see no
            ' standard file.
            If item IsNot Nothing Then w.mnuNewPied.DropDownItems.Remove(item)
            CType(nFicStd.GetValue(w), Short())(2) = 0
            dSTANDARD = oldStd
        End Try
    End Sub

    <Fact>
    Public Sub OpenReadsEachJointFileAndTheOldExtensions()
        InStudy(Sub(dir)
                    ' (open command, file, type, data form shown): files saved from new joints and
                    ' copied to the old extensions their loaders read too, and fixed joints written
                    ' as BL01 writes them (they have no data form and are not converted to type 07)
                    Dim files As New List(Of Object())
                    ' Each row gives the command, form and type, then extensions: the first is the
                    ' one saved and opened with OUVRE, the rest are copies of that file.
                    For Each j As Object() In {
                        New Object() {"NOUVEAU_PIED_ART", GetType(BL02), e_JType.Base_Isection, "BLF02", "BL2", "RCF"},
                        New Object() {"ART_POUPOU", GetType(BL03), e_JType.Clip_AngleSimple, "BLF03", "BL3"},
                        New Object() {"BL06.NOUVEAU.DEFAUT1", GetType(BL06), e_JType.Splice1, "BLF06", "BL6"},
                        New Object() {"BL07.NOUVEAU.DEFAUT", GetType(BL07), e_JType.Enc_PouPou, "BLF07"},
                        New Object() {"BL09.NOUVEAU.DEFAUT", GetType(BL09), e_JType.TubeBride, "BLF09"},
                        New Object() {"CREA_PIED.TUBR", GetType(BL12), e_JType.Base_RectTube, "BLF12"},
                        New Object() {"CREA_PIED.TUBCIRC.PLA", GetType(BL13), e_JType.Pied_TubeCirc_PLA, "BLF13"}}
                        Saved(CStr(j(0)), j(1), "j." & j(3))
                        ' Skip(3) includes the saved extension itself, so each extension gets one
                        ' entry; for example, the base row gives j.BLF02, j.BL2 and j.RCF, all
                        ' opened with OUVRE.BLF02.
                        For Each ext As String In j.Skip(3)
                            ' Copying is skipped for the saved extension, since the file already
                            ' exists under it.
                            If ext <> j(3) Then File.Copy(Path.Combine(dir, "j." & j(3)), Path.Combine(dir, "j." & ext))
                            files.Add({"OUVRE." & j(3), "j." & ext, j(2), j(1)})
                        Next
                    Next
                    For Each ext As String In {"BLF01", "BL1", "BLF"}
                        Written(dir, "k." & ext)
                        ' A .BLF file is opened with OUVRE.BLF and the two others with
                        ' OUVRE.BLF01; each expects the enc type and no data form.
                        files.Add({If(ext = "BLF", "OUVRE.BLF", "OUVRE.BLF01"), "k." & ext, e_JType.enc, Nothing})
                    Next
                    ' A BL03 file opened through the BLF* command must still reach its own form
                    ' and type.
                    files.Add({"OUVRE.BLF*", "j.BLF03", e_JType.Clip_AngleSimple, GetType(BL03)})
                    For Each o As Object() In files
                        Dim shown As New List(Of Form)
                        ATT_typ = e_JType.Aucun
                        ' When no form is expected, BL07 is given as the form to watch, so the
                        ' count check below fails if a fixed joint gets shown in the type 07 form.
                        Run(CStr(o(0)), DialogForm, Typed(Path.Combine(dir, CStr(o(1)))),
                            If(o(3), GetType(BL07)), Noted(shown))
                        Assert.True(o(2) = ATT_typ, o(1) & " not opened")
                        Assert.True((shown.Count = 1) = (o(3) IsNot Nothing), o(1) & " form shown: " & shown.Count)
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub OpenRefusesANameItCannotFindAndCancelOpensNothing()
        InStudy(Sub(dir)
                    ' Opening a real file first gives the dialog a previous file that a cancel
                    ' could fall back to.
                    Dim f As String = Saved("ART_POUPOU", GetType(BL03), "a.BLF03")
                    Run("OUVRE.BLF03", DialogForm, Typed(f), GetType(BL03), Shut)
                    ATT_typ = e_JType.Aucun
                    Dim refused As New List(Of Form), reopened As New List(Of Form)
                    ' The sequence answers the dialog with a missing path, notes the message that
                    ' names it, then cancels the dialog offered again and watches for the BL03
                    ' form.
                    Run("OUVRE.BLF03", DialogForm, Typed(Path.Combine(dir, "missing.BLF03")), "missing.BLF03", Noted(refused),
                        DialogForm, Shut, GetType(BL03), Noted(reopened))
                    Assert.Single(refused)
                    Assert.True(reopened.Count = 0, "the cancelled dialog opened the previous file")
                    Assert.Equal(e_JType.Aucun, ATT_typ)
                End Sub)
    End Sub

    <Fact>
    Public Sub OpenTheLatestJointOpensTheNewestFile()
        InStudy(Sub(dir)
                    ' Times are set explicitly, so "newest" does not depend on the order or speed
                    ' of the saves; the BL07 file is made an hour newer.
                    File.SetLastWriteTime(Saved("BL07.NOUVEAU.DEFAUT", GetType(BL07), "new.BLF07"), Now)
                    File.SetLastWriteTime(Saved("BL06.NOUVEAU.DEFAUT1", GetType(BL06), "old.BLF06"), Now.AddHours(-1))
                    ATT_typ = e_JType.Aucun
                    Run("DER.ATT", GetType(BL07), Shut)
                    Assert.Equal(e_JType.Enc_PouPou, ATT_typ)
                    ' fic holds the full path of the file opened.
                    Assert.Equal(dir & "\new.BLF07", fic)
                End Sub)
    End Sub

    <Fact>
    Public Sub RecentFileReopensFromTheFileMenu()
        Dim w = MainWindow()
        InStudy(Sub(dir)
                    Dim f As String = Saved("BL06.NOUVEAU.DEFAUT1", GetType(BL06), "recent.BLF06")
                    ' Opening another joint without saving it means the click below must reload
                    ' the splice from its file.
                    Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
                    ' the list below the file menu's last separator, most recent first
                    Dim items As ToolStripItemCollection = w.mnuFic.DropDownItems
                    ' The first recent entry sits just after _FicDer_0 and carries the "&1 "
                    ' accelerator prefix before the full path.
                    Dim item As ToolStripItem = items(items.IndexOf(w._FicDer_0) + 1)
                    Assert.Equal("&1 " & f, item.Text)
                    Run(Sub() item.PerformClick(), GetType(BL06), Shut)
                    Assert.Equal(e_JType.Splice1, ATT_typ)
                    Assert.Equal(f, fic)
                End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesANumberedFileThenSavesItInPlace()
        InStudy(Sub(dir)
                    Run("NOUVEAU_PIED_ENC", GetType(BL02), Shut)
                    pgam = "HEA" : pref = 200
                    METAL.profcar(pgam, pref, 0, New METAL.Tcar, poto, 0)
                    ' The first save writes a new numbered file and the second writes over it, so
                    ' exactly one .BLF02 must exist.
                    Run("ENREG")
                    Run("ENREG")
                    Dim saved As String() = Directory.GetFiles(dir, "*.BLF02")
                    Assert.Equal(1, saved.Length)
                    ' Switching to another new joint before reopening makes the checks below prove
                    ' that the values came from the file.
                    Run("NOUVEAU_PIED_ART", GetType(BL02), Shut)
                    Run("OUVRE.BLF02", DialogForm, Typed(saved(0)), GetType(BL02), Shut)
                    Assert.Equal("HEA", pgam)
                    Assert.Equal(190.0!, poto.h, 1)
                    Assert.Equal(psiac_enc, psiac)
                End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheNameGivenAndCancelWritesNothing()
        InStudy(Sub(dir)
                    Run("BL09.NOUVEAU.DEFAUT", GetType(BL09), Shut)
                    ' ficref then holds the name without folder or extension, as the next
                    ' assertion shows.
                    Run("ENREG.SOUS", DialogForm, Typed(Path.Combine(dir, "flanges.BLF09")))
                    Assert.True(File.Exists(Path.Combine(dir, "flanges.BLF09")))
                    Assert.Equal("flanges", ficref)
                    Try
                        ' Cancelling must not write a file named after the proposed name in the
                        ' current directory; the Finally deletes any such file, so a failure
                        ' leaves nothing behind.
                        Run("ENREG.SOUS", DialogForm, Shut)
                        Assert.False(File.Exists("flanges"), "the cancelled dialog saved under the proposed name")
                        Assert.Single(Directory.GetFiles(dir, "*.BLF*"))
                    Finally
                        File.Delete("flanges")
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsStandardWritesInTheStandardsFolder()
        MainWindow()
        Dim oldStd As String = dSTANDARD
        Try
            dSTANDARD = NewFolder("standards") & "\"
            InStudy(Sub(dir)
                        Run("CREA_PIED.TUBR", GetType(BL12), Shut)
                        ' Only bare names are typed; the files land in the standards folder with
                        ' the BLF12 and BLS12 extensions, and the study folder is left as it was.
                        Run("ENREG_STD_BLF", DialogForm, Typed("base"))
                        Run("ENREG_STD_BLS", DialogForm, Typed("preset"))
                        Assert.True(File.Exists(dSTANDARD & "base.BLF12"))
                        Assert.True(File.Exists(dSTANDARD & "preset.BLS12"))
                        Assert.Equal(dir & "\", disc)
                    End Sub)
        Finally
            dSTANDARD = oldStd
        End Try
    End Sub

    <Fact>
    Public Sub ChangeFolderMakesTheChosenFolderTheStudy()
        InStudy(Sub(dir)
                    Dim chosen As String = NewFolder("chosen")
                    Run("CHG.DISC", DialogForm, New Action(Of Form)(
                        Sub(f)
                            ' The dialog's host form keeps the FolderBrowserDialog in its owner
                            ' field; the test sets the path on it and clicks its OK button as a
                            ' user would.
                            Dim dlg As FolderBrowserDialog = f.GetType().GetField("owner", Hidden).GetValue(f)
                            dlg.SelectedPath = chosen
                            CType(GetType(FolderBrowserDialog).GetField("okButton", Hidden).GetValue(dlg), Button).PerformClick()
                        End Sub))
                    ' The chosen folder becomes disc with a trailing backslash and is recorded as
                    ' the first entry of NomDer.
                    Assert.Equal(chosen & "\", disc)
                    Assert.Equal(disc, NomDer(1))
                End Sub)
    End Sub

    <Fact>
    Public Sub ChangeExtensionsRenamesTheOldJointFiles()
        InStudy(Sub(dir)
                    ' Each file holds its own name as text, so a rename can be traced by its
                    ' content.
                    For Each name As String In {"a.BL2", "b.RCF", "c.BL3", "d.BLF", "e.BL6", "e.BLF06"}
                        File.WriteAllText(Path.Combine(dir, name), name)
                    Next
                    ' the renaming log opens in the text editor, which the user closes
                    Assert.Contains(FicHisPrg, ExportsMenusTests.Started("NOTEPAD", Sub() Run("CHG_EXTENSIONS")))
                    ' BL2 and RCF become BLF02, BL3 becomes BLF03 and BLF becomes BLF01; e.BL6
                    ' stays, because e.BLF06 already exists, and the content check below shows
                    ' that file was not overwritten.
                    Assert.Equal({"a.BLF02", "b.BLF02", "c.BLF03", "d.BLF01", "e.BL6", "e.BLF06"},
                                 Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
                    Assert.Equal("e.BLF06", File.ReadAllText(Path.Combine(dir, "e.BLF06")))
                End Sub)
    End Sub

    <Fact>
    Public Sub ImportAFixedJointAsType07()
        InStudy(Sub(dir)
                    Run("BL07_IMPORT_BL01", DialogForm, Typed(Written(dir, "fixed.BLF01")), GetType(BL07), Shut)
                    Assert.Equal(e_JType.Enc_PouPou, ATT_typ)
                    ' The fixed joint's IPE 240 comes in with a 0.24 height, and BOU.DIA 20 gives
                    ' the 20 bolt diameter.
                    Assert.Equal(0.24!, a07_BAR.PouD.sec.pro.h, 3)
                    Assert.Equal(20.0!, a07_VAL.BouDia.diabou)
                End Sub)
    End Sub

    ''' <summary>An unknown key in a fixed joint's file is reported with the name of that file.</summary>
    <Fact>
    Public Sub UnknownKeyIsReportedWithTheFileRead()
        InStudy(Sub(dir)
                    Dim f As String = Written(dir, "odd.BLF01")
                    ' The unknown key is added after the last FIN block of the fixed joint.
                    File.AppendAllText(f, "XYZ" & vbCrLf)
                    ' Clearing first means that any message naming the file can only come from
                    ' this import.
                    Messages.Clear()
                    Run("BL07_IMPORT_BL01", DialogForm, Typed(f), GetType(BL07), Shut)
                    Assert.Contains(Messages, Function(m) m.Contains("odd.BLF01"))
                End Sub)
    End Sub

    <Fact>
    Public Sub PurgeDeletesTheStudysWorkFilesOnly()
        InStudy(Sub(dir)
                    Saved("BL07.NOUVEAU.DEFAUT", GetType(BL07), "keep.BLF07")
                    ' A save writes a .BLG07 beside the .BLF07; the purge answered Yes must remove
                    ' it and leave only the joint file.
                    Assert.True(File.Exists(Path.Combine(dir, "keep.BLG07")))
                    Run("CLEAN_PROJECT", "fichiers vont être effacés", New Action(Of Form)(Sub(m) m.DialogResult = DialogResult.Yes))
                    Assert.Equal({Path.Combine(dir, "keep.BLF07")}, Directory.GetFiles(dir))
                End Sub)
    End Sub

    ''' <summary>Quit ends the process on OK (End): only its confirmation, answered Cancel, is run here.</summary>
    <Fact>
    Public Sub QuitAsksFirstAndCancelKeepsTheProgram()
        Dim asked As New List(Of Form)
        ' The confirmation is recognised by its text, and the assertion counts it as shown once.
        Run("QUITTER", "quitter", Noted(asked))
        Assert.Single(asked)
    End Sub

    ''' <summary>A joint's title, saved as its file's second line, comes back when the file is opened, and the study keeps its own.</summary>
    <Fact>
    Public Sub OpenKeepsTheJointsTitle()
        ' The study name is global, so it is put back in the Finally block.
        Dim study As String = Etude
        InStudy(Sub(dir)
                    Try
                        For Each j As Object() In {
                            New Object() {"ENC_POUPOT", GetType(BL07), "BLF01"},
                            New Object() {"NOUVEAU_PIED_ART", GetType(BL02), "BLF02"},
                            New Object() {"CREA_TUB_POT", GetType(BL05), "BLF05"},
                            New Object() {"CREA_TUB_GOUSSET", GetType(BL10), "BLF10"}}
                            Dim f As String = Path.Combine(dir, "t." & j(2))
                            Run(CStr(j(0)), j(1), Shut)
                            ' The title and study are set after the new joint command and before
                            ' the save, so both go into the file.
                            TitreAttache = "Joint " & j(2) : Etude = "Hall"
                            SaveDATA(f)
                            ' Clearing the title makes its return after opening prove that it was
                            ' read from the file.
                            TitreAttache = ""
                            Run("OUVRE." & j(2), DialogForm, Typed(f), j(1), Shut)
                            Assert.Equal("Joint " & j(2), TitreAttache)
                            Assert.Equal("Hall", Etude)
                        Next
                    Finally
                        Etude = study
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub ReadTheLatestDataReadsAFixedJoint()
        InStudy(Sub(dir)
                    ' The fixed joint is the only file in the folder, so the latest-data command
                    ' must read it.
                    Written(dir, "fixed.BLF01")
                    Run("LIRE_DER.DON")
                    Assert.Equal(e_JType.enc, ATT_typ)
                    Assert.EndsWith("fixed.BLF01", fic)
                    ' and a web-only splice, saved after it
                    File.SetLastWriteTime(Saved("BL06.NOUVEAU.DEFAUT2", GetType(BL06), "splice.BLF23"), Now.AddMinutes(1))
                    ATT_typ = e_JType.Aucun
                    Run("LIRE_DER.DON")
                    Assert.Equal(e_JType.Splice2, ATT_typ)
                End Sub)
    End Sub
End Class
