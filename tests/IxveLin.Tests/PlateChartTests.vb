
''' <summary>
''' The plate charts ABAQUE2 and ABAQUE4 of SYSTEM.BLX as the I-section column base reads them:
''' its plate, bent by a rod pulling between the column's web and flanges, resists a tension.
''' </summary>
Public Class PlateChartTests
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>Runs a form's command, answering the windows it opens as Answer does.</summary>
    Private Shared Sub Within(ByVal f As Form, ByVal command As String, ByVal ParamArray steps As Object())
        Dim t As Timer = Answer(steps)
        Try
            Xcmd(f, command)
        Finally
            t.Stop()
        End Try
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
                  Run("NOUVEAU_PIED_ART", GetType(BL02), Guarded(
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
                          Within(f, "EDITER_EDIT.RTF", DialogForm, Shut)
                          Using t As New RichTextBox
                              t.LoadFile(RTFoutputFILE.Replace("\", "/"))
                              note = t.Text
                          End Using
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
End Class
