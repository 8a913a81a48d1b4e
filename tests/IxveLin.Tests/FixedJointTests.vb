
''' <summary>
''' The fixed joints: the bolted moment end plate between two beams (BL07) and the moment joint of
''' a beam on a column (BL01). The end plate takes two load cases in the forces window, computes,
''' writes its note and comes back the same from its file; the moment joint is drawn, its end
''' plate window keeps each value within its bounds, and its file reopens.
''' </summary>
Public Class FixedJointTests

    ''' <summary>
    ''' A new end plate joint: two load cases give a ratio, the next right beam section and the
    ''' bolt diameter the pre-sizing picks change it, the note lists the loads; saved with a
    ''' combination file of the study folder (its name in lower case), it reopens with the same
    ''' combinations and ratio.
    ''' </summary>
    <Fact>
    Public Sub MomentEndPlateComputesFromItsLoadsAndReopensWithItsCombinations()
        Dim ratio, sized, reopened As Single, h As Single, note As String = "", combis As Integer
        Dim nbFic As Short = CmbAuto_Module.nbFicCmbAuto, fic1 As String = CmbAuto_Module.FicCmbAuto(1)
        Dim editor As String = COMMUN.RTF_Editor
        Study(Sub(w)
                  COMMUN.RTF_Editor = "/bin/true"
                  Dim cba As String = COMMUN.disc & "combis.cba"
                  File.Copy((dprg & fic1).Replace("\", "/"), cba.Replace("\", "/"))
                  CmbAuto_Module.nbFicCmbAuto = 1 : CmbAuto_Module.FicCmbAuto(1) = cba
                  CmbAuto_Module.CmbAuto_Charger()
                  combis = CmbAuto_Module.nbCmbAuto
                  Answer(GetType(BL07), Guarded(Sub(f)
                                                    Xcmd(f, "EFFORTS")
                                                    Xcmd(f, "APPLIQUER")
                                                    ratio = BL07_Module_EncPouPou.a07_VAL.txtrv
                                                    Xcmd(f, "POUDSEC_SUIV")
                                                    Xcmd(f, "PREDIM_DIABOU")
                                                    sized = BL07_Module_EncPouPou.a07_VAL.txtrv
                                                    h = BL07_Module_EncPouPou.a07_BAR.PouD.sec.pro.h
                                                    Xcmd(f, "EDITER_EDIT.RTF")
                                                    note = File.ReadAllText(RTF_module.RTFoutputFILE)
                                                    Xcmd(f, "ENREG")
                                                    Xcmd(f, "VALIDER")
                                                End Sub),
                         GetType(XX_AJ_XCAS), Guarded(AddressOf PermanentAndLiveCases),
                         GetType(BL_CHA2), Loads({"2", "1", "-3"}, {"-1", "-2", "5"}))
                  w.tag2cmd("BL07.NOUVEAU.DEFAUT")
                  CmbAuto_Module.FicCmbAuto(1) = fic1 : CmbAuto_Module.CmbAuto_Charger()
                  Reopen(w, GetType(BL07), ".BLF07", Sub(f) reopened = BL07_Module_EncPouPou.a07_VAL.txtrv)
                  Assert.Equal(cba, CmbAuto_Module.FicCmbAuto(1))
                  Assert.Equal(combis, CmbAuto_Module.nbCmbAuto)
              End Sub, Sub()
                           COMMUN.RTF_Editor = editor
                           CmbAuto_Module.nbFicCmbAuto = nbFic : CmbAuto_Module.FicCmbAuto(1) = fic1
                           CmbAuto_Module.CmbAuto_Charger()
                       End Sub)
        Assert.True(ratio > 0, "the loads gave no ratio")
        Assert.True(h > 0.3!, "the next section is not deeper than the IPE 300: " & h)
        Assert.InRange(sized, 0.01!, 1.0!)
        Assert.NotEqual(ratio, sized)
        Assert.Equal(sized, reopened, 4)
        Assert.Contains("Chargements", note)
    End Sub

    ''' <summary>
    ''' The bolt wizard adds a row under the beam 40 mm below its flange, past the plate's edge
    ''' (15 mm): the joint gets a second group and the check reports the bolt outside the plate.
    ''' </summary>
    <Fact>
    Public Sub BoltWizardRowBelowThePlateIsReported()
        Dim groups As Short, errors As String = ""
        Study(Sub(w)
                  Answer(GetType(BL07), Guarded(Sub(f)
                                                    Xcmd(f, "WIZ.ADD_BOLT")
                                                    Xcmd(f, "APPLIQUER")
                                                    groups = BL07_Module_EncPouPou.a07_VAL.NbGrpBou
                                                    For k = 1 To BL07_Module_EncPouPou.a07_VAL.nberr
                                                        errors &= BL07_Module_EncPouPou.a07_VAL.lsterr(k) & vbLf
                                                    Next
                                                End Sub),
                         GetType(BL07_BoltWizard), Guarded(Sub(f)
                                                               Control(Of ComboBox)(f, "cmbBoltType").SelectedIndex = e_BoltWizard_Mode.BoltGroup_underBeam
                                                               Control(Of TextBox)(f, "txtDistance").Text = "0.04"
                                                               Xcmd(f, "VALIDER")
                                                           End Sub))
                  w.tag2cmd("BL07.NOUVEAU.DEFAUT")
              End Sub)
        Assert.Equal(2S, groups)
        Assert.Contains("hors platine", errors)
    End Sub

    ''' <summary>
    ''' Display options: the plate view's bolt anchor points, set in BL07's display window, are
    ''' saved in the joint's .BLG07 and come back into the plate view when it reopens. Print
    ''' options: the welds ticked or unticked in BL07's print window add or remove their chapter.
    ''' </summary>
    <Fact>
    Public Sub MomentEndPlateOptionsAreSavedAndApplied()
        Dim bou As Boolean = BL07_Module_EncPouPou.A07_AffPA(1).bou, wld As Boolean = BL07_Module_EncPouPou.ED07_WLD
        Dim editor As String = COMMUN.RTF_Editor
        Dim before As String = "", after As String = ""
        Study(Sub(w)
                  COMMUN.RTF_Editor = "/bin/true"
                  Answer(GetType(BL07), Guarded(Sub(f)
                                                    Xcmd(f, "EDITER_EDIT.RTF")
                                                    before = File.ReadAllText(RTF_module.RTFoutputFILE).ToUpper()
                                                    Xcmd(f, "AFFICHER_OPT2")
                                                    Xcmd(f, "EDITER_OPT2")
                                                    Xcmd(f, "EDITER_EDIT.RTF")
                                                    after = File.ReadAllText(RTF_module.RTFoutputFILE).ToUpper()
                                                    Xcmd(f, "ENREG")
                                                    Xcmd(f, "VALIDER")
                                                End Sub),
                         GetType(BL07_OptAff), Guarded(Sub(f)
                                                           Control(Of CheckBox)(f, "_chk_PA_Bou_1").Checked = Not bou
                                                           Xcmd(f, "VALIDER")
                                                       End Sub),
                         GetType(BL07_Impr), Guarded(Sub(f)
                                                         Control(Of CheckBox)(f, "chg_WLD").Checked = Not wld
                                                         Xcmd(f, "VALIDER", "cmd")
                                                     End Sub))
                  w.tag2cmd("BL07.NOUVEAU.DEFAUT")
                  BL07_Module_EncPouPou.A07_AffPA(1).bou = bou
                  Reopen(w, GetType(BL07), ".BLF07", Sub(f) Assert.Equal(Not bou, BL07_Module_EncPouPou.A07_AffPA(1).bou))
              End Sub, Sub()
                           COMMUN.RTF_Editor = editor
                           BL07_Module_EncPouPou.A07_AffPA(1).bou = bou : BL07_Module_EncPouPou.ED07_WLD = wld
                       End Sub)
        Assert.Equal(wld, before.Contains("SOUDURES"))
        Assert.Equal(Not wld, after.Contains("SOUDURES"))
    End Sub

    ''' <summary>
    ''' The end plate's plate view, put right or left of the elevation, widens the drawing's
    ''' limits by the same room on either side.
    ''' </summary>
    <Fact>
    Public Sub MomentEndPlateViewTakesTheSameRoomLeftAsRight()
        Dim pos As Short = OptAffAtt(e_JType.Enc_PouPou).VPLA_Pos
        Dim xMin(2), xMax(2), y1, y2 As Single
        Study(Sub(w)
                  Answer(GetType(BL07), Guarded(Sub(f)
                                                    For p As Short = -1 To 1
                                                        OptAffAtt(e_JType.Enc_PouPou).VPLA_Pos = p
                                                        Xcmd(f, "APPLIQUER")
                                                        BL_GRAPH.LimStr(xMin(p + 1), xMax(p + 1), y1, y2)
                                                    Next
                                                End Sub))
                  w.tag2cmd("BL07.NOUVEAU.DEFAUT")
              End Sub, Sub() OptAffAtt(e_JType.Enc_PouPou).VPLA_Pos = pos)
        Assert.True(xMax(2) > xMax(1), "no plate view on the right")
        Assert.Equal(xMax(2) - xMax(1), xMin(1) - xMin(0), 4)
    End Sub

    ''' <summary>
    ''' A new beam-on-column joint is drawn; its beam window validated untouched keeps the beam;
    ''' the end plate window that the calculation opens (after BLcalcul's licence re-check, which
    ''' refuses here, so the side is set up as BL1_TestCalcul_PouD_Pot does) predimensions the
    ''' plate and brings a height typed below its minimum back to it; the note names the profiles
    ''' and the joint reopens from its file.
    ''' </summary>
    <Fact>
    Public Sub BeamOnColumnIsDrawnItsPlateKeptInItsBoundsAndReopens()
        Dim editor As String = COMMUN.RTF_Editor
        Study(Sub(w)
                  COMMUN.RTF_Editor = "/bin/true"
                  w.GRAPH.BackgroundImage = Nothing
                  w.tag2cmd("ENC_POUPOT")
                  Assert.NotNull(w.GRAPH.BackgroundImage)
                  Dim beam As String = BL01_module.tdgam & BL01_module.tdref & " " & BL01_module.trad.h & " " & BL01_module.angD
                  Answer(GetType(BL_TRA), Guarded(Sub(t) Xcmd(t, "VAL", "cmd")))
                  w.tag2cmd("DON.TRD.GEO")
                  Assert.Equal(beam, BL01_module.tdgam & BL01_module.tdref & " " & BL01_module.trad.h & " " & BL01_module.angD)

                  Dim ok As Boolean
                  BOLERO1.tra = "D" : BOLERO1.trax = BL01_module.trad : BOLERO1.renx = BL01_module.Rend
                  BOLERO1.ang = BL01_module.angD : BOLERO1.plx = BL01_module.Pld
                  METAL.LireFicBou(METAL.ficbou, False)
                  BL01_module.BL1_test2(ok)
                  Assert.True(ok)
                  Dim f As New BL_ASS
                  BL01_module.Encas_Main_Form = f
                  Try
                      f.Show(w)
                      Dim hMin As Single = Val(Control(Of Label)(f, "lblHPLmini").Text)
                      Assert.True(hMin >= BL01_module.trad.h, "plate lower than the beam: " & hMin)
                      Assert.Equal(hMin, BL01_module.Pld.h)
                      Control(Of TextBox)(f, "txtHPL").Text = "100"
                      Xcmd(f, Nothing, "Lire")
                      Assert.Equal(CStr(hMin), Control(Of TextBox)(f, "txtHPL").Text)
                      Assert.Equal(hMin, BL01_module.Pld.h)
                  Finally
                      f.Close()
                  End Try

                  w.tag2cmd("EDITER_EDIT.RTF")
                  Assert.Contains("IPE240", File.ReadAllText(RTF_module.RTFoutputFILE))
                  w.tag2cmd("ENREG")
                  Dim saved As String = COMMUN.fic
                  Assert.True(saved.EndsWith(".BLF01"), saved)
                  BL01_module.trad.h = 0
                  w.tag2cmd("DER.ATT")
                  Assert.Equal(240.0!, BL01_module.trad.h)
                  Assert.Equal(BL01_module.e_typ_enc1.POUPOT, BL01_module.typ_enc1)
              End Sub, Sub() COMMUN.RTF_Editor = editor)
    End Sub

    ''' <summary>
    ''' A beam-on-column joint computed by CALCUL.D, behind the licence re-check as after a check
    ''' that passed: its ratio follows the loads of its right beam, twice the loads twice the ratio.
    ''' </summary>
    <Fact>
    Public Sub BeamOnColumnRatioFollowsItsLoads()
        Dim ratios As New List(Of Single)
        Study(Sub(w)
                  w.tag2cmd("ENC_POUPOT")
                  For Each row As String() In {New String() {"-2", "3", "5"}, New String() {"-4", "6", "10"}}
                      Run("DON.TRD.CHA", GetType(BL_CHA2), Guarded(Sub(f)
                                                                     If CMN_CM.nbcas = 0 Then Xcmd(f, "AJOUT.XCAS")
                                                                     Loads(row)(f)
                                                                 End Sub),
                          GetType(XX_AJ_XCAS), Guarded(AddressOf PermanentAndLiveCases))
                      HASP_Module.LastTime_testHASP = DateAndTime.Timer
                      w.tag2cmd("CALCUL.D")
                      ratios.Add(BOLERO1.txtrvmax)
                  Next
              End Sub)
        Assert.True(ratios(0) > 0, "the loads gave no ratio")
        Assert.Equal(2 * ratios(0), ratios(1), 3)
    End Sub

    ''' <summary>
    ''' The end plate's web weld throat, typed apart from its flange weld throat, is saved and
    ''' comes back as typed when the joint reopens.
    ''' </summary>
    <Fact>
    Public Sub MomentEndPlateKeepsItsWebWeldThroat()
        Dim reopened As Single
        Study(Sub(w)
                  Answer(GetType(BL07), Guarded(Sub(f)
                                                    Control(Of TextBox)(f, "_txtWLDw_a_0").Text = "-0.5"
                                                    Xcmd(f, "ENREG")
                                                    Xcmd(f, "VALIDER")
                                                End Sub))
                  w.tag2cmd("BL07.NOUVEAU.DEFAUT")
                  Reopen(w, GetType(BL07), ".BLF07", Sub(f)
                                                        Xcmd(f, "APPLIQUER")
                                                        reopened = BL07_Module_EncPouPou.a07_VAL.PLaD.WLDw_a
                                                    End Sub)
              End Sub)
        Assert.Equal(-0.5!, reopened)
    End Sub

    ''' <summary>A bolt spacing typed as count x distance ("3x70") is three spacings, as "3*70" is.</summary>
    <Fact>
    Public Sub BoltSpacingTypedWithAnXCountsItsBolts()
        Dim entries, count As Short
        Study(Sub(w)
                  Answer(GetType(BL07), Guarded(Sub(f)
                                                    Xcmd(f, "BOU_MODIFIER")
                                                    Control(Of TextBox)(f, "txtBOU_LST").Text = "3x70"
                                                    Xcmd(f, "BOU_VALIDER")
                                                    Xcmd(f, "APPLIQUER")
                                                    entries = BL07_Module_EncPouPou.a07_VAL.GrpBou(1).nLstE
                                                    count = BL07_Module_EncPouPou.a07_VAL.GrpBou(1).LstE_N(1)
                                                End Sub))
                  w.tag2cmd("BL07.NOUVEAU.DEFAUT")
              End Sub)
        Assert.Equal(1S, entries)
        Assert.Equal(3S, count)
    End Sub

    ''' <summary>
    ''' A moment joint between two beams, then one of a beam on a column: the data menu offers the
    ''' column's left beam.
    ''' </summary>
    <Fact>
    Public Sub BeamOnColumnAfterBeamToBeamOffersItsLeftBeam()
        Study(Sub(w)
                  w.tag2cmd("ENC_POUPOU")
                  w.tag2cmd("ENC_POUPOT")
                  Assert.True(w.mnuTRG.Available, "no left beam in the data menu")
              End Sub)
    End Sub

    ''' <summary>The case window: a permanent and a live case.</summary>
    Private Sub PermanentAndLiveCases(ByVal f As Form)
        CType(f, XX_AJ_XCAS).chg_PERM1.Checked = True
        CType(f, XX_AJ_XCAS).chg_EX1.Checked = True
        Xcmd(f, "VALIDER")
    End Sub

    ''' <summary>Fills the forces window, one row a case (Fx, Fy, Mz), then validates it.</summary>
    Private Function Loads(ParamArray rows As String()()) As Action(Of Form)
        Return Guarded(Sub(f)
                           For k As Short = 1 To rows.Length
                               For j = 1 To rows(k - 1).Length
                                   CallByName(f, "txtEFF" & j, CallType.Get)(k).Text = rows(k - 1)(j - 1)
                               Next
                           Next
                           Xcmd(f, Nothing, "valide")
                       End Sub)
    End Function

    Private Shared Function Control(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

End Class
