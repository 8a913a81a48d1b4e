''' <summary>
''' Report options (RTF_Options tab 0), report units (tab 2) and print settings (Cfg_Ed): the
''' screen is opened, values set, its command run, and the program's own loader reads back what
''' was written. The INI, the study folder and the standards folder are scratch copies.
''' </summary>
Public Class ReportOptionsTests
    Private Shared Sub Command(ByVal f As Form, ByVal name As String, ParamArray args() As Object)
        f.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(f, args)
    End Sub

    ''' <summary>Runs test with the INI, disc and dSTANDARD in a scratch folder, then puts them back.</summary>
    Private Shared Sub InScratch(ByVal test As Action(Of String))
        MainWindow()
        Dim dir As String = NewFolder("reportoptions") & Path.DirectorySeparatorChar
        Dim ini As String = COMMUN.FicWinIni, study As String = COMMUN.disc, std As String = COMMUN.dSTANDARD
        COMMUN.FicWinIni = dir & Product() & "2013.INI"
        COMMUN.disc = dir
        COMMUN.dSTANDARD = dir
        Try
            test(dir)
        Finally
            COMMUN.FicWinIni = ini : COMMUN.disc = study : COMMUN.dSTANDARD = std
            RTF_module.RTF_LoadCfg()
            COMMUN.initCMN()
        End Try
    End Sub

    ' The options validated on tab 0 are what RTF_LoadCfg reads at the next start.
    <Fact>
    Public Sub ReportOptions_Validate_KeysAreReadBackByRtfLoadCfg()
        InScratch(Sub(dir)
                      COMMUN.OuvreOnglet = 0
                      Dim f As New RTF_Options
                      f.Show()
                      f.chk_Sav_MisePage.Checked = True
                      f.chk_STP_AUTO.Checked = True
                      f.chk_Unit.Checked = False
                      f.txtLeftMargin.Text = "2,5"
                      f.cmbPapier_Orientation.SelectedIndex = 1
                      f.cmbCentralHeader.Text = "Etude %TITRE%"
                      f.cmb_Notations.SelectedIndex = 2
                      Command(f, "xcmd", "VALIDER")
                      ' the Eurocode notations apply at once
                      Assert.Equal("N" & RTF_module.RTFindice("Ed"), RTF_module.CH_NEd)

                      RTF_module.EdSavMisePage = False : RTF_module.Ed_STP_auto = False : RTF_module.Ed_Unit = 1
                      RTF_module.RTF_LeftMargin = 0 : RTF_module.RTF_Landscape = False : RTF_module.CentralHeader = ""
                      RTF_module.RTF_LoadCfg()
                      Assert.True(RTF_module.EdSavMisePage)
                      Assert.True(RTF_module.Ed_STP_auto)
                      Assert.Equal(0, CInt(RTF_module.Ed_Unit))
                      Assert.Equal(2.5!, RTF_module.RTF_LeftMargin)
                      Assert.True(RTF_module.RTF_Landscape)
                      Assert.Equal("Etude %TITRE%", RTF_module.CentralHeader)
                      Assert.Equal(2S, RTF_module.RTF_Notations)
                      Dim f2 As New RTF_Options
                      f2.Show()
                      Assert.True(f2.chk_Sav_MisePage.Checked)
                      Assert.False(f2.chk_Unit.Checked)
                      f2.Close()
                  End Sub)
    End Sub

    ' A unit chosen on tab 2 goes into DEFAULT.MLU (auto-save) and the INI; the file, put
    ' in the standards folder, is offered by the unit-file list and loads the unit back.
    <Fact>
    Public Sub Units_Validate_DefaultMluLoadsTheChosenUnitsBack()
        InScratch(Sub(dir)
                      COMMUN.Unit_AutoSave = True
                      COMMUN.OuvreOnglet = 2
                      Dim f As New RTF_Options
                      f.Show()
                      ' row 1 is Dimensions, row 2 Dim Béton; the choices come from ED_UNIT.MLX
                      Dim dimensions As ComboBox = f.cmbLstUnit(1)
                      dimensions.SelectedIndex = dimensions.FindString("cm")
                      Command(f, "xcmd", "VALIDER")
                      Assert.True(File.Exists(dir & "DEFAULT.MLU"))

                      RTF_module.RTF_cvDIM.coef = 0 : RTF_module.RTF_cvDIM.Label = ""
                      RTF_module.RTF_LoadCfg()
                      Assert.Equal(100.0!, RTF_module.RTF_cvDIM.coef)
                      Assert.Equal("cm", RTF_module.RTF_cvDIM.Label)

                      File.Copy(dir & "DEFAULT.MLU", dir & "CHARPENTE.MLU")
                      RTF_module.RTF_cvDIM.coef = 0 : RTF_module.RTF_cvDIM.Label = ""
                      Dim f2 As New RTF_Options
                      f2.Show()
                      Assert.StartsWith("défaut", f2.cmbLstUnit(1).Text)
                      f2.cmb_UnitFile.SelectedIndex = f2.cmb_UnitFile.FindStringExact("CHARPENTE")
                      Assert.Equal("cm", RTF_module.RTF_cvDIM.Label)
                      Assert.StartsWith("cm", f2.cmbLstUnit(1).Text)
                      f2.Close()
                  End Sub)
    End Sub

    ' The CLIENT, EDITION, TITLE and TEXTE sections Cfg_Ed writes are read at the next start.
    <Fact>
    Public Sub PrintSettings_Validate_SectionsAreReadBackAtStart()
        InScratch(Sub(dir)
                      Dim f As New Cfg_Ed
                      f.Show()
                      f.txtCLIENT.Text = "Dupont"
                      f.txtMARG.Text = "25"
                      f.chkEntDATE.CheckState = CheckState.Unchecked
                      f.chkEntTIME.CheckState = CheckState.Checked
                      f.cmbJust.SelectedIndex = 1
                      f.cmbCASSE.SelectedIndex = 2
                      ' "Barré" ticked for the titles in the font dialog
                      CType(f.GetType().GetField("FStrikethru", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Short())(0) = -1
                      Command(f, "valide")

                      COMMUN.client = "" : COMMUN.PageMargeG = 0 : COMMUN.TitleAlign = 0 : COMMUN.titlecasse = 0 : COMMUN.TitleStrikeThru = 0
                      COMMUN.initCMN()
                      Assert.Equal("Dupont", COMMUN.client)
                      Assert.Equal(25S, COMMUN.PageMargeG)
                      Assert.Equal(0S, COMMUN.EntDATe)
                      Assert.Equal(1S, COMMUN.EntTIMe)
                      Assert.Equal(1S, COMMUN.TitleAlign)
                      Assert.Equal(2S, COMMUN.titlecasse)
                      Assert.Equal(-1S, COMMUN.TitleStrikeThru)
                      Assert.Equal("Arial", COMMUN.TitleFontName)
                      Dim f2 As New Cfg_Ed
                      f2.Show()
                      Assert.Equal("25", f2.txtMARG.Text)
                      Assert.Equal(CheckState.Unchecked, f2.chkEntDATE.CheckState)
                      f2.Close()
                  End Sub)
    End Sub

    ' A unit file written by Save_MLU gives every line back to load_MLU, its first (DEN_DEF) too:
    ' the file starts with no byte-order mark that would make the first key unknown.
    <Fact>
    Public Sub UnitFile_SavedThenLoaded_FirstLineIsReadToo()
        InScratch(Sub(dir)
                      RTF_module.RTFdef_cvDEN.Label = "kg/m3"
                      RTF_module.Save_MLU(dir & "A.MLU")
                      RTF_module.RTFdef_cvDEN.Label = ""
                      RTF_module.load_MLU(dir & "A.MLU")
                      Assert.Equal("kg/m3", RTF_module.RTFdef_cvDEN.Label)
                  End Sub)
    End Sub

    ' With no study folder registered, the study folder is the root of the program's drive, a
    ' folder that exists here too (it was "c:\", which Linux does not have).
    <Fact>
    Public Sub StudyFolder_NoneRegistered_FallsBackToAnExistingRoot()
        MainWindow()
        Dim study As String = ""
        COMMUN.KeepFirstExistingFolder(study)
        Assert.True(Directory.Exists(study))
    End Sub
End Class
