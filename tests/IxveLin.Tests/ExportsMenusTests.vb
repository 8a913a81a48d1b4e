
''' <summary>
''' The main window's exports, applications list, consult and support menus, and the jobs that open
''' a file in the text editor, run as a user runs them: the menu commands through tag2cmd, the
''' dialogs answered as a user fills them. The programs a job starts (the text editor, TalbeTo) are
''' found among this process's children and ended once seen, as a user closes them.
''' </summary>
Public Class ExportsMenusTests
    ''' <summary>Runs act on the window, then closes it.</summary>
    Private Shared Function AndClose(ByVal act As Action(Of Form)) As Action(Of Form)
        Return Sub(f As Form)
                   Try
                       act(f)
                   Finally
                       If f.Visible Then CloseDialog(f)
                   End Try
               End Sub
    End Function

    Private Shared Function Field(Of T)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), Object)
    End Function

    ''' <summary>
    ''' Runs act and returns the command line of the program it started (a child of this process
    ''' whose command line holds name), which is then ended by its id; Nothing when none started.
    ''' </summary>
    Friend Shared Function Started(ByVal name As String, ByVal act As Action) As String
        Dim found As String = Nothing
        Dim self As String = CStr(Diagnostics.Process.GetCurrentProcess().Id)
        Dim watcher As New Threading.Thread(
            Sub()
                For tick As Integer = 1 To 300
                    For Each proc As String In Directory.GetDirectories("/proc")
                        If Not Path.GetFileName(proc).All(AddressOf Char.IsDigit) Then Continue For
                        Try
                            Dim stat As String = File.ReadAllText(proc & "/stat")
                            Dim line As String = File.ReadAllText(proc & "/cmdline").Replace(ChrW(0), " ")
                            If stat.Substring(stat.LastIndexOf(")") + 2).Split(" "c)(1) = self AndAlso
                               line.IndexOf(name, StringComparison.OrdinalIgnoreCase) >= 0 Then
                                found = line
                                Diagnostics.Process.GetProcessById(CInt(Path.GetFileName(proc))).Kill()
                                Return
                            End If
                        Catch ex As IOException
                        End Try
                    Next
                    Threading.Thread.Sleep(100)
                Next
            End Sub)
        watcher.Start()
        act()
        watcher.Join()
        Return found
    End Function

    ''' <summary>The new joints of the families whose drawings are done, with their data forms.</summary>
    Private Shared ReadOnly Families As Object()() = {
        New Object() {"NOUVEAU_PIED_ART", GetType(BL02)},
        New Object() {"ART_POUPOU", GetType(BL03)},
        New Object() {"BL07.NOUVEAU.DEFAUT", GetType(BL07)},
        New Object() {"CREA_NOE_L_CVT", GetType(BL04)},
        New Object() {"CREA_TUB_POT", GetType(BL05)},
        New Object() {"BL06.NOUVEAU.DEFAUT1", GetType(BL06)},
        New Object() {"BL09.NOUVEAU.DEFAUT", GetType(BL09)},
        New Object() {"CREA_TUB_GOUSSET", GetType(BL10)},
        New Object() {"CREA_NOE_TUB_R", GetType(BL11)},
        New Object() {"CREA_PIED.TUBR", GetType(BL12)},
        New Object() {"CREA_PIED.TUBCIRC.PLA", GetType(BL13)}}

    <Fact>
    Public Sub DxfAndHpglExportsWriteTheJointOfEachFamily()
        InStudy(Sub(dir)
                    For Each j As Object() In Families
                        Run(CStr(j(0)), j(1), Shut)
                        Run("EXPORT.DXF", DialogForm, Typed(disc & "j.DXF"))
                        Run("EXPORT.HGL", DialogForm, Typed(disc & "j.HGL"))
                        ' the joint's lines; the sheet's size (CACT-DXF.CFG) places the texts: no NaN
                        Dim dxf As String() = File.ReadAllLines(disc & "j.DXF")
                        Assert.True(dxf.Count(Function(l) l = "LINE" OrElse l = "VERTEX") > 10 AndAlso Not dxf.Contains("NaN"), j(0) & " DXF")
                        ' the plotter draws (pen down) at coordinates with a decimal point
                        Dim hpgl As String() = File.ReadAllText(disc & "j.HGL").Split({";"c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                        Assert.True(hpgl.Count(Function(l) l = "PD") > 10, j(0) & " HPGL draws nothing")
                        Assert.All(hpgl.Where(Function(l) l.StartsWith("PA")), Sub(l) Assert.Matches("^PA-?[0-9.E-]+,-?[0-9.E-]+$", l))
                        File.Delete(disc & "j.DXF")
                        File.Delete(disc & "j.HGL")
                    Next
                End Sub)
    End Sub

    ''' <summary>
    ''' The pinned beam on a column with its top view shown: in the DXF, each bolt through the
    ''' angles into the column is drawn as two lines one bolt diameter apart, at the bolt.
    ''' </summary>
    <Fact>
    Public Sub TopViewOfTheCleatsDrawsTheColumnBoltsWhereTheyAre()
        Dim shown As Short = Calcul_Attaches_Planchers.AffVueAtt_PouPot_Dessus
        Dim dia As Double, gaps As New List(Of Double)
        Try
            InStudy(Sub(dir)
                        ' the joint's display options (its own or a display file) are read as it opens
                        Run("ART_POUPOT", GetType(BL03), New Action(Of Form)(Sub(f)
                                                                                Calcul_Attaches_Planchers.AffVueAtt_PouPot_Dessus = -1
                                                                                CloseDialog(f)
                                                                            End Sub))
                        Run("EXPORT.DXF", DialogForm, Typed(disc & "j.DXF"))
                        dia = BL03_module_ArtPou_corn.At3_don.P_BOU.dia / 1000
                        ' the LINE entities (codes 10, 20, 30, 11, 21, 31) drawn across: x from, x to, y
                        Dim l As String() = File.ReadAllLines(disc & "j.DXF").Select(Function(s) s.Trim()).ToArray()
                        Dim across As New List(Of Double())
                        For i As Integer = 0 To l.Length - 11
                            If l(i) = "LINE" Then
                                Dim k As Integer = Array.IndexOf(l, "10", i)
                                Dim v As Double() = {0, 2, 6, 8}.Select(Function(n) Double.Parse(l(k + n + 1), Globalization.CultureInfo.InvariantCulture)).ToArray()
                                If v(1) = v(3) Then across.Add({v(0), v(2), v(1)})
                            End If
                        Next
                        For Each a As Double() In across
                            gaps.AddRange(across.Where(Function(b) b(0) = a(0) AndAlso b(1) = a(1) AndAlso b(2) > a(2)).Select(Function(b) b(2) - a(2)))
                        Next
                    End Sub)
        Finally
            Calcul_Attaches_Planchers.AffVueAtt_PouPot_Dessus = shown
        End Try
        ' one bolt on each side of the beam
        Assert.Equal(2, gaps.Where(Function(g) Math.Abs(g - dia) < 0.00001).Count())
    End Sub

    <Fact>
    Public Sub VisionWritesTheViewerFileThenStopsWithoutTheViewer()
        InStudy(Sub(dir)
                    For Each j As Object() In Families.Take(3)
                        Messages.Clear()
                        Run(CStr(j(0)), j(1), Shut)
                        Run("VISION")
                        Assert.True(File.Exists(disc & "MEL_ATT" & CInt(ATT_typ).ToString("00") & "_VIS.DO4"), j(0) & " wrote no DO4")
                        Assert.Contains(Messages, Function(m) m.Contains("mef.exe"))
                    Next
                    ' a family the viewer does not take: its message, no file
                    Messages.Clear()
                    Run("CREA_PIED.TUBR", GetType(BL12), Shut)
                    Run("VISION")
                    Assert.Contains(Messages, Function(m) m.Contains("VISION"))
                    Assert.False(File.Exists(disc & "MEL_ATT12_VIS.DO4"))
                End Sub)
    End Sub

    <Fact>
    Public Sub XstExportFillsTheTemplateOfTheBase()
        MainWindow()
        Dim oldDir As String = GCfgStr(Prog, "DIR.XST", "")
        Try
            InStudy(Sub(dir)
                        Run("NOUVEAU_PIED_ART", GetType(BL02), Shut)
                        Run("SAVE_XST", DialogForm, Typed(disc & "base"))
                        ' the template's keys in its order, each with the joint's value
                        Dim lines As String() = File.ReadAllLines(disc & "base.J1004")
                        Assert.Equal(File.ReadAllLines(dprg & "1004.XST").Select(Function(l) l.Split(" "c)(0)), lines.Select(Function(l) l.Split(" "c)(0)))
                        Assert.Contains("joint.SAVEAS_FILE base", lines)
                        Assert.Contains("joint.E1 " & CStr(poto.h / 2), lines)
                        ' the fixed joints: beam-beam (template 14), column-beam (39)
                        For Each j As String() In {({"ENC_POUPOU", "14"}), ({"ENC_POTPOU", "39"})}
                            Run(j(0))
                            Run("SAVE_XST", DialogForm, Typed(disc & "enc"))
                            lines = File.ReadAllLines(disc & "enc.J" & j(1))
                            Assert.Equal(File.ReadAllLines(dprg & j(1) & ".XST").Select(Function(l) l.Split(" "c)(0)), lines.Select(Function(l) l.Split(" "c)(0)))
                            Assert.Contains("joint.SAVEAS_FILE enc", lines)
                        Next
                        Messages.Clear()
                        Run("ART_POUPOU", GetType(BL03), Shut)
                        Run("SAVE_XST")
                        Assert.Contains(Messages, Function(m) m.Contains("XSTEEL"))
                    End Sub)
        Finally
            WCfgStr(Prog, "DIR.XST", oldDir)
        End Try
    End Sub

    <Fact>
    Public Sub ExportOptionsListTheMaterialNamesAndSaveTheChoice()
        MainWindow()
        Dim old As String = GCfgStr("MELODY", "FIC_CVMAT_EXPORT_ADV", "")
        Try
            WCfgStr("MELODY", "FIC_CVMAT_EXPORT_ADV", "", False)
            Dim listed As New List(Of String)
            Run("OPT_EXPORT_CAD", GetType(OPT_EXPORT_CAD), AndClose(
                Sub(f)
                    listed.AddRange(Field(Of ComboBox)(f, "cmbCVMAT_ADM").Items.Cast(Of Object).Select(Function(i) CStr(i)))
                    Xcmd(f, "VALIDER")
                End Sub))
            MainWindow()
            Assert.Contains("defaut", listed)
            Assert.Equal("defaut", GCfgStr("MELODY", "FIC_CVMAT_EXPORT_ADV", ""))
        Finally
            WCfgStr("MELODY", "FIC_CVMAT_EXPORT_ADV", old, False)
        End Try
    End Sub

    <Fact>
    Public Sub SendToSaysThereIsNoMailSystem()
        MainWindow()
        Messages.Clear()
        Run("SENDTO")
        Assert.Contains(Messages, Function(m) m.Contains("messagerie"))
    End Sub
    ''' <summary>A list as sauvApplic writes it, with a line of a kind the reader does not know.</summary>
    Private Const Tools As String = "'APPLICATION de MELODY pour WINDOWS" & vbCrLf & vbCrLf &
        "TITRE Outils de l'étude" & vbCrLf & vbCrLf & "MODE_AFF 1" & vbCrLf &
        "APP autres.BLA" & vbCrLf & "TITRE Autres outils" & vbCrLf & "NUL" & vbCrLf &
        "LIEN nulle.part" & vbCrLf & "WWW www.example.org" & vbCrLf

    Private Shared Function Nitems(ByVal f As Form) As Short
        Return f.GetType().GetField("NMac", Hidden).GetValue(f)
    End Function

    <Fact>
    Public Sub ApplicationsListOpensRunsAnItemChangesItsOptionsAndSaves()
        InStudy(Sub(dir)
                    File.WriteAllText(disc & "outils.BLA", Tools)
                    File.WriteAllText(disc & "autres.BLA", "NUL" & vbCrLf)
                    Dim oldDetail As String = GCfgStr("APPLIC", "DETAIL", "")
                    Dim counts As New List(Of Short)
                    Try
                        Run("OUVRE.APPLIC", GetType(ML_OPEN), AndClose(
                            Sub(f)
                                ' the user goes to the study folder and picks the list
                                Field(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)(f, "Dir1").Path = disc
                                Dim files As Microsoft.VisualBasic.Compatibility.VB6.FileListBox = Field(Of Microsoft.VisualBasic.Compatibility.VB6.FileListBox)(f, "File1")
                                files.SelectedIndex = files.Items.IndexOf("outils.BLA")
                                f.GetType().GetMethod("valide", Hidden).Invoke(f, Nothing)
                            End Sub),
                            GetType(G_APPLICATIONS), AndClose(
                            Sub(f)
                                ' the unknown line is passed over: three items
                                counts.Add(Nitems(f))
                                f.GetType().GetMethod("mnuAffichage_Options_Click").Invoke(f, {Nothing, EventArgs.Empty})
                                Xcmd(f, "ENREG")
                                ' runs the list item: the other list opens in its place
                                f.GetType().GetMethod("allum", Hidden).Invoke(f, {CShort(1)})
                                Xcmd(f, "EXEC")
                                counts.Add(Nitems(f))
                            End Sub),
                            GetType(Applic_options), AndClose(
                            Sub(f)
                                Field(Of ComboBox)(f, "cmbARRANGE").SelectedIndex = e_arrange.autotop
                                f.GetType().GetMethod("Toolbar1_ButtonClick", Hidden).Invoke(f, {Nothing,
                                    New ToolStripItemClickedEventArgs(Field(Of ToolStrip)(f, "Toolbar1").Items("VALIDER"))})
                            End Sub))
                        Assert.Equal({3S, 1S}, counts)
                        Assert.StartsWith("2 ", GCfgStr("APPLIC", "DETAIL", ""))
                        Dim saved As String() = File.ReadAllLines(disc & "outils.BLA").Select(Function(l) Trim(l)).ToArray()
                        Assert.Contains("APP autres.BLA", saved)
                        Assert.Contains("TITRE Autres outils", saved)
                        Assert.DoesNotContain(saved, Function(l) l.StartsWith("LIEN"))
                    Finally
                        WCfgStr("APPLIC", "DETAIL", oldDetail)
                        APPLIC_Arrange = e_arrange.none
                    End Try
                End Sub)
    End Sub

    ''' <summary>
    ''' A document item of the applications list opens in G_DOC, as G_APPLICATIONS opens it: its
    ''' first drawing, in landscape, is deleted (confirmed); the second keeps its portrait.
    ''' </summary>
    <Fact>
    Public Sub DocumentDrawingDeletedTheNextKeepsItsOrientation()
        InStudy(Sub(dir)
                    File.WriteAllLines(disc & "d.BLD", {"", "", "NOM", "A.BLG", "ORIENTATION", "2", "NOM", "B.BLG", "ORIENTATION", "1"})
                    GDoc_FullName = disc & "d.BLD"
                    GDoc_Load()
                    Run(Sub() Global.IxveLin.My.MyProject.Forms.G_DOC.ShowDialog(), GetType(G_DOC), AndClose(
                        Sub(f)
                            f.GetType().GetMethod("allum", Hidden).Invoke(f, {CShort(1)})
                            Xcmd(f, "SUPPRIMER")
                        End Sub),
                        "supprimer cette ligne", New Action(Of Form)(Sub(m) m.DialogResult = DialogResult.OK))
                    Assert.Equal("B.BLG", GDoc_Item(1))
                    Assert.Equal(PrnScrFormat.Portrait, GDoc_Orientation(1))
                End Sub)
    End Sub

    <Fact>
    Public Sub CreateAndOpenAStandardApplicationsList()
        MainWindow()
        Dim oldStd As String = dSTANDARD
        Try
            dSTANDARD = NewFolder("standards") & "\"
            Dim made As String = dSTANDARD & "Nouvelle.BLA"
            Dim counts As New List(Of Short)
            Run("CREA.APPLIC", DialogForm, Typed(made), GetType(G_APPLICATIONS), AndClose(
                Sub(f)
                    Xcmd(f, "AJ.NUL")
                    Xcmd(f, "ENREG")
                End Sub))
            Assert.Equal({"'APPLICATION de MELODY pour WINDOWS", "", "MODE_AFF 0", "NUL"}, File.ReadAllLines(made))
            Run("OUVRE.APPLIC_STD", DialogForm, Typed(made), GetType(G_APPLICATIONS), AndClose(Sub(f) counts.Add(Nitems(f))))
            Assert.Equal({1S}, counts)
        Finally
            dSTANDARD = oldStd
        End Try
    End Sub
    ''' <summary>Notes what the file viewer (EDITION) shows, then closes it.</summary>
    Private Shared Function Viewed(ByVal shown As List(Of String)) As Action(Of Form)
        Return AndClose(Sub(f) shown.Add(NomFicEdit & " " & CType(f, EDITION).lstEd.Items.Count))
    End Function

    <Fact>
    Public Sub ConsultShowsTheBoltFilesAndTablesAndStartsTalbeToForTheCatalogues()
        Dim w = MainWindow()
        Dim files As New List(Of String), shown As New List(Of String)
        Run(Sub() w.mnuConsultFicBou.PerformClick(), GetType(Tab_Bou), AndClose(
            Sub(f) files.AddRange(Field(Of ComboBox)(f, "cmbListFicBou").Items.Cast(Of Object).Select(Function(i) CStr(i)))))
        Assert.Contains("ORDINAIR.BLB", files)
        Run(Sub() w.mnuConsultTigesAncrage.PerformClick(), GetType(EDITION), Viewed(shown))
        Run("CONSULT_TOLES", GetType(EDITION), Viewed(shown))
        Run("CONSULT_TRUSQL", GetType(EDITION), Viewed(shown))
        Assert.Equal(3, shown.Count)
        Assert.StartsWith(dprg & "Tigeancr.blx ", shown(0))
        Assert.DoesNotContain(shown, Function(l) l.EndsWith(" 0"))
        ' the catalogues: TalbeTo beside IxveLin, on the table asked for
        For Each c As String() In {({"CONSULT_PROF", "/GAM"}), ({"CONSULT_MAT", "/MAT"}), ({"CONSULT_REV", "/REV"})}
            Assert.EndsWith(dprg.Replace("\", "/") & "TalbeTo.exe " & c(1), Started("TalbeTo.exe", Sub() w.tag2cmd(c(0))).TrimEnd())
        Next
    End Sub

    <Fact>
    Public Sub SupportShowsAndDeletesTheSessionHistoryDeletesTheRtfNotesAndShowsTheProtection()
        InStudy(Sub(dir)
                    Dim shown As New List(Of String)
                    his("une ligne de la session", False, False)
                    Run("HIS.SESSION_SUPPRIMER")
                    Run("HIS.SESSION.BAK_EDIT", GetType(EDITION), Viewed(shown))
                    Assert.Contains("une ligne de la session", File.ReadAllText(FicHisBak))
                    Assert.Contains(FicHisPrg, Started("NOTEPAD", Sub() MainWindow().tag2cmd("HIS.SESSION_EDIT")))
                    Run("HASP_INFO", GetType(EDITION), Viewed(shown))
                    Assert.Equal(2, shown.Count)
                    Assert.StartsWith(FicHisBak & " ", shown(0))
                    Assert.Contains("PROTECTION", shown(1))
                    ' the notes the program writes, in upper case
                    File.WriteAllText(disc & "ML_ATT.RTF", "{\rtf1 }")
                    Run("DEL_ALL_RTF")
                    Assert.False(File.Exists(disc & "ML_ATT.RTF"))
                End Sub)
    End Sub

    <Fact>
    Public Sub TextEditorOpensTheFileOfEachJob()
        Dim w = MainWindow()
        Dim lines As New List(Of String)
        ' support's settings file (Shell "NOTEPAD.EXE")
        lines.Add(Started("NOTEPAD", Sub() w.tag2cmd("MELODY.INI_EDITER")))
        ' a bolt file from the bolt files' window (Shell "notepad.exe")
        Run(Sub() w.mnuConsultFicBou.PerformClick(), GetType(Tab_Bou), AndClose(
            Sub(f)
                Field(Of ComboBox)(f, "cmbListFicBou").Text = "HR.BLB"
                lines.Add(Started("NOTEPAD", Sub() f.GetType().GetMethod("imgNOTEPAD_Click", Hidden).Invoke(f, {Nothing, EventArgs.Empty})))
            End Sub))
        ' the title block a joint type draws, from its display options (ExecCmd)
        Dim oldTpl As String = BL_TPL_FileName(e_JType.Clip_AngleSimple, 0)
        Dim tpl As String = Path.Combine(NewFolder("tpl"), "cartouche.BL_TPL03")
        Try
            File.WriteAllText(tpl, "")
            BL_TPL_FileName(e_JType.Clip_AngleSimple, 0) = tpl
            Run("ART_POUPOU", GetType(BL03), Shut)
            lines.Add(Started("NOTEPAD", Sub() w.tag2cmd("AFFICHER_TPL.EDIT")))
        Finally
            BL_TPL_FileName(e_JType.Clip_AngleSimple, 0) = oldTpl
        End Try
        Assert.Contains(FicWinIni, lines(0))
        Assert.Contains(dprg & "HR.BLB", lines(1))
        Assert.Contains(tpl, lines(2))
    End Sub

    ''' <summary>
    ''' The viewer file of a pinned beam whose cut length was cleared in its display options, which
    ''' gives the default 0.1: the supporting beam is cut 0.1 each side of the joint, and its
    ''' flanges are shells as thick as its flanges.
    ''' </summary>
    <Fact>
    Public Sub VisionCutsThePinnedBeamAtTheDefaultLength()
        Dim cut As Single = BL03_LngSol_Coupe
        InStudy(Sub(dir)
                    Try
                        Run("ART_POUPOU", GetType(BL03), Shut)
                        Run(Sub() OptAff_Show(), GetType(BL03_OptAff), New Action(Of Form)(Sub(f)
                                                                                               CType(f, BL03_OptAff).txt03_LngS_Coupe.Text = ""
                                                                                               Xcmd(f, "VALIDER")
                                                                                           End Sub))
                        Run("VISION")
                        Dim lines As String() = File.ReadAllLines(disc & "MEL_ATT03_VIS.DO4")
                        ' the shells of the IPE 300 carrier (flange, web, flange): their thicknesses, then the top flange's corners
                        Assert.Equal({"0.0107", "0.0071", "0.0107"}, lines.SkipWhile(Function(l) l <> "##ELT_SRF #####").Skip(2).Take(3).Select(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(6)))
                        Assert.Equal("-0.1 0 0  0.1 0 0  0.1 -0.0107 0  -0.1 -0.0107 0", lines.First(Function(l) l.StartsWith("1 ELT_SRF")).Substring(9).Trim())
                    Finally
                        BL03_LngSol_Coupe = cut
                        WCfgStr("ATT03", "AFF_SOL", cut)
                    End Try
                End Sub)
    End Sub

    ''' <summary>The document editor reopens the recent document from its File menu; exported to PDF, it leaves the notes in text.</summary>
    <Fact>
    Public Sub DocumentEditorReopensTheRecentDocumentAndPdfKeepsTextNotes()
        InStudy(Sub(dir)
                    Dim doc As String = disc & "recent.BLD", reopened As String = "", items As Short
                    File.WriteAllLines(doc, {"'DOCUMENT", "", "NOM", "item"})
                    WCfgStr(Prog, "DOC_Dernier1", doc)
                    WCfgStr(Prog, "DOC_Dernier2", "")
                    Dim rtf As Boolean = RTF_module.uRTF
                    Try
                        RTF_module.uRTF = False
                        Run(Sub() OuvreDocument(disc & "autre.BLD"), GetType(G_DOC), AndClose(
                            Sub(f)
                                Xcmd(f, "DER.1")
                                reopened = tables.GDoc_FullName : items = tables.GDOC_Count
                                Xcmd(f, "PDF")
                            End Sub))
                        Assert.Equal(doc, reopened)
                        Assert.Equal(1S, items)
                        Assert.False(RTF_module.uRTF)
                    Finally
                        RTF_module.uRTF = rtf
                    End Try
                End Sub)
    End Sub
End Class
