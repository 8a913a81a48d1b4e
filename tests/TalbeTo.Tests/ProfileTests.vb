''' <summary>
''' The profile jobs: ranges (Tab_Prf_Gam), references (Tab_Prf_Ref, PROP_REF) and one range
''' (PROP_GAM). They write beside the program (dprg), in the work folder (dtrv), the study folder
''' (disc) and the INI file: each test points these at a scratch copy of the shipped profile
''' files, and puts them back after.
''' </summary>
Public Class ProfileTests
    Private savDprg, savDtrv, savDisc, savIni, savEditor As String

    Private Function Scratch() As String
        MainWindow()
        Dim dir As String = NewFolder("profils")
        savDprg = COMMUN.dprg : savDtrv = COMMUN.dtrv : savDisc = COMMUN.disc
        savIni = COMMUN.FicWinIni : savEditor = COMMUN.RTF_Editor
        For Each f As String In {"profil2.mlx", "Affichage.cv_prf"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(dir, f))
        Next
        COMMUN.dprg = dir & "\" : COMMUN.dtrv = COMMUN.dprg : COMMUN.disc = COMMUN.dprg
        COMMUN.FicWinIni = COMMUN.dprg & Product() & "2013.INI"
        ' the listings open in the word processor: here a program that does nothing
        COMMUN.RTF_Editor = "/bin/true"
        METAL.lectprof("")
        Return dir
    End Function

    Private Sub Restore()
        COMMUN.dprg = savDprg : COMMUN.dtrv = savDtrv : COMMUN.disc = savDisc
        COMMUN.FicWinIni = savIni : COMMUN.RTF_Editor = savEditor
        METAL.lectprof("")
    End Sub

    ''' <summary>Runs a form's command routine, which its buttons, keys and menus call.</summary>
    Private Shared Sub Cmd(ByVal f As Form, ByVal c As String)
        f.GetType().GetMethod("xcmd", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, New Object() {c})
        Application.DoEvents()
    End Sub

    ' The ranges of profil2.mlx are listed; a CSV range is appended and listed; a colour
    ' is saved in GAMM_COL.MLT and read back; the RTF listing holds the ranges.
    <Fact>
    Public Sub Ranges_ImportACsvRangeColourItAndListThem()
        Dim dir As String = Scratch()
        Try
            Dim f As New Tab_Prf_Gam
            f.Show()
            Assert.Equal({"IPE", "HEA", "TCARF", "TCARC", "TRECF", "TRONF", "CAR", "REC", "RON", "CAE", "CAI"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))

            ' the range is named after the file, whose path the file dialog gives
            Dim csv As String = Path.Combine(dir, "HEB.CSV")
            File.WriteAllLines(csv, {"I", "ref;A;Iy;Wely;Iz;Welz;It;h;b;tw;tf;r;sp;Wply;Wplz;Avy;Avz;Wt;Iw",
                                     "100;26.04;449.5;89.91;167.3;33.45;9.25;100;100;6;10;12;0;104.2;51.42;9.04;21.71;0;3.38",
                                     "120;34.01;864.4;144.1;317.5;52.92;13.84;120;120;6.5;11;12;0;165.2;80.97;11.26;27.33;0;9.41"})
            f.ImportProfilCSV(csv, False)
            Dim lines() As String = File.ReadAllLines(Path.Combine(dir, "profil2.mlx"))
            Assert.Equal(69, lines.Length)
            Assert.StartsWith("HEB   I", lines(66))
            Assert.StartsWith("120    34.01", lines(68))
            Assert.Equal(12, METAL.ngam)
            Assert.Equal(2, METAL.gam(12).nref)
            Assert.Equal("HEB", f.ListView1.Items(11).SubItems(1).Text)

            f.ListView1.Items(11).Selected = True
            f.tag2cmd("SEL_C255")
            Assert.Equal({"HEB,255"}, File.ReadAllLines(Path.Combine(dir, "GAMM_COL.MLT")))
            METAL.lectprof("")
            Assert.Equal(255, METAL.gam(12).col)

            f.tag2cmd("EDIT_TOUT")
            Dim rtf As String = File.ReadAllText(Path.Combine(dir, Product() & " - Liste gammes profilés.RTF"))
            Assert.Contains("Poutrelles IPE", rtf)
            Assert.Contains("HEB", rtf)
            f.Close()
        Finally
            Restore()
        End Try
    End Sub

    ' A CSV laid out as the import asks, the section letter then the reference rows, keeps its
    ' first reference.
    <Fact>
    Public Sub Ranges_ImportACsvWithoutHeadings_KeepsItsFirstReference()
        Dim dir As String = Scratch()
        Try
            Dim f As New Tab_Prf_Gam
            f.Show()
            Dim csv As String = Path.Combine(dir, "HEB.CSV")
            File.WriteAllLines(csv, {"I", "100;26.04;449.5;89.91;167.3;33.45;9.25;100;100;6;10;12;0;104.2;51.42;9.04;21.71;0;3.38"})
            f.ImportProfilCSV(csv, False)
            Assert.Equal(1, METAL.gam(12).nref)
            f.Close()
        Finally
            Restore()
        End Try
    End Sub

    ' A reference of the IPE range gets a price (PRX_PRF.MLT and the supplier's price file)
    ' and is hidden (PRO_OBSO.MLX) through PROP_REF; the references' listing holds it.
    <Fact>
    Public Sub References_PriceAndVisibilityOfOneReference()
        Dim dir As String = Scratch()
        Try
            tables.TABPRF_nugam = 1
            Dim t As Tab_Prf_Ref = Global.TalbeTo.My.MyProject.Forms.Tab_Prf_Ref
            t.Show()
            ' a row of units, then the 6 references
            Assert.Equal(7, t.ListView1.Items.Count)
            Assert.Equal("IPE240", t.ListView1.Items(2).SubItems(1).Text)
            ' the user picks IPE 240, the second reference, and opens its properties
            COMMUN.Mat_raz(COMMUN.Selec, 0)
            COMMUN.Selec(2) = True
            Dim p As PROP_REF = Global.TalbeTo.My.MyProject.Forms.PROP_REF
            p.Show()
            Application.DoEvents()
            Assert.Equal("240", p.txtREF.Text)
            p.txtPrix.Text = "1.25"
            p.cmb_Visible.SelectedIndex = 1
            Cmd(p, "VALIDER")

            ' PRX_PRF.MLT: 8-byte records, IPE 240 is record 1 * 101 + 2
            Dim rec(7) As Byte
            Using fs As New FileStream(Path.Combine(dir, "PRX_PRF.MLT"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                fs.Seek(102 * 8, SeekOrigin.Begin)
                fs.Read(rec, 0, 8)
            End Using
            Assert.Equal(1.25F, BitConverter.ToSingle(rec, 0))
            Assert.False(METAL.ProRef_Visible(1, 2))
            Assert.True(METAL.ProRef_Visible(1, 1))
            Assert.Equal({"IPE/kg", "240:1.25", "HEA/kg"}, File.ReadAllLines(Path.Combine(dir, "DEFAUT.ML_PRF_PRX")).Take(3))

            Cmd(t, "EDIT_TOUT")
            Dim rtf As String = File.ReadAllText(Path.Combine(dir, Product() & " - Liste profilés de la gammeIPE.RTF"))
            Assert.Contains("240", rtf)
            t.Close()
        Finally
            Restore()
        End Try
    End Sub

    ' The references' column editor (Tab_Tab), sorted by name: the row picked is the one deleted,
    ' and the others stay.
    <Fact>
    Public Sub References_ColumnEditorSortedByName_DeletesThePickedRow()
        Scratch()
        Dim t As Tab_Prf_Ref = Global.TalbeTo.My.MyProject.Forms.Tab_Prf_Ref
        Dim c As Tab_Tab = Global.TalbeTo.My.MyProject.Forms.Tab_Tab
        Try
            tables.TABPRF_nugam = 1
            t.Show()
            c.Show()
            c.GetType().GetMethod("ListView1_ColumnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {c.ListView1, New ColumnClickEventArgs(tables.TabTab_nuCol_Name)})
            Dim picked As ListViewItem = c.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Index > 0 AndAlso i.Text <> "01" AndAlso CInt(i.Text) <> i.Index + 1)
            Dim kept As String() = c.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(i) CInt(i.Text)).Where(Function(i) i IsNot picked).Select(Function(i) i.SubItems(tables.TabTab_nuCol_Name).Text).ToArray()
            picked.Selected = True
            Cmd(c, "SUPPRIMER")
            Assert.Equal(kept, Enumerable.Range(1, tables.NbTabXXX).Select(Function(i) Trim(tables.TabXXX(i).Name)))
        Finally
            Cmd(c, "QUITTER")
            t.Close()
            Restore()
        End Try
    End Sub

    ' One reference open in PROP_REF; the user goes to the next one and types its price: the
    ' price is written to the reference shown.
    <Fact>
    Public Sub References_NextReference_GetsThePriceTyped()
        Dim dir As String = Scratch()
        Try
            tables.TABPRF_nugam = 1
            Dim t As Tab_Prf_Ref = Global.TalbeTo.My.MyProject.Forms.Tab_Prf_Ref
            t.Show()
            COMMUN.Mat_raz(COMMUN.Selec, 0)
            COMMUN.Selec(2) = True
            Dim p As PROP_REF = Global.TalbeTo.My.MyProject.Forms.PROP_REF
            p.Show()
            Application.DoEvents()
            Cmd(p, "SUIVANT")
            p.txtPrix.Text = "2.5"
            Cmd(p, "VALIDER")
            ' the records of IPE 240 (1 * 101 + 2) and of the next reference
            Dim rec(15) As Byte
            Using fs As New FileStream(Path.Combine(dir, "PRX_PRF.MLT"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                fs.Seek(102 * 8, SeekOrigin.Begin)
                fs.Read(rec, 0, 16)
            End Using
            Assert.Equal(0F, BitConverter.ToSingle(rec, 0))
            Assert.Equal(2.5F, BitConverter.ToSingle(rec, 8))
            t.Close()
        Finally
            Restore()
        End Try
    End Sub

    ' /NUGAM=2\\1 opens range 2 in PROP_GAM on its second tab; its default price and unit
    ' are saved in the supplier's price file and read back as the next start reads them.
    <Fact>
    Public Sub OneRange_OpensOnTheTabAskedAndSavesItsPrice()
        Dim dir As String = Scratch()
        Try
            ' what MainForm's start does with the switch, once /NUGAM= is taken off
            Dim CodeMat As String = "2\\1"
            COMMUN.Mat_raz(COMMUN.Selec, 0)
            COMMUN.OuvreOnglet = COMMUN.StrGetTab(CodeMat) : COMMUN.Selec(CShort(Val(CodeMat))) = True
            Dim f As New PROP_GAM
            f.Show()
            Application.DoEvents()
            Assert.Equal("HEA", f.lblNomGam.Text)
            Assert.Equal(1, f.SSTab1.SelectedIndex)
            f.txtPrix.Text = "900"
            f.cmbModePrix.SelectedIndex = METAL.e_ModePrixRef.m3
            Cmd(f, "VALIDER")

            Assert.Equal({"IPE/kg", "HEA/m3 DEF=900"}, File.ReadAllLines(Path.Combine(dir, "DEFAUT.ML_PRF_PRX")).Take(2))
            METAL.gam(2).PrixDefaut = 0 : METAL.gam(2).ModePrixRef = 0
            METAL.PrixProfils_Load(METAL.Profil_Fournisseur)
            Assert.Equal(900.0F, METAL.gam(2).PrixDefaut)
            Assert.Equal(METAL.e_ModePrixRef.m3, METAL.gam(2).ModePrixRef)
        Finally
            Restore()
        End Try
    End Sub

    ' The file names the dialogs give on Linux: / separates the folders, and a folder ending in /
    ' (the study folder / when there is none) takes no added \.
    <Fact>
    Public Sub FileNames_SlashSeparatesTheFolders()
        MainWindow()
        Dim u As String = "", c As String = "", p As String = "", e As String = ""
        COMMUN.DecompNomFic("/tmp/cat/HEB.CSV", u, c, p, e)
        Assert.Equal({"/tmp/cat/", "HEB", "CSV"}, {c, p, e})
        Assert.Equal("/", COMMUN.ExtractPath("/NOTE.RTF"))
        Assert.Equal("C:\UTIL\", COMMUN.ExtractPath("C:\UTIL\ESSAI.BAS"))
    End Sub

    ' The control names the form text routine reads: "_Name_12" is Name, index 12; a tail after
    ' the last _ that is not a number, or is empty, leaves the name as it is, index -1.
    <Fact>
    Public Sub ControlNames_ATailThatIsNoNumber_LeavesTheNameAsItIs()
        Assert.Equal({"Name", "_Name_ab", "_Name_"}, {COMMUN.getNormalizedName("_Name_12"), COMMUN.getNormalizedName("_Name_ab"), COMMUN.getNormalizedName("_Name_")})
        Assert.Equal({12, -1, -1}, {COMMUN.getNormalizedNameIndex("_Name_12"), COMMUN.getNormalizedNameIndex("_Name_ab"), COMMUN.getNormalizedNameIndex("_Name_")})
    End Sub
End Class
