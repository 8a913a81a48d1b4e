' The catalogue jobs: materials, coatings, rails. Each test points the program's folders at a
' scratch folder, and puts them back with the shipped tables read again.
Public Class CatalogueTests
    Private Shared saved As String()

    ' dSTANDARD (user tables), dtrv (working folder), disc (study) and dprg (exe folder, with copies
    ' of the shipped tables) all become one new folder; returns it, ending in "\".
    Private Shared Function ScratchFolders() As String
        Dim dir As String = NewFolder("catalogue") & "\"
        saved = {COMMUN.dSTANDARD, COMMUN.dtrv, COMMUN.disc, COMMUN.dprg, COMMUN.RTF_Editor}
        For Each f As String In {"MATERIO.MLX", "defaut.cv_mat", "REV.MLX", "rails.rlx"}
            File.Copy(COMMUN.dprg & f, dir & f)
        Next
        COMMUN.dSTANDARD = dir : COMMUN.dtrv = dir : COMMUN.disc = dir : COMMUN.dprg = dir
        Return dir
    End Function

    Private Shared Sub RestoreFolders()
        COMMUN.dSTANDARD = saved(0) : COMMUN.dtrv = saved(1) : COMMUN.disc = saved(2)
        COMMUN.dprg = saved(3) : COMMUN.RTF_Editor = saved(4)
        COMMUN.MAT_Load() : METAL.Load_CvMat_Export() : METAL.REV_Load() : METAL.LitFicRail()
    End Sub

    ' Runs a form's own command routine, as its buttons and keys do.
    Private Shared Sub Cmd(ByVal f As Form, ByVal c As String)
        f.GetType().GetMethod("xcmd", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, New Object() {c})
    End Sub

    ' Closes the next message box the program shows (a user pressing OK); gives its buttons and title.
    Private Shared Function AnswerNextMessageBox() As Func(Of String)
        Dim text As String = Nothing
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each o As Form In Application.OpenForms
                                    If o.GetType().Name.Contains("MessageBox") Then
                                        text = String.Join(" ", o.Controls.Cast(Of Control).Select(Function(c) c.Text)) & " " & o.Text
                                        tm.Stop()
                                        o.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return Function() text
    End Function

    ' A new material entered in PROP_MAT is saved in USER_MAT3.MLX, read back by the
    ' program's loader, its export name written to the .cv_mat map, and listed in the RTF listing.
    <Fact>
    Public Sub Materials_NewMaterial_SavedReadBackExportedAndListed()
        MainWindow()
        Dim dir As String = ScratchFolders()
        Try
            COMMUN.MAT_Load()
            Dim n As Short = COMMUN.NBMATER + 1
            COMMUN.Mat_raz(COMMUN.ML_val, 0)
            COMMUN.ML_val(1) = 999
            Dim f As New PROP_MAT
            f.Show()
            f.txtNom.Text = "s460" : f.cmbTYP.SelectedIndex = e_MaterialType.steel : f.txtD.Text = "7.85"
            f.txtE.Text = "210000" : f.txtG.Text = "81000" : f.txtFY.Text = "460" : f.TXTFU.Text = "540"
            f.txtNomExport.Text = "S460M"
            Cmd(f, "VALIDER")
            Assert.Equal(-1, COMMUN.ML_retour)
            Assert.False(COMMUN.Materiau(n).Mask)

            COMMUN.MAT_Load()
            Assert.Equal(dir & "USER_MAT3.MLX", COMMUN.ficMATERIO)
            Assert.Equal(n, COMMUN.NBMATER)
            Assert.Equal("S460", COMMUN.NomMateriau(n))
            Assert.Equal(e_MaterialType.steel, COMMUN.Materiau(n).typ)
            Assert.Equal(RTF_module.Get_PRS("460"), COMMUN.Materiau(n).fy)
            METAL.Load_CvMat_Export()
            Assert.Equal("S460M", COMMUN.NomMateriauExport(n))
            Assert.Contains("S460,S460M", File.ReadAllText(dir & "defaut.cv_mat"))

            ' the listing opens in the configured editor
            COMMUN.RTF_Editor = "/bin/true"
            Dim t As New Tab_Mat
            t.Show()
            t.tag2cmd("EDIT_TOUT")
            t.Close()
            Dim rtf As String = File.ReadAllText(dir & Product() & " - Catalogue des matériaux.RTF")
            ' the number cell, then the name cell
            Assert.Matches("\{[^{}]* " & n & "\}\\cell[^{}]*\{[^{}]* S460\}\\cell", rtf)
        Finally
            RestoreFolders()
        End Try
    End Sub
    ' An empty name in PROP_MAT: the program's own message (ML_erreur.ERR_txtVIDE), the dialog stays
    ' open and nothing is saved.
    <Fact>
    Public Sub Materials_EmptyName_ShowsTheMessageAndSavesNothing()
        MainWindow()
        Dim dir As String = ScratchFolders()
        Try
            COMMUN.MAT_Load()
            Dim n As Short = COMMUN.NBMATER
            COMMUN.Mat_raz(COMMUN.ML_val, 0)
            COMMUN.ML_val(1) = 999
            Dim f As New PROP_MAT
            f.Show()
            f.txtNom.Text = ""
            Dim shown As Func(Of String) = AnswerNextMessageBox()
            Cmd(f, "VALIDER")
            ' the message box, and its text in the main window's status bar
            Assert.Equal("OK " & COMMUN.titre_prog, shown())
            Assert.StartsWith("Valeur absente ou incorrecte", MainWindow()._StatusBar_Panel1.Text)
            Assert.False(f.IsDisposed)
            Assert.Equal(n, COMMUN.NBMATER)
            Assert.False(File.Exists(dir & "USER_MAT3.MLX"))
            Cmd(f, "QUITTER")
        Finally
            RestoreFolders()
        End Try
    End Sub
    ' A new coating, prefilled from the second one in PROP_REV, is saved in USER_REV.MLX,
    ' read back by the program's loader and listed in Tab_Rev.
    <Fact>
    Public Sub Coatings_NewCoating_SavedReadBackAndListed()
        MainWindow()
        Dim dir As String = ScratchFolders()
        Try
            METAL.REV_Load()
            Dim n As Short = METAL.NbRev + 1
            COMMUN.Mat_raz(COMMUN.ML_val, 0)
            COMMUN.ML_val(1) = 999 : COMMUN.ML_val(2) = 2
            Dim f As New PROP_REV
            f.Show()
            f.txtNom.Text = "vernis" : f.txtPrix.Text = "4.5"
            Cmd(f, "VALIDER")

            METAL.REV_Load()
            Assert.Equal(dir & "USER_REV.MLX", METAL.FicRevetement)
            Assert.Equal(n, METAL.NbRev)
            Assert.Equal("VERNIS", METAL.rev(n).nom)
            Assert.Equal(4.5!, METAL.rev(n).prix)
            Assert.Equal(METAL.rev(2).ep, METAL.rev(n).ep)
            Dim t As New Tab_Rev
            t.Show()
            Assert.Equal("VERNIS", t.ListView1.Items(n - 1).SubItems(1).Text)
            t.Close()
        Finally
            RestoreFolders()
        End Try
    End Sub

    ' A new coating that keeps the name of the coating it is prefilled from is refused with the
    ' program's message (ML_erreur.ERR_txtNOMelt), and nothing is saved.
    <Fact>
    Public Sub Coatings_NewCoatingWithItsModelsName_IsRefused()
        MainWindow()
        Dim dir As String = ScratchFolders()
        Try
            METAL.REV_Load()
            Dim n As Short = METAL.NbRev
            COMMUN.Mat_raz(COMMUN.ML_val, 0)
            COMMUN.ML_val(1) = 999 : COMMUN.ML_val(2) = 2
            Dim f As New PROP_REV
            f.Show()
            Dim shown As Func(Of String) = AnswerNextMessageBox()
            Cmd(f, "VALIDER")
            Assert.NotNull(shown())
            Assert.Equal(n, METAL.NbRev)
            Assert.False(File.Exists(dir & "USER_REV.MLX"))
            Cmd(f, "QUITTER")
        Finally
            RestoreFolders()
        End Try
    End Sub

    ' A rail edited in PROP_RAIL is saved in U_Rails.rlx in the working folder, read back by
    ' the program's loader (the format with price, colour and name) and listed in MX_Tab_Rails.
    <Fact>
    Public Sub Rails_EditedRail_SavedReadBackAndListed()
        MainWindow()
        Dim dir As String = ScratchFolders()
        Try
            METAL.LitFicRail()
            Dim n As Short = METAL.NbRail
            COMMUN.ML_val(1) = 2
            Dim f As New PROP_RAIL
            f.Show()
            f.txtPRIX.Text = "55" : f.txtNom.Text = "A55"
            Cmd(f, "VALIDER")

            METAL.tab_rail(2) = New METAL.t_rail
            METAL.LitFicRail()
            Assert.True(File.Exists(dir & "U_Rails.rlx"))
            Assert.Equal(n, METAL.NbRail)
            Assert.Equal(55.0!, METAL.tab_rail(2).prix)
            Assert.Equal("A55", METAL.tab_rail(2).nom)
            Assert.Equal(400.0!, METAL.tab_rail(2).diam_galet)
            Dim t As New MX_Tab_Rails
            t.Show()
            Assert.Equal("A55", t.ListView1.Items(1).SubItems(1).Text)
            t.Close()
        Finally
            RestoreFolders()
        End Try
    End Sub
End Class
