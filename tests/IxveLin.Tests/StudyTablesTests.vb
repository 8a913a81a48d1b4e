
''' <summary>
''' The portal-frame study, the tables, the load cases and combinations, the data dialogs and the
''' calculation commands, run as a user runs them: the main window's commands through tag2cmd, the
''' forms' own commands through their xcmd, the dialogs they open answered in turn.
''' </summary>
Public Class StudyTablesTests
    ''' <summary>Runs a form's OK button routine.</summary>
    Private Shared Sub Valide(ByVal f As Form)
        f.GetType().GetMethod("valide", Hidden).Invoke(f, Nothing)
    End Sub

    ''' <summary>The rows of a table window's list, each as its cells joined by "|", its row of units left out.</summary>
    Private Shared Function Rows(ByVal f As Form) As List(Of String)
        Dim lv As ListView = CType(f.GetType().GetProperty("ListView1").GetValue(f), ListView)
        Return lv.Items.Cast(Of ListViewItem).Where(Function(i) i.Text <> "unités").Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim()))).ToList()
    End Function

    ''' <summary>Keeps the rows a table window lists, then closes it.</summary>
    Private Shared Function Listed(ByVal kept As List(Of String)) As Action(Of Form)
        Return Sub(f As Form)
                   kept.AddRange(Rows(f))
                   Xcmd(f, "QUITTER")
               End Sub
    End Function

    ''' <summary>What a user ticks in the new load cases dialog: a permanent case G and a snow case.</summary>
    Private Shared ReadOnly TwoCases As New Action(Of Form)(Sub(f)
                                                                Dim x = CType(f, XX_AJ_XCAS)
                                                                x.chg_PERM1.Checked = True
                                                                x.cmbPERM1_LSTNOM.Text = "G"
                                                                x.chg_SNOW.Checked = True
                                                                Xcmd(f, "VALIDER")
                                                            End Sub)

    ''' <summary>What a user types in the combination dialog: its name and a coefficient for each load case.</summary>
    Private Shared Function Combination(ByVal name As String, ParamArray coefs As String()) As Action(Of Form)
        Return Sub(f As Form)
                   Dim p = CType(f, ML_PROP_CMB)
                   p.txtNom.Text = name
                   For i As Integer = 0 To coefs.Length - 1
                       p.txtCOEF(i).Text = coefs(i)
                   Next
                   Xcmd(f, "VALIDER")
               End Sub
    End Function

    ''' <summary>
    ''' The portal-frame study of this folder (three joints: a ridge and a beam splice, both fixed
    ''' beam-beam joints, and a pinned beam-column joint) copied into the study folder, less the
    ''' blocks of the given name.
    ''' </summary>
    Private Shared Function Study(ByVal dir As String, Optional ByVal without As String = "") As String
        Dim lines As New List(Of String)(File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Portique.UTI")))
        Dim i As Integer = lines.FindIndex(Function(l) l.StartsWith("""" & without & """,")) 
        Do While without > "" AndAlso i >= 0
            ' a block header's third field is its line count
            lines.RemoveRange(i, 1 + CInt(lines(i).Split(","c)(2)))
            i = lines.FindIndex(Function(l) l.StartsWith("""" & without & """,")) 
        Loop
        File.WriteAllLines(dir & "\Portique.UTI", lines)
        Return dir & "\Portique.UTI"
    End Function

    ''' <summary>
    ''' The study opened, its frame drawn, its joints and nodes listed; two joints calculated in turn
    ''' (the ridge chosen in the joints table, the pinned beam clicked then the calculation icon),
    ''' each saved back into the study, which reopens with its result; then the notes of the
    ''' calculated joints printed in sequence.
    ''' </summary>
    <Fact>
    Public Sub PortalFrameStudy()
        InStudy(Sub(dir)
                    Dim joints, nodes As New List(Of String)
                    Dim drawn As Boolean
                    Run("OUVRE.UTI", DialogForm, Typed(Study(dir)),
                        GetType(BL_UTI2), New Action(Of Form)(Sub(f)
                                                                 drawn = CType(f, BL_UTI2).Pic.BackgroundImage IsNot Nothing
                                                                 Xcmd(f, "TAB_NOE")
                                                                 Xcmd(f, "TAB_ATP")
                                                             End Sub),
                        GetType(BL_Tab_Noe), Listed(nodes),
                        GetType(BL_Tab_AtP), New Action(Of Form)(Sub(f)
                                                                    joints.AddRange(Rows(f))
                                                                    Xcmd(f, "MODIFIER.1")
                                                                End Sub),
                        GetType(BL07), Shut)
                    Assert.True(drawn)
                    Assert.Equal(8, nodes.Count)
                    Assert.Equal({"1|Encastrement poutre-poutre|3|3 4||AUTO||||", "2|Encastrement poutre-poutre|7|6 7||AUTO||||",
                                  "3|Attache par cornière simple|6|1 6||AUTO||||"}, joints)
                    Assert.Equal(e_JType.Enc_PouPou, ATT_typ)
                    Dim ratios As New List(Of Single)
                    Run("ENREG_UTI", GetType(BL_UTI2), New Action(Of Form)(Sub(f)
                                                                              ratios.Add(If(PtqAtt(1).BLK_res, PtqAtt(1).txtrv, 0))
                                                                              ' the joint under the mouse, clicked
                                                                              f.GetType().GetField("S1_OBJnum", Hidden).SetValue(f, 3S)
                                                                              CType(f, BL_UTI2).OBJATT_Afficher()
                                                                              Xcmd(f, "EXEC")
                                                                          End Sub),
                        GetType(BL03), Shut)
                    Run("ENREG_UTI", GetType(BL_UTI2), New Action(Of Form)(Sub(f)
                                                                              ratios.Add(If(PtqAtt(3).BLK_res, PtqAtt(3).txtrv, 0))
                                                                              Xcmd(f, "SEQNOTE")
                                                                              Xcmd(f, "QUITTER")
                                                                          End Sub),
                        "aucun éditeur", Shut, DialogForm, Shut)
                    Assert.Equal(2, ratios.Count)
                    Assert.All(ratios, Sub(r) Assert.InRange(r, 0.5!, 2.0!))
                    Assert.True(File.Exists(dir & "\NOTES_JOINTS.RTF"))
                End Sub)
    End Sub

    ''' <summary>The study's options: its title and bolt minimum changed in its general data (written into the .UTI), a standard file chosen as the default of the beam-beam joints (kept where the joints read it).</summary>
    <Fact>
    Public Sub StudyOptionDialogs()
        InStudy(Sub(dir)
                    Dim uti As String = Study(dir)
                    Dim standard As String = dSTANDARD & "Ridge.BLF07"
                    ' the settings as they were: the dialog writes the default file of every joint type
                    Dim settings As Byte() = File.ReadAllBytes(FicWinIni)
                    Try
                        Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
                        SaveDATA(standard)
                        Run("OUVRE.UTI", DialogForm, Typed(uti),
                            GetType(BL_UTI2), New Action(Of Form)(Sub(f)
                                                                     Xcmd(f, "HYP.GEN")
                                                                     Xcmd(f, "BL_UTI_FICDEF")
                                                                     Xcmd(f, "QUITTER")
                                                                 End Sub),
                            GetType(BL_UTI_GEN), New Action(Of Form)(Sub(f)
                                                                        Dim g = CType(f, BL_UTI_GEN)
                                                                        g.txtTITRE.Text = "Hall 3"
                                                                        g.cmbNbBouMini.SelectedIndex = 0
                                                                        g.xcmd("VALIDER")
                                                                    End Sub),
                            GetType(BL_UTI_FICDEF), New Action(Of Form)(Sub(f)
                                                                           CType(f, BL_UTI_FICDEF).cmbUTI2_A07_Fic_Autres.SelectedItem = "Ridge"
                                                                           Xcmd(f, "VALIDER")
                                                                       End Sub))
                        Dim lines As String() = File.ReadAllLines(uti)
                        Assert.Equal("Hall 3", lines(1))
                        Assert.Equal("1,,0,0,0,1", lines(Array.FindIndex(lines, Function(l) l.StartsWith("""OPT_CAL"",")) + 1))
                        Assert.Equal("Ridge", GCfgStr(Prog, "UTI2_A07_FIC.AUTRES", "", False))
                    Finally
                        File.WriteAllBytes(FicWinIni, settings)
                        File.Delete(standard)
                        File.Delete(Path.ChangeExtension(standard, "BLG07"))
                    End Try
                End Sub)
    End Sub

    ''' <summary>A study saved before its frame was calculated (no EFF block) opens with the program's warning, its joints still listed.</summary>
    <Fact>
    Public Sub StudyWithoutForcesIsWarned()
        InStudy(Sub(dir)
                    Dim warning As String = ""
                    Run("OUVRE.UTI", DialogForm, Typed(Study(dir, "EFF")),
                        "APRES CALCUL", New Action(Of Form)(Sub(f)
                                                               warning = MessageText(f)
                                                               CloseDialog(f)
                                                           End Sub),
                        GetType(BL_UTI2), New Action(Of Form)(Sub(f) Xcmd(f, "QUITTER")))
                    Assert.Contains("EFF", warning)
                    Assert.Equal(3S, NbPtqAtt)
                End Sub)
    End Sub

    ''' <summary>The joint types, the automatic combinations and the study's joint files listed; a file deleted and the notes of those left printed from the files table.</summary>
    <Fact>
    Public Sub TablesListTheirRows()
        InStudy(Sub(dir)
                    Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
                    SaveDATA(dir & "\a.BLF07")
                    SaveDATA(dir & "\b.BLF07")
                    Dim types, autos, files, left As New List(Of String)
                    Run("TAB_TYJ", GetType(BL_Tab_tyJ), Listed(types))
                    Run("TAB_CBA", GetType(Tab_CmbAuto), Listed(autos))
                    Run("TAB_FIC", GetType(MJ_tab_fic), New Action(Of Form)(Sub(f)
                                                                               files.AddRange(Rows(f))
                                                                               ' the second file clicked, deleted
                                                                               f.GetType().GetField("der", Hidden).SetValue(f, 2S)
                                                                               Xcmd(f, "SUPPRIMER")
                                                                               left.AddRange(Rows(f))
                                                                               Xcmd(f, "TOUT_NOTE")
                                                                               Xcmd(f, "QUITTER")
                                                                           End Sub),
                        "b.BLF07", New Action(Of Form)(Sub(f)
                                                           f.DialogResult = DialogResult.Yes
                                                           f.Close()
                                                       End Sub),
                        "aucun éditeur", Shut, DialogForm, Shut)
                    Assert.Contains(types, Function(r) r.StartsWith("7|Encastrement poutre-poutre|"))
                    Assert.Equal(10, autos.Count)
                    Assert.Equal("-2|CM66|CM66|1.33|1.50|", autos(1))
                    Assert.Equal(2, files.Count)
                    Assert.Equal(1, left.Count)
                    Assert.Contains("a.BLF07|Encastrement poutre-poutre|", left(0))
                    Assert.False(File.Exists(dir & "\b.BLF07"))
                    Assert.True(File.Exists(dir & "\NOTES_JOINTS.RTF"))
                End Sub)
    End Sub

    ''' <summary>Two load cases (a permanent one and snow) added through the load-case table, two combinations of them through the combination table, then a place given to the joint through the joints table.</summary>
    <Fact>
    Public Sub LoadCasesAndCombinations()
        Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
        Dim cases As Short = nbcas, cmbs As Short = nbcmb
        Try
            Dim listed, combos, places As New List(Of String)
            Run("TAB_CHA", GetType(BL_Tab_cas), New Action(Of Form)(Sub(f)
                                                                       Xcmd(f, "AJOUT_XCAS")
                                                                       listed.AddRange(Rows(f))
                                                                       Xcmd(f, "QUITTER")
                                                                   End Sub),
                GetType(XX_AJ_XCAS), TwoCases)
            Assert.Equal({"1|G|Charges permanentes|PERM", "2|NN|Neige normale|NEIGE"}, listed)
            Run("TAB_CMB", GetType(ML_Tab_cmb), New Action(Of Form)(Sub(f)
                                                                       Xcmd(f, "AJ.CMB.RDM")
                                                                       Xcmd(f, "AJ.CMB.RDM")
                                                                       combos.AddRange(Rows(f))
                                                                       Xcmd(f, "QUITTER")
                                                                   End Sub),
                GetType(ML_PROP_CMB), Combination("ELU", "1.35", "1.5"),
                GetType(ML_PROP_CMB), Combination("ELS", "1", "1"))
            Assert.Equal({"1|ELU|1.35*G+1.5*NN|1,35 1,50", "2|ELS|G+NN|1,00 1,00"}, combos)
            Run("TAB_ATT", GetType(BL_Tab_Att), New Action(Of Form)(Sub(f)
                                                                       Xcmd(f, "AJOUT_ATT")
                                                                       places.AddRange(Rows(f))
                                                                       Xcmd(f, "QUITTER")
                                                                   End Sub),
                GetType(BL_LIEU), New Action(Of Form)(Sub(f)
                                                         CType(f, BL_LIEU).txtNOE_num.Text = "12"
                                                         Xcmd(f, "VALIDER")
                                                     End Sub))
            Assert.StartsWith("1|PERSO|12|", places(0))
        Finally
            nbcas = cases : nbcmb = cmbs
        End Try
    End Sub

    ''' <summary>The general data (the study's title), the loads of a beam-beam joint for two new load cases, its chord forces, and the 3-D reactions of a tube base, each entered in its dialog and kept on OK.</summary>
    <Fact>
    Public Sub DataDialogs()
        MainWindow()
        Dim title As String = Etude
        Dim forces As Single(,,) = CType(ATT_info(1).eff.Clone(), Single(,,))
        Try
            ' a new beam-beam joint first: a tube base made after it has no combinations yet
            Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
            Run("CREA_PIED.TUBR", GetType(BL12), Shut)
            Run("EFF", GetType(BL_REA3D), New Action(Of Form)(Sub(f)
                                                                               Dim r = CType(f, BL_REA3D)
                                                                               r.xcmd("AJOUT.XCAS")
                                                                               r.txtRY(2).Text = "7"
                                                                               Valide(f)
                                                                           End Sub),
                GetType(XX_AJ_XCAS), TwoCases)
            Assert.Equal(7.0!, ATT_info(1).eff(1, 2, 2))
            Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
            Run("DON.GEN", GetType(BL_GEN), New Action(Of Form)(Sub(f)
                                                                                 CType(f, BL_GEN).txtTITRE.Text = "Hall 2"
                                                                                 Valide(f)
                                                                             End Sub))
            Assert.Equal("Hall 2", Etude)
            Run("EFF", GetType(BL_CHA2), New Action(Of Form)(Sub(f)
                                                                              Dim c = CType(f, BL_CHA2)
                                                                              c.xcmd("AJOUT.XCAS")
                                                                              c.txtEFF1(2).Text = "-5"
                                                                              c.txtEFF3(2).Text = "12"
                                                                              Valide(f)
                                                                          End Sub),
                GetType(XX_AJ_XCAS), TwoCases)
            Assert.Equal(2S, nbcas)
            Assert.Equal({-5.0!, 12.0!}, {ATT_info(1).eff(1, 2, 1), ATT_info(1).eff(1, 2, 3)})
            Run("EFFORTS_MEMB", GetType(BL_CHA2), New Action(Of Form)(Sub(f)
                                                                                       CType(f, BL_CHA2).txtEFF2(1).Text = "4"
                                                                                       Valide(f)
                                                                                   End Sub))
            Assert.Equal(4.0!, ATT_info(1).eff(1, 1, 2))
        Finally
            ' the first joint's forces as they were, which a new joint keeps
            Etude = title
            ATT_info(1).eff = forces
        End Try
    End Sub

    ''' <summary>
    ''' Quitting the calculation of a fixed joint that was opened but never calculated (its
    ''' calculation window never opened).
    ''' </summary>
    <Fact>
    Public Sub QuitCalculationOfAJointNeverCalculated()
        InStudy(Sub(dir)
                    File.WriteAllText(dir & "\f.BLF01", """ML_ATT"",""2013.13_SP1""" & vbCrLf & vbCrLf & "TRA D" & vbCrLf & "  PRO IPE 240" & vbCrLf & "FIN" & vbCrLf)
                    Run("OUVRE.BLF01", DialogForm, Typed(dir & "\f.BLF01"))
                    Assert.Equal(e_JType.enc, ATT_typ)
                    sys(20) = 1
                    Run("QUIT.CALCUL")
                    Assert.Equal(0S, sys(20))
                End Sub)
    End Sub

    ''' <summary>
    ''' A load case deleted in the 3-D reactions of a tube base: of its two cases the first is
    ''' deleted (the deletion confirmed), the second, with its reaction, becomes the only one.
    ''' </summary>
    <Fact>
    Public Sub ReactionCaseDeleted()
        MainWindow()
        Dim forces As Single(,,) = CType(ATT_info(1).eff.Clone(), Single(,,))
        Try
            Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
            Run("CREA_PIED.TUBR", GetType(BL12), Shut)
            Run("EFF", GetType(BL_REA3D), New Action(Of Form)(Sub(f)
                                                                   Dim r = CType(f, BL_REA3D)
                                                                   r.xcmd("AJOUT.XCAS")
                                                                   r.txtRY(2).Text = "7"
                                                                   ' the first row clicked, deleted
                                                                   f.GetType().GetField("nucas", Hidden).SetValue(f, 1S)
                                                                   r.xcmd("SUPPRIMER")
                                                                   Valide(f)
                                                               End Sub),
                GetType(XX_AJ_XCAS), TwoCases,
                "Confirmation Suppression", New Action(Of Form)(Sub(f)
                                                                    f.DialogResult = DialogResult.OK
                                                                    f.Close()
                                                                End Sub))
            Assert.Equal(1S, nbcas)
            Assert.Equal("NN", ncas(1))
            Assert.Equal(7.0!, ATT_info(1).eff(1, 1, 2))
        Finally
            ATT_info(1).eff = forces
        End Try
    End Sub

    ''' <summary>
    ''' A load case deleted from the load-case table while a combination that does not use it is
    ''' kept: the combination of snow alone keeps its coefficient on snow only, and a case added
    ''' afterwards gets none.
    ''' </summary>
    <Fact>
    Public Sub CombinationKeptWhenACaseIsDeleted()
        Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
        Dim cases As Short = nbcas, cmbs As Short = nbcmb
        Try
            Dim combos As New List(Of String)
            Run("TAB_CHA", GetType(BL_Tab_cas), New Action(Of Form)(Sub(f)
                                                                       Xcmd(f, "AJOUT_XCAS")
                                                                       Xcmd(f, "QUITTER")
                                                                   End Sub),
                GetType(XX_AJ_XCAS), TwoCases)
            Run("TAB_CMB", GetType(ML_Tab_cmb), New Action(Of Form)(Sub(f)
                                                                       Xcmd(f, "AJ.CMB.RDM")
                                                                       Xcmd(f, "QUITTER")
                                                                   End Sub),
                GetType(ML_PROP_CMB), Combination("NEIGE", "0", "1.5"))
            Run("TAB_CHA", GetType(BL_Tab_cas), New Action(Of Form)(Sub(f)
                                                                       ' the permanent case selected, deleted, then a permanent case added again
                                                                       Dim lv As ListView = CType(f.GetType().GetProperty("ListView1").GetValue(f), ListView)
                                                                       lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text.Trim() = "1").Selected = True
                                                                       Xcmd(f, "SUPPRIMER")
                                                                       Xcmd(f, "AJOUT_XCAS")
                                                                       Xcmd(f, "QUITTER")
                                                                   End Sub),
                GetType(XX_AJ_XCAS), New Action(Of Form)(Sub(f)
                                                             Dim x = CType(f, XX_AJ_XCAS)
                                                             x.chg_PERM1.Checked = True
                                                             x.cmbPERM1_LSTNOM.Text = "G"
                                                             Xcmd(f, "VALIDER")
                                                         End Sub))
            Run("TAB_CMB", GetType(ML_Tab_cmb), Listed(combos))
            Assert.Equal(2S, nbcas)
            Assert.StartsWith("1|NEIGE|1.5*NN|", combos(0))
        Finally
            nbcas = cases : nbcmb = cmbs
        End Try
    End Sub

    ''' <summary>The standard file chosen for the study's beam-beam joints is what such a joint of the study starts from: its plate.</summary>
    <Fact>
    Public Sub StudyJointStartsFromTheStandardFileChosen()
        InStudy(Sub(dir)
                    Dim standard As String = dSTANDARD & "Plate22.BLF07"
                    Dim chosen As String = BL07_Module_EncPouPou.UTI2_A07_Fic_Autres
                    Dim plate As Single
                    Try
                        Run("BL07.NOUVEAU.DEFAUT", GetType(BL07), Shut)
                        BL07_Module_EncPouPou.a07_VAL.PLaD.e_ini = 0.022!
                        SaveDATA(standard)
                        BL07_Module_EncPouPou.UTI2_A07_Fic_Autres = "Plate22"
                        Run("OUVRE.UTI", DialogForm, Typed(Study(dir)),
                            GetType(BL_UTI2), New Action(Of Form)(Sub(f) Xcmd(f, "TAB_ATP")),
                            GetType(BL_Tab_AtP), New Action(Of Form)(Sub(f) Xcmd(f, "MODIFIER.1")),
                            GetType(BL07), New Action(Of Form)(Sub(f)
                                                                  plate = BL07_Module_EncPouPou.a07_VAL.PLaD.e_ini
                                                                  CloseDialog(f)
                                                              End Sub))
                        Assert.Equal(0.022!, plate)
                    Finally
                        BL07_Module_EncPouPou.UTI2_A07_Fic_Autres = chosen
                        File.Delete(standard)
                        File.Delete(Path.ChangeExtension(standard, "BLG07"))
                    End Try
                End Sub)
    End Sub

    ''' <summary>A value of the study file named in an expression, (&amp;file_EFF1_line_case): the efforts of the load case it names.</summary>
    <Fact>
    Public Sub ExpressionReadsTheLoadCaseItNames()
        InStudy(Sub(dir)
                    Study(dir)
                    Dim l As String = "(&PORTIQUE_EFF1_1_2)"
                    ML_CMD.calcul(l)
                    Assert.Equal("-85000", l)
                End Sub)
    End Sub

    ''' <summary>The study's note exported to PDF with its RTF box unticked is written in RTF for the PDF printer; the study's notes then go back to text.</summary>
    <Fact>
    Public Sub StudyNoteToPdfIsWrittenInRtf()
        InStudy(Sub(dir)
                    Dim pdf As String = PrinterPDF, rtf As Boolean = RTF_module.uRTF
                    Try
                        PrinterPDF = "PDF"
                        Run("OUVRE.UTI", DialogForm, Typed(Study(dir)),
                            GetType(BL_UTI2), New Action(Of Form)(Sub(f)
                                                                     Xcmd(f, "NOTE_OPT")
                                                                     Xcmd(f, "QUITTER")
                                                                 End Sub),
                            GetType(BL_UTI_ED), New Action(Of Form)(Sub(f)
                                                                       CType(f, BL_UTI_ED).chk_RTF.Checked = False
                                                                       Xcmd(f, "PDF")
                                                                   End Sub))
                        Assert.True(File.Exists(ficlia & ".RTF"), "no RTF note for the PDF printer")
                        Assert.False(RTF_module.uRTF)
                    Finally
                        PrinterPDF = pdf : RTF_module.uRTF = rtf
                    End Try
                End Sub)
    End Sub

    ''' <summary>A macro line naming an applications list, read by the open command that the macro runs: the list opens.</summary>
    <Fact>
    Public Sub MacroOpensTheApplicationsListItNames()
        InStudy(Sub(dir)
                    File.WriteAllText(disc & "outils.BLA", "NUL" & vbCrLf)
                    File.WriteAllText(disc & "ouvre.BLM", disc & "outils.BLA" & vbCrLf)
                    Dim shown As New List(Of Form)
                    Try
                        Run(Sub()
                                Assistants.ouvreExecMac(disc & "ouvre.BLM")
                                MainWindow().tag2cmd("OUVRE.APPLIC")
                            End Sub, GetType(G_APPLICATIONS), Noted(shown))
                    Finally
                        cmn_ml_jv.stopmacro()
                    End Try
                    Assert.Single(shown)
                    Assert.Equal(disc & "outils.BLA", cmn_ml_jv.NomApplic)
                End Sub)
    End Sub

    ''' <summary>A macro's MLSHELL naming a program that is not there fails, and the end of the macro still goes into the session history.</summary>
    <Fact>
    Public Sub MacroShellOfAMissingProgramKeepsTheHistory()
        InStudy(Sub(dir)
                    File.WriteAllText(disc & "shell.BLM", "PROGRAMME_ABSENT" & vbCrLf)
                    Try
                        Run(Sub()
                                Assistants.ouvreExecMac(disc & "shell.BLM")
                                Assert.ThrowsAny(Of Exception)(Sub() MainWindow().tag2cmd("MLSHELL"))
                            End Sub)
                    Finally
                        cmn_ml_jv.stopmacro()
                    End Try
                    Using r As New StreamReader(New FileStream(FicHisPrg, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                        Assert.Contains("' fin exécution niveau: 1", r.ReadToEnd())
                    End Using
                End Sub)
    End Sub
End Class
