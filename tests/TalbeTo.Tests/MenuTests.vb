''' <summary>
''' The main window's other jobs: preferences, support, consult, help and About, the window layout,
''' and the start command. Each goes through the menu item or command the user takes.
''' </summary>
Public Class MenuTests
    ''' <summary>
    ''' Answers the windows a modal path opens, in order: each step waits for a shown window of its
    ''' type and runs its action once the window's own message loop is running. A step still
    ''' waiting after 20 s closes the dialogs left open, so that the test fails instead of hanging.
    ''' </summary>
    Private Shared Function Answer(ParamArray steps As Object()) As Timer
        Dim queue As New Queue(Of Object)(steps)
        Dim t As New Timer With {.Interval = 100}
        Dim ticks As Integer = 0
        AddHandler t.Tick, Sub()
                               ticks += 1
                               If ticks > 200 Then
                                   queue.Clear()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If f.Modal Then CloseDialog(f)
                                   Next
                               End If
                               If queue.Count = 0 Then t.Stop() : Exit Sub
                               Dim kind As Type = queue.Peek()
                               For Each f As Form In Application.OpenForms
                                   If kind.IsInstanceOfType(f) AndAlso f.Visible Then
                                       queue.Dequeue()
                                       Dim act As Action(Of Form) = queue.Dequeue()
                                       f.BeginInvoke(act, f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Sub CloseDialog(ByVal f As Form)
        f.DialogResult = DialogResult.Cancel
        f.Close()
    End Sub

    Private Shared Function MenuItem(ByVal menu As ToolStripMenuItem, ByVal command As String) As ToolStripItem
        For Each it As ToolStripItem In menu.DropDownItems
            If CStr(it.Tag) = command Then Return it
        Next
        Throw New Exception("no menu entry " & command)
    End Function

    ' "Préférences gamme" reaches the common dispatcher, which opens the preferences; VALIDER
    ' writes the choice into the INI file.
    <Fact>
    Public Sub PreferencesGamme_OpensThePreferences_AndValiderWritesTheIniKey()
        Dim w = MainWindow()
        Dim ini As String = COMMUN.FicWinIni
        COMMUN.FicWinIni = Path.Combine(NewFolder("pref"), Product() & "2013.INI")
        Try
            Answer(GetType(XX_Preferences), New Action(Of Form)(
                Sub(f)
                    CType(f, XX_Preferences).chk_CmbDetail_CondensEX.Checked = False
                    GetType(XX_Preferences).GetMethod("xcmd", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {"VALIDER"})
                End Sub))
            w.mnuPreferencesGamme.PerformClick()
            Assert.False(COMMUN.CmbDetail_CondensEX)
            Assert.Contains("CMBdetail.CondensEX=0", File.ReadAllText(COMMUN.FicWinIni))
        Finally
            COMMUN.FicWinIni = ini
            COMMUN.CmbDetail_CondensEX = True
        End Try
    End Sub

    ' The support menu's "delete the session history" keeps the session so far as the
    ' previous session and starts a new history.
    <Fact>
    Public Sub SupportMenu_DeleteSessionHistory_KeepsItAsThePreviousSession()
        Dim w = MainWindow()
        COMMUN.his("ligne de la session", False, False)
        MenuItem(w.mnuHotLine, "HIS.SESSION_SUPPRIMER").PerformClick()
        Dim previous As String = File.ReadAllText(COMMUN.FicHisBak)
        Assert.Contains("ligne de la session", previous)
        Assert.Contains("HIS.SESSION_SUPPRIMER", previous)
        Assert.True(File.Exists(COMMUN.FicHisPrg))
    End Sub

    ' The settings file opened from the support menu, edited and saved in the text editor,
    ' keeps its sections and its accents when the program reads it back.
    <Fact>
    Public Sub SupportMenu_EditIni_SavedInTheEditor_KeepsItsSections()
        MainWindow()
        Dim ini As String = COMMUN.FicWinIni
        COMMUN.FicWinIni = Path.Combine(NewFolder("edit"), Product() & "2013.INI")
        Try
            COMMUN.WCfgStr("ML_CAT", "Titre", "Détail")
            Dim editor As Form = Activator.CreateInstance(Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NOTEPAD.EXE")).GetType("Notepad.Notepad"), COMMUN.FicWinIni)
            editor.Show()
            Dim box As TextBox = editor.Controls.OfType(Of TextBox).Single()
            box.AppendText("Ajout=1" & vbCrLf)
            CType(editor.MainMenuStrip.Items(0), ToolStripMenuItem).DropDownItems(0).PerformClick()
            editor.Close()
            Assert.Equal("Détail", COMMUN.GCfgStr("ML_CAT", "Titre"))
            Assert.Equal(1S, COMMUN.GCfgInt("ML_CAT", "Ajout"))
        Finally
            COMMUN.FicWinIni = ini
        End Try
    End Sub

    ' The consult menu's statistics write the table of starts and show it; deleting them
    ' removes their file (kept, with no folder named, in the Windows folder) and they start again.
    <Fact>
    Public Sub ConsultMenu_Statistics_ShownThenDeleted_StartAgain()
        Dim w = MainWindow()
        Dim stats As String = System_Renamed.GetWindowsDir() & Product() & "_STATS.INI"
        Dim shown As String = ""
        Dim consult = Sub()
                          Answer(GetType(EDITION), New Action(Of Form)(
                              Sub(f)
                                  shown = String.Join(vbLf, CType(f, EDITION).lstEd.Items.Cast(Of Object))
                                  CloseDialog(f)
                              End Sub))
                          MenuItem(w.mnuConsulter, "CONSULT_STATS").PerformClick()
                      End Sub
        consult()
        Dim table As String = File.ReadAllText(COMMUN.dtrv & Product() & "_STATISTIQUES.TXT")
        Assert.Contains("Modules", table)
        Assert.Contains("total", table)
        Assert.Contains("total", shown)
        Assert.True(File.Exists(stats), "no statistics file in the Windows folder")
        MenuItem(w.mnuConsulter, "SUPPR_STATS").PerformClick()
        Assert.False(File.Exists(stats), "the statistics are still there")
        consult()
        Assert.Contains("NB_START=1" & vbCrLf, File.ReadAllText(stats))
    End Sub

    ' About's "Info" writes PROTECTION_REPORT.TXT; its licence lines say the licence refuses.
    <Fact>
    Public Sub About_Info_WritesTheProtectionReport_WithTheLicenceRefused()
        Dim w = MainWindow()
        Dim dprg As String = COMMUN.dprg
        COMMUN.dprg = NewFolder("about") & Path.DirectorySeparatorChar
        Try
            Answer(GetType(About), New Action(Of Form)(Sub(f) CType(f, About).cmdInfoHASP.PerformClick()),
                   GetType(EDITION), New Action(Of Form)(AddressOf CloseDialog),
                   GetType(About), New Action(Of Form)(AddressOf CloseDialog))
            MenuItem(w.mnuHLP, "ABOUT").PerformClick()
            Dim report As String = File.ReadAllText(COMMUN.dprg & "PROTECTION_REPORT.TXT")
            Assert.Contains("Programme : " & COMMUN.titre_prog, report)
            Assert.Contains("Dossiers", report)
            Assert.Matches(Product() & " Attaches +Module non disponible dans la licence", report)
        Finally
            COMMUN.dprg = dprg
        End Try
    End Sub

    ' What the main window's closing saves (its place and size in the INI file) puts it
    ' back where it was when read at the next start.
    <Fact>
    Public Sub MainWindow_LayoutSavedOnClose_IsReadBack()
        Dim w = MainWindow()
        Dim ini As String = COMMUN.FicWinIni
        Dim was As Drawing.Rectangle = w.Bounds
        COMMUN.FicWinIni = Path.Combine(NewFolder("layout"), Product() & "2013.INI")
        Try
            w.SetBounds(120, 90, 640, 420)
            COMMUN.SetupFormSave(w, "")
            w.SetBounds(10, 10, 500, 300)
            COMMUN.SetupFormRead(w, "")
            Assert.Contains("[ML_CAT]", File.ReadAllText(COMMUN.FicWinIni))
            Assert.InRange(w.Left, 119, 121)
            Assert.InRange(w.Top, 89, 91)
            Assert.InRange(w.Width, 639, 641)
            Assert.InRange(w.Height, 419, 421)
        Finally
            COMMUN.FicWinIni = ini
            w.Bounds = was
        End Try
    End Sub

    ' TalbeTo started with /CMD:QUITTER and more switches after it runs QUITTER at
    ' start: it ends, and its session history, in the temporary folder, holds the command.
    <Fact>
    Public Sub StartCommand_RunsTheCommandAtStart_AndQuitKeepsTheHistory()
        MainWindow()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TalbeTo.exe")
        Dim temp As String = NewFolder("cmd")
        Dim psi As New Diagnostics.ProcessStartInfo("mono", """" & exe & """ ""/CMD:QUITTER /X""")
        psi.UseShellExecute = False
        psi.EnvironmentVariables("TEMP") = temp
        Using p As Diagnostics.Process = Diagnostics.Process.Start(psi)
            Dim ended As Boolean = p.WaitForExit(90000)
            If Not ended Then p.Kill()
            Assert.True(ended, "TalbeTo did not end")
            Assert.Equal(0, p.ExitCode)
        End Using
        Assert.Contains("QUITTER", File.ReadAllLines(Path.Combine(temp, "HISTORIC.MXT")))
    End Sub
End Class
