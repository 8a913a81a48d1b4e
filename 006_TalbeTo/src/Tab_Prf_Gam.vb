' Shows the gam entries (1 to ngam) in ListView1, one row per entry, and runs every user action on
' them. Menus, toolbar images, keys, clicks and the colour menus built at load all turn into a
' command string that xcmd dispatches. xcmd changes the shared gam data, the price file, the
' config or the profile file, redraws the whole table through Aff_TabGam, then enables or hides
' the per-entry controls from derGam. Load must assign the column indices before the columns are
' created and before any row is filled, because Aff_TabGam writes each sub-item at those indices.
' ImportProfilCSV appends a new entry to the profile file and then reloads the profiles with
' lectprof.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class Tab_Prf_Gam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Type letter last accepted at the import prompt; it is offered as the default answer the next
    ''' time the prompt appears and is kept while the form lives.
    ''' </summary>
    Private CodePrec As String
    ''' <summary>
    ''' Set True only by the QUITTER command just before the form closes; every call to xcmd resets
    ''' it to False first.
    ''' </summary>
    Private ExitSub As Boolean

    ''' <summary>
    ''' Index of the column clicked last; the next header click compares against it to decide
    ''' whether SortOrder flips.
    ''' </summary>
    Private LastSortColumn As Short
    Private SortOrder As Short = System.Windows.Forms.SortOrder.Ascending
    ''' <summary>
    ''' Entry number of the row clicked last, read from that row's Num text. Load sets it to 1.
    ''' While it is zero or less, fin2 in xcmd hides or disables the per-entry toolbar images and
    ''' menus, and TAB_REF and the double click do nothing.
    ''' </summary>
    Private derGam As Short


    ''' <summary>
    ''' ListView1 column indices, handed out in sequence by Load; column 0 always holds the entry
    ''' number. Aff_TabGam places each sub-item by these values, so they must be set before the
    ''' first redraw.
    ''' </summary>
    Private nucolNomGam, nucolMask As Byte
    Private nucolType, nucolProfComposé As Byte
    Private nucolDistance As Byte
    Private nucolNRef As Byte
    Private nucolTitreGam As Byte
    Private nucolAutreSyntaxe As Byte
    Private nucolMat As Byte
    Private nucolPrix As Byte
    Private ColModePrixRef As Byte
    Private nucolSyntaxeExport As Byte
    ''' <summary>
    ''' Stays 0 when no entry has FicSec set; zero means the column was never created, and
    ''' Aff_TabGam then skips it.
    ''' </summary>
    Private nucolFicSec As Byte
    ''' <summary>
    ''' Assigned only when rac equals "JV"; the JV-only header and cell code that uses these two
    ''' columns runs under the same test.
    ''' </summary>
    Private nucol_nuRefMiniOptim_Pou As Byte
    Private nucol_nuRefMiniOptim_Pot As Byte


    Private nucolGAM_PREV As Byte
    Private nucolGAM_NEXT As Byte
    Private nucolENCRYPTED As Byte
    Private nuCol_Color As Byte

    Private nucolROLLINGTYPE As Byte

    ''' <summary>
    ''' Index chosen in cmbDS1. 0 makes a double click open the reference table (TAB_REF), any other
    ''' value opens the property dialog (MODIFIER); it is read from and saved to config key
    ''' TAB_GAM_DS1.
    ''' </summary>
    Private ds1 As Short
    Private IsInitializing As Boolean

    ''' <summary>
    ''' The display conversion file is reloaded only when the picked name differs from
    ''' Fic_CvPrf_Aff, ignoring case, so choosing the current file again does nothing. iniLoadForm
    ''' is True while Load fills the combo, so the change events raised by filling do not load
    ''' anything.
    ''' </summary>
    Private Sub cmbAffichage_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAffichage.SelectedIndexChanged
        Dim i As Short
        Dim s As String
        'Lecture préliminaire des slections faites dans le fichier cmbAffichage
        If Me.IsInitializing Then Exit Sub
        If iniLoadForm Then Exit Sub
        With cmbAffichage
            s = VB6.GetItemString(cmbAffichage, .SelectedIndex)
        End With
        If VB.UCase(s) <> VB.UCase(Fic_CvPrf_Aff) Then

            Call Load_CvPrf_Aff(s)
            Call Aff_TabGam()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the export conversion file; the redraw is needed because the Syntaxe Export
    ''' column comes from NomProfExport.
    ''' </summary>
    Private Sub cmbexport_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbExport.SelectedIndexChanged
        Dim i As Short
        Dim s As String

        If Me.IsInitializing Then Exit Sub
        If iniLoadForm Then Exit Sub

        With cmbExport
            s = VB6.GetItemString(cmbExport, .SelectedIndex)
        End With
        If VB.UCase(s) <> VB.UCase(Fic_CvPrf_Export) Then
            Call Load_CvPrf_Export(s)
            Call Aff_TabGam()
        End If

    End Sub

    ''' <summary>
    ''' Only stores the choice; it takes effect at the next double click and is saved when the form
    ''' closes.
    ''' </summary>
    Private Sub cmbDS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDS1.SelectedIndexChanged

        If Me.IsInitializing Then Exit Sub
        ds1 = cmbDS1.SelectedIndex

    End Sub

    Private Sub Tab_Prf_Gam_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        If Me.IsInitializing Then Exit Sub
        Call TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    ''' <summary>
    ''' Saves the form layout, the ListView setup under "TAB_GAM" and ds1: the same keys Load reads
    ''' back, so layout and mode survive between sessions.
    ''' </summary>
    Private Sub Tab_Prf_Gam_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Call SetupFormSave(Me, "")
        Call SaveListView_setup(ListView1, "TAB_GAM")
        Call wcfgInt("MELODY", "TAB_GAM_DS1", ds1)
        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call CHM("PROFIL_MLX", "")
    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        ' Left click prints every row (EDIT_TOUT) and right click only the selected rows
        ' (EDIT_SELEC). This relies on MouseDown having stored the button in DerButtonMouse before
        ' Click fires.
        Call xcmd(IIf(DerButtonMouse = e_MouseButton.RIGHT, "EDIT_SELEC", "EDIT_TOUT"))
    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the integer division turns them
        ' into 1 and 2 (Middle, &H400000, gives 4) before the value is compared with
        ' e_MouseButton.RIGHT.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    ''' <summary>
    ''' The toolbar images call the menu handlers, so both routes end in the same xcmd command.
    ''' </summary>
    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        Call mnuSelec_Prop_Click(mnuSelec_Prop, New System.EventArgs())
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        Call mnuFic_Quitter_Click(mnuFic_Quitter, New System.EventArgs())
    End Sub

    Private Sub imgTAB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTAB.Click
        Call mnuSelec_Ouvrir_Click(mnuSelec_Ouvrir, New System.EventArgs())
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Handle Clicked column : Toggle Asc <-> Desc
        If LastSortColumn = eventArgs.Column Then
            ' A repeat click on the same column swaps Ascending and Descending;
            ' a click on another column keeps the current order.
            If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
                SortOrder = System.Windows.Forms.SortOrder.Descending
            Else
                If SortOrder = System.Windows.Forms.SortOrder.Descending Then SortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If
        LastSortColumn = eventArgs.Column
        With ListView1
            .Sorting = SortOrder
            ' A new comparer for the clicked column is installed on every click. Sorting is set
            ' first so that Sort applies the order just chosen.
            .ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
            .Sort()
        End With
    End Sub

    ''' <summary>
    ''' Multiplies the entry's PrixDefaut in memory and each reference price in the random-access
    ''' file nufic_prx_prf. Reference i of entry nugam is record nugam*101 + i, so entry 3,
    ''' reference 2 is record 305. Each record is read into a Single and written back multiplied:
    ''' with coef 1.1, a stored 20 becomes 22. Callers then call PrixProfils_Save and redraw.
    ''' </summary>
    Private Sub ChangePrix_Coef(ByRef nugam As Short, ByRef coef As Single)
        Dim i As Short, PrixDefaut As Single
        Dim noDebProg As Short

        With gam(nugam)
            .PrixDefaut = coef * .PrixDefaut
            ' With nref = 0 the loop does not run, and only PrixDefaut changes.
            For i = 1 To .nref
                noDebProg = nugam * 101 + i
                'prix Profilé
                FileGet(nufic_prx_prf, PrixDefaut, noDebProg)
                FilePut(nufic_prx_prf, PrixDefaut * coef, noDebProg)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Sets Mask on the entry of every selected row and stores it in config section "CatPro" under
    ''' the entry name, -1 for True and 0 for False. Rows whose number reads as 0 are skipped. The
    ''' redraw rebuilds all rows, so the selection is gone afterwards.
    ''' </summary>
    Public Sub selec_mask(ByVal mask As Boolean)
        Dim i, nugam As Short
        With ListView1
            For i = 1 To .Items.Count
                With .Items.Item(i - 1)
                    ' The first column holds the entry number written by Aff_TabGam; Val turns it
                    ' back into the index into gam.
                    nugam = CShort(Val(.Text))
                    If .Selected And nugam > 0 Then
                        gam(nugam).Mask = mask
                        Call wcfgInt("CatPro", gam(nugam).nom, IIf(mask, -1, 0))
                    End If
                End With
            Next
        End With
        Call Aff_TabGam()

    End Sub
    ''' <summary>
    ''' Calls ProRef_SetVisible with the inverse of the flag for every reference of every entry, so
    ''' False makes all of them visible. No redraw follows.
    ''' </summary>
    Public Sub all_obsolete(ByVal obsolete As Boolean)
        Dim nuRef, nugam As Short

        For nugam = 1 To ngam
            For nuRef = 1 To gam(nugam).nref
                Call ProRef_SetVisible(Not obsolete, nugam, nuRef)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same as selec_mask, but for entries 1 to ngam regardless of the selection.
    ''' </summary>
    Public Sub all_mask(ByVal mask As Boolean)
        Dim nugam As Short

        For nugam = 1 To ngam
            gam(nugam).Mask = mask
            Call wcfgInt("CatPro", gam(nugam).nom, IIf(mask, -1, 0))
        Next
        Call Aff_TabGam()

    End Sub
    ''' <summary>
    ''' Central dispatcher for every command string: menus, toolbar, keys, row clicks and the tags
    ''' of the colour menus built at load. Each command is first logged through his. A string that
    ''' matches no Case and does not start with ALL_C or SEL_C goes to Table_Cmd. Most paths end at
    ''' fin2, which refreshes the per-entry controls. QUITTER, and a multiplier prompt answered with
    ''' zero or less, leave before fin2.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        ExitSub = False
        Dim headcmd As String = "CMD " & c
        Dim cr As Single

        Dim ncr As Short
        Dim titre As String
        Dim nugam As Short
        Dim Import_encrypt, EncryptFileB As Boolean
        Call his(headcmd, False, False)
        Dim i, j As Short
        Dim etat As e_periphRTF
        Dim frmPrt As RTFENGINECOMLib.GrRtfDocumentEngine
        Dim url As String
        Dim trouve As Boolean
        Dim nuRef, ligne, k, cmptr, nuRef1, nuref2 As Short
        Dim listdoublons() As Single
        Dim encrypt As Boolean

        Dim ncolor As Integer
        frmPrt = New RTFENGINECOMLib.GrRtfDocumentEngine

        Select Case c
            ' For each entry, proflist_nugam fills listdoublons, then every pair with nuRef1 <
            ' nuRef is compared. A duplicated value is appended to url only once: with values 10,
            ' 12, 10, 10, reference 3 adds " 10", and reference 4 finds " 10 " already present in
            ' " 10 " and adds nothing. url is used here as the report text, not as a path.
            Case "ALL_DOUBLONS"
                etat = e_periphRTF.editor
                Call Init_EdRTF(frmPrt, disc & "MELODY - Profilés Références Doublons.RTF", "")
                ' Holds indices 0 to 101, so an entry's nref must not exceed 101 for the loops
                ' below.
                ReDim listdoublons(101)
                trouve = False
                For k = 1 To ngam
                    Call proflist_nugam(k, listdoublons)
                    url = ""
                    For nuRef = 1 To gam(k).nref
                        For nuRef1 = 1 To nuRef - 1
                            If listdoublons(nuRef) = listdoublons(nuRef1) Then
                                If InStr(url & " ", " " & listdoublons(nuRef) & " ") = 0 Then
                                    url = url & " " & listdoublons(nuRef)
                                End If
                            End If
                        Next
                    Next
                    ' A string comparison, true for any non-empty url.
                    If url > "" Then
                        Call rtfPRINT(frmPrt, "Gamme " & gam(k).nom & " références doublons : " & url, True, False, False)
                        trouve = True
                    End If
                Next
                ' trouve is shared by all entries, so this single line is printed only when no
                ' entry had any duplicate.
                If Not trouve Then
                    Call rtfPRINT(frmPrt, "Aucun doublon dans tous les gammes", True, False, False)
                End If
                Call Close_EdRTF(frmPrt, etat)
                frmPrt = Nothing

            Case "SELEC_MASK_NO"
                selec_mask(False)
            Case "SELEC_MASK_YES"
                selec_mask(True)
            Case "ALL_OBSOLETE_NO"
                all_obsolete(False)
            Case "ALL_MASK_NO"
                all_mask(False)

            ' Both print commands share this branch; StrRight on "TOUT" gives RTF_Edit_ListView
            ' the choice between all rows and the selection.
            Case "EDIT_TOUT", "EDIT_SELEC"
                etat = e_periphRTF.editor
                Call Init_EdRTF(frmPrt, disc & "MELODY - Liste gammes profilés.RTF", "")
                Call RTF_Edit_ListView(frmPrt, ListView1, StrRight(c, "TOUT", False))
                Call Close_EdRTF(frmPrt, etat)
                frmPrt = Nothing

            ' The redraw makes the Prix and ModePrixProfils columns show the prices just loaded.
            Case "PRIX_CHARGER"
                Call Profiles_Prices_load()
                Aff_TabGam()

            Case "SELEC_PRIX_SAUVER"
                ' Passes derGam, the row clicked last, not the multi-selection; TOUT_PRIX_SAUVER
                ' passes 0 instead. A cancelled dialog returns an empty url, and nothing is saved.
                url = Main_ShowSave(Profil_Fournisseur, "Prix de profilés|*.ML_PRF_PRX", "ML_PRF_PRX", "Fichier de prix de profilés à charger", dprg)
                If url > "" Then
                    Call PrixProfils_Save(url, derGam)
                End If

            Case "TOUT_PRIX_SAUVER"
                url = Main_ShowSave(Profil_Fournisseur, "Prix de profilés|*.ML_PRF_PRX", "ML_PRF_PRX", "Fichier de prix de profilés à charger", dprg)
                If url > "" Then
                    Call PrixProfils_Save(url, 0)
                End If

            Case "TOUT_PRIX_MULT"
                cmd = "Multiplier le prix de toutes les gammes"
                ' A coefficient of zero or less changes no price and leaves xcmd at once, skipping
                ' the control refresh at fin2.
                cr = SNGval(InputBox("coefficient", cmd))
                If cr <= 0 Then Exit Sub
                For nugam = 1 To ngam
                    Call ChangePrix_Coef(nugam, cr)
                Next
                ' The scaled record prices and PrixDefaut values are followed by this save and a
                ' redraw so the Prix column shows the new values.
                Call PrixProfils_Save("", 0)
                Call Aff_TabGam()

            Case "SELEC_PRIX_MULT"
                cmd = "Multiplier le prix des gammes sélectionnées"
                cr = SNGval(InputBox("coefficient", cmd))
                If cr <= 0 Then Exit Sub

                ' Unlike SELEC_PRIX_SAUVER, this works on every selected row, not on derGam.
                With ListView1
                    For i = 1 To .Items.Count
                        With .Items.Item(i - 1)
                            nugam = CShort(Val(.Text))
                            If .Selected And nugam > 0 Then
                                Call ChangePrix_Coef(nugam, cr)
                            End If
                        End With
                    Next
                End With
                Call PrixProfils_Save("", 0)


                Call Aff_TabGam()
            ' Sets the flag and jumps into the IMPORT branch at its label, so both commands share
            ' one body; IMPORT itself sets the flag to False.
            Case "IMPORT_ENCRYPT"
                Import_encrypt = True
                GoTo IMPORT_NORMAL
            Case "IMPORT"
                Import_encrypt = False
