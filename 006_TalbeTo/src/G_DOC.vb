' Runs a form for editing a document: an ordered list of entries (drawings, tables, notes, unit
' files). The entries live in the parallel 1-based arrays GDoc_Item, GDoc_ModeFtr, GDoc_NomFtr and
' GDoc_Orientation, counted by GDOC_Count, and every change must move all four together. Each menu
' item, toolbar image and handled key becomes a command string sent to xcmd, which edits the
' arrays, sets modif to -1, redraws the list with GDoc_Display and updates the menus with
' refreshmnu. The field nuline holds the 1-based entry that commands act on, with 0 meaning none.
' GDoc_Save writes the arrays as keyword/value line pairs, and GDoc_AffMnuDer rebuilds the
' recent-documents menu after loads and saves.
Imports Microsoft.VisualBasic.ControlChars
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports tables = TalbeTo.GDOC_KTABLE
Imports System_Renamed = TalbeTo.MODULE_SYS
Imports XX_tables = TalbeTo.MODULE_TABLE

Friend Class G_DOC
    Inherits System.Windows.Forms.Form
#Region "déclarations "
    ''' <summary>
    ''' File built in G_DOC_Load from dtrv, Wmodule() and rac &amp; "T". The list is read from it at
    ''' start when no table is open, and QUITTER always saves the list to it.
    ''' </summary>
    Private GDoc_DefaultFullName As String
    ''' <summary>
    ''' Sequence command taken from Gdoc_Cmd_MnuSeqImp by the sequence menu handlers. The two
    ''' sequence commands in xcmd store it in GDoc_NomFtr of the new drawing entry.
    ''' </summary>
    Private Cmd_SeqImp As String
    ''' <summary>
    ''' Caption of the last table menu item clicked, reused in the file filter and dialog title of
    ''' the table add/insert commands.
    ''' </summary>
    Private CaptionDerMnuTable As String
    Private CaptionDerMnuSepImp As String
    Private CaptionDerMnuNote As String
    ''' <summary>
    ''' Column indexes for the list view, assigned 1 to 6 in G_DOC_Load; column 0 holds the entry
    ''' number. GDoc_Display and the header setup both go through these fields, so reordering the
    ''' assignments reorders the columns.
    ''' </summary>
    Private nucol_nom As Byte
    Private nucol_dir As Byte
    Private nucol_typ As Byte
    Private nucol_obj As Byte
    Private nucol_ftr As Byte
    Private nucol_orientation As Byte
    ''' <summary>
    ''' Per-entry strings with 51 slots. SUPPRIMER shifts them with the entries and NOUVEAU clears
    ''' them.
    ''' </summary>
    Private TitMacro(50) As String
    ''' <summary>
    ''' 1-based index of the current entry in the GDoc_ arrays, or 0 when none. Every per-entry
    ''' command in xcmd reads it.
    ''' </summary>
    Private nuline As Short
    ''' <summary>
    ''' Set to -1 after any edit and to 0 after a load or save. testmodif_gosub asks to save only
    ''' when it is nonzero.
    ''' </summary>
    Private modif As Short
    ''' <summary>
    ''' Last mouse position over the list, converted to twips.
    ''' </summary>
    Private xmouse As Single
    Private ymouse As Single
    Private SortOrder As Short = MODULE_GR.e_ListSort.Ascending
    Private LastSortColumn As Short
    ''' <summary>
    ''' Orientation given to each newly added or inserted entry. G_DOC_Load reads it from the
    ''' configuration key "ORIENTATION" and Save_DefaultOrientation writes it back.
    ''' </summary>
    Private DefaultOrientation As PrnScrFormat = PrnScrFormat.Portrait
    Private IsInitializing As Boolean = True
