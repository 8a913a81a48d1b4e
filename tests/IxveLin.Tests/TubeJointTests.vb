
''' <summary>
''' The tube joints: tubes on end plates (type 5), on flange plates (9), on gusset plates (10) and
''' welded (11). Each new joint opens its data form, takes a permanent load case through the
''' program's load dialogs, computes on VALIDER, is saved and comes back the same from its file.
''' </summary>
Public Class TubeJointTests
    ''' <summary>
    ''' Runs a main-window command whose data form runs the commands given; the load dialog that
    ''' one of them opens gets a permanent and a live case, the permanent one with the given forces
    ''' in its first columns.
    ''' </summary>
    Private Shared Sub Run(ByVal cmd As String, ByVal form As Type, ByVal cmds As String(), ParamArray forces As Integer())
        Dim w As Global.IxveLin.MainForm = MainWindow()
        Dim steps As New List(Of Object)
        If form IsNot Nothing Then steps.AddRange({form, New Action(Of Form)(Sub(f) Array.ForEach(cmds, Sub(c) Xcmd(f, c)))})
        If forces.Length > 0 Then
            steps.AddRange({GetType(BL_CHA2), New Action(Of Form)(
                Sub(f)
                    Xcmd(f, "AJOUT.XCAS")
                    For i = 0 To forces.Length - 1
                        CallByName(f, "txtEFF" & (i + 1), CallType.Get)(1).Text = CStr(forces(i))
                    Next
                    Xcmd(f, Nothing, "valide")
                End Sub),
                GetType(XX_AJ_XCAS), New Action(Of Form)(
                Sub(f)
                    CType(f, XX_AJ_XCAS).chg_PERM1.Checked = True
                    CType(f, XX_AJ_XCAS).chg_EX1.Checked = True
                    Xcmd(f, "VALIDER")
                End Sub)})
        End If
        Dim t As Timer = Answer(steps.ToArray())
        w.tag2cmd(cmd)
        t.Stop()
        MainWindow()
    End Sub

    ''' <summary>Runs the test in a new study folder, with no current file.</summary>
    Private Shared Sub InStudy(ByVal body As Action)
        MainWindow()
        Dim disc0 As String = COMMUN.disc, fic0 As String = COMMUN.fic
        Try
            COMMUN.disc = NewFolder("tubes") & "\"
            COMMUN.fic = ""
            body()
        Finally
            COMMUN.disc = disc0
            COMMUN.fic = fic0
        End Try
    End Sub

    <Fact>
    Public Sub TubesOnColumnPlate()
        InStudy(Sub()
                    Run("CREA_TUB_POT", GetType(BL05), {"EFFORTS_DIAG", "VALIDER"}, 5)
                    ' 4/3 of the permanent 5 on the first diagonal: the CM66 combination with the live case
                    Assert.Equal(6.6665!, BL05_module.don5.diag(1).MaxEff.MaxFx, 3)
                    Dim ratio As Single = BL05_module.don5.txtrvmax
                    Assert.True(ratio > 0, "no ratio")
                    Run("ENREG", Nothing, Nothing)
                    Run("DER.ATT", GetType(BL05), {"VALIDER"})
                    Assert.Equal(BL05_module.e5_typatt.e5_att_plat_poteau, BL05_module.don5.TypAtt)
                    Assert.Equal(6.6665!, BL05_module.don5.diag(1).MaxEff.MaxFx, 3)
                    Assert.Equal(ratio, BL05_module.don5.txtrvmax, 3)
                End Sub)
    End Sub

    ''' <summary>The note of tubes joined by end plates names each tube as its form does.</summary>
    <Fact>
    Public Sub TubesOnEndPlatesNoteNamesItsTubes()
        Dim note As String = "", editor As String = COMMUN.RTF_Editor
        InStudy(Sub()
                    COMMUN.RTF_Editor = "/bin/true"
                    Try
                        Run("CREA_TUB_BRIDE", GetType(BL05), {"EDITER_EDIT.RTF", "VALIDER"})
                        note = File.ReadAllText(RTF_module.RTFoutputFILE)
                    Finally
                        COMMUN.RTF_Editor = editor
                    End Try
                End Sub)
        Assert.Contains("RON 76.1x4", note)
    End Sub

    ''' <summary>
    ''' The plate window refuses 3 bolt rows on a column plate with the program's message, stays
    ''' open, and the joint keeps its rows.
    ''' </summary>
    <Fact>
    Public Sub PlateWindowRefusesOddBoltRows()
        InStudy(Sub()
                    Dim w As Global.IxveLin.MainForm = MainWindow()
                    Messages.Clear()
                    Dim shown As Boolean
                    Dim rows As Short
                    Dim t As Timer = Answer(GetType(BL05), New Action(Of Form)(
                                            Sub(f)
                                                rows = BL05_module.don5.BridR_Bou_NbIni
                                                Xcmd(f, "ATTACHE")
                                                Xcmd(f, "QUITTER")
                                            End Sub),
                                            GetType(BL5_att), New Action(Of Form)(
                                            Sub(f)
                                                CType(f, BL5_att).txtBRIDE_NBBOU.Text = "3"
                                                Xcmd(f, "VALIDER")
                                                shown = f.Visible
                                                Xcmd(f, "QUITTER")
                                            End Sub))
                    w.tag2cmd("CREA_TUB_POT")
                    t.Stop()
                    MainWindow()
                    Assert.True(shown, "the window closed on a refused entry")
                    Assert.Contains(Messages, Function(m) m.Contains("Nombre de boulons 3"))
                    Assert.Equal(rows, BL05_module.don5.BridR_Bou_NbIni)
                End Sub)
    End Sub

    <Fact>
    Public Sub TubesOnFlangePlates()
        InStudy(Sub()
                    Run("BL09.NOUVEAU.DEFAUT", GetType(BL09), {"EFFORTS", "APPLIQUER", "ENREG", "VALIDER"}, 10)
                    With BL09_Module_AttTUBE_Brides.Att09
                        Assert.Equal(13.333!, .MaxFx, 3)
                        Dim ratio As Single = .txtrv
                        Assert.True(ratio > 0, "no ratio")
                        ' the default flange is too short for its bolt pitch, which the error list says
                        Assert.True(.nberr > 0, "no error listed")
                        Run("DER.ATT", GetType(BL09), {"APPLIQUER", "VALIDER"})
                        Assert.Equal(13.333!, .MaxFx, 3)
                        Assert.Equal(ratio, .txtrv, 4)
                        ' one bolt per row: two bolts in all, each taking more of the load
                        Program.Run("BL09_PROP", GetType(BL09), New Action(Of Form)(
                                    Sub(f)
                                        CType(f, BL09).txtBrdR_NBBOU.Value = 1
                                        Xcmd(f, "APPLIQUER")
                                        Xcmd(f, "VALIDER")
                                    End Sub))
                        MainWindow()
                        Assert.Equal(2S, .NbBou)
                        Assert.True(.txtrv > ratio, "ratio " & .txtrv & " not above " & ratio)
                    End With
                End Sub)
    End Sub

    <Fact>
    Public Sub TubeOnGussetPlate()
        InStudy(Sub()
                    Run("CREA_TUB_GOUSSET", GetType(BL10), {"EFFORTS", "ENREG", "VALIDER"}, 3)
                    With BL10_Module_AttTUBE_Gousset.att10
                        Assert.Equal(3.9999!, .diag(1).gchp.fxmax, 3)
                        Dim ratio As Single = .txtrv
                        Assert.True(ratio > 0, "no ratio")
                        ' the vertical IPE 300 takes the gusset on its right face, the diagonal's side
                        For i = 1 To .PGOU_np
                            Assert.True(.PGOU(i).x > 0.149, "gusset point left of the face: " & .PGOU(i).x)
                        Next
                        Run("DER.ATT", GetType(BL10), {"VALIDER"})
                        Assert.Equal(3.9999!, .diag(1).gchp.fxmax, 3)
                        Assert.Equal(ratio, .txtrv, 4)
                    End With
                End Sub)
    End Sub

    <Fact>
    Public Sub WeldedTubesOnRectangularChord()
        InStudy(Sub()
                    Run("CREA_NOE_TUB_R", GetType(BL11), {"EFF_S", "ENREG", "VALIDER"}, 3, -2)
                    With BL11_Module_AttTUBE_Soudés.Att11
                        ' the combination's forces in both braces
                        Assert.Equal(3.9999!, .MaxEff(1, 1, 1), 3)
                        Assert.Equal(-2.6666!, .MaxEff(1, 2, 1), 3)
                        Dim ratio As Single = .txtrv
                        Dim chord As Short = .P_SEC.nuprf
                        Assert.True(ratio > 0, "no ratio")
                        Run("DER.ATT", GetType(BL11), {"VALIDER"})
                        Assert.Equal(chord, .P_SEC.nuprf)
                        Assert.Equal(ratio, .txtrv, 4)
                    End With
                End Sub)
    End Sub

    ''' <summary>The column stiffener at the central bolts, entered in the plate window, comes back from the joint's file.</summary>
    <Fact>
    Public Sub ColumnStiffenerAtCentralBoltsIsSavedAndReopened()
        InStudy(Sub()
                    Dim w As Global.IxveLin.MainForm = MainWindow()
                    Dim t As Timer = Answer(GetType(BL05), New Action(Of Form)(
                                            Sub(f)
                                                Xcmd(f, "ATTACHE")
                                                Xcmd(f, "VALIDER")
                                            End Sub),
                                            GetType(BL5_att), New Action(Of Form)(
                                            Sub(f)
                                                CType(f, BL5_att).cmbRaidPotBouCentr_E.Text = "12"
                                                Xcmd(f, "VALIDER")
                                            End Sub))
                    w.tag2cmd("CREA_TUB_POT")
                    t.Stop()
                    Assert.Equal(12.0!, BL05_module.don5.RaidPotBouCent.e)
                    Run("ENREG", Nothing, Nothing)
                    Run("DER.ATT", GetType(BL05), {"VALIDER"})
                    Assert.Equal(12.0!, BL05_module.don5.RaidPotBouCent.e)
                End Sub)
    End Sub

    ''' <summary>
    ''' An X joint on an I chord, braces at 45° and 225° both in tension: each brace's tension check
    ''' gets a finite resistance, taken with the brace's angle.
    ''' </summary>
    <Fact>
    Public Sub WeldedXJointChecksItsBracesInTension()
        InStudy(Sub()
                    NewWeldedJoint("CREA_NOE_TUB_I", 45, 225)
                    Run("DON.GEN", GetType(BL11), {"EFF_S", "VALIDER"}, 3, 3)
                    With BL11_Module_AttTUBE_Soudés.Att11
                        Assert.Equal(BL11_Module_AttTUBE_Soudés.t_type_assemblage.X, .TypeAssemblage)
                        For i = 1 To 2
                            Assert.InRange(.diag(i).ResRuineBarre.ValRuine(3) / .diag(i).ResRuineBarre.ValMaxRuine(3), 0.0001!, 100.0!)
                        Next
                    End With
                End Sub)
    End Sub

    ''' <summary>Two braces on one side of the chord, one of them square to it, make an N joint.</summary>
    <Fact>
    Public Sub WeldedJointWithASquareBraceIsAnNJoint()
        InStudy(Sub()
                    NewWeldedJoint("CREA_NOE_TUB_R", 90, 45)
                    Assert.Equal(BL11_Module_AttTUBE_Soudés.t_type_assemblage.N, BL11_Module_AttTUBE_Soudés.Att11.TypeAssemblage)
                End Sub)
    End Sub

    ''' <summary>
    ''' An X joint on a circular chord (RON 219.1x4 in S275 by default): the chord compressed to
    ''' n = 0.53 of its yield lowers the brace capacity 9.6 t0² / (1.2 - d/h0) fy / sin 45° = 30.45
    ''' by 1 - 0.23 (n + n²) = 0.81.
    ''' </summary>
    <Fact>
    Public Sub CompressedCircularChordLowersTheXJointCapacity()
        InStudy(Sub()
                    NewWeldedJoint("CREA_NOE_TUB_O", 45, 225)
                    Run("DON.GEN", GetType(BL11), {"EFF_P", "VALIDER"}, -30, -30)
                    Assert.Equal(24.8!, BL11_Module_AttTUBE_Soudés.Att11.diag(1).ResRuineBarre.ValMaxRuine(2), 1)
                End Sub)
    End Sub

    ''' <summary>Creates the welded tube joint of the menu tag, its two braces at the angles given (degrees).</summary>
    Private Sub NewWeldedJoint(tag As String, angle0 As Single, angle1 As Single)
        Dim t As Timer = Answer(GetType(BL11), New Action(Of Form)(
                                Sub(f)
                                    CType(f, BL11).txtDIAG_ANGLE(0).Text = valROT(D2R(angle0))
                                    CType(f, BL11).txtDIAG_ANGLE(1).Text = valROT(D2R(angle1))
                                    Xcmd(f, "VALIDER")
                                End Sub))
        MainWindow().tag2cmd(tag)
        t.Stop()
    End Sub
End Class
