
''' <summary>
''' The column bases (BL02, BL12, BL13, BL14) and the rod and shear-key tools (BL95, BL96), run as
''' a user runs them: the main window's commands, the forms' own commands, the reactions window and
''' the file windows answered on screen.
''' </summary>
Public Class ColumnBaseTests
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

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

    ''' <summary>The windows Shut closed, by type name.</summary>
    Private Shared ReadOnly Seen As New List(Of String)

    Private Shared Sub Shut(ByVal f As Form)
        Seen.Add(f.GetType().Name)
        CloseDialog(f)
    End Sub

    ''' <summary>Runs a form's command, answering the windows it opens as Answer does.</summary>
    Private Shared Sub Within(ByVal f As Form, ByVal command As String, ByVal ParamArray steps As Object())
        Dim t As Timer = Answer(steps)
        Try
            Xcmd(f, command)
        Finally
            t.Stop()
        End Try
    End Sub

    ''' <summary>Writes the form's RTF note, as its EDITER_EDIT.RTF command does, and returns its text.</summary>
    Private Shared Function NoteText(ByVal f As Form) As String
        Within(f, "EDITER_EDIT.RTF", DialogForm, Program.Shut)
        Using t As New RichTextBox
            t.LoadFile(RTFoutputFILE.Replace("\", "/"))
            Return t.Text
        End Using
    End Function

    ''' <summary>Runs body with a new empty study folder as disc, then puts disc back.</summary>
    Private Shared Sub InStudy(ByVal name As String, ByVal body As Action)
        Dim disc0 As String = disc
        disc = NewFolder(name) & "\"
        Try
            body()
        Finally
            disc = disc0
        End Try
    End Sub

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
    ''' A tube base's ratio computed by APPLIQUER with no load, then with two load cases (a dead
    ''' load G lifting the base, a live load Q pressing it) entered through EFFORTS.
    ''' </summary>
    Private Shared Function Ratios(ByVal f As Form, ByVal ratio As Func(Of Single)) As Single()
        Xcmd(f, "APPLIQUER")
        Dim unloaded As Single = ratio()
        Within(f, "EFFORTS", GetType(BL_REA3D), TwoCases)
        Xcmd(f, "APPLIQUER")
        Return {unloaded, ratio()}
    End Function

    Private Shared ReadOnly TwoCases As Action(Of Form) = EnterReactions({"G", 2, -10, 1, 0.5, 0.3, 0.2}, {"Q", -1, 3, 0.5, 0, 0, 0})

    ''' <summary>
    ''' BL12, the rectangular-tube base: created by CREA_PIED.TUBR, two load cases through the
    ''' reactions window, APPLIQUER gives the plate's ratio (10 mm too thin for them), saved with
    ''' ENREG and reopened through File>Open with the same loads and ratio; the display options
    ''' open the joint types' display window.
    ''' </summary>
    <Fact>
    Public Sub RectTubeBaseComputesSavesAndReopens()
        Dim w = MainWindow()
        Seen.Clear()
        Dim r As Single() = Nothing, saved As String = ""
        InStudy("bl12", Sub()
            Run(w, "CREA_PIED.TUBR", GetType(BL12), New Action(Of Form)(
                Sub(f)
                    r = Ratios(f, Function() BL12_PiedRect.PiedR.txtrv)
                    Within(f, "AFFICHER_OPT2", GetType(PROP_TYJ), New Action(Of Form)(AddressOf Shut))
                    Within(f, "EDITER_OPT2", GetType(BL_Ed_Opt1), New Action(Of Form)(AddressOf Shut))
                    Xcmd(f, "ENREG")
                    saved = fic
                    f.Close()
                End Sub))
            Assert.Equal(0.0!, r(0))
            Assert.Equal(BL12_PiedRect.PiedR.PLA_tx, r(1))
            Assert.InRange(r(1), 1.0!, 10.0!)
            Assert.True(File.Exists(saved), "no .BLF12 written")
            Assert.Equal({"PROP_TYJ", "BL_Ed_Opt1"}, Seen)
            ATT_info(1).eff(1, 1, 2) = 0
            Run(w, "OUVRE.BLF12", DialogForm, TypeFileName(saved), GetType(BL12), New Action(Of Form)(
                Sub(f)
                    Xcmd(f, "APPLIQUER")
                    f.Close()
                End Sub))
            Assert.Equal(-10.0, ATT_info(1).eff(1, 1, 2))
            Assert.Equal(r(1), BL12_PiedRect.PiedR.txtrv)
                          End Sub)
    End Sub

    ''' <summary>
    ''' BL13, the circular tube on a base plate: created by CREA_PIED.TUBCIRC.PLA, no load gives a
    ''' zero ratio, two load cases the plate's ratio (10 mm too thin for them), drawn with the ratio; the note
    ''' is an RTF file that names the tube; the display options open its own window.
    ''' </summary>
    <Fact>
    Public Sub CircularTubeBaseComputesDrawsAndWritesItsNote()
        Dim w = MainWindow()
        Seen.Clear()
        Dim r As Single() = Nothing
        InStudy("bl13", Sub()
            Run(w, "CREA_PIED.TUBCIRC.PLA", GetType(BL13), New Action(Of Form)(
                Sub(f)
                    r = Ratios(f, Function() BL13_PiedCirc_PLA.PiedCirc_PLA.txtrv)
                    Within(f, "AFFICHER_OPT2", GetType(BL13_OptAff), New Action(Of Form)(AddressOf Shut))
                    Within(f, "EDITER_EDIT.RTF", DialogForm, New Action(Of Form)(AddressOf Shut))
                    f.Close()
                End Sub))
            Assert.Equal(0.0!, r(0))
            Assert.InRange(r(1), 1.0!, 2.0!)
            Assert.Equal("BL13_OptAff", Seen(0))
            Assert.NotNull(w.GRAPH.BackgroundImage)
            Dim note As String = File.ReadAllText(RTFoutputFILE)
            Assert.Contains("219", note)
                          End Sub)
    End Sub

    ''' <summary>
    ''' A tool form's check (BL95 rod, BL96 shear key): with the other load at zero, the load typed in
    ''' box raises the ratio the form's record holds; the data saved with ENREG_SOUS and opened again
    ''' with OUVRIR bring the load and the ratio back; EDITER writes the note file, which names
    ''' noteText.
    ''' </summary>
    Private Shared Sub ToolRoundTrip(ByVal command As String, ByVal form As Type, ByVal box As String, ByVal other As String, ByVal noteName As String, ByVal noteText As String)
        Dim w = MainWindow()
        Seen.Clear()
        InStudy("tool", Sub()
        Dim file As String = disc & "essai." & CStr(form.GetField("eprg", Flags Or Reflection.BindingFlags.Static).GetValue(Nothing))
        Dim rec As String = If(form Is GetType(BL95_VerifTIG), "TIG", "BCH")
        Dim ratio = Function(f As Form) CSng(CallByName(form.GetField(rec, Flags).GetValue(f), "tx", CallType.Get))
        Dim r1, r2, r3 As Single, text As String = ""
            Run(w, command, form, New Action(Of Form)(
                Sub(f)
                    f.Controls.Find(other, True)(0).Text = "0"
                    Dim t As TextBox = CType(f.Controls.Find(box, True)(0), TextBox)
                    t.Text = "1" : r1 = ratio(f)
                    t.Text = "2" : r2 = ratio(f)
                    Within(f, "ENREG_SOUS", DialogForm, TypeFileName(file))
                    t.Text = "0"
                    Within(f, "OUVRIR", DialogForm, TypeFileName(file))
                    text = t.Text : r3 = ratio(f)
                    Within(f, "EDITER", DialogForm, New Action(Of Form)(AddressOf Shut))
                    f.Close()
                End Sub))
            Assert.InRange(r1, 0.01!, r2 - 0.01!)
            Assert.Equal("2", text)
            Assert.Equal(r2, r3)
            Assert.Contains(noteText, IO.File.ReadAllText(disc & noteName))
                        End Sub)
    End Sub

    <Fact>
    Public Sub RodToolChecksSavesAndReopens()
        ToolRoundTrip("TOOL|TIG_VERIF", GetType(BL95_VerifTIG), "txtN", "txtV", "CalculTige.RTF", "TIGES")
    End Sub

    <Fact>
    Public Sub ShearKeyToolChecksSavesAndReopens()
        ToolRoundTrip("TOOL|BCH_VERIF", GetType(BL96_VerifBCH), "txtV2", "txtV1", "CalculBeche.RTF", "figure125")
    End Sub

    ''' <summary>
    ''' BL14, the double-flange circular base, has no form (its message stays): its loads, entered
    ''' through the main window's reactions command, are saved by ENREG as REA lines and come back
    ''' when File>Open reads the .BLF14.
    ''' </summary>
    <Fact>
    Public Sub DoubleFlangeBaseKeepsItsReactions()
        Dim w = MainWindow()
        Seen.Clear()
        InStudy("bl14", Sub()
            Run(w, "CREA_PIED.TUBCIRC.BRD", "BL14", New Action(Of Form)(AddressOf Shut))
            Run(w, "EFF", GetType(BL_REA3D), TwoCases)
            w.tag2cmd("ENREG")
            Dim saved As String = fic
            Assert.Contains("REA 2", File.ReadAllText(saved))
            ATT_info(1).eff(1, 1, 2) = 0 : ATT_info(1).eff(1, 2, 1) = 0
            Run(w, "OUVRE.BLF14", DialogForm, TypeFileName(saved), "BL14", New Action(Of Form)(AddressOf Shut))
            Assert.Equal(-10.0, ATT_info(1).eff(1, 1, 2))
            Assert.Equal(-1.0, ATT_info(1).eff(1, 2, 1))
                          End Sub)
    End Sub

    ''' <summary>
    ''' A load case whose name does not start with a letter is refused by the reactions window:
    ''' its message is shown, the window stays open and no load is kept.
    ''' </summary>
    <Fact>
    Public Sub ReactionsRefuseACaseNameWithoutALetter()
        Dim w = MainWindow()
        Seen.Clear()
        Dim stillOpen As Boolean
        Run(w, "CREA_PIED.TUBR", GetType(BL12), New Action(Of Form)(AddressOf Shut))
        Messages.Clear()
        Run(w, "EFF", GetType(BL_REA3D), New Action(Of Form)(
            Sub(r)
                EnterReactions({"1G", 2, -10, 1, 0.5, 0.3, 0.2})(r)
                stillOpen = r.Visible
                r.Close()
            End Sub))
        Assert.Contains(Messages, Function(m) m.Contains("doit commencer par une lettre"))
        Assert.Equal(0.0, ATT_info(1).eff(1, 1, 2))
    End Sub

    ''' <summary>
    ''' BL02's calculation (CALCUL.PIED), behind the licence re-check as after a check that passed:
    ''' a fixed base under two load cases, computed again after the next column section is chosen in
    ''' the form it shows, gives another steel ratio.
    ''' </summary>
    <Fact>
    Public Sub IsectionBaseRatioFollowsItsColumnSection()
        Dim w = MainWindow()
        Dim ratios As New List(Of Single), columns As New List(Of Single)
        InStudy("bl02c", Sub()
            Run(w, "NOUVEAU_PIED_ENC", GetType(BL02), New Action(Of Form)(
                Sub(f)
                    Within(f, "EFFORTS", GetType(BL_CHA2), New Action(Of Form)(
                        Sub(c)
                            Within(c, "AJOUT.XCAS", GetType(XX_AJ_XCAS), New Action(Of Form)(
                                Sub(x)
                                    CType(x, XX_AJ_XCAS).chg_PERM1.Checked = True
                                    CType(x, XX_AJ_XCAS).chg_EX1.Checked = True
                                    Xcmd(x, "VALIDER")
                                End Sub))
                            With CType(c, BL_CHA2)
                                .txtEFF1(1).Text = "-10" : .txtEFF2(1).Text = "2" : .txtEFF3(1).Text = "3"
                            End With
                            Xcmd(c, Nothing, "valide")
                        End Sub))
                    f.Close()
                End Sub))
            For Each choice As String In {"SECTION_POTEAU_SUIV", "QUITTER"}
                HASP_Module.LastTime_testHASP = DateAndTime.Timer
                Run(w, "CALCUL.PIED", GetType(BL02), New Action(Of Form)(Sub(f)
                                                                          ratios.Add(txtrvACIER) : columns.Add(poto.h)
                                                                          Xcmd(f, choice)
                                                                          If f.Visible Then Xcmd(f, "VAL")
                                                                      End Sub))
            Next
                         End Sub)
        Assert.True(columns(1) > columns(0), "no deeper column: " & String.Join(" ", columns))
        Assert.True(ratios(0) > 0 AndAlso ratios(1) > 0, "no ratio: " & String.Join(" ", ratios))
        Assert.NotEqual(ratios(0), ratios(1))
    End Sub

    ''' <summary>
    ''' BL02, the I-section column base: File>New (pinned) opens its form with the IPE 300 column
    ''' drawn; the concrete stress typed in the form is saved by ENREG and read back by File>Open;
    ''' the display options open BL02's own window.
    ''' </summary>
    <Fact>
    Public Sub IsectionBaseOpensDrawnSavesAndReopens()
        Dim w = MainWindow()
        Seen.Clear()
        Dim drawn As Boolean, saved As String = "", con As String = ""
        InStudy("bl02", Sub()
            Run(w, "NOUVEAU_PIED_ART", GetType(BL02), New Action(Of Form)(
                Sub(f)
                    drawn = w.GRAPH.BackgroundImage IsNot Nothing
                    f.Controls.Find("txtCON", True)(0).Text = "17"
                    Within(f, "AFFICHER_OPT2", GetType(BL02_OptAff), New Action(Of Form)(AddressOf Shut))
                    Xcmd(f, "ENREG")
                    saved = fic
                    f.Close()
                End Sub))
            Assert.True(drawn, "nothing drawn")
            Assert.Equal({"BL02_OptAff"}, Seen)
            Assert.Equal(300.0!, pref)
            sigbet = 0 : pref = 0
            Run(w, "OUVRE.BLF02", DialogForm, TypeFileName(saved), GetType(BL02), New Action(Of Form)(
                Sub(f)
                    con = f.Controls.Find("txtCON", True)(0).Text
                    f.Close()
                End Sub))
            Assert.Equal(300.0!, pref)
            Assert.Equal("17", con)
                          End Sub)
    End Sub

    ''' <summary>
    ''' BL02, a pinned base lifted by a load case: with the plate-in-tension check chosen in the
    ''' note's options, the note prints the plate's resistance read from the charts, and the
    ''' base's admissible uplift is twice it.
    ''' </summary>
    <Fact>
    Public Sub PinnedBaseUnderTensionNotesItsPlate()
        Dim note As String = "", chosen As Short = ED02_PotoArt_PlaTraction
        Study(Sub(w)
                  Program.Run("NOUVEAU_PIED_ART", GetType(BL02), Guarded(
                      Sub(f)
                          Within(f, "EFFORTS", GetType(BL_CHA2), Guarded(
                              Sub(r)
                                  Xcmd(r, "AJOUT.POND")
                                  CallByName(r, "txtNOM", CallType.Get)(1).Text = "G"
                                  CallByName(r, "txtEFF1", CallType.Get)(1).Text = "-5"
                                  r.GetType().GetMethod("valide", Flags).Invoke(r, Nothing)
                              End Sub))
                          HASP_Module.LastTime_testHASP = DateAndTime.Timer
                          Within(f, "EDITER_OPT2", GetType(BL02_IMPR), Guarded(
                              Sub(p)
                                  CType(p, BL02_IMPR).chg_PotoArt_PlaTraction.Checked = True
                                  Xcmd(p, "VALIDER")
                              End Sub))
                          HASP_Module.LastTime_testHASP = DateAndTime.Timer
                          note = NoteText(f)
                      End Sub))
              End Sub, Sub() ED02_PotoArt_PlaTraction = chosen)
        Dim pu As Single = pied.PotoArt_pla_PuReel
        Assert.True(pu > 0, "no plate resistance")
        ' chart 4 (the flange at least as thick as the plate) at a/c = 2.58, b/c = 1.32 of an IPE 300
        Assert.Equal(7.47, pu / pied.PotoArt_pla_m, 2)
        Assert.Contains("Vérification de la platine du poteau sous traction", note)
        Assert.Equal(2 * pu, pied.PotoArt_pla_Ntmax)
        Assert.Contains(valEFP(pied.PotoArt_pla_Ntmax), note)
    End Sub

    ''' <summary>
    ''' BL02 with a 40 mm plate imposed and its weldability check ticked: the report's codes for
    ''' the two minimum thicknesses (PLATINE.T1MIN, PLATINE.T2MIN) and the note's weldability
    ''' check print each its own minimum.
    ''' </summary>
    <Fact>
    Public Sub IsectionBaseReportsEachMinimumThicknessUnderItsCode()
        Dim t1 As String = "PLATINE.T1MIN", t2 As String = "PLATINE.T2MIN", min1, min2 As Single, note As String = ""
        Study(Sub(w)
                  Program.Run("NOUVEAU_PIED_ENC", GetType(BL02), Guarded(
                      Sub(f)
                          With CType(f, BL02)
                              .chk_Verif_PLA_soudable.Checked = True
                              .chkEPLA.Checked = True : .cmbEPLA.Text = "40"
                          End With
                          HASP_Module.LastTime_testHASP = DateAndTime.Timer
                          Xcmd(f, "APPLIQUER")
                          min1 = pied.tp_t1min : min2 = pied.tp_t2min
                          BOLERO1.ProgCodes(t1) : BOLERO1.ProgCodes(t2)
                          HASP_Module.LastTime_testHASP = DateAndTime.Timer
                          note = NoteText(f)
                          ' the setting it saved goes back as it was
                          CType(f, BL02).chk_Verif_PLA_soudable.Checked = False
                          CType(f, BL02).chkEPLA.Checked = False
                          Xcmd(f, "APPLIQUER")
                      End Sub))
              End Sub)
        Assert.NotEqual(min1, min2)
        Assert.Equal({CStr(min1), CStr(min2)}, {t1, t2})
        ' the note's weldability check prints the second minimum on its own line
        Assert.Contains(" < t2min=" & Format_DIM(min2 / 1000!, False, e_ZeroMode.formated) & " ->", note)
    End Sub

    ''' <summary>
    ''' BL02's report codes for the largest moment of either sign (POTEAU.MAXABS_MZ) follow the
    ''' moments: of a case A with the larger vertical reaction and a small positive moment, and a
    ''' case B with a small reaction and a larger negative moment, they print B's moment and name.
    ''' </summary>
    <Fact>
    Public Sub IsectionBaseReportsTheLargestMomentOfEitherSign()
        Dim mz As String = "POTEAU.MAXABS_MZ.MZ", cmb As String = "POTEAU.MAXABS_MZ.CMB", expected As String = ""
        Study(Sub(w)
                  Program.Run("NOUVEAU_PIED_ENC", GetType(BL02), Guarded(
                      Sub(f)
                          Within(f, "EFFORTS", GetType(BL_CHA2), Guarded(
                              Sub(r)
                                  For Each c As String() In {({"A", "-50", "2"}), ({"B", "-5", "-8"})}
                                      Xcmd(r, "AJOUT.POND")
                                      CallByName(r, "txtNOM", CallType.Get)(CMN_CM.nbcas).Text = c(0)
                                      CallByName(r, "txtEFF1", CallType.Get)(CMN_CM.nbcas).Text = c(1)
                                      CallByName(r, "txtEFF3", CallType.Get)(CMN_CM.nbcas).Text = c(2)
                                  Next
                                  r.GetType().GetMethod("valide", Flags).Invoke(r, Nothing)
                              End Sub))
                          HASP_Module.LastTime_testHASP = DateAndTime.Timer
                          Xcmd(f, "APPLIQUER")
                          expected = valMOM(effCM(5, 3))
                          BOLERO1.ProgCodes(mz) : BOLERO1.ProgCodes(cmb)
                      End Sub))
              End Sub)
        Assert.Equal("-8", expected)
        Assert.Equal({expected, "cas 2:B"}, {mz, cmb})
    End Sub

    ''' <summary>
    ''' A fixed base with its 540 x 340 plate imposed, no concrete block size and the concrete the
    ''' program starts with, under a compression whose eccentricity lies just past the plate's
    ''' middle third, short of the rod line: the rods stay idle and the concrete bears on a
    ''' triangle, so the peak stress is 2N / (3b(h/2 − e)).
    ''' </summary>
    <Fact>
    Public Sub FixedBaseJustPastTheMiddleThirdBearsOnATriangle()
        Dim w = MainWindow()
        Dim peak, expected As Double
        InStudy("bl02t", Sub()
            Run(w, "NOUVEAU_PIED_ENC", GetType(BL02), New Action(Of Form)(
                Sub(f)
                    Within(f, "EFFORTS", GetType(BL_CHA2), New Action(Of Form)(
                        Sub(c)
                            Within(c, "AJOUT.XCAS", GetType(XX_AJ_XCAS), New Action(Of Form)(
                                Sub(x)
                                    CType(x, XX_AJ_XCAS).chg_PERM1.Checked = True
                                    CType(x, XX_AJ_XCAS).chg_EX1.Checked = True
                                    Xcmd(x, "VALIDER")
                                End Sub))
                            With CType(c, BL_CHA2)
                                .txtEFF1(1).Text = "50" : .txtEFF2(1).Text = "0" : .txtEFF3(1).Text = "5.2"
                            End With
                            Xcmd(c, Nothing, "valide")
                        End Sub))
                    With CType(f, BL02)
                        .chkHPLA.Checked = True : .txtHPLA.Text = "540"
                        .chkLPLA.Checked = True : .txtLPLA.Text = "340"
                        .txtHMAS.Text = "0" : .txtLMAS.Text = "0" : .txtCON.Text = valPRSba(200 * 10)
                    End With
                    HASP_Module.LastTime_testHASP = DateAndTime.Timer
                    Xcmd(f, "APPLIQUER")
                    ' combination 2 is the largest compression: t and t·m, the plate in cm
                    Dim n As Double = effCM(2, 1) * 1000, e As Double = effCM(2, 3) * 100 / effCM(2, 1)
                    expected = 2 * n / (3 * qval(2, 2) * (qval(2, 1) / 2 - e))
                    peak = qval(2, 4)
                    f.Close()
                End Sub))
                         End Sub)
        Assert.InRange(peak / expected, 0.999, 1.001)
    End Sub
End Class
