
''' <summary>
''' The design tools (BL15, BL16, BL17, BL92, BL93, BL94, the EC3 walls, the section properties),
''' run as a user runs them: the main window's tool commands, the values typed in the forms, the
''' forms' own commands, the file windows answered on screen. Each test works in a study folder of
''' its own and puts back what it changed.
''' </summary>
Public Class ToolTests
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
    ''' <summary>A private field of a form.</summary>
    Private Shared Function Field(ByVal f As Object, ByVal name As String) As Object
        Return f.GetType().GetField(name, Flags).GetValue(f)
    End Function

    ''' <summary>A failure inside a shown form, raised again once the form is closed.</summary>
    Private Shared thrown As Exception

    ''' <summary>What a user does in a shown form; the form is closed afterwards, whatever happens.</summary>
    Private Shared Function Shown(Of T As Form)(ByVal act As Action(Of T)) As Action(Of Form)
        Return Sub(f As Form)
                   If Application.OpenForms.Cast(Of Form)().Any(AddressOf IsMessageBox) Then
                       ' the form is still loading behind a message: back once it is answered
                       Dim later As New Timer With {.Interval = 200}
                       AddHandler later.Tick, Sub()
                                                  later.Stop()
                                                  Shown(act)(f)
                                              End Sub
                       later.Start()
                       Return
                   End If
                   Try
                       act(CType(f, T))
                   Catch ex As Exception
                       thrown = ex
                   Finally
                       If f.Visible Then f.Close()
                   End Try
               End Sub
    End Function

    ''' <summary>
    ''' Runs a command of the main window (f Nothing) or of a form, answering the windows it opens
    ''' (see Program.Answer); a failure in a shown form fails the test.
    ''' </summary>
    Private Shared Sub Run(ByVal f As Form, ByVal c As String, ByVal ParamArray steps As Object())
        Dim t As Timer = Answer(steps)
        thrown = Nothing
        Try
            If f Is Nothing Then MainWindow().tag2cmd(c) Else Xcmd(f, c)
        Finally
            t.Stop()
        End Try
        MainWindow()
        If thrown IsNot Nothing Then Throw New Exception(thrown.Message, thrown)
    End Sub

    ''' <summary>
    ''' Runs test with a new study folder (disc, given without its "\") where the notes are written
    ''' (fic, the current file, names them), then puts both back.
    ''' </summary>
    Private Shared Sub InStudy(ByVal test As Action(Of String))
        MainWindow()
        Dim disc0 As String = disc, fic0 As String = fic
        Dim dir As String = NewFolder("tools")
        disc = dir & "\"
        fic = disc & "outil"
        Try
            test(dir)
        Finally
            disc = disc0
            fic = fic0
        End Try
    End Sub

    ''' <summary>The text of an RTF file, read through a RichTextBox.</summary>
    Private Shared Function NoteText(ByVal f As String) As String
        Using r As New RichTextBox
            r.LoadFile(f.Replace("\", "/"))
            Return r.Text
        End Using
    End Function

    ''' <summary>
    ''' BL15, a plate and its bolts under N, My, Mz: the stress over a 0.4 x 0.3 plate under a
    ''' tension N is N / (0.4 x 0.3) at every bolt; the drawing and the note show it; saved from the
    ''' form and opened again from File>Open with the same values. Too many bolts (20 x 6) are
    ''' listed as an error.
    ''' </summary>
    <Fact>
    Public Sub PlateUnderNMyMzGivesTheBoltStress()
        Dim auto0 As Boolean = OptAffAtt(e_JType.Tool_PlaqNyMxMy).AutoVerif
        InStudy(
            Sub(dir)
                Dim stress As Single, ny As Single, errors As Short = -1
                Dim saved As String = Path.Combine(dir, "plaque.BLF15")
                Try
                    OptAffAtt(e_JType.Tool_PlaqNyMxMy).AutoVerif = True
                    Run(Nothing, "TOOL|PLAQ_NMM", GetType(BL15), Shown(Of BL15)(
                        Sub(b)
                            b.txtLX.Text = valDIM(0.4, False, False)
                            b.txtLZ.Text = valDIM(0.3, False, False)
                            b.txtEff_Ny.Text = valEFP(12, False)
                            stress = tool15.PlatR.MaxTraction
                            ny = tool15.EFF_NY
                            Xcmd(b, "TRACER")
                            Run(b, "EDITER_EDIT.RTF", DialogForm, Shut)
                            Run(b, "SAVE", DialogForm, Typed(saved))
                            b._txtNX_1.Text = "20"
                            b._txtNZ_1.Text = "6"
                            errors = tool15.nberr
                            b._txtNX_1.Text = "4"
                            b._txtNZ_1.Text = "2"
                        End Sub))
                    Assert.True(ny > 0, "no tension read")
                    Assert.Equal(ny / (0.4! * 0.3!), stress, 2)
                    Assert.Equal(1S, errors)
                    Assert.NotNull(MainWindow().GRAPH.BackgroundImage)
                    Assert.Contains("contrainte maxi traction", NoteText(RTFoutputFILE))
                    tool15.EFF_NY = 0
                    Dim lx As String = ""
                    Run(Nothing, "OUVRE.BLF15", DialogForm, Typed(saved), GetType(BL15), Shown(Of BL15)(Sub(b) lx = b.txtLX.Text))
                    Assert.Equal(ny, tool15.EFF_NY)
                    Assert.Equal(valDIM(0.4, False, False), lx)
                Finally
                    OptAffAtt(e_JType.Tool_PlaqNyMxMy).AutoVerif = auto0
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' BL16, bolt groups in shear: 8 bolts round the origin under Tx share it, Tx / 8 each; the
    ''' bolt and rod checks open with that shear; three groups saved from the form come back from
    ''' File>Open with the same bolts; drawn, plotted and noted.
    ''' </summary>
    <Fact>
    Public Sub BoltGroupsInShearShareTheForce()
        Dim auto0 As Boolean = OptAffAtt(e_JType.Tool_GrpBou_Cis).AutoVerif
        InStudy(
            Sub(dir)
                Dim tMax As Single, tx As Single, boltV As String = "", rodV As String = "", nb As Short
                Dim saved As String = Path.Combine(dir, "groupes.BLF16")
                Try
                    OptAffAtt(e_JType.Tool_GrpBou_Cis).AutoVerif = True
                    Run(Nothing, "TOOL|GRPBOU_CIS", GetType(BL16), Shown(Of BL16)(
                        Sub(b)
                            b.cmbBOU_nbgrp.SelectedIndex = 0
                            b._txt_X_1.Text = valDIM(0, False, False)
                            b._txt_Z_1.Text = valDIM(0, False, False)
                            b._cmbAlignX_1.SelectedIndex = 1
                            b._cmbAlignZ_1.SelectedIndex = 1
                            b._txtNX_1.Text = "4"
                            b._txtNZ_1.Text = "2"
                            b.txtEFF_My.Text = valMOM(0, False)
                            b.txtEFF_Tz.Text = valEFP(0, False)
                            b.txtEff_Tx.Text = valEFP(80, False)
                            tMax = tool16.GrpBou_Cis_Result.tMAX
                            tx = tool16.effTX
                            Run(b, "VERIF_BOU", GetType(BL93_VerifBOU), Shown(Of BL93_VerifBOU)(Sub(v) boltV = v.txtV.Text))
                            Run(b, "VERIF_TIG", GetType(BL95_VerifTIG), Shown(Of BL95_VerifTIG)(Sub(v) rodV = v.txtV.Text))
                            Xcmd(b, "TRACER")
                            Run(b, "EDITER_EDIT.RTF", DialogForm, Shut)
                            b.cmbBOU_nbgrp.SelectedIndex = 2
                            b._txt_X_3.Text = valDIM(0.5, False, False)
                            b._txtNX_3.Text = "1"
                            b._txtNZ_3.Text = "3"
                            nb = tool16.PlatD.Nb
                            Run(b, "SAVE", DialogForm, Typed(saved))
                        End Sub))
                    Assert.True(tx > 0, "no shear read")
                    Assert.Equal(tx / 8, tMax, 3)
                    Assert.Equal(valEFP(tMax, False), boltV)
                    Assert.Equal(valEFP(tMax, False), rodV)
                    Assert.Contains("cisaillement maximum", NoteText(RTFoutputFILE))
                    Assert.True(nb > 8, "no bolt of groups 2 and 3")
                    tool16.GRP(3) = New t16_grp
                    Run(Nothing, "OUVRE.BLF16", DialogForm, Typed(saved), GetType(BL16), Shown(Of BL16)(Sub(b) Return))
                    Assert.Equal(nb, tool16.PlatD.Nb)
                Finally
                    OptAffAtt(e_JType.Tool_GrpBou_Cis).AutoVerif = auto0
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' BL17, a welded plate girder (flanges 300 x 20 over 200 x 20, web 600 x 8): its centroid lies
    ''' at the areas' mean height, turned upside down it lies as far from the top; the note and the
    ''' section's picture follow each change; saved and opened again from the form. A web of no
    ''' thickness is taken as 6 mm.
    ''' </summary>
    <Fact>
    Public Sub PlateGirderGivesItsCentroidAndTurns()
        InStudy(
            Sub(dir)
                Dim below As Single, turned As Single, note As String = "", tw As Single, bsup As String = ""
                Dim saved As String = Path.Combine(dir, "prs.BLF17")
                Run(Nothing, "EC3.CAR.PRS", GetType(BL17), Shown(Of BL17)(
                    Sub(b)
                        b.txtSOUD.Text = valDIM(0, True, False)
                        b.txtV_ED.Text = valEFP(0, False)
                        b.txtBsup.Text = valDIM(0.3, False, False)
                        b.txtTFsup.Text = valDIM(0.02, False, False)
                        b.txtHW.Text = valDIM(0.6, False, False)
                        b.txtBinf.Text = valDIM(0.2, False, False)
                        b.txtTFinf.Text = valDIM(0.02, False, False)
                        b.txtTW.Text = valDIM(0, True, False)
                        tw = T17.tw
                        b.txtTW.Text = valDIM(0.008, True, False)
                        below = CSng(Field(b, "yCDGinf"))
                        note = b.ED_rtf.Text
                        Assert.NotNull(b.imgSEC.Image)
                        Run(b, "ENREG_SOUS", DialogForm, Typed(saved))
                        Xcmd(b, "TOURNER")
                        turned = CSng(Field(b, "yCDGinf"))
                        Run(b, "OUVRIR", DialogForm, Typed(saved))
                        bsup = b.txtBsup.Text
                    End Sub))
                Assert.Equal(0.006!, tw)
                Assert.Equal((0.006! * 0.63! + 0.0048! * 0.32! + 0.004! * 0.01!) / 0.0148!, below, 4)
                Assert.Equal(0.64! - below, turned, 4)
                Assert.Contains("distance CDG /dessous", note)
                Assert.Equal(valDIM(0.3, False, False), bsup)
            End Sub)
    End Sub

    ''' <summary>
    ''' BL92, a plate on three edges under a point load: the limit moment a user reads is
    ''' 1.185 fy t² / 6 of the plate's steel and thickness; P/m is read from the chart chosen in
    ''' SYSTEM.BLX (a/c = 3, b/c = 2), larger with three fixed edges than with three simply supported
    ''' ones, and the admissible load is P/m times m; the note is written. A plate narrower than the
    ''' charts is out of their limits, and a load farther than the plate is wide is refused.
    ''' </summary>
    <Fact>
    Public Sub PlateOnThreeEdgesGivesItsLimitMoment()
        InStudy(
            Sub(dir)
                Dim m As String = "", fy As Single, refused As String = "", cleared As String = "x"
                Dim pm1 As String = "", fmax As String = "", pm4 As String = "", outside As String = ""
                Messages.Clear()
                Run(Nothing, "TOOL|PLAQ_EFP", GetType(BL92_PLAQ_EFP), Shown(Of BL92_PLAQ_EFP)(
                    Sub(b)
                        b.cmbABAQ.SelectedIndex = 0
                        b.cmbCoefAdapt.SelectedIndex = 1
                        b.txt2A.Text = valDIM(0.6, False, False)
                        b.txtB.Text = valDIM(0.2, False, False)
                        b.txtC.Text = valDIM(0.1, False, False)
                        b.txtTP.Text = valDIM(0.012, False, False)
                        m = b.txtM.Text
                        pm1 = b.txtPM.Text
                        fmax = b.txtPMAX.Text
                        fy = Materiau(CMB_ItemData(b.cmbMAT)).fy
                        b.cmbABAQ.SelectedIndex = 3
                        pm4 = b.txtPM.Text
                        Run(b, "EDITER", DialogForm, Shut)
                        b.txt2A.Text = valDIM(0.01, False, False)
                        outside = b.msg.Text
                        b.txtC.Text = valDIM(0.3, False, False)
                        refused = b.msg.Text
                        cleared = b.txtM.Text
                    End Sub))
                Assert.Equal(valEFP(1.185! * fy * 0.012! ^ 2 / 6, False), m)
                Assert.Equal(7.087!, CSng(pm1), 2)
                Assert.Equal(10.488!, CSng(pm4), 2)
                Assert.InRange(Val(fmax) / (CSng(pm1) * Val(m)), 0.995, 1.005)
                Assert.DoesNotContain(Messages, Function(t) t.Contains("introuvable"))
                Dim note As String = NoteText(RTFoutputFILE)
                Assert.Contains("Largueur plaque", note)
                Assert.Contains(CStr(10.488!), note)
                Assert.Equal("hors limite", outside)
                Assert.Equal("d doit être > ou = à c", refused)
                Assert.Equal("", cleared)
            End Sub)
    End Sub

    ''' <summary>
    ''' BL93, one bolt: a shear shared by two planes works the bolt half as hard as on one; saved
    ''' and opened again from the form; the note is written. A friction coefficient of 0 is listed
    ''' as an error and taken as 0.3.
    ''' </summary>
    <Fact>
    Public Sub BoltCheckGivesItsRatio()
        InStudy(
            Sub(dir)
                Dim one, two, noFriction As Single, errors As Short, v As String = ""
                Dim saved As String = Path.Combine(dir, "boulon.BLF93")
                Run(Nothing, "TOOL|BOU_VERIF", GetType(BL93_VerifBOU), Shown(Of BL93_VerifBOU)(
                    Sub(b)
                        b.cmbCALCUL.SelectedIndex = 0
                        b.txtN.Text = valEFP(0, False)
                        b.txtNUF.Text = "0.3"
                        b.cmbNbPlanCIS.SelectedIndex = 0
                        b.txtV.Text = valEFP(1, False)
                        one = CType(Field(b, "vbou"), mdl_verifBOU.t_verifBOU).tx
                        b.cmbNbPlanCIS.SelectedIndex = 1
                        two = CType(Field(b, "vbou"), mdl_verifBOU.t_verifBOU).tx
                        Run(b, "ENREG_SOUS", DialogForm, Typed(saved))
                        b.txtNUF.Text = "0"
                        noFriction = CType(Field(b, "vbou"), mdl_verifBOU.t_verifBOU).tx
                        errors = CType(Field(b, "vbou"), mdl_verifBOU.t_verifBOU).nberr
                        b.txtV.Text = valEFP(5, False)
                        Run(b, "OUVRIR", DialogForm, Typed(saved))
                        v = b.txtV.Text
                        b.txtNUF.Text = "0.3"
                    End Sub))
                Assert.True(one > 0, "no ratio")
                Assert.Equal(one / 2, two, 5)
                Assert.Equal(two, noFriction, 5)
                Assert.Equal(1S, errors)
                Assert.Equal(valEFP(1, False), v)
                Assert.Contains("Taux de travail", NoteText(Path.Combine(dir, "CalculBoulon.RTF")))
            End Sub)
    End Sub

    ''' <summary>
    ''' BL94, a plate under pressure: the elastic moment a user reads is 1.185 fy t² / 6; the
    ''' pressure it bears follows the plate's sides; the note is written. A plate with no thickness
    ''' is shown past its stress limit.
    ''' </summary>
    <Fact>
    Public Sub PlateUnderPressureGivesItsMoment()
        InStudy(
            Sub(dir)
                Dim mMax As String = "", fy As Single, pMax As String = "", refused As Boolean
                Run(Nothing, "TOOL|PLAQ_PRS", GetType(BL94_PLAQ_PRS), Shown(Of BL94_PLAQ_PRS)(
                    Sub(b)
                        b.chk_ksi.CheckState = CheckState.Checked
                        b.cmbCALCUL.SelectedIndex = BL94_PLAQ_PRS.e_PressureOnPlate_ModeCalcul.calcul_Pmax
                        b.txtA.Text = valDIM(0.5, False, False)
                        b.txtB.Text = valDIM(0.3, False, False)
                        b.txtT.Text = valDIM(0.01, False, False)
                        b.txtPRS.Text = valPRS(10)
                        mMax = b.txtMmax.Text
                        pMax = b.txtPMAX.Text
                        fy = Materiau(CMB_ItemData(b.cmbMAT)).fy
                        Run(b, "EDITER", DialogForm, Shut)
                        b.cmbCALCUL.SelectedIndex = BL94_PLAQ_PRS.e_PressureOnPlate_ModeCalcul.calcul_sigma
                        b.txtT.Text = valDIM(0, False, False)
                        refused = b.msg.Visible AndAlso b.msg.Text.StartsWith("contrainte>")
                    End Sub))
                Assert.Equal(valEFP(1.185! * fy * 0.01! ^ 2 / 6), mMax)
                Assert.NotEqual("", pMax)
                Assert.Contains("pression", NoteText(RTFoutputFILE).ToLower())
                Assert.True(refused, "no stress limit shown")
            End Sub)
    End Sub

    ''' <summary>Selects a steel by its name in a material list.</summary>
    Private Shared Sub Steel(ByVal cmb As ComboBox, ByVal name As String)
        cmb.SelectedIndex = cmb.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString().Trim() = name)
    End Sub

    ''' <summary>
    ''' An EC3 wall tool run on 240 mm of S235 fully compressed, with or without EN 10025: the note
    ''' it shows for each thickness, then the yield strength it shows last; the steel and the
    ''' standard are put back.
    ''' </summary>
    Private Shared Function WallNotes(ByVal command As String, ByVal form As Type, ByVal en10025 As Boolean, ByVal ParamArray thicknesses As Single()) As List(Of String)
        Dim notes As New List(Of String)
        Dim en0 As Boolean = EC3outils_EN10025, numat0 As Short = EC3outils_numat
        Run(Nothing, command, form, Shown(Of Form)(
            Sub(f)
                Dim b As Object = f
                b.imgcmb_Statut.SelectedItem = b.imgcmb_Statut.ComboItems.Item("STATUT_1")
                Steel(b.cmbACIER, "S235")
                b.chkEN10025.CheckState = If(en10025, CheckState.Checked, CheckState.Unchecked)
                b.txtC.Text = valDIM(0.24, False, False)
                For Each t As Single In thicknesses
                    b.txtT.Text = valDIM(t, False, False)
                    notes.Add(b.ED_rtf.Text)
                Next
                notes.Add(b.lblFYen10025.Text)
                b.chkEN10025.CheckState = If(en0, CheckState.Checked, CheckState.Unchecked)
                Cmb_ListIndex_ItemData(b.cmbACIER, numat0)
            End Sub))
        Return notes
    End Function

    ''' <summary>
    ''' The EC3 outstand wall: 16 mm thick it is of class 4 with an effective width; one of no
    ''' thickness is taken as 16 mm; 30 mm thick it is of class 1, with the yield strength EN 10025
    ''' gives that thickness; the note is written.
    ''' </summary>
    <Fact>
    Public Sub OutstandWallGivesItsClass()
        InStudy(
            Sub(dir)
                Dim notes = WallNotes("EC3.PAROI_CONSOLE", GetType(BL_EC3_Paroi_Console), True, 0.016!, 0, 0.03!)
                Assert.Contains("classe=4", notes(0))
                Assert.Contains("largeur efficace", notes(0))
                Assert.Equal(notes(0), notes(1))
                Assert.Contains("classe=1", notes(2))
                Assert.EndsWith("=" & Format_PRS(EC3_FyT(NuMaterio("S235"), 0.03!)), notes(3))
                ' S235 from 16 to 40 mm thick: 225 N/mm2 in the band file
                Assert.Equal(225 / 9.81 * 1000, EC3_FyT(NuMaterio("S235"), 0.03!), 0)
                Assert.True(File.Exists(Path.Combine(dir, "EC3TOOLS_ParoiConsole.RTF")))
            End Sub)
    End Sub

    ''' <summary>
    ''' The EC3 internal wall: 16 mm thick it is of class 1, 5 mm thick of class 4 with its
    ''' effective width; the note is written.
    ''' </summary>
    <Fact>
    Public Sub InternalWallGivesItsClass()
        InStudy(
            Sub(dir)
                Dim notes = WallNotes("EC3.PAROI_INTERIEURE", GetType(BL_EC3_Paroi_Intérieure), False, 0.016!, 0.005!)
                Assert.Contains("classe=1", notes(0))
                Assert.Contains("classe=4", notes(1))
                Assert.Contains("efficace", notes(1))
                Assert.True(File.Exists(Path.Combine(dir, "EC3TOOLS_ParoiIntérieure.RTF")))
            End Sub)
    End Sub

    ''' <summary>
    ''' The section properties: the profile filter keeps the IPE from 200 to 300 mm high; an IPE 300
    ''' of S235 resists in compression its area times fy, in the RTF note; the steel chosen is kept
    ''' for the next time.
    ''' </summary>
    <Fact>
    Public Sub SectionPropertiesGiveTheResistance()
        InStudy(
            Sub(dir)
                Dim numat0 As Short = GCfgInt(Prog, "EC3.CAR.SEC_NUMAT", nuMatAcier), filter0 As Boolean = PRFftr_on, mouse0 As CONSTANT.e_MouseButton = DerButtonMouse
                Dim heights As New List(Of Single), note As String = "", chosen As Short
                Try
                    Run(Nothing, "EC3.CAR.SEC", GetType(SECTION), Shown(Of SECTION)(
                        Sub(b)
                            b.cmb_SectionType.SelectedIndex = b.cmb_SectionType.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString().StartsWith("Profilés"))
                            b.cmbGAM.SelectedIndex = b.cmbGAM.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString().StartsWith("IPE"))
                            Answer(GetType(PRF_filter), Shown(Of PRF_filter)(
                                Sub(p)
                                    p.chk_PRFFTR_ON.CheckState = CheckState.Checked
                                    p.cmb_HT(1).SelectedIndex = 2
                                    p.txt_HT1(1).Text = valDIM(0.2, False, False)
                                    p.txt_HT2(1).Text = valDIM(0.3, False, False)
                                    Xcmd(p, "VALIDER")
                                End Sub))
                            DerButtonMouse = e_MouseButton.LEFT
                            b.GetType().GetMethod("imgFILTER_Click", Flags).Invoke(b, {b.imgFILTER, EventArgs.Empty})
                            heights.AddRange(b.cmbREF.Items.Cast(Of Object)().Select(Function(o) CSng(Val(o.ToString()))))
                            b.cmbREF.SelectedIndex = heights.IndexOf(300)
                            Steel(b.cmbACIER, "S235")
                            chosen = b.numat
                            b.cmbFORMATnoteEC3.SelectedIndex = 1
                            note = b.ED_rtf.Text
                            b.cmbFORMATnoteEC3.SelectedIndex = 0
                            Xcmd(b, "VALIDER")
                        End Sub))
                    Assert.Equal({200.0!, 240.0!, 270.0!, 300.0!}, heights)
                    Assert.Equal(0.3!, section_tmp.pro.h, 3)
                    Assert.Contains("=" & Format_EFP(section_tmp.car.a * Materiau(NuMaterio("S235")).fy / gamma_M0, False, e_ZeroMode.formated), note)
                    Assert.Equal(NuMaterio("S235"), chosen)
                    Assert.Equal(chosen, GCfgInt(Prog, "EC3.CAR.SEC_NUMAT", 0))
                Finally
                    PRFftr_on = filter0
                    DerButtonMouse = mouse0
                    PRFftr_on_wcfg()
                    wcfgInt(Prog, "EC3.CAR.SEC_NUMAT", numat0)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' BL94, the plate supported on its four edges (the first support case), the only one with an
    ''' overhang c: an overhang widens the loaded area, so the force the plate bears grows; the
    ''' support case is put back.
    ''' </summary>
    <Fact>
    Public Sub PlateWithOverhangBearsMore()
        InStudy(
            Sub(dir)
                Dim without As String = "", withC As String = ""
                Run(Nothing, "TOOL|PLAQ_PRS", GetType(BL94_PLAQ_PRS), Shown(Of BL94_PLAQ_PRS)(
                    Sub(b)
                        Dim case0 As MSComctlLib.ComboItem = b.imgcmb.SelectedItem
                        b.imgcmb.SelectedItem = b.imgcmb.ComboItems(1)
                        b.cmbCALCUL.SelectedIndex = BL94_PLAQ_PRS.e_PressureOnPlate_ModeCalcul.calcul_Pmax
                        b.txtA.Text = valDIM(0.3, False, False)
                        b.txtB.Text = valDIM(0.3, False, False)
                        b.txtT.Text = valDIM(0.02, False, False)
                        b.txtC.Text = valDIM(0, False, False)
                        without = b.txtFmax.Text
                        b.txtC.Text = valDIM(0.1, False, False)
                        withC = b.txtFmax.Text
                        b.imgcmb.SelectedItem = case0
                        b.txtC.Text = ""
                    End Sub))
                Assert.NotEqual("", without)
                Assert.NotEqual(without, withC)
            End Sub)
    End Sub

    ''' <summary>
    ''' BL15 and BL16: a letter typed in a bolt count box leaves the form open with the count it had.
    ''' </summary>
    <Fact>
    Public Sub BoltCountBoxesKeepTheirCountOnALetter()
        InStudy(
            Sub(dir)
                Dim counts As New List(Of Decimal)
                Run(Nothing, "TOOL|PLAQ_NMM", GetType(BL15), Shown(Of BL15)(
                    Sub(b)
                        b._txtNX_1.Text = "4"
                        b._txtNX_1.Text = "x"
                        counts.Add(b._upd_txtNX_1.Value)
                        b._txtNX_1.Text = "4"
                    End Sub))
                Run(Nothing, "TOOL|GRPBOU_CIS", GetType(BL16), Shown(Of BL16)(
                    Sub(b)
                        b._txtNX_1.Text = "4"
                        b._txtNX_1.Text = "x"
                        counts.Add(b._upd_txtNX_1.Value)
                        b._txtNX_1.Text = "4"
                    End Sub))
                Assert.Equal({4D, 4D}, counts)
            End Sub)
    End Sub

    ''' <summary>
    ''' BL17: a shear up to half the web's plastic shear resistance leaves the web's yield strength
    ''' whole; 10 t on a 600 x 8 web is well under half of that resistance.
    ''' </summary>
    <Fact>
    Public Sub PlateGirderWebKeepsItsStrengthUnderModerateShear()
        InStudy(
            Sub(dir)
                Dim fy0 As Single, fy As Single
                Run(Nothing, "EC3.CAR.PRS", GetType(BL17), Shown(Of BL17)(
                    Sub(b)
                        b.txtHW.Text = valDIM(0.6, False, False)
                        b.txtTW.Text = valDIM(0.008, True, False)
                        b.txtV_ED.Text = valEFP(0, False)
                        fy0 = T17.fyAME
                        b.txtV_ED.Text = valEFP(10, False)
                        fy = T17.fyAME
                        b.txtV_ED.Text = valEFP(0, False)
                    End Sub))
                Assert.True(fy0 > 0, "no web strength")
                Assert.Equal(fy0, fy)
            End Sub)
    End Sub
End Class
