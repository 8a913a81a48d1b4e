
''' <summary>
''' The pinned beam with angle cleats (BL03), the angles on a gusset (BL04) and the beam splice
''' (BL06): each new joint opens its form, takes two load cases in the forces window, computes
''' from them, is saved in the study folder and reopened as the latest joint with the same result.
''' </summary>
Public Class PinnedGussetSpliceTests

    <Fact>
    Public Sub PinnedBeamWithCleatsComputesItsBoltsFromTheLoadsAndReopens()
        Dim ratio, reopened, maxRy As Single
        Study(Sub(w)
                  Answer(GetType(BL03), Commands("EFFORTS", "APPLIQUER", "ENREG", "VALIDER"),
                         GetType(BL_CHA2), Loads({"10", "-20"}, {"5", "-30"}))
                  w.tag2cmd("ART_POUPOU")
                  ratio = BL03_module_ArtPou_corn.At3_res.txtrv_sec_cis
                  maxRy = BL03_module_ArtPou_corn.At3_don.MaxAbsRy
                  Reopen(w, GetType(BL03), ".BLF03", Sub(f) reopened = BL03_module_ArtPou_corn.At3_res.txtrv_sec_cis)
              End Sub)
        ' the largest shear of the two cases, and the bolt shear it gives
        Assert.Equal(30.0!, maxRy, 3)
        Assert.True(ratio > 0, "no bolt shear ratio")
        Assert.Equal(ratio, reopened, 4)
    End Sub

    <Fact>
    Public Sub PinnedBeamRefusesAConnectorOtherThanAngles()
        Dim computed As Boolean = True
        Study(Sub(w)
                  Answer(GetType(BL03), Guarded(Sub(f)
                                                    Dim o As Object = f
                                                    o.cmb_ConnecTyp.SelectedIndex = METAL.e_typ_elt_connec.plat_plié
                                                    BL03_module_ArtPou_corn.At3_don.cal = False
                                                    Xcmd(f, "VALIDER")
                                                    computed = BL03_module_ArtPou_corn.At3_don.cal Or Not f.Visible
                                                End Sub),
                         "réservé aux cornières", New Action(Of Form)(AddressOf CloseDialog))
                  w.tag2cmd("ART_POUPOT")
              End Sub)
        Assert.False(computed, "a bent plate was computed as angles")
    End Sub

    <Fact>
    Public Sub GussetAnglesTakeTheDiagonalForcesAndReopen()
        Dim maxFx, minFx, ratio, reopened As Single
        Study(Sub(w)
                  Answer(GetType(BL04), Commands("EFFORTS_DIAG", "APPLIQUER", "ENREG", "VALIDER"),
                         GetType(BL_CHA2), Loads({"100"}, {"-80"}))
                  w.tag2cmd("CREA_NOE_L_CVT")
                  maxFx = BL04_module_AttCORN_Gousset.Att04.diag(1).MaxEff.MaxFx
                  minFx = BL04_module_AttCORN_Gousset.Att04.diag(1).MaxEff.MinFx
                  ratio = BL04_module_AttCORN_Gousset.Att04.Max_TxTrv
                  Reopen(w, GetType(BL04), ".BLF04", Sub(f) reopened = BL04_module_AttCORN_Gousset.Att04.Max_TxTrv)
              End Sub)
        Assert.Equal(100.0!, maxFx, 3)
        Assert.Equal(-80.0!, minFx, 3)
        Assert.True(ratio > 0, "no ratio")
        Assert.Equal(ratio, reopened, 4)
    End Sub

    <Fact>
    Public Sub WebOnlySpliceComputesWritesItsNoteAndReopensFromItsOwnExtension()
        Dim ratio, reopened As Single
        Dim note As String = ""
        Dim editor As String = COMMUN.RTF_Editor
        Study(Sub(w)
                  COMMUN.RTF_Editor = "/bin/true"
                  Answer(GetType(BL06), Commands("EFFORTS", "APPLIQUER", "ENREG", "VALIDER"),
                         GetType(BL_CHA2), Loads({"10", "20"}, {"30", "-40"}))
                  w.tag2cmd("BL06.NOUVEAU.DEFAUT2")
                  ratio = BL06_module_Eclissage.Eclisse.txtrv
                  Reopen(w, GetType(BL06), ".BLF23", Sub(f)
                                                         reopened = BL06_module_Eclissage.Eclisse.txtrv
                                                         Xcmd(f, "EDITER_EDIT.RTF")
                                                         note = File.ReadAllText(RTF_module.RTFoutputFILE)
                                                     End Sub)
              End Sub, Sub() COMMUN.RTF_Editor = editor)
        Assert.True(ratio > 0, "the loads gave no ratio")
        Assert.Equal(ratio, reopened, 4)
        ' the note's chapters follow the display options read at start: the loads table is in it,
        ' and the sections are given in metres (the IPE 300 is 0,3 high)
        Assert.Contains("Chargements", note)
        Assert.DoesNotContain("0,0003", note)
        Assert.Matches("ATTACHE (IN)?CORRECTE", note)
    End Sub

    ''' <summary>
    ''' Angles on a gusset with their bolts 6 hole diameters apart: past 5 diameters the net
    ''' section takes 0.7 of its area for two bolts as for three (EC3 3.10.3), so both counts give
    ''' the same net section resistance.
    ''' </summary>
    <Fact>
    Public Sub GussetAnglesAtAWidePitchHaveTheSameNetSectionForTwoBoltsAsForThree()
        Dim nuRd As New List(Of Single)
        Study(Sub(w)
                  Answer(GetType(BL04), Guarded(Sub(f)
                                                    Dim o As Object = f
                                                    Xcmd(f, "EFFORTS_DIAG")
                                                    o.txtECART(0).Text = "-6"
                                                    For Each n As String In {"2", "3"}
                                                        o._txtNOMBRE_0.Text = n
                                                        Xcmd(f, "APPLIQUER")
                                                        nuRd.Add(BL04_module_AttCORN_Gousset.Att04.diag(1).bou_res.L_NuRd)
                                                    Next
                                                End Sub),
                         GetType(BL_CHA2), Loads({"100"}))
                  w.tag2cmd("CREA_NOE_L_CVT")
              End Sub)
        Assert.Equal(nuRd(0), nuRd(1), 4)
    End Sub

    ''' <summary>
    ''' Angles on a gusset whose bolt count is searched (0 given): when block shear fails at the
    ''' count found, bolts are added, and the result gives the count that was used.
    ''' </summary>
    <Fact>
    Public Sub GussetAnglesSearchingTheirBoltsReportTheBoltsBlockShearAdds()
        Dim used, reported As Short
        Study(Sub(w)
                  Answer(GetType(BL04), Guarded(Sub(f)
                                                    Dim o As Object = f
                                                    Xcmd(f, "EFFORTS_DIAG")
                                                    o._txtNOMBRE_0.Text = "0"
                                                    Xcmd(f, "APPLIQUER")
                                                    used = BL04_module_AttCORN_Gousset.Att04.diag(1).bou_cal.nbre
                                                    reported = BL04_module_AttCORN_Gousset.Att04.diag(1).bou_res.NbBou
                                                End Sub),
                         GetType(BL_CHA2), Loads({"30"}))
                  w.tag2cmd("CREA_NOE_L_CVT")
              End Sub)
        Assert.Equal(used, reported)
    End Sub

    ''' <summary>
    ''' A gusset on a column with two diagonals, each loaded alone in a case of its own: the weld
    ''' takes each diagonal's force about that diagonal's own lever arm, so the two arms differ.
    ''' </summary>
    <Fact>
    Public Sub GussetWeldTurnsEachDiagonalForceAboutItsOwnArm()
        Dim arm(2) As Double
        Study(Sub(w)
                  Answer(GetType(BL04), Guarded(Sub(f)
                                                    Dim o As Object = f
                                                    o.cmbNbreDiag.SelectedIndex = 1
                                                    o.txtDIAG_ANGLE(1).Text = "-45"
                                                    Xcmd(f, "DIAG_SEC_2")
                                                    Xcmd(f, "EFFORTS_DIAG")
                                                    ' the second diagonal's length comes from the drawing the first APPLIQUER makes
                                                    Xcmd(f, "APPLIQUER")
                                                    Xcmd(f, "APPLIQUER")
                                                End Sub),
                         GetType(SECTION), Guarded(Sub(f)
                                                       Dim o As Object = f
                                                       o.cmb_SectionType.SelectedIndex = Item(o.cmb_SectionType, "Profilés")
                                                       o.cmbGAM.SelectedIndex = Item(o.cmbGAM, "CAE")
                                                       Xcmd(f, "VALIDER")
                                                   End Sub),
                         GetType(BL_CHA2), Loads({"100", "0"}, {"0", "100"}))
                  w.tag2cmd("CREA_NOE_L_CVT")
                  For cas As Short = 1 To 2
                      arm(cas) = ATT_info(1).eff(4, cas, 3) / ATT_info(1).eff(4, cas, 1)
                  Next
              End Sub)
        Assert.True(Math.Abs(arm(1) - arm(2)) > 0.001, "one arm for both diagonals: " & arm(1) & " " & arm(2))
    End Sub

    ''' <summary>
    ''' A web splice under an axial force alone: the end distance of its bolt is checked against
    ''' the bolt's share of that force (Q1 = 0.8*Vx/e/fy) and found too short.
    ''' </summary>
    <Fact>
    Public Sub SpliceEndDistanceTakesTheAxialForce()
        Dim errors As String = ""
        Study(Sub(w)
                  Answer(GetType(BL06), Commands("EFFORTS", "APPLIQUER"), GetType(BL_CHA2), Loads({"10"}))
                  w.tag2cmd("BL06.NOUVEAU.DEFAUT2")
                  For k = 1 To BL06_module_Eclissage.Eclisse.nberr
                      errors &= BL06_module_Eclissage.Eclisse.lsterr(k) & vbLf
                  Next
              End Sub)
        Assert.Contains("pince(Q1)", errors)
    End Sub

    ''' <summary>
    ''' The splice names its bolts in its messages as runs, as BL06_module_Eclissage.14 does
    ''' ("1à3p2" for bolts 1 and 3): a bolt just after a run by twos is named too.
    ''' </summary>
    <Fact>
    Public Sub SpliceBoltListKeepsTheBoltAfterARunByTwos()
        Dim bolts() As Short = {0, -1, 0, -1, -1, 0, 0}
        Assert.Equal("1à3p2,4", COMMUN.cvLstElt(6, bolts, ",", "à", "p"))
    End Sub

    ''' <summary>The index of the first item of a list that starts with text.</summary>
    Private Function Item(ByVal list As ComboBox, ByVal text As String) As Integer
        Return list.Items.Cast(Of Object)().ToList().FindIndex(Function(i) i.ToString().StartsWith(text))
    End Function

    Private Function Commands(ParamArray cmds As String()) As Action(Of Form)
        Return Guarded(Sub(f)
                           For Each c As String In cmds
                               Xcmd(f, c)
                           Next
                       End Sub)
    End Function

    ''' <summary>Fills the forces window: one row a case (ELU, named A, B ...), then validates it.</summary>
    Private Function Loads(ParamArray rows As String()()) As Action(Of Form)
        Return Guarded(Sub(f)
                           Dim o As Object = f
                           For k As Short = 1 To rows.Length
                               If k > CMN_CM.nbcas Then o.xcmd("AJOUT.POND")
                               o.txtNOM(k).Text = ChrW(64 + k)
                               o.txtEFF1(k).Text = rows(k - 1)(0)
                               If rows(k - 1).Length > 1 Then o.txtEFF2(k).Text = rows(k - 1)(1)
                           Next
                           f.GetType().GetMethod("valide", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                       End Sub)
    End Function

End Class