IMPORT_NORMAL:
                titre = "CSV"
                ' The folder of the last import is kept in config, with "c:\" on first use; it is
                ' updated only after a file has been chosen.
                url = GCfgStr("MELODY", "LAST_CSV.IMPORT_FOLDER", "c:\", False)
                url = Main_ShowOpen("ImportProfilés|*." & titre, titre, "Importer une gamme de profilés au format séparateur point-virgule",
                               "", url, "", False, True)
                If url > "" Then
                    'update
                    Call WCfgStr("MELODY", "LAST_CSV.IMPORT_FOLDER", ExtractPath(url), False)
                    ImportProfilCSV(url, Import_encrypt)
                End If

            Case "MODIFIER"
                ' Selec is cleared, then set to -1 for each selected row's entry before Prop_Gam
                ' opens. It is read again after the redraw to restore the row selection that
                ' Aff_TabGam cleared.
                Mat_raz(Selec, 0)
                ncr = 0
                With ListView1
                    For i = 1 To .Items.Count
                        With .Items.Item(i - 1)
                            nugam = CShort(Val(.Text))
                            If .Selected And nugam > 0 Then
                                Selec(nugam) = -1
                                ncr = ncr + 1
                            End If
                        End With
                    Next

                End With
                ' The dialog opens only when at least one selected row carries a positive number.
                If ncr > 0 Then
                    Prop_Gam.ShowDialog()

                    Call Aff_TabGam()

                    'reselectionner les options précédentes
                    With ListView1
                        For i = 1 To .Items.Count
                            With .Items.Item(i - 1)
                                nugam = CShort(Val(.Text))
                                If nugam > 0 Then
                                    ' With Option Strict Off, -1 converts to True and 0 to False;
                                    ' if the dialog changed Selec, the restored selection follows
                                    ' it.
                                    .Selected = Selec(nugam)
                                End If
                            End With
                        Next
                    End With
                End If

            ' Returns right after Close, so nothing below the Select touches the form's controls
            ' once it has closed.
            Case "QUITTER"
                ExitSub = True
                Me.Close()
                Exit Sub

            ' The entry number is passed to Tab_Prf_Ref through the shared TABPRF_nugam before the
            ' form is shown modally.
            Case "TAB_REF"
                If derGam > 0 Then
                    TABPRF_nugam = derGam
                    Tab_Prf_Ref.ShowDialog(Me)
                End If
            ' INIT does nothing inside the Select; Load and row clicks send it only to reach fin2
            ' and refresh the control states.
            Case "INIT"

            Case Else

                ' Colour commands. The two DEFAULT commands set ncolor to -1, which Aff_TabGam
                ' shows as a blank colour. The others carry the OLE colour after the prefix, for
                ' example "SEL_C255" from AjMnu_C, read back by StrRight_GetInt. The
                ' ListView*_2_selec calls fill Selec before chgCOLOR reads it, and a negative
                ' parsed value stops the command.
                If c = "SEL_C_DEFAULT" Then
                    Call ListViewSelected_2_selec(ListView1, 0)
                    ncolor = -1
                ElseIf c = "ALL_C_DEFAULT" Then
                    Call ListViewALL_2_selec(ListView1, 0)
                    ncolor = -1
                Else
                    If StrLeft(c, "ALL_C", False) Then
                        Call ListViewALL_2_selec(ListView1, 0)
                    ElseIf StrLeft(c, "SEL_C", False) Then
                        Call ListViewSelected_2_selec(ListView1, 0)
                    Else
                        ' Anything else, such as SUPPRIMER from the keys, goes to Table_Cmd, then
                        ' jumps past chgCOLOR to fin2.
                        Call Table_Cmd(Me, c)
                        GoTo fin2
                    End If
                    ncolor = StrRight_GetInt(c)
                    If ncolor < 0 Then Exit Sub
                End If
                Call chgCOLOR(ncolor)



        End Select
fin2:
        ' fin2: the per-entry image and menus are shown or enabled only while derGam is positive.
        imgTAB.Visible = derGam > 0
        imgPROP.Visible = derGam > 0
        mnuSelec_Prop.Enabled = derGam > 0
        mnuSelec_PrixMultiplier.Enabled = derGam > 0
        mnuSelec_Ouvrir.Enabled = derGam > 0

    End Sub
    ''' <summary>
    ''' Gives colour c to each entry flagged in Selec, where -1 means default. Save_Gamm_Col and the
    ''' redraw run only when at least one entry really changed, so applying the colour an entry
    ''' already has does nothing.
    ''' </summary>
    Public Sub chgCOLOR(ByVal c As Integer)
        Dim nugam As Short
        Dim modif As Boolean
        'de 0 à ngam pour prendre aussi la gamme vide qui est la courante en modif
        For nugam = 0 To ngam
            If Selec(nugam) Then
                With gam(nugam)
                    If .col <> c Then
                        modif = True
                        .col = c
                    End If
                End With
            End If
        Next
        If modif Then
            If modif Then Call Save_Gamm_Col()
            Call Aff_TabGam()
        End If
    End Sub
    ''' <summary>
    ''' A full stop (46) sends SUPPRIMER and Escape (27) sends QUITTER; any other key passes through
    ''' unchanged.
    ''' </summary>
    Private Sub Tab_Prf_Gam_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        With KeyAscii
            Select Case KeyAscii
                Case 46 'point
                    Call xcmd("SUPPRIMER")
                Case System.Windows.Forms.Keys.Escape
                    Call xcmd("QUITTER")
            End Select
        End With
        ' The character is written back, and Handled is set only when KeyAscii has become 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Order matters: ds1 is read before cmbDS1 is filled; the toolbar is built; the combos are
    ''' filled under iniLoadForm; the column indices are assigned; the columns are created and
    ''' titled; the saved layout is applied; the colour menus are built; the rows are filled; then
    ''' the first row is selected.
    ''' </summary>
    Private Sub Tab_Prf_Gam_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim nvcol As System.Windows.Forms.ColumnHeader

        Dim simage As String
        Dim c As System.Drawing.Color
        Dim icol, i, ncol, ncolSel, ncolAll As Short
        Dim num As Short

        Dim ksel, kall, c2, s As String

        ds1 = GCfgInt("MELODY", "TAB_GAM_DS1", 0)
        With cmbDS1
            With .Items
                .Add("Table/Références")
                .Add("Propriétés/Gamme")
            End With
            ' Setting SelectedIndex raises cmbDS1_SelectedIndexChanged, which writes the same
            ' value back into ds1.
            .SelectedIndex = ds1
        End With


        Call SetupFormRead(Me, "")


        With ICO
            Call BarOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            Call BarOutilsAjout(imgTAB, .imgTABLEAU, True, "")
            Call BarOutilsAjout(imgPROP, .imgPROP, True, "")
            Call BarOutilsAjout(imgEDIT, .imgNOTE, True, "Edition RTF: G=tout, D=sélection")
            Call BarOutilsAjout(Me.imgAIDE, .imgAIDE, True, "")
        End With


        ' While iniLoadForm is True the combo handlers return at once, so filling the combos does
        ' not reload the conversion files or redraw the empty table.
        iniLoadForm = True

        Call Cmb_Ini_FileNames(cmbAffichage, dprg & "*.cv_prf", Fic_CvPrf_Aff, 0, True)

        Call Cmb_Ini_FileNames(cmbExport, dprg & "*.cv_prf", Fic_CvPrf_Export, 0, True)

        iniLoadForm = False


        ' Thirteen fixed columns take indices 1 to 13, from NomGam to SyntaxeExport; the optional
        ' FicSec and JV columns follow, then PREV, NEXT, ENCRYPTED and ROLLINGTYPE.
        icol = 0

        icol = icol + 1
        nucolNomGam = icol

        icol = icol + 1
        nucolMask = icol

        icol = icol + 1
        nucolType = icol

        icol = icol + 1
        nucolProfComposé = icol

        icol = icol + 1
        nucolDistance = icol

        icol = icol + 1
        nucolNRef = icol

        icol = icol + 1
        nucolTitreGam = icol

        icol = icol + 1
        nucolAutreSyntaxe = icol

        icol = icol + 1
        nucolMat = icol

        icol = icol + 1
        nuCol_Color = icol


        icol = icol + 1
        nucolPrix = icol

        icol = icol + 1
        ColModePrixRef = icol

        icol = icol + 1
        nucolSyntaxeExport = icol

        ' The FicSec column exists only if at least one entry has FicSec; the loop stops at the
        ' first one found.
        nucolFicSec = 0
        For i = 1 To ngam
            If gam(i).FicSec Then
                icol = icol + 1
                nucolFicSec = icol
                Exit For
            End If
        Next

        ' With neither FicSec nor "JV", icol ends at 17; with both, it ends at 20.
        If rac = "JV" Then
            icol = icol + 1
            nucol_nuRefMiniOptim_Pou = icol

            icol = icol + 1
            nucol_nuRefMiniOptim_Pot = icol

        End If

        icol = icol + 1
        nucolGAM_PREV = icol

        icol = icol + 1
        nucolGAM_NEXT = icol

        icol = icol + 1
        nucolENCRYPTED = icol

        icol = icol + 1
        nucolROLLINGTYPE = icol

        ' Column 0 plus indices 1 to icol needs icol + 1 columns: 18 in the smaller case above, 21
        ' in the larger.
        ncol = icol + 1
        For icol = 1 To ncol
            nvcol = ListView1.Columns.Add("")
        Next

        Call Tab_Ini_Opt(ListView1)
        With ListView1
            .View = System.Windows.Forms.View.Details

            With .Columns
                .Item(0).Text = "Num"
                .Item(nucolMask).Text = msgout(-435, "", "", "")
                .Item(nucolNomGam).Text = "Gamme"
                .Item(nucolType).Text = "Type"
                .Item(nucolProfComposé).Text = "Combinaison"
                .Item(nucolDistance).Text = "Ep gousset"
                .Item(nucolNRef).Text = "Nbre réf"
                .Item(nucolTitreGam).Text = "Titre Gamme"
                .Item(nucolAutreSyntaxe).Text = "Syntaxe Affichage"
                .Item(nucolMat).Text = "Matériau"
                .Item(nuCol_Color).Text = "Couleur"
                .Item(nucolPrix).Text = "Prix"
                .Item(ColModePrixRef).Text = "ModePrixProfils"
                .Item(nucolSyntaxeExport).Text = "Syntaxe Export"
                If nucolFicSec > 0 Then .Item(nucolFicSec).Text = "FicSec"

                .Item(nucolENCRYPTED).Text = "Protégé"
                .Item(nucolROLLINGTYPE).Text = "RollingType"


                .Item(nucolGAM_PREV).Text = "Précédent"
                .Item(nucolGAM_NEXT).Text = "Suivant"

                If rac = "JV" Then
                    .Item(nucol_nuRefMiniOptim_Pou).Text = "MiniOptim_Poutres"
                    .Item(nucol_nuRefMiniOptim_Pot).Text = "MiniOptim_Poteaux"
                End If

            End With

            .Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        End With

        ' Reads the layout FormClosed saved under "TAB_GAM", after all the columns and their
        ' headers exist.
        Call LoadListView_setup(ListView1, "TAB_GAM")

        ' ncolSel and ncolAll start at 0 and are advanced by each Aj_Mnu call: the Default item
        ' first, then one item per BasicColors entry in both menus.
        simage = "Défaut"

        Call Aj_MnuSel_C(ncolSel, simage, "SEL_C_DEFAULT", 0)
        Call Aj_MnuAll_C(ncolAll, simage, "ALL_C_DEFAULT", 0)

        For icol = 1 To nBasicColors
            Call AjMnu_C(ncolSel, ncolAll, BasicColors(icol))
        Next icol

        Call Aff_TabGam()

        ' Requires ngam to be at least 1, because Items.Item(0) must exist; entry 1 is preset as
        ' the current one to match the selected first row.
        derGam = 1
        ListView1.Items.Item(0).Selected = True


        ' Only reaches fin2, so the per-entry controls match derGam = 1.
        Call xcmd("INIT")
    End Sub
    ''' <summary>
    ''' The colour becomes an OLE integer that is both the menu caption, through Color_2_name, and
    ''' the command suffix; ToOle of pure red gives 255, so the tags are "SEL_C255" and "ALL_C255",
    ''' which xcmd parses back. js and ja are the running positions, advanced by the Aj_ calls.
    ''' </summary>
    Public Sub AjMnu_C(ByRef js As Short, ByRef ja As Short, ByVal c As System.Drawing.Color)
        Dim ncolor As Integer
        Dim nuRef As Short
        Dim simage As String
        ncolor = System.Drawing.ColorTranslator.ToOle(c)
        simage = Color_2_name(ncolor)
        Call Aj_MnuSel_C(js, simage, "SEL_C" & ncolor, 0)
        Call Aj_MnuAll_C(ja, simage, "ALL_C" & ncolor, 0)

    End Sub
    ''' <summary>
    ''' Inserts the item at position i under mnusALL_COLOR, then advances i for the next call;
    ''' Aj_MnuSel_C below does the same for mnusSEL_COLOR.
    ''' </summary>
    Public Sub Aj_MnuAll_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
        IndeX = i
        Me.createFormMenuItems(Me.mnusALL_COLOR, i, caption, COMMANDE, 0)
        i = i + 1
    End Sub
    Public Sub Aj_MnuSel_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
        IndeX = i
        Me.createFormMenuItems(Me.mnusSEL_COLOR, i, caption, COMMANDE, 0)
        i = i + 1

    End Sub

    ''' <summary>
    ''' A caption of "-" makes a separator; anything else makes a menu item whose Tag holds the
    ''' command and whose Click goes to mnuItem_Click. At i = 0 nothing is inserted, and the item
    ''' already at InsertingPos is reused and given the caption and command.
    ''' </summary>
    Private Sub createFormMenuItems(ByRef parentItem As System.Windows.Forms.ToolStripMenuItem, _
                                    ByRef i As Short, ByRef caption As String, _
                                    ByRef COMMANDE As String, _
                                    Optional ByRef InsertingPos As Short = 0)

        Dim isVBDefaultSeparator As Boolean = False

        If caption = "-" Then
            ' VBSeparator 
            Dim menuItem As New System.Windows.Forms.ToolStripSeparator()
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, menuItem)
            isVBDefaultSeparator = True
        Else
            Dim menuItem As New System.Windows.Forms.ToolStripMenuItem()
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, menuItem)
        End If

        ' The item is set up only if one exists at that position; at i = 0 with an empty drop-down
        ' nothing happens.
        If parentItem.DropDownItems.Count > i + InsertingPos Then
            With parentItem.DropDownItems.Item(i + InsertingPos)
                .Text = MsgNum1(caption)
                .Tag = COMMANDE
                .Visible = True
                If Not isVBDefaultSeparator Then
                    ' Does not add twice the handler ( if object is reused on double menu action )
                    RemoveHandler .Click, AddressOf Me.mnuItem_Click
                    AddHandler .Click, AddressOf Me.mnuItem_Click
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Every dynamic colour item shares this handler; the command comes only from the item's Tag.
    ''' </summary>
    Private Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim menuItem As System.Windows.Forms.ToolStripMenuItem
        menuItem = CType(eventSender, System.Windows.Forms.ToolStripMenuItem)
        Call tag2cmd(menuItem.Tag)
    End Sub
    Public Sub tag2cmd(ByVal tag_Renamed As String)
        Dim i As Short
        Call xcmd(NoBlanc((tag_Renamed)))
    End Sub
    ''' <summary>
    ''' Needs derGam set by an earlier Click; ds1 chooses between the reference table and the
    ''' property dialog.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        If derGam > 0 Then
            Call xcmd(IIf(ds1 = 0, "TAB_REF", "MODIFIER"))
        End If

    End Sub

    Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        ' Click fires before DoubleClick, so derGam already holds the focused row's number when
        ' the double click is handled. eventSender is late-bound under Option Strict Off.
        derGam = CShort(Val(eventSender.FocusedItem.Text))
        Call xcmd("INIT")
    End Sub
    Private Sub Tab_Prf_Gam_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        With KeyCode
            Select Case KeyCode
                ' The Delete key here and the full stop (46) in KeyPress both send SUPPRIMER, which xcmd
                ' passes on to Table_Cmd.
                Case System.Windows.Forms.Keys.Delete
                    Call xcmd("SUPPRIMER")
                ' Return opens the reference table of derGam; xcmd does nothing when derGam is not
                ' positive.
                Case System.Windows.Forms.Keys.Return
                    Call xcmd("TAB_REF")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds every row from gam on each call, which also drops the current selection. Each value
    ''' goes to its column through ListView_AddSubItem; a single space or an empty string marks an
    ''' absent value.
    ''' </summary>
    Public Sub Aff_TabGam()
        Dim gamori As tGAM

        Dim testListDoublons As String
        Dim i As Short
        Dim PrixDefaut As Single
        Dim ligne As System.Windows.Forms.ListViewItem


        With ListView1
            .Items.Clear()

            For i = 1 To ngam
                ligne = .Items.Add("")

                gamori = gam(i)

                With ligne
                    ' The entry number, read back by Val in every handler that maps a row to gam.
                    .Text = frmtBUF(i, "##0", 3)

                    ' The Mask column gets text only for masked entries.
                    If gam(i).Mask Then Call ListView_AddSubItem(ligne, nucolMask, msgout(-674, "", "", ""))

                    Call ListView_AddSubItem(ligne, nucolNomGam, Trim(gamori.nom))
                    Call ListView_AddSubItem(ligne, nucolType, titretypsec(gamori.typ))

                    testListDoublons = " "

                    ' The gusset thickness is shown only when it is positive; under Option Strict
                    ' Off the number is assigned to the string as is.
                    If gamori.epg > 0 Then testListDoublons = gamori.epg
                    Call ListView_AddSubItem(ligne, nucolDistance, testListDoublons)
                    Call ListView_AddSubItem(ligne, nucolNRef, gamori.nref)

                    'titre des étiquettes
                    Call ListView_AddSubItem(ligne, nucolTitreGam, cvDosWin(titreNuGam(i)))

                    testListDoublons = " "

                    ' Shows the count, an "x" and Nom1: n1 = 2 with Nom1 "ABC" gives "2xABC".
                    If gamori.n1 > 0 Then testListDoublons = gamori.n1 & "x" & gamori.Nom1

                    Call ListView_AddSubItem(ligne, nucolProfComposé, testListDoublons)

                    Call ListView_AddSubItem(ligne, nucolAutreSyntaxe, NomProfAlias(i))
                    Call ListView_AddSubItem(ligne, nucolSyntaxeExport, NomProfExport(i))
                    testListDoublons = " "
                    If gamori.numat > 0 Then testListDoublons = NomMateriau(gamori.numat)
                    Call ListView_AddSubItem(ligne, nucolMat, testListDoublons)


                    testListDoublons = " "
                    ' -1 is the default colour set by chgCOLOR and shows as blank.
                    If gamori.col <> -1 Then
                        testListDoublons = Color_2_name(gamori.col)
                    End If
                    Call ListView_AddSubItem(ligne, nuCol_Color, testListDoublons)


                    PrixDefaut = gamori.PrixDefaut
                    ' The sign picks the unit and the absolute value is shown: -12.5 gives "12.50"
                    ' followed by "/m3", and 12.5 gives "/kg".
                    If PrixDefaut <> 0 Then
                        testListDoublons = frmtBUF(Math.Abs(PrixDefaut), "0.00", 8) & _
                                            IIf(PrixDefaut >= 0, "/kg", "/m3")
                    Else
                        testListDoublons = " "
                    End If
                    Call ListView_AddSubItem(ligne, nucolPrix, testListDoublons)
                    Call ListView_AddSubItem(ligne, ColModePrixRef, GamModePrixRef(i))

                    ' Entry name plus RefProfMini of the chosen reference; left blank when that
                    ' reference number is 1.
                    If rac = "JV" Then
                        testListDoublons = Trim(gamori.nom) & " " & RefProfMini(i, gamori.nuRefMiniOptim(1))
                        If gamori.nuRefMiniOptim(1) = 1 Then testListDoublons = ""
                        Call ListView_AddSubItem(ligne, nucol_nuRefMiniOptim_Pou, testListDoublons)
                        testListDoublons = Trim(gamori.nom) & " " & RefProfMini(i, gamori.nuRefMiniOptim(2))
                        If gamori.nuRefMiniOptim(2) = 1 Then testListDoublons = ""
                        Call ListView_AddSubItem(ligne, nucol_nuRefMiniOptim_Pot, testListDoublons)
                    End If

                    testListDoublons = ""
                    ' Written only if Load created the FicSec column.
                    If nucolFicSec > 0 Then
                        testListDoublons = IIf(gamori.FicSec, msgout(-674, "", "", ""), "")
                        Call ListView_AddSubItem(ligne, nucolFicSec, testListDoublons)
                    End If

                    testListDoublons = ""
                    ' PREV_nugam and NEXT_nugam index into gam; 0 means no neighbour, which shows
                    ' blank.
                    If gam(i).PREV_nugam > 0 Then testListDoublons = gam(gam(i).PREV_nugam).nom
                    Call ListView_AddSubItem(ligne, nucolGAM_PREV, testListDoublons)

                    testListDoublons = ""
                    If gam(i).NEXT_nugam > 0 Then testListDoublons = gam(gam(i).NEXT_nugam).nom
                    Call ListView_AddSubItem(ligne, nucolGAM_NEXT, testListDoublons)

                    testListDoublons = ""
                    If gamori.Encrypted Then testListDoublons = "Oui"
                    Call ListView_AddSubItem(ligne, nucolENCRYPTED, testListDoublons)

                    testListDoublons = ""
                    ' UNKNOWN shows blank; any other value is written as text by
                    ' RollingType_to_string.
                    If gamori.ROLLINGTYPE <> EC3_CROSS_SECTION_ROLLING_TYPE.UNKNOWN Then testListDoublons = RollingType_to_string(gamori.ROLLINGTYPE)
                    Call ListView_AddSubItem(ligne, nucolROLLINGTYPE, testListDoublons)


                End With

            Next
        End With

    End Sub


    ''' <summary>
    ''' The entry name comes from the file name; it is cut to six characters and must be unique. The
    ''' first field of the file gives the type letter. A header record and then one record per valid
    ''' CSV line are appended to ficpro, encoded when encrypt is set. lectprof then reloads the
    ''' profiles and the table is redrawn.
    ''' </summary>
    Public Sub ImportProfilCSV(ByVal nomfic As String, ByVal encrypt As Boolean)
        '14/05/07 V1.7_V66 RAZ des faces à 0 pour analyse_ce sur le premier profilé importé
        '20/05/08 _resistance cisaillement
        '20/05/08  cisaillement à 0 car au 5/5/8 probléme de lecture : Wt et Iw en milliers

        '10/02/10 calcul auto des propriétés mécaniques
        '03/13 modif format d'entrée pour E2.76

        Dim nom As String, copie As String, nomgam As String
        Dim ligneinput As String, typsec As String
        Dim valid_Caractéres As String
        Dim s0, f0, s99, enTete, l1 As String
        Dim val8, val9, val10, val11 As Double
        Dim iL, NC, k As Short
        Dim SECTION As Tcar
        Call DecompNomFic(UCase(nomfic), "", "", nomgam, "")
        ' After the user accepts, "ABCDEFGH" becomes "ABCDEF". Its first character must then lie
        ' between "A" and "Z" by string comparison, so "1ABCDEFG" stops here.
        If Len(nomgam) > 6 Then
            If MsgBox("Le nom des gammes est limité à 6 caractéres", vbOKCancel) = vbCancel Then Exit Sub
            nomgam = VB.Left(nomgam, 6)
            valid_Caractéres = VB.Left(nomgam, 1)
            If "A" > valid_Caractéres Or valid_Caractéres > "Z" Then
                MsgBox("Le nom des gammes doit commencer par une lettre", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Names are compared after Trim, so an existing "ABC   " blocks a new "ABC".
        For iL = 1 To ngam
            If Trim(gam(iL).nom) = nomgam Then
                MsgBox("Il existe déjà une gamme " & nomgam, MsgBoxStyle.Critical)
                Exit Sub
            End If
        Next

        iL = FreeFile()

        FileOpen(iL, nomfic, OpenMode.Input)
        ' Reads the first delimited field and removes semicolons, so a first line "I;" gives "I".
        Input(iL, typsec)
        typsec = Replace(UCase(typsec), ";", "")
        ' The letter must appear in libcod and be exactly one character; otherwise the prompt
        ' repeats until a valid letter or an empty answer.
        If InStr(libcod, typsec) = 0 Or Len(typsec) <> 1 Then
SAISIE_LETTRE_CODE:
            typsec = CStr(InputBox("La première ligne du fichier doit être une lettre parmi " & Trim(libcod) & " pour indiquer le type de section", , CodePrec))
            typsec = UCase(typsec)
            ' An empty answer jumps to FIN_CSV, which closes only the CSV file; the profile file
            ' has not been touched yet.
            If typsec = "" Then GoTo FIN_CSV
            If InStr(libcod, typsec) <= 0 Or Len(typsec) <> 1 Then GoTo SAISIE_LETTRE_CODE
            CodePrec = typsec
        End If

        ' The profile file is reopened in Append mode so the new records go at its end; it is
        ' closed again before lectprof reads it.
        FileClose(nuFicPRO)

        FileOpen(nuFicPRO, ficpro, OpenMode.Append)

        ' s(1) and s(2) are set before usin formats the header from the s0 template.
        s(1) = nomgam
        s(2) = typsec
        Call Mat_raz(v, 0)

        ' Both markers are seven characters long, so the header template keeps the same length
        ' whether or not the entry is encoded.
        If encrypt Then
            enTete = "<CRYPT>"
        Else
            enTete = "-------"
        End If

        s0 = "\    \&00      00-------" & enTete & "---------""Titre de la gamme_-------------------------EPGOUSSET=0------_Sy_____Sz_____Wt_____Iw____"
        ligneinput = usin(s0)
        PrintLine(nuFicPRO, ligneinput)
        s0 = "\    \"
        f0 = " \   \ \      \ \     \ \      \ \     \ \    \ \  \ \  \ \  \ \   \ \   \ \   \ \    \ \     \ \    \ \    \ \    \ \    \"
        s99 = ""

        ' Eighteen field widths, in the same order as the numchar values used when encoding: the
        ' value from CSV field k goes to s(k-1) and takes the (k-1)th width.
        s99 = s99 & Len2formatSTR(6, True)
        s99 = s99 & Len2formatSTR(9, True)
        s99 = s99 & Len2formatSTR(8, True)
        s99 = s99 & Len2formatSTR(9, True)
        s99 = s99 & Len2formatSTR(8, True)
        s99 = s99 & Len2formatSTR(7, True)
        s99 = s99 & Len2formatSTR(5, True)
        s99 = s99 & Len2formatSTR(5, True)
        s99 = s99 & Len2formatSTR(5, True)
        s99 = s99 & Len2formatSTR(6, True)
        s99 = s99 & Len2formatSTR(6, True)
        s99 = s99 & Len2formatSTR(6, True)
        s99 = s99 & Len2formatSTR(7, True)
        s99 = s99 & Len2formatSTR(8, True)
        s99 = s99 & Len2formatSTR(7, True)
        s99 = s99 & Len2formatSTR(7, True)
        s99 = s99 & Len2formatSTR(7, True)
        s99 = s99 & Len2formatSTR(7, True)

        f0 = s99

        NC = 0
        copie = ""
        l1 = ""

        ' References are taken only from the lines read inside the loop.
        ligneinput = ""
        ' Only lines whose first numeric field (xad(1)) is positive become references; other lines
        ' are skipped.
        Do While Not EOF(iL)
            ligneinput = LineInput(iL)
            ' Splits the line on ";" and fills the xad, xac and xai arrays used below.
            DecompLineInput(ligneinput, ";")
            If xad(1) > 0 Then
                NC = NC + 1
                ' The 101st valid line shows the message and ends reading; the first 100
                ' references are kept.
                If NC > 100 Then
                    MsgBox("Une gamme est limitée à " & 100 & " références")
                    Exit Do
                End If
                For k = 1 To 19
                    Select Case xai(k)
                        Case -1
                            xac(k) = ""
                        Case -2
                            Select Case typsec
                                Case "I"
                                    SECTION = New Tcar
                                    ' Fields 8 to 11 are divided by 10 and passed to carGeoI in
                                    ' the order 8, 10, 9, 11; xad(8) = 200 gives 20.
                                    val8 = xad(8) / 10
                                    val9 = xad(9) / 10
                                    val10 = xad(10) / 10
                                    val11 = xad(11) / 10
                                    Call carGeoI(SECTION, val8, val10, val9, val11)
                                    Select Case k
                                        Case 2
                                            xac(k) = SECTION.a
                                        Case 3
                                            xac(k) = SECTION.iy
                                        Case 4
                                            xac(k) = SECTION.WelYi
                                        Case 5
                                            xac(k) = SECTION.Iz
                                        Case 6
                                            xac(k) = SECTION.WelZ
                                        Case 7
                                            xac(k) = SECTION.It
                                        Case 13
                                            xac(k) = SECTION.sp
                                        Case 14
                                            xac(k) = SECTION.Wply
                                        Case 15
                                            xac(k) = SECTION.Wplz
                                        Case 16
                                            xac(k) = SECTION.Avy
                                        Case 17
                                            xac(k) = SECTION.Avz
                                        Case 18
                                            xac(k) = SECTION.Wt
                                        Case 19
                                            ' Only this value is divided by 1000 before it is
                                            ' written.
                                            xac(k) = SECTION.Iw / 1000

                                    End Select
                                    xac(k) = ChgComma(xac(k), "", "", "", "", "", "")
                                Case Else
                                    ' For other types the message appears once for each such field
                                    ' on each line, and the field keeps the value read.
                                    MsgBox("calcul auto des caractéristiques uniquement pour les I")
                            End Select
                    End Select
                    ' Field 1 is the reference name: l1 is formatted from it first, then s(1) is
                    ' overwritten by field 2, since every field k goes to s(k-1).
                    If k = 1 Then
                        s(1) = xac(1)
                        l1 = usin(s0)
                    Else
                        If encrypt Then
                            Dim numchar As Short = 0
                            Select Case k
                                Case 2
                                    numchar = 6 'PAS_A
                                Case 3 'moment section
                                    numchar = 9 ' _____Iz
                                Case 4 'moment Elasto
                                    numchar = 8 ' _____Wz
                                Case 5 'moment section
                                    numchar = 9 ' _____Iy
                                Case 6 'moment Elasto
                                    numchar = 8 ' _____Wy
                                Case 7
                                    numchar = 7 ' _____It
                                Case 8
                                    numchar = 5 ' Emin
                                Case 9
                                    numchar = 5 ' Emaj
                                Case 10
                                    numchar = 5 '_Avy2
                                Case 11
                                    numchar = 6 '_Avz2
                                Case 12
                                    numchar = 6 '_fyk
                                Case 13
                                    numchar = 6 'App
                                Case 14
                                    numchar = 7 '_Wply
                                Case 15
                                    numchar = 8 '_Wplz
                                Case 16
                                    numchar = 7 '_Avy
                                Case 17
                                    numchar = 7 '_Avz
                                Case 18
                                    numchar = 7 '_Wt
                                Case 19
                                    numchar = 7 'Iw
                            End Select
                            ' The value is right-aligned in numchar - 1 characters before
                            ' encoding; for field 2 that is 5 characters.
                            numchar = numchar - 1 '9812 correction substitution
                            s(k - 1) = encoder(RSet(xac(k), numchar))
                        Else
                            ' Unencoded values get nine underscores appended before usin formats
                            ' them with the s99 widths.
                            s(k - 1) = xac(k) & "_________"
                        End If
                    End If
                Next k
                ' Each reference record is the name part l1 followed by the formatted numeric
                ' part.
                copie = usin(s99)
                ligneinput = l1 & copie
                PrintLine(nuFicPRO, ligneinput)
            End If

        Loop

        FileClose(nuFicPRO)
        ' The reload makes the new entry appear in gam, so the redraw shows it as a new row.
        Call lectprof("")
        Call Aff_TabGam()

FIN_CSV:

        FileClose(iL)
    End Sub
    ''' <summary>
    ''' Opens prof_suiv.mlx through consultfic and reloads it with Load_Prf_Suivant only if its
    ''' modification time changed while it was open.
    ''' </summary>
    Public Sub mnu_consult_PROF_SUIV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_consult_PROF_SUIV.Click
        Dim d1, d2 As Date
        Dim s As String
        s = dprg & "prof_suiv.mlx"
        d1 = FileDateTime(s)
        Call consultfic(s)
        d2 = FileDateTime(s)
        If d1 <> d2 Then
            Call Load_Prf_Suivant()
        End If
    End Sub

    Public Sub mnuFic_Quitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFic_Quitter.Click
        Call xcmd("QUITTER")
    End Sub


    Public Sub mnuSelec_Ouvrir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelec_Ouvrir.Click
        Call xcmd("TAB_REF")
    End Sub


    Public Sub mnuSelec_PrixMultiplier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelec_PrixMultiplier.Click
        Call xcmd("SELEC_PRIX_MULT")
    End Sub

    Public Sub mnuSelec_PrixSauver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelec_PrixSauver.Click
        Call xcmd("SELEC_PRIX_SAUVER")
    End Sub

    Public Sub mnuSelec_Prop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelec_Prop.Click
        Call xcmd("MODIFIER")
    End Sub

    Public Sub mnuTout_PrixCharger_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_PrixCharger.Click
        Call xcmd("PRIX_CHARGER")
    End Sub

    Public Sub mnuTout_PrixMultiplier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_PrixMultiplier.Click
        Call xcmd("TOUT_PRIX_MULT")
    End Sub

    Public Sub mnuTout_PrixSauver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_PrixSauver.Click
        Call xcmd("TOUT_PRIX_SAUVER")
    End Sub

    ''' <summary>
    ''' Opens PROF_FL2ML.MLX through consultfic; no reload follows.
    ''' </summary>
    Public Sub mnuImport_Prof_FL2ML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport_Prof_FL2ML.Click
        Dim s As String
        s = dprg & "PROF_FL2ML.MLX"
        Call consultfic(s)
    End Sub



    ''' <summary>
    ''' These menu handlers only send the matching command string to xcmd.
    ''' </summary>
    Private Sub mnu_File_Import_Normal_Click(sender As Object, e As EventArgs) Handles mnu_File_Import_Normal.Click
        Call xcmd("IMPORT")
    End Sub

    Private Sub mnu_File_Import_Encrypted_Click(sender As Object, e As EventArgs) Handles mnu_File_Import_Encrypted.Click
        Call xcmd("IMPORT_ENCRYPT")
    End Sub

    Private Sub mnuSELEC_Mask_No_Click(sender As Object, e As EventArgs) Handles mnuSELEC_Mask_No.Click
        Call xcmd("SELEC_MASK_NO")
    End Sub

    Private Sub mnuALL_Mask_No_Click(sender As Object, e As EventArgs) Handles mnuALL_Mask_No.Click
        Call xcmd("ALL_MASK_NO")
    End Sub
    Private Sub mnuSELEC_Mask_Yes_Click(sender As Object, e As EventArgs) Handles mnuSELEC_Mask_Yes.Click
        Call xcmd("SELEC_MASK_YES")
    End Sub

    Private Sub mnuALL_Obsolete_No_Click(sender As Object, e As EventArgs) Handles mnuALL_Obsolete_No.Click
        Call xcmd("ALL_OBSOLETE_NO")
    End Sub

    Private Sub mnuALL_doublons_Click(sender As Object, e As EventArgs) Handles mnuALL_doublons.Click
        Call xcmd("ALL_DOUBLONS")
    End Sub
End Class