#End Region ' #End: déclarations 
    '================================================================================ module Form
    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        ' Changes to the check box are ignored while IsInitializing is True, so that setting its
        ' state during setup does not trigger the table action.
        If IsInitializing Then Exit Sub
        Table_chkRTF_Click(Me)
    End Sub

    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        xcmd("OPTIONS_EDITION")
    End Sub
    Private Sub G_DOC_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Window layout and list columns are stored under "G_DOC", the same key LoadListView_setup
        ' reads in G_DOC_Load.
        SetupFormSave(Me)
        SaveListView_setup(ListView1, "G_DOC")
        Call Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list view from the arrays. It must be called after every array change,
    ''' because the rows are not edited in place.
    ''' </summary>
    Private Sub GDoc_Display()
        Dim its As ListViewItem
        Dim nom As String
        Dim typ As String
        Dim obj As String
        Dim st As String
        Dim nun As Short
        Dim nut As String
        Dim nuf As String
        st = ""
        nom = ""
        nuf = ""
        nut = ""
        With ListView1
            .Items.Clear()
            For nun = 1 To GDOC_Count
                obj = ""
                its = .Items.Add("")
                Call DecompNomFic(GDoc_Item(nun), st, nom, nuf, nut)
                ' The row text is the 1-based array index. Handlers read it back with Val, so the
                ' row-to-entry mapping still holds after the list is sorted by column.
                its.Text = nun
                Call ListView_AddSubItem(its, nucol_nom, nuf)
                Call ListView_AddSubItem(its, nucol_dir, st & nom)
                ' Table entries show the last three characters of their extension in the object
                ' column. The filter column shows nothing, "=Table" or the bare file name of the
                ' chosen filter, depending on the filter mode.
                If StrLeft(nut, rac & "TAB") Then
                    typ = Strings.Right(nut, 3)
                    ' nut is reused here to hold the message number that MsgNum later turns into
                    ' the type caption. The other branches put either a number or literal text
                    ' into it.
                    nut = -710
                    Select Case GDoc_ModeFtr(nun)
                        Case GDoc_TYPE.e_FtrMode.FtrAucun
                            Call ListView_AddSubItem(its, nucol_ftr, "")
                        Case GDoc_TYPE.e_FtrMode.FtrTable
                            Call ListView_AddSubItem(its, nucol_ftr, "=Table")
                        Case GDoc_TYPE.e_FtrMode.FtrAutre
                            Call ListView_AddSubItem(its, nucol_ftr, ExtractNameFile(GDoc_NomFtr(nun)))
                    End Select
                ElseIf nut = (rac & "G") Then
                    ' For drawings, GDoc_NomFtr holds a plotting sequence name rather than a
                    ' filter. It is shown in the object column when present.
                    If GDoc_NomFtr(nun) = "" Then
                        typ = " "
                        nut = -501
                    Else
                        typ = GDoc_NomFtr(nun)
                        nut = "Séquence tracage"
                    End If
                    ' Only drawing rows get an orientation caption. One message number is used for
                    ' Landscape and another for any other value.
                    Dim nu_o As Short : nu_o = IIf(GDoc_Orientation(nun) = PrnScrFormat.Landscape, -977, -976)
                    obj = msgout(nu_o)
                ElseIf StrLeft(nut, rac & "N_") Then
                    typ = " "
                    nut = "Note " & Mid(nut, 5)
                ElseIf StrLeft(nut, "MLU") Then
                    typ = " "
                    nut = -538
                Else
                    typ = " "
                End If
                ' The type, object and orientation sub-items are added for every row, so each row
                ' has the same number of columns.
                Call ListView_AddSubItem(its, nucol_typ, MsgNum(nut, False))
                Call ListView_AddSubItem(its, nucol_obj, typ)
                Call ListView_AddSubItem(its, nucol_orientation, obj)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Makes entry nu current and selects its row at position nu-1. A value of 0 returns at once
    ''' and leaves nuline unchanged.
    ''' </summary>
    Private Sub allum(ByRef nu As Short)
        If nu = 0 Then Exit Sub
        nuline = nu
        ListView1.Items(nu - 1).Selected = True
        refreshmnu()
    End Sub
    ''' <summary>
    ''' The configuration is written only when the default actually changes. Existing entries keep
    ''' their own orientation, and only entries added later pick up the new default.
    ''' </summary>
    Public Sub Save_DefaultOrientation(ByVal NewOrientation As PrnScrFormat)
        'si orientation par defaut différente
        If DefaultOrientation = NewOrientation Then Exit Sub
        'changer l'orientation par defaut
        DefaultOrientation = NewOrientation
        wcfgInt(Prog, "ORIENTATION", DefaultOrientation)
    End Sub

    ''' <summary>
    ''' Walks the visible rows and reads each entry number from the row text, so it works after
    ''' sorting. Only selected rows whose item ends with rac &amp; "G" change. modif is set even
    ''' when no row qualifies.
    ''' </summary>
    Public Sub Selection_Orientation(ByVal NewOrientation As PrnScrFormat)
        Dim cur_nun As Short
        Dim nun As Short
        With ListView1.Items
            For cur_nun = 1 To .Count
                With .Item(cur_nun - 1)
                    nun = Val(.Text)
                    If nun > 0 And .Selected Then
                        If StrRight(GDoc_Item(nun), rac & "G") Then
                            'changer l'orientation
                            GDoc_Orientation(nun) = NewOrientation
                        End If
                    End If
                End With
            Next
        End With
        modif = -1
        'refresh display
        Call GDoc_Display()
    End Sub
    ''' <summary>
    ''' Same rule as Selection_Orientation, but applied to every entry ending with rac &amp; "G",
    ''' whatever the selection.
    ''' </summary>
    Public Sub All_Orientation(ByVal NewOrientation As PrnScrFormat)
        Dim nun As Short
        For nun = 1 To GDOC_Count
            If StrRight(GDoc_Item(nun), rac & "G") Then
                'changer l'orientation
                GDoc_Orientation(nun) = NewOrientation
            End If
        Next
        modif = -1
        'refresh display
        Call GDoc_Display()
    End Sub
    ''' <summary>
    ''' Central command dispatcher. Per-entry cases use nuline as the target. Cases that cancel (a
    ''' helper returning True, or testmodif_gosub) leave through Exit Sub and skip the refreshmnu
    ''' call at the end.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        Dim nuFtr As Short
        Dim Nom_Ftr_Libre As String = ""
        Dim Typ_Ftr_Libre As String = ""
        Dim dos_Ftr_Libre As String = ""
        Dim Filter As String
        Dim leTitre As String
        Dim Formulaire As String
        Dim doc As String
        Dim nom_fic As String
        Select Case cmd
            Case "CFG.EDITION/2"
                Cfg_Ed.ShowDialog()
            Case "ALL.PORTRAIT"
                All_Orientation(PrnScrFormat.Portrait)
            Case "ALL.LANDSCAPE"
                All_Orientation(PrnScrFormat.Landscape)
            Case "SELECTION.PORTRAIT"
                Selection_Orientation(PrnScrFormat.Portrait)
            Case "SELECTION.LANDSCAPE"
                Selection_Orientation(PrnScrFormat.Landscape)
            Case "PORTRAIT"
                Call Save_DefaultOrientation(PrnScrFormat.Portrait)
            Case "LANDSCAPE"
                Call Save_DefaultOrientation(PrnScrFormat.Landscape)
            Case "OPTIONS_EDITION"
                RTF_Options.ShowDialog()

            Case "FILTRE_AUCUN"
                ' The filter mode of the current entry is changed and marked as modified only when
                ' it differs, so choosing the current mode leaves modif untouched.
                If GDoc_ModeFtr(nuline) <> GDoc_TYPE.e_FtrMode.FtrAucun Then
                    GDoc_ModeFtr(nuline) = GDoc_TYPE.e_FtrMode.FtrAucun
                    GDoc_Display()
                    modif = -1
                End If
            Case "FILTRE_TABLE"
                If GDoc_ModeFtr(nuline) <> GDoc_TYPE.e_FtrMode.FtrTable Then
                    GDoc_ModeFtr(nuline) = GDoc_TYPE.e_FtrMode.FtrTable
                    GDoc_Display()
                    modif = -1
                End If
            Case "FILTRE_AUTRE"
                ' The filter type is the uppercased last three characters of the entry name. For
                ' example, an entry ending in "XYZ" offers files matching "*." & rac & "_FTRXYZ".
                Typ_Ftr_Libre = UCase(Strings.Right(GDoc_Item(nuline), 3))
                Nom_Ftr_Libre = rac & "_FTR" & Typ_Ftr_Libre
                Filter = "Filtre de " & LibelléObjet(Typ_Ftr_Libre) & "|*." & Nom_Ftr_Libre
                leTitre = "autre filtre pour la table " & GDoc_Item(nuline)
                doc = ""
                Formulaire = ""
                dos_Ftr_Libre = Main_ShowOpen(Filter, Nom_Ftr_Libre, leTitre, doc, dSTANDARD, Formulaire, False, False)
                ' An empty result means the dialog was cancelled, and the entry keeps its previous
                ' mode.
                If dos_Ftr_Libre > "" Then
                    GDoc_ModeFtr(nuline) = GDoc_TYPE.e_FtrMode.FtrAutre
                    GDoc_NomFtr(nuline) = dos_Ftr_Libre
                    GDoc_Display()
                    modif = -1
                End If
            Case "MODIFIER"
                Call OuvreTable(GDoc_Item(nuline))
            Case "OPT_TAB"
                ' The table options are reapplied to the list right after the dialog closes, so
                ' new grid settings take effect at once.
                OPT_TAB.ShowDialog()
                Call Tab_Ini_Opt(ListView1)
                ListView1.GridLines = DocOption_GridLines
            Case "INSERT.DESSIN"
                ' insert_gosub returns True when no file was chosen, and nothing is changed in
                ' that case.
                If insert_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "Dessins|*." & rac & "G", "Insérer un dessin") Then Exit Sub
                Call GDoc_Display()
                Call allum(nuline)
            Case "INSERT_SEQ.TRACAGE"
                If insert_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "Dessins|*." & rac & "G", "Insérer la séquence de traçage """ & Cmd_SeqImp & """") Then Exit Sub
                ' This must come after insert_gosub, because AjoutInsert_gosub clears GDoc_NomFtr
                ' of the new entry. nuline still points at that entry.
                GDoc_NomFtr(nuline) = Cmd_SeqImp
                Call GDoc_Display()
                Call allum(nuline)
            Case "AJOUT_SEQ.TRACAGE"
                If ajout_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "Dessins|*." & rac & "G", "#-442# séquence de traçage """ & Cmd_SeqImp & """") Then Exit Sub
                GDoc_NomFtr(nuline) = Cmd_SeqImp
                Call GDoc_Display()
                Call allum(nuline)
            Case "AJOUT.DESSIN"
                If ajout_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "Dessins|*." & rac & "G", "#-442# dessin") Then Exit Sub
                Call GDoc_Display()
                Call allum(nuline)
            Case "AJOUT_UNIT"
                If ajout_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "#-538#|*.MLU", "#-442# #-538#") Then Exit Sub
                Call GDoc_Display()
                Call allum(nuline)
            Case "INSERT.UNIT"
                If insert_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "#-538#|*.MLU", "Insérer #-538#") Then Exit Sub
                Call GDoc_Display()
                Call allum(nuline)
            ' String range test on the command. Mid(cmd, 7) drops the six-character "INSER."
            ' prefix, so "INSER.N_ABC" gives the filter "*." & rac & "N_ABC".
            Case "INSER.N_AAA" To "INSER.N_ZZZ"
                If insert_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "Notes|*." & rac & Mid(cmd, 7), "Insérer une note de calcul") Then Exit Sub
                Call GDoc_Display()
                Call allum(nuline)
            Case "AJOUT.N_AAA" To "AJOUT.N_ZZZ"
                If ajout_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "Notes|*." & rac & Mid(cmd, 7), "#-442# note") Then Exit Sub
                Call GDoc_Display()
                Call allum(nuline)
            Case "INSERT.TAB_AAA" To "INSERT.TAB_ZZZ"
                ' Strings.Right(cmd, 3) takes the table kind, for example "XYZ" from
                ' "INSERT.TAB_XYZ", which gives the filter "*." & rac & "TAB_XYZ".
                If insert_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "#-710# de " & CaptionDerMnuTable & "|*." & rac & "TAB_" & Strings.Right(cmd, 3), "Insérer une table de " & CaptionDerMnuTable) Then Exit Sub
                ' New table entries start in table-filter mode, overriding the FtrAucun that
                ' AjoutInsert_gosub just wrote.
                GDoc_ModeFtr(nuline) = GDoc_TYPE.e_FtrMode.FtrTable
                Call GDoc_Display()
                Call allum(nuline)
            Case "AJOUT.TAB_AAA" To "AJOUT.TAB_ZZZ"
                If ajout_gosub(Nom_Ftr_Libre, dos_Ftr_Libre, "#-710# de " & CaptionDerMnuTable & "|*." & rac & "TAB_" & Strings.Right(cmd, 3), "#-442# table " & CaptionDerMnuTable) Then Exit Sub
                GDoc_ModeFtr(nuline) = GDoc_TYPE.e_FtrMode.FtrTable
                Call GDoc_Display()
                Call allum(nuline)
            Case "PLACER_APRES"
                ' Swaps all four arrays so an entry's name, filter mode, filter name and
                ' orientation stay aligned. nuline is left as it is, and nothing happens on the
                ' last entry.
                If nuline < GDOC_Count Then
                    swap(GDoc_Item(nuline + 1), GDoc_Item(nuline))
                    swap(GDoc_ModeFtr(nuline + 1), GDoc_ModeFtr(nuline))
                    swap(GDoc_NomFtr(nuline + 1), GDoc_NomFtr(nuline))
                    swap(GDoc_Orientation(nuline + 1), GDoc_Orientation(nuline))
                    Call GDoc_Display()
                    Call refreshmnu()
                    modif = -1
                End If
            Case "PLACER_AVANT"
                If nuline > 1 Then
                    swap(GDoc_Item(nuline - 1), GDoc_Item(nuline))
                    swap(GDoc_ModeFtr(nuline - 1), GDoc_ModeFtr(nuline))
                    swap(GDoc_NomFtr(nuline - 1), GDoc_NomFtr(nuline))
                    swap(GDoc_Orientation(nuline - 1), GDoc_Orientation(nuline))
                    Call GDoc_Display()
                    Call refreshmnu()
                    modif = -1
                End If
            Case "SUPPRIMER"
                If nuline > 0 Then
                    If MsgBox("Voulez-vous supprimer cette ligne n°" & nuline & "?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        For nuFtr = nuline + 1 To GDOC_Count
                            GDoc_Item(nuFtr - 1) = GDoc_Item(nuFtr)
                            GDoc_ModeFtr(nuFtr - 1) = GDoc_ModeFtr(nuFtr)
                            GDoc_NomFtr(nuFtr - 1) = GDoc_NomFtr(nuFtr)
                            GDoc_Orientation(nuFtr - 1) = GDoc_Orientation(nuFtr)
                            TitMacro(nuFtr - 1) = TitMacro(nuFtr)
                        Next
                        GDOC_Count = GDOC_Count - 1
                        ' Keeps nuline in range. Deleting the only entry leaves nuline at 0, which
                        ' hides the delete and move controls in refreshmnu.
                        If nuline > GDOC_Count Then nuline = GDOC_Count
                        Call GDoc_Display()
                        Call refreshmnu()
                        modif = -1
                    End If
                End If
            Case "AIDE"
                Call CMN_AppelAide_TabDoc("DOC_GEN")
            Case "QUITTER"
                ' Closing stops when the user cancels the save prompt. Otherwise the current list
                ' is always also written to the default file read at the next start.
                If testmodif_gosub() Then Exit Sub
                Call GDoc_Save(GDoc_DefaultFullName)
                Me.Close()
                Exit Sub
            Case "EXCEL"
                ' The four export commands differ only in the output device passed to GDoc_Edit.
                ' AJ_NDC uses the disk device with the second flag set to True.
                GDoc_Edit(e_Periph_graph.e_EDT_EXCEL, False)
            Case "IMPRIMER"
                GDoc_Edit(e_Periph_graph.e_EDT_PRINT, False)
            Case "EDITER"
                GDoc_Edit(e_Periph_graph.e_EDT_DISK, False)
            Case "PDF"
                GDoc_Edit(e_Periph_graph.e_EDT_PDF, False)
            Case "AJ_NDC"
                GDoc_Edit(e_Periph_graph.e_EDT_DISK, True)
            Case "DER.1" To "DER.9"
                ''Appeler un des derniers fichiers du menu
                If testmodif_gosub() Then Exit Sub
                ' Takes the digit after "DER.". For example, "DER.3" loads GDoc_ListDer(3) after
                ' the usual unsaved-changes prompt.
                nuFtr = cmd.Substring(4, 1)
                GDoc_FullName = GDoc_ListDer(nuFtr)
                GDoc_Load()
                modif = 0
                Call GDoc_AffMnuDer()
                Call GDoc_Display()
                Call allum(1)
            Case "ENREG_SOUS"
                With diaSave
                    ' The dialog is pre-filled only when the current file is a document ending in
                    ' rac & "D", not the default file.
                    If StrRight(GDoc_FullName, rac & "D") Then
                        .FileName = GDoc_FullName
                    Else
                        .FileName = ""
                    End If
                    .CheckPathExists = True
                    .InitialDirectory = dSTANDARD
                    .Title = "Sauver le document en cours sous un autre nom"
                    .Filter = "Documents|*." & rac & "D"
                    .DefaultExt = rac & "D"
                    ' Removing the handler before adding it keeps one FileOk subscription however
                    ' often the dialog is reopened.
                    RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    .OverwritePrompt = False
                    If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then doc = .FileName Else doc = ""
                End With

                If doc > "" Then
                    ' File names are stored in upper case, so later StrLeft/StrRight checks
                    ' compare against uppercased text.
                    GDoc_FullName = UCase(doc)
                    Call GDoc_Save()
                    Call GDoc_AffMnuDer()
                    If MnuDer_FicDoc Then
                        Call saveder(GDoc_FullName)
                    End If
                End If
            Case "ENREG"
                Call GDoc_Save()
                Call GDoc_AffMnuDer()

            Case "EXEC", "CALL"
                nom_fic = GDoc_Item(nuline)
            Case "OUVRIR"
                If testmodif_gosub() Then Exit Sub
                ' Nom_Ftr_Libre is reused here as the document extension passed to the open
                ' dialog.
                Nom_Ftr_Libre = rac & "D"
                Filter = "Documents|*." & Nom_Ftr_Libre
                leTitre = "#-497# un document"
                Formulaire = ""
                doc = Main_ShowOpen(Filter, Nom_Ftr_Libre, leTitre, Formulaire, dSTANDARD, "", False, False)
                If (doc > "") Then
                    GDoc_FullName = UCase(doc)
                    Call GDoc_Load()
                    modif = 0
                    Call GDoc_AffMnuDer()
                    Call GDoc_Display()
                    Call allum(1)
                    If MnuDer_FicDoc Then
                        Call saveder(GDoc_FullName)
                    End If
                End If
            Case "NOUVEAU"
                If testmodif_gosub() Then Exit Sub
                With diaSave
                    .CheckPathExists = True
                    .Title = "Créer un nouveau document"
                    .DefaultExt = rac & "D"
                    .FileName = ""
                    .Filter = "Documents|*." & rac & "D"

                    RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    .OverwritePrompt = False
                    .ShowDialog()
                    doc = .FileName
                End With
                ' The new document only gets a name and an empty list here. Nothing is written to
                ' disk until a save.
                If doc > "" Then
                    GDoc_FullName = UCase(doc)
                    If MnuDer_FicDoc Then
                        Call saveder(GDoc_FullName)
                    End If
                    GDoc_Titre = ""
                    For nuFtr = 1 To GDOC_Count
                        GDoc_Item(nuFtr) = ""
                        TitMacro(nuFtr) = ""
                    Next
                    GDOC_Count = 0
                    Call GDoc_Display()
                    Call allum(0)
                    modif = 0
                End If
        End Select
        refreshmnu()
    End Sub
    ''' <summary>
    ''' Appends at the end by setting nuline to GDOC_Count + 1 before AjoutInsert_gosub. It returns
    ''' True only when the open dialog gave no file, and False once an entry was added.
    ''' </summary>
    Private Function ajout_gosub(ByRef DirItem As String, ByRef dirDoc As String, ByRef Filter As String, ByRef titre As String) As Boolean
        Dim nomUS As String
        ajout_gosub = False
        nomUS = Main_ShowOpen(Filter, "", MsgNum(titre, False), "", dSTANDARD, "", False, False)
        If nomUS = "" Then
            ajout_gosub = True
            Exit Function
        End If
        nuline = GDOC_Count + 1

        AjoutInsert_gosub(DirItem, nomUS, dirDoc)
    End Function
    ''' <summary>
    ''' Fills slot nuline with the chosen file and raises GDOC_Count. The ByRef DirItem and dirDoc
    ''' receive the uppercased folders of the file and of the document. Callers must have made slot
    ''' nuline free before calling.
    ''' </summary>
    Private Sub AjoutInsert_gosub(ByRef DirItem As String, ByRef f As String, ByRef dirDoc As String)
        modif = -1
        DirItem = UCase(ExtractPath(f))
        dirDoc = UCase(ExtractPath(GDoc_FullName))
        ' Files in the document's own folder or in dprg are stored without their path. For
        ' example, with the document in C:\DOCS and the file C:\DOCS\T1.ABC, the stored text comes
        ' from NameFile instead of the full path.
        If DirItem = dirDoc Or DirItem = dprg Then
            f = NameFile(f)
        End If
        GDoc_Item(nuline) = UCase(f)
        ' A new entry starts with no filter, no sequence and the current default orientation.
        GDoc_ModeFtr(nuline) = GDoc_TYPE.e_FtrMode.FtrAucun
        GDoc_NomFtr(nuline) = ""
        GDoc_Orientation(nuline) = DefaultOrientation
        GDOC_Count = GDOC_Count + 1
        Call GDoc_Display()
        Call allum(nuline)
    End Sub
    ''' <summary>
    ''' Makes room at nuline by shifting entries up one slot from the end. For example, with 4
    ''' entries and nuline 2, slots 4, 3 and 2 move to 5, 4 and 3, then slot 2 is filled. It returns
    ''' True when no file was chosen.
    ''' </summary>
    Private Function insert_gosub(ByRef DirItem As String, ByRef dirDoc As String, ByRef Filter As String, ByRef titre As String) As Boolean
        Dim nom_Us As String
        Dim nun As Short
        insert_gosub = False
        nom_Us = Main_ShowOpen(Filter, "", MsgNum(titre, False), "", dSTANDARD, "", False, False)
        If nom_Us = "" Then
            insert_gosub = True
            Exit Function
        End If
        'decaler la table
        For nun = GDOC_Count To nuline Step -1
            GDoc_Item(nun + 1) = GDoc_Item(nun)
            GDoc_ModeFtr(nun + 1) = GDoc_ModeFtr(nun)
            GDoc_NomFtr(nun + 1) = GDoc_NomFtr(nun)
            GDoc_Orientation(nun + 1) = GDoc_Orientation(nun)
        Next
        Call AjoutInsert_gosub(DirItem, nom_Us, dirDoc)
    End Function
    ''' <summary>
    ''' Returns True only when the user cancels, and callers then abort their command. There is no
    ''' prompt for files that do not end in rac &amp; "D", such as the default file, or when modif
    ''' is 0.
    ''' </summary>
    Private Function testmodif_gosub() As Boolean
        Dim st As String
        testmodif_gosub = False
        If Not StrRight(GDoc_FullName, rac & "D") Then Exit Function
        If modif = 0 Then Exit Function
        st = "Le document " & GDoc_FullName & " a été modifiée." & cr _
           & "Voulez-vous le sauver ?"
        Select Case MsgBox(st, MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                ' On Yes the document is saved and the recent menu refreshed before the caller's
                ' command goes on.
                Call GDoc_Save()
                Call GDoc_AffMnuDer()
            Case MsgBoxResult.No 'Non
                testmodif_gosub = False
            Case MsgBoxResult.Cancel
                testmodif_gosub = True
        End Select
    End Function

    Private Sub G_DOC_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim X As Single
        Dim Y As Single
        Dim Cmd_rtn As ContextMenuStrip
        ' Uses WinForms key codes. Left (37) goes back one entry and wraps to the last, Up (38)
        ' and Down (40) move five only when the target stays in range, Home (36) and End (35) jump
        ' to the ends, and Tab (9) or Right (39) go forward with wrap to the first.
        Select Case KeyCode
            Case 37
                If nuline > 1 Then
                    allum(nuline - 1)
                Else
                    allum(GDOC_Count)
                End If
            Case 38
                If nuline > 5 Then allum(nuline - 5)
            Case 40
                If nuline < GDOC_Count - 4 Then allum(nuline + 5)
            Case System.Windows.Forms.Keys.Delete
                If nuline > 0 Then xcmd("SUPPRIMER")
            Case 36
                If GDOC_Count > 0 Then allum(1)
            Case 35
                allum(GDOC_Count)
            Case 9, 39
                If nuline < GDOC_Count Then
                    allum(nuline + 1)
                Else
                    allum(1)
                End If
            Case 45
                X = xmouse
                Y = ymouse
                ' The Insert key (45) shows the Insert menu as a context menu at the mouse
                ' pointer.
                Cmd_rtn = transformMenuToCtxMenu(mnuInsert)
                Cmd_rtn.Show(MousePosition)
        End Select
    End Sub

    Private Sub imgArrowDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgArrowDown.Click
        xcmd("PLACER_APRES")
    End Sub

    Private Sub imgArrowUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgArrowUp.Click
        xcmd("PLACER_AVANT")
    End Sub

    Private Sub G_DOC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' The Escape character code equals Keys.Escape (27), so pressing Esc runs the same
            ' path as the close button.
            Case System.Windows.Forms.Keys.Escape   ' ESC
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub G_DOC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim nc As Short
        Dim MDMnuItem As ToolStripMenuItem

        SetupFormRead(Me)

        With ICO
            barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            barOutilsAjout(imgNOUVEAU, .imgNEW, True, "")
            barOutilsAjout(imgOUVRIR, .imgOUVRIR, False, "")
            barOutilsAjout(imgSAUVER, .imgSAUVE, False, "")
            barOutilsAjout(imgEDIT, .imgEDIT, True, "")
            barOutilsAjout(imgNOTE_AJ, .imgNOTE_AJ, False, "")
            barOutilsAjout(imgIMPR, .imgIMPR, False, "")
            barOutilsAjout(imgPDF, .imgPDF, False, "pdf: #-603#=#-410# #-607#=#-1064#")
            barOutilsAjout(imgEXCEL, .imgEXCEL, False, "")
            barOutilsAjout(imgMODIFIER, .imgTABLEAU, True, "")
            barOutilsAjout(imgDELETE, .imgSUPR, True, "")
            barOutilsAjout(imgArrowUp, .imgArrowUp, True, "")
            barOutilsAjout(imgArrowDown, .imgArrowDown, False, "")
            barOutilsAjout(imgOrientation, .imgREPETER, True, "#-444# #-1017#")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        iniCHK(chk_RTF, uRTF)
        ' Seven columns: index 0 holds the entry number and 1 to 6 are assigned to the nucol_
        ' fields just below.
        For nc = 1 To 7
            With ListView1.Columns
                .Add("")
            End With
        Next
        nc = 0
        nc = nc + 1 : nucol_nom = CByte(nc)
        nc = nc + 1 : nucol_dir = CByte(nc)
        nc = nc + 1 : nucol_typ = CByte(nc)
        nc = nc + 1 : nucol_obj = CByte(nc)
        nc = nc + 1 : nucol_ftr = CByte(nc)
        nc = nc + 1 : nucol_orientation = CByte(nc)

        With ListView1
            With .Columns
                .Item(0).Text = "Num"
                .Item(nucol_nom).Text = msgout(-554)
                .Item(nucol_dir).Text = "Emplacement"
                .Item(nucol_typ).Text = msgout(-632)
                .Item(nucol_obj).Text = msgout(-429)
                .Item(nucol_ftr).Text = msgout(-697)
                .Item(nucol_orientation).Text = msgout(-1017)
            End With
            .View = System.Windows.Forms.View.Details
            Call Tab_Ini_Opt(ListView1)
            .GridLines = DocOption_GridLines
        End With

        With mnuFic.DropDownItems
            ' Nine recent-document items are inserted directly after _mnuDer_0. mnuDer_Click and
            ' GDoc_AffMnuDer find them by their offset of 1 to 9 from that item.
            For nc = 1 To 9
                MDMnuItem = New ToolStripMenuItem
                .Insert(nc + .IndexOf(_mnuDer_0), MDMnuItem)
                .Item(nc + .IndexOf(_mnuDer_0)).Visible = True
                RemoveHandler .Item(nc + .IndexOf(_mnuDer_0)).Click, AddressOf mnuDer_Click
                AddHandler .Item(nc + .IndexOf(_mnuDer_0)).Click, AddressOf mnuDer_Click
            Next
        End With

        Call GDoc_loadDer()
        Call GDoc_AffMnuDer()
        Call GDoc_Ini_mnuTable()
        Call GDoc_Ini_mnuSeqImp()
        Call GDoc_Ini_mnuNote()
        Call LoadListView_setup(ListView1, "G_DOC")
        ' The default orientation must be read before any entry can be added. The stored value
        ' falls back to 1 when the key is absent.
        GDoc_DefaultFullName = dtrv & "GDOC_" & Wmodule() & "." & rac & "T"
        With Me
            .DefaultOrientation = GCfgInt(Prog, "ORIENTATION", 1)
        End With

        ' Without an open table, the default file is used. It is loaded only when it exists, and
        ' otherwise the list starts empty.
        If Not table_open Then GDoc_FullName = GDoc_DefaultFullName
        If FichierExiste(GDoc_FullName, False) Then
            Call GDoc_Load()
            Call GDoc_AffMnuDer()
        End If
        modif = 0
        refreshmnu()
        Call GDoc_Display()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        xcmd("AIDE")
    End Sub

    Private Sub imgDELETE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDELETE.Click
        xcmd("SUPPRIMER")
    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        xcmd(Table_kEDIT())
    End Sub
    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd(Table_kIMPR())
    End Sub
    Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub
    Private Sub imgMODIFIER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMODIFIER.Click
        xcmd("MODIFIER")
    End Sub

    Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
        xcmd("AJ_NDC")
    End Sub

    Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
        xcmd("NOUVEAU")
    End Sub

    Private Sub imgOUVRIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVRIR.Click
        xcmd("OUVRIR")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgSAUVER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAUVER.Click
        xcmd("ENREG")
    End Sub
    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Clicking the same column again flips between ascending and descending. A new column
        ' keeps the current direction.
        If LastSortColumn = eventArgs.Column Then
            If SortOrder = MODULE_GR.e_ListSort.Ascending Then
                SortOrder = MODULE_GR.e_ListSort.Descending
            ElseIf SortOrder = MODULE_GR.e_ListSort.Descending Then
                SortOrder = MODULE_GR.e_ListSort.Ascending
            End If
        End If
        LastSortColumn = eventArgs.Column
        With ListView1
            .Sorting = SortOrder
            .ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
            .Sort()
        End With


    End Sub
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Takes the entry number from the focused row's text rather than its position, so the
        ' right entry is chosen after sorting.
        nuline = Val(ListView1.FocusedItem.Text)
        refreshmnu()
    End Sub


    Private Sub ListView1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        ' Dividing by &H100000 maps the MouseButtons flags to small button codes (Left becomes 1,
        ' Right 2) for comparison with e_MouseButton.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim X As Single = CSng(VB6.PixelsToTwipsX(eventArgs.X))
        Dim Y As Single = CSng(VB6.PixelsToTwipsY(eventArgs.Y))
        xmouse = X
        ymouse = Y
        If Button = e_MouseButton.RIGHT Then
            Dim Cmd_rtn As ContextMenuStrip = transformMenuToCtxMenu(mnuFicModif)
            Cmd_rtn.Show(MousePosition)
        End If
    End Sub

    Private Sub ListView1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        Dim X As Single = CSng(VB6.PixelsToTwipsX(eventArgs.X))
        Dim Y As Single = CSng(VB6.PixelsToTwipsY(eventArgs.Y))
        xmouse = X
        ymouse = Y
    End Sub

    Public Sub mnuAjSeqImp_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        ' The clicked item's offset from _mnuAjSeqImp_0 indexes the sequence command table
        ' Gdoc_Cmd_MnuSeqImp.
        Dim Index As Short = mnuAjSequences.DropDownItems.IndexOf(eventSender) - _
                             mnuAjSequences.DropDownItems.IndexOf(_mnuAjSeqImp_0)
        CaptionDerMnuSepImp = mnuAjSequences.DropDownItems.Item(Index).Text
        Cmd_SeqImp = Gdoc_Cmd_MnuSeqImp(Index)
        xcmd("AJOUT_SEQ.TRACAGE")
    End Sub
    Public Sub mnuAjUnit_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuAjUnit.Click
        xcmd("AJOUT_UNIT")
    End Sub
    Public Sub mnuFtr_aucun_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFtr_aucun.Click
        xcmd("FILTRE_AUCUN")
    End Sub
    Public Sub mnuFtr_autre_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFtr_autre.Click
        xcmd("FILTRE_AUTRE")
    End Sub
    Public Sub mnuFtr_table_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFtr_table.Click
        xcmd("FILTRE_TABLE")
    End Sub
    Public Sub mnuInsDessin_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        xcmd("INSERT.DESSIN")
    End Sub
    Public Sub mnuAjDessin_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuAjDessin.Click
        xcmd("AJOUT.DESSIN")
    End Sub
    Public Sub mnuAjTable_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuAjTables.DropDownItems.IndexOf(eventSender) - _
                             mnuAjTables.DropDownItems.IndexOf(_mnuAjTable_0)
        CaptionDerMnuTable = mnuAjTables.DropDownItems.Item(Index).Text
        ' The command becomes "AJOUT." plus the table command, and xcmd handles it only when it
        ' falls between "AJOUT.TAB_AAA" and "AJOUT.TAB_ZZZ".
        xcmd("AJOUT." & Gdoc_Cmd_MnuTable(Index))
    End Sub
    Public Sub mnuAjNote_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuAj_Notes.DropDownItems.IndexOf(eventSender) - _
                             mnuAj_Notes.DropDownItems.IndexOf(_mnuAjNote_0)
        CaptionDerMnuNote = mnuAj_Notes.DropDownItems.Item(Index).Text
        xcmd("AJOUT." & Gdoc_Cmd_MnuNote(Index))
    End Sub
    Public Sub mnuFicEdit_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFicEdit.Click
        xcmd("EDIT.FIC")
    End Sub
    Public Sub mnuDer_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuFic.DropDownItems.IndexOf(eventSender) - _
                             mnuFic.DropDownItems.IndexOf(_mnuDer_0)
        ' The item's offset from _mnuDer_0 becomes a digit. For example, offset 2 gives Chr(50)
        ' and the command "DER.2".
        xcmd("DER." & Chr(48 + Index))
    End Sub
    Public Sub mnuEdit_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuEdit.Click
        xcmd("EDIT")
    End Sub
    Public Sub mnuEnreg_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuEnreg.Click
        xcmd("ENREG")
    End Sub
    Public Sub mnuEnregSous_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuEnregSous.Click
        xcmd("ENREG_SOUS")
    End Sub
    Public Sub mnuFicExec_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFicExec.Click
        xcmd("EXEC")
    End Sub
    Public Sub mnuFicFermer_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFicFermer.Click
        xcmd("QUITTER")
    End Sub
    Public Sub mnuFicNouveau_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFicNouveau.Click
        xcmd("NOUVEAU")
    End Sub
    Public Sub mnuFicOuvrir_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFicOuvrir.Click
        xcmd("OUVRIR")
    End Sub
    Public Sub mnuHLPabout_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuHLPabout.Click
        xcmd("AIDE")
    End Sub
    Public Sub mnuHLPndx_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuHLPndx.Click
        AppelAide("SOMMAIRE", "")
    End Sub
    Public Sub mnuInsNote_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuInsNotes.DropDownItems.IndexOf(eventSender) - _
                             mnuInsNotes.DropDownItems.IndexOf(_mnuInsNote_0)
        CaptionDerMnuNote = mnuAj_Notes.DropDownItems.Item(Index).Text
        xcmd("INSER." & Gdoc_Cmd_MnuNote(Index))
    End Sub
    Public Sub mnuInsSeqImp_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuInsSequences.DropDownItems.IndexOf(eventSender) - _
                             mnuInsSequences.DropDownItems.IndexOf(_mnuInsSeqImp_0)
        CaptionDerMnuSepImp = mnuAjSequences.DropDownItems.Item(Index).Text
        Cmd_SeqImp = Gdoc_Cmd_MnuSeqImp(Index)
        xcmd("INSERT_SEQ.TRACAGE")
    End Sub
    Public Sub mnuInsTable_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuInsTables.DropDownItems.IndexOf(eventSender) - _
                             mnuInsTables.DropDownItems.IndexOf(_mnuInsTable_0)
        CaptionDerMnuTable = mnuAjTables.DropDownItems.Item(Index).Text
        xcmd("INSERT." & Gdoc_Cmd_MnuTable(Index))
    End Sub
    Public Sub mnuInsUnit_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        xcmd("INSERT.UNIT")
    End Sub
    Public Sub mnuOptions_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuOptions.Click
        xcmd("OPT_TAB")
    End Sub
    Public Sub mnuSup_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuSup.Click
        xcmd("SUPPRIMER")
    End Sub

    ''' <summary>
    ''' Enables controls from nuline and GDOC_Count. The -(condition) form turns a VB True (-1) into
    ''' 1, so And works on 0/1 values.
    ''' </summary>
    Private Sub refreshmnu()
        Dim ok As Short
        Dim ext As String
        Dim nomItem As String
        Dim dirItem As String
        Dim nom As String
        ext = ""
        ok = -(nuline > 0)
        imgDELETE.Visible = CBool(ok)
        mnuSup.Enabled = CBool(ok)
        ' Moving needs at least two entries. For example, with nuline 3 of 3, the down arrow gets
        ' 1 And 0 and is hidden, while the up arrow gets 1 And 1 and is shown.
        ok = ok And -(GDOC_Count >= 2)
        imgArrowDown.Visible = CBool(ok And -(nuline < GDOC_Count))
        imgArrowUp.Visible = CBool(ok And -(nuline > 1))
        ok = 0
        If nuline > 0 Then
            DecompNomFic(GDoc_Item(nuline), nom, nomItem, dirItem, ext)
            ext = UCase(ext)
            ' Editing, filter and execute menus are enabled only when the current entry's
            ' extension starts with rac & "TAB".
            ok = -(StrLeft(ext, rac & "TAB"))
        End If
        imgMODIFIER.Visible = CBool(ok)
        mnuFiltre.Enabled = CBool(ok)
        mnuFicModif.Enabled = CBool(ok)
        mnuFicExec.Enabled = CBool(ok)
        ' Adding is allowed only below 50 entries, and inserting also needs at least one existing
        ' entry to insert before.
        ok = -(GDOC_Count < 50)
        mnuAj.Enabled = CBool(ok)
        mnuInsert.Enabled = CBool(ok And -(GDOC_Count > 0))
        ' Both orientation menus show the current default so the user sees what new entries will
        ' get.
        Dim nameOrient As String = msgout(-1017) & "=" & msgout(IIf(DefaultOrientation = PrnScrFormat.Landscape, -977, -976))
        mnuAdd_Orientation.Text = nameOrient
        mnuInsert_Orientation.Text = nameOrient
    End Sub

    ''' <summary>
    ''' Writes the list to f, or to GDoc_FullName when f is empty, and does nothing when both are
    ''' empty. The file holds a header, a blank line, then for each entry "NOM" and its name
    ''' followed by optional keyword/value pairs.
    ''' </summary>
    Private Sub GDoc_Save(Optional ByVal f As String = "")
        Dim ext As String = ""
        Dim nom As String = ""
        Dim nu_s As Short
        Dim nun As Short
        If f = "" Then f = GDoc_FullName
        If f = "" Then Exit Sub
        nu_s = FreeFile()
        FileOpen(nu_s, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        Call WriteHeader(nu_s, "")
        PrintLine(nu_s, "")
        For nun = 1 To GDOC_Count
            PrintLine(nu_s, "NOM")
            PrintLine(nu_s, GDoc_Item(nun))
            DecompNomFic(GDoc_Item(nun), "", "", "", ext)
            ' Drawings always get an ORIENTATION pair, and a SEQ.TRACAGE pair only when a sequence
            ' name is set.
            If UCase(ext) = rac & "G" Then
                PrintLine(nu_s, "ORIENTATION")
                PrintLine(nu_s, GDoc_Orientation(nun))
                If GDoc_NomFtr(nun) > "" Then
                    PrintLine(nu_s, "SEQ.TRACAGE")
                    PrintLine(nu_s, GDoc_NomFtr(nun))
                End If
            ElseIf StrLeft(ext, rac & "TAB_") Then
                ' Tables write an FTR pair only for the table and other-filter modes. FtrAucun
                ' writes nothing, which leaves the entry with no filter.
                Select Case GDoc_ModeFtr(nun)
                    Case GDoc_TYPE.e_FtrMode.FtrTable
                        PrintLine(nu_s, "FTR")
                        PrintLine(nu_s, "=TABLE")
                    Case GDoc_TYPE.e_FtrMode.FtrAucun
                    Case GDoc_TYPE.e_FtrMode.FtrAutre
                        PrintLine(nu_s, "FTR")
                        Dim Dos_GDoc As String = ExtractPath(GDoc_FullName)
                        ' A filter file whose path starts with the document's folder is written as
                        ' name and extension only, so it no longer depends on where the document
                        ' sits.
                        If StrLeft(GDoc_NomFtr(nun), UCase(Dos_GDoc)) And Dos_GDoc > "" Then
                            Call DecompNomFic(GDoc_NomFtr(nun), "", "", nom, ext)
                            PrintLine(nu_s, nom & "." & ext)
                        Else
                            PrintLine(nu_s, GDoc_NomFtr(nun))
                        End If
                End Select
            End If
        Next
        FileClose(nu_s)
        modif = 0
        ' Only files ending in "." & rac & "D" are added to the recent list, so saving the default
        ' file leaves it unchanged.
        If StrRight(f, "." & rac & "D") Then
            Call GDoc_SaveDer(f)
            If MnuDer_FicDoc Then
                Call saveder(f)
            End If
        End If
    End Sub
    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' DerButtonMouse was set by the MouseDown handler, which runs before Click, so a right
        ' click runs ExportExcel_CHG instead of the export.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            ExportExcel_CHG()
        Else
            xcmd("EXCEL")
        End If
    End Sub
    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub

    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ExportExcel_MSG()
    End Sub

    ''' <summary>
    ''' Hides the recent header, then shows one item per entry in GDoc_ListDer and hides the rest of
    ''' the nine slots.
    ''' </summary>
    Private Sub GDoc_AffMnuDer()
        Dim i As Short, L As Short, n As Short
        Dim nom As String
        Dim ListeDesItems(100) As String
        With mnuFic.DropDownItems(mnuFic.DropDownItems.IndexOf(_mnuDer_0))
            .Visible = False
        End With
        If GDoc_NbDer > 0 Then
            mnuFic.DropDownItems(mnuFic.DropDownItems.IndexOf(_mnuDer_0)).Visible = True
            For i = 1 To GDoc_NbDer
                mnuFic.DropDownItems(i + mnuFic.DropDownItems.IndexOf(_mnuDer_0)).Visible = True
                nom = GDoc_ListDer(i)
                ' Paths over 40 characters keep their first part and last two parts, with each
                ' middle part replaced by "..". For example, six parts C:, A, B, C, D, F.TXT give
                ' "C:\..\..\..\D\F.TXT".
                If Len(nom) > 40 Then
                    DecompString(nom, "\", 1000, ListeDesItems, L, False)
                    If L > 0 Then
                        nom = ListeDesItems(1)
                        For n = 2 To L - 2
                            nom = nom & "\.."
                        Next
                        For n = L - 1 To L
                            nom = nom & "\" & ListeDesItems(n)
                        Next
                    End If
                End If
                ' The label starts with "&" and the slot digit, so the digit works as the menu
                ' access key, as in "&3 " followed by the name.
                mnuFic.DropDownItems(i + mnuFic.DropDownItems.IndexOf(_mnuDer_0)).Text = "&" & Chr(48 + i) & " " & nom
            Next
        End If
        For i = GDoc_NbDer + 1 To 9
            mnuFic.DropDownItems(i + mnuFic.DropDownItems.IndexOf(_mnuDer_0)).Visible = False
        Next
    End Sub

    Private Sub mnuAdd_Portrait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd_Portrait.Click
        xcmd("PORTRAIT")
    End Sub
    Private Sub mnuAdd_Landscape_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd_Landscape.Click
        xcmd("LANDSCAPE")
    End Sub
    Private Sub mnuInsert_Portrait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsert_Portrait.Click
        xcmd("PORTRAIT")
    End Sub
    Private Sub mnuInsert_Landscape_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsert_Landscape.Click
        xcmd("LANDSCAPE")
    End Sub
    Private Sub imgOrientation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgOrientation.Click
        xcmd("SELECTION.ORIENTATION")
    End Sub
    Private Sub mnuSelectionPortrait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectionPortrait.Click
        xcmd("SELECTION.PORTRAIT")
    End Sub
    Private Sub mnuSelectionLandscape_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectionLandscape.Click
        xcmd("SELECTION.LANDSCAPE")
    End Sub
    Private Sub mnuAllPortrait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAllPortrait.Click
        xcmd("ALL.PORTRAIT")
    End Sub
    Private Sub mnuAllLandscape_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAllLandscape.Click
        xcmd("ALL.LANDSCAPE")
    End Sub


    Private Sub imgPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgPDF.Click
        ' A left click exports to PDF and a right click opens the edition settings dialog. Any
        ' other button does nothing.
        Select Case DerButtonMouse
            Case e_MouseButton.LEFT
                xcmd("PDF")
            Case e_MouseButton.RIGHT
                xcmd("CFG.EDITION/2")
        End Select
    End Sub

    Private Sub imgPDF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgPDF.MouseDown
        DerButtonMouse = CType(e.Button \ &H100000, e_MouseButton)
    End Sub
End Class
