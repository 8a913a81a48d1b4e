' Implements a modal editor for a table's column definitions. On load it copies the shared rows
' TabTab into the working array TabXXX and shows them in ListView1. Every button, menu and key
' sends a command string to xcmd, which changes TabXXX, redisplays it with Aff_TabTab and then
' calls refreshmnu to update the toolbar. Row selection is kept in two places: read_selected_gosub
' copies it from the list into TabXXX().selected, matching items by their Num text, and
' selected_gosub copies it back by position. VALIDER copies TabXXX back into TabTab and sets
' ML_retour to -1, while QUITTER closes with ML_retour 0 and leaves TabTab unchanged.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility


Friend Class Tab_Tab
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Num text of the last clicked item, which is a TabXXX index. ListView1_Click sets it and the
	''' double-click handler uses it; 0 means no usable row.
	''' </summary>
	Dim dertab As Short
	''' <summary>
	''' Current sort direction of the list. The load code and SavDer_gosub reset it to Ascending,
	''' and a second click on the same column header flips it.
	''' </summary>
	Dim SortOrder As Short
	''' <summary>
	''' List column of the last sort; 0 is the Num column.
	''' </summary>
	Dim dercol As Short
	''' <summary>
	''' Zero-based list position of the last clicked item. INSERT_LINES passes it in xai(2). It
	''' differs from dertab once the list has been sorted on another column.
	''' </summary>
	Dim ndxtab As Short
	Private IsInitializing As Boolean
	
	Private Sub Tab_Tab_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Delete
				xcmd("SUPPRIMER")
		End Select
	End Sub
	
	Private Sub imgADD_LIN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgADD_LIN.Click
		xcmd("ADD_LINES")
	End Sub

	Private Sub imgINS_LIN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINS_LIN.Click
		xcmd("INSERT_LINES")
	End Sub

	Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
		xcmd("SUPPRIMER")
	End Sub
	
	Private Sub imgTopArrowDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTopArrowDown.Click
		xcmd("PLACER_FIN")
	End Sub
	
	Private Sub imgTopArrowUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTopArrowUp.Click
		xcmd("PLACER_DEBUT")
	End Sub
	
	Private Sub imgArrowDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgArrowDown.Click
		xcmd("PLACER_APRES")
	End Sub
	
	Private Sub imgArrowUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgArrowUp.Click
		xcmd("PLACER_AVANT")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub

    Public Sub mnuAjNDC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjNDC.Click
        xcmd("AJ_NDC")
    End Sub

    Public Sub mnuOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptions.Click
        xcmd("OPT_TAB")
    End Sub

    Public Sub mnuPurger_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPurger.Click
        xcmd("TABLE_VIDER")
    End Sub

    Public Sub mnuTableDefaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableDefaut.Click
        xcmd("VAL_DEFAUT")
    End Sub

    Public Sub mnuTableImprimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableImprimer.Click
        xcmd("IMPRIMER")
    End Sub

    Private Sub Tab_Tab_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' The resize handler returns at once while this flag is set, so TabForm_Resize is not
        ' called then.
        If IsInitializing Then Exit Sub
        TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub

    Private Sub imgINVERSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINVERSE.Click
        xcmd("INVERSER")
    End Sub
    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        xcmd("SELECTION_MAXI")
    End Sub
    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        xcmd("SELECTION_MINI")
    End Sub
    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        xcmd("MODIFIER")
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub

    ''' <summary>
    ''' Sets which toolbar images are visible, based on the list selection, the sort state and the
    ''' row count.
    ''' </summary>
    Sub refreshmnu()
        Dim i, ns As Short
        Dim sel As Boolean
        Dim nsel As Short
        With ListView1
            ' The loop starts at list position 2, so the first item is not counted. It stops at
            ' two because only "exactly one" matters: with items 2 and 4 selected, nsel reaches 2
            ' and Insert is hidden.
            For i = 2 To .Items.Count
                If (.Items(i - 1).Selected) Then
                    nsel = nsel + 1
                    If (nsel > 1) Then Exit For
                End If
            Next i
        End With
        imgINS_LIN.Visible = (nsel = 1)
        ' The move arrows appear only in the state set at load and after open or save (dercol 0,
        ' ascending), or after an ascending sort on list column 0 (Num). The moves swap array
        ' entries by list position.
        sel = (dercol = 0 And SortOrder = System.Windows.Forms.SortOrder.Ascending)
        imgArrowUp.Visible = sel
        imgArrowDown.Visible = sel
        imgTopArrowUp.Visible = sel
        imgTopArrowDown.Visible = sel
        ' Delete and Properties stay visible while NbTabXXX is above 0, so TABLE_VIDER, which
        ' leaves one row, does not hide them.
        sel = (NbTabXXX > 0)
        imgSUPPRIMER.Visible = sel
        imgPROP.Visible = sel
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        Dim Column As Short = eventArgs.Column
        ' Clicking the same column again reverses the order. A different column keeps the current
        ' order.
        If (dercol = Column) Then
            'trier dans l'ordre opposé
            If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
                SortOrder = System.Windows.Forms.SortOrder.Descending
            ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then
                SortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If
        ' The new column is stored after the comparison above, so the next click on the same
        ' header is seen as a repeat.
        dercol = eventArgs.Column
        With ListView1
            .Sorting = SortOrder
            ' The sort only reorders list items and leaves TabXXX as it is. That is why
            ' read_selected_gosub matches items by their Num text and not by their position.
            .ListViewItemSorter = New ListViewItemComparer(Column)
            .Sort()
        End With

        refreshmnu()
    End Sub

    ''' <summary>
    ''' Single dispatcher for every command. Each case works on TabXXX/NbTabXXX or on the list, and
    ''' refreshmnu runs at the end unless the case leaves with Exit Sub.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        Dim c As String
        Dim i, j, k, m, n As Short
        Dim ferm, f As Boolean
        'Declarer variable pour tri
        Dim TabTmp(30) As t_Column_table
        Dim col As String
        Select Case cmd

            Case "TABLE_VIDER"
                ' Keeps only row 1, the required Num column, and drops all the others.
                NbTabXXX = 1
                Aff_TabTab()
            Case "OPT_TAB"
                OPT_TAB.ShowDialog()
                Tab_Ini_Opt(ListView1)
            Case "AIDE_GEN_TABLE"
                CMN_AppelAide_TabDoc("GEN_TABLE")
            Case "VAL_DEFAUT"
                Table_IniDef()
            Case "ENREG_SOUS"
                c = table_ini_diaTab(e_Mode_CMDialog.ShowSave)
                ' The file is saved or loaded only when the dialog returns a non-empty path.
                If (c > "") Then
                    tab_Save(c, NbTabXXX, TabXXX, False)
                    SavDer_gosub(c)
                End If
            Case "OUVRIR"
                c = table_ini_diaTab(e_Mode_CMDialog.ShowOpen)
                If (c > "") Then
                    tab_load(c, NbTabXXX, TabXXX)
                    SavDer_gosub(c)
                End If
            Case "ADD_LINES"
                ' Add and Insert both open Tab_AddLine modally through the shared xac/xai slots.
                ' Insert differs by setting xai(1) to 0 and passing ndxtab in xai(2).
                xac(1) = "Ajouter"
                xai(1) = -1
                xai(3) = -1
                Tab_AddLine.ShowDialog()
            Case "INSERT_LINES"
                xac(1) = "Insérer"
                xai(1) = 0
                xai(2) = ndxtab
                xai(3) = -1 'Non utilisé dans ce cas
                Tab_AddLine.ShowDialog()
            Case "SUPPRIMER"
                ' Copies the list selection into TabXXX first, because the compaction below reads
                ' TabXXX().selected.
                read_selected_gosub(i, k)
                j = 1
                With ListView1
                    ' A selected row 1 only causes a message. The loop starts at 2, so row 1 is
                    ' never removed.
                    If (TabXXX(1).selected) Then
                        'HELP_ID_QUITTER_PAS
                        affmsg(-168, "", "", "", "")
                    End If

                    '1ère ligne : noms de colonnes
                    For i = 2 To NbTabXXX
                        ' Compacts in place: each unselected row is swapped down to slot j, so
                        ' selected rows end up above j and NbTabXXX = j cuts them off. Example
                        ' with 5 rows and row 3 selected: i=4 swaps into slot 3, i=5 into slot 4,
                        ' and the count becomes 4.
                        If (Not TabXXX(i).selected) Then
                            j = j + 1
                            swap_gosub(f, i, j)
                        End If
                    Next i
                End With
                NbTabXXX = j
                Aff_TabTab()
            Case "PLACER_DEBUT"
                f = True
                placer_top_gosub(i, j, k, m, f, TabTmp)
            Case "PLACER_FIN"
                f = False
                placer_top_gosub(i, j, k, m, f, TabTmp)
            Case "PLACER_APRES"
                f = False
                read_selected_gosub(i, k)
                ' Goes from the bottom up, so a block of selected rows moves down as one. Example
                ' with rows 3 and 4 selected out of 6: i=4 swaps with 5, then i=3 swaps with 4,
                ' giving the order 1,2,5,3,4,6. The checks read the list, which is not refreshed
                ' until after the loop.
                For i = NbTabXXX - 1 To 2 Step -1
                    With ListView1.Items(i - 1)
                        If (.Selected) Then
                            j = i + 1
                            swap_gosub(f, i, j)
                        End If
                    End With
                Next i
                ' f is set only by swap_gosub, so the list is rebuilt only when a row actually
                ' moved. selected_gosub then reapplies the flags that moved with the swapped
                ' records.
                If (f) Then
                    Aff_TabTab()
                    selected_gosub(i)
                End If
            Case "PLACER_AVANT"
                f = False
                read_selected_gosub(i, k)

                ' Starts at 3 so that row 2 can move up to slot 2 at most and row 1 stays first.
                ' Going upward keeps a selected block together, just as the downward loop does in
                ' PLACER_APRES.
                For i = 3 To NbTabXXX
                    With ListView1.Items(i - 1)
                        If (.Selected) Then
                            j = i - 1
                            swap_gosub(f, i, j)
                        End If
                    End With
                Next i
                If (f) Then
                    Aff_TabTab()
                    selected_gosub(i)
                End If


            Case "VALIDER"
                'Verifier le num_Elt et le Num
                col = UCase(TabXXX(1).Name)
                ' Validation requires the first row to be named NUM_ELT or NUM, in any case.
                ' Otherwise a message is shown and the form stays open with nothing copied.
                If col <> "NUM_ELT" And col <> "NUM" Then
                    'HELP_ID_AJOUTER_BEG
                    affmsg(-169, "", "", "", "")
                    Exit Sub
                End If

                ' The working copy becomes the shared definition only here, and nowhere else in
                ' this form.
                NbTab = NbTabXXX
                For i = 1 To NbTab
                    TabTab(i) = TabXXX(i)
                Next i

                ML_retour = -1 'très important pour dire à selectcalcul que ça vient de Table 
                ' The key "MODIF_TAB" matches the LoadListView_setup call at load time.
                SaveListView_setup(ListView1, "MODIF_TAB")
                Me.Close()
                Exit Sub
            Case "IMPRIMER"
                Table_Imprimer(ListView1, "", MSComDlg.PrinterOrientationConstants.cdlLandscape)
            Case "AJ_NDC"
                ' AJ_NDC and EDITER both call Table_Editer and differ only in the Boolean
                ' argument.
                Table_Editer(ListView1, True)

            Case "EDITER"
                Table_Editer(ListView1, False)
            Case "TOUT_MODIFIER"
                ' Unlike MODIFIER, this case does not first copy the list selection into TabXXX,
                ' so PROP_TAB sees the flags as they were last synchronised.
                show_input = e_show_input.SHOW_SELECTED_PROPERTIES
                PROP_TAB.ShowDialog()
                Aff_TabTab()
            Case "TOUT_INVERSER_AFFICHAGE"
                ' The masquer loops cover every row from 1, including the Num row.
                For i = 1 To NbTabXXX
                    TabXXX(i).masquer = Not TabXXX(i).masquer
                Next i
                Aff_TabTab()
            Case "TOUT_MASQUER"
                For i = 1 To NbTabXXX
                    TabXXX(i).masquer = True
                Next i
                Aff_TabTab()
            Case "TOUT_AFFICHER"
                For i = 1 To NbTabXXX
                    TabXXX(i).masquer = False
                Next i
                Aff_TabTab()
            Case "SELECTION_MINI"
                ' The three selection commands change only the list items, by position 0 to
                ' NbTabXXX-1. TabXXX flags catch up at the next read_selected_gosub.
                For i = 1 To NbTabXXX
                    ListView1.Items(i - 1).Selected = False
                Next i
            Case "SELECTION_MAXI"
                For i = 1 To NbTabXXX
                    ListView1.Items(i - 1).Selected = True
                Next i
            Case "INVERSER"
                For i = 1 To NbTabXXX
                    With ListView1.Items(i - 1)
                        .Selected = Not (.Selected)
                    End With
                Next i
            Case "QUITTER"
                ' Closes without copying TabXXX back, so changes made in this form are dropped.
                ML_retour = 0
                Me.Close()
                Exit Sub
            Case "MODIFIER"
                'modifiere la ligne dans le tableau des colonnes
                'dertab : Ligne choisie par l'utilisateur ( 0 si rien )
                read_selected_gosub(i, k)
                show_input = e_show_input.SHOW_SELECTED_PROPERTIES
                PROP_TAB.ShowDialog()
                Aff_TabTab()
            ' This is a string range: any command that sorts between "MODIF.1" and "MODIF.99999"
            ' matches, for example "MODIF.12". Mid from position 7 takes the digits after the
            ' six-character prefix "MODIF.".
            Case "MODIF.1" To "MODIF." & 99999
                'double click sur une ligne à la souris
                k = CShort(Mid(cmd, 7))
                ' k is a TabXXX index (the Num of the double-clicked item). Clearing all flags and
                ' setting only row k makes PROP_TAB act on that single row.
                If (0 < k And k <= NbTabXXX) Then
                    For i = 1 To NbTabXXX
                        TabXXX(i).selected = False
                    Next i

                    TabXXX(k).selected = True
                    show_input = e_show_input.SHOW_SELECTED_PROPERTIES
                    PROP_TAB.ShowDialog()
                    Aff_TabTab()
                End If
        End Select

        refreshmnu()
    End Sub
    ''' <summary>
    ''' After an open or save, the file is passed to Table_SaveDer and the list is redisplayed. The
    ''' sort tracking is reset to Num ascending, so refreshmnu shows the move arrows again.
    ''' </summary>
    Private Sub SavDer_gosub(ByRef fic As String)
        Table_SaveDer(fic)
        Aff_TabTab()
        dercol = 0
        SortOrder = System.Windows.Forms.SortOrder.Ascending
        refreshmnu()
    End Sub
    ''' <summary>
    ''' Stable partition of rows 2 to NbTabXXX. Rows whose selected flag equals debut are packed
    ''' right after row 1, and the rest follow from TabTmp in their original order. Copying in place
    ''' works because i0 never passes i. Example with rows 2 to 5 and 4 selected, debut True: the
    ''' order becomes 1,4,2,3,5. With debut False the selected rows go last.
    ''' </summary>
    Private Sub placer_top_gosub(ByRef i As Short, ByRef i0 As Short, ByRef nutab As Short, ByRef n0 As Short, ByRef debut As Boolean, ByRef TabTmp() As t_Column_table)
        read_selected_gosub(i, nutab)
        i0 = 1
        n0 = 0
        For i = 2 To NbTabXXX
            If (TabXXX(i).selected = debut) Then
                i0 = i0 + 1
                TabXXX(i0) = TabXXX(i)
            Else
                n0 = n0 + 1
                TabTmp(n0) = TabXXX(i)
            End If
        Next i

        For i = 1 To n0
            i0 = i0 + 1
            TabXXX(i0) = TabTmp(i)
        Next i
        Aff_TabTab()
        selected_gosub(i)
    End Sub
    ''' <summary>
    ''' Exchanges each listed field of rows i and i0, including the selected flag, so a moved row
    ''' keeps its selection. It sets f so callers can tell that something moved. When i equals i0,
    ''' as in SUPPRIMER before the first deletion, a row is exchanged with itself.
    ''' </summary>
    Private Sub swap_gosub(ByRef f As Boolean, ByRef i As Short, ByRef i0 As Short)
        f = True
        With TabXXX(i)
            swap(.datatype, TabXXX(i0).datatype)
            swap(.alignment, TabXXX(i0).alignment)
            swap(.coef, TabXXX(i0).coef)
            swap(.Forma, TabXXX(i0).Forma)
            swap(.length, TabXXX(i0).length)
            swap(.masquer, TabXXX(i0).masquer)
            swap(.Name, TabXXX(i0).Name)
            swap(.Title, TabXXX(i0).Title)
            swap(.selected, TabXXX(i0).selected)
            swap(.Width, TabXXX(i0).Width)

            swap(.Som, TabXXX(i0).Som)
            swap(.max, TabXXX(i0).max)
            swap(.Min, TabXXX(i0).Min)
            swap(.MaxAbs, TabXXX(i0).MaxAbs)
            swap(.MinNonNul, TabXXX(i0).MinNonNul)

            swap(.Nbr, TabXXX(i0).Nbr)
            swap(.NbrNul, TabXXX(i0).NbrNul)
            swap(.NbrNonNul, TabXXX(i0).NbrNonNul)

            swap(.NumMin, TabXXX(i0).NumMin)
            swap(.NumMax, TabXXX(i0).NumMax)

            swap(.NumMaxAbs, TabXXX(i0).NumMaxAbs)

            swap(.NumMinNonNul, TabXXX(i0).NumMinNonNul)
        End With

    End Sub
    ''' <summary>
    ''' Copies the selection state of each list item into TabXXX. The item's Num text gives the
    ''' array index, so the mapping holds whatever column the list is sorted by. Items whose Num is
    ''' not above 0 are skipped. On return nutab holds the last item's Num.
    ''' </summary>
    Private Sub read_selected_gosub(ByRef i As Short, ByRef nutab As Short)
        For i = 1 To NbTabXXX
            With ListView1.Items(i - 1)
                nutab = CShort(.Text)
                If (nutab > 0) Then
                    TabXXX(nutab).selected = .Selected
                End If
            End With
        Next i
    End Sub
    ''' <summary>
    ''' Reverse of read_selected_gosub, but by position: list item i-1 receives the flag of
    ''' TabXXX(i). This assumes the list shows rows in array order, which holds only in the
    ''' Num-ascending state in which the move arrows are visible.
    ''' </summary>
    Private Sub selected_gosub(ByRef i As Short)
        '²selected
        For i = 1 To NbTabXXX
            ListView1.Items(i - 1).Selected = TabXXX(i).selected
        Next i
    End Sub

    Private Sub Tab_Tab_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Keys.Return and Keys.Escape have the values 13 and 27, which match the ASCII codes
            ' of the typed characters.
            Case System.Windows.Forms.Keys.Return
                xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Tab_Tab_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim nutab, x As Short
        SetupFormRead(Me, "")
        With ICO
            barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            barOutilsAjout(imgVALIDER, .imgVALIDER, False, "")
            barOutilsAjout(imgPROP, .imgPROP, True, "")
            barOutilsAjout(imgSUPPRIMER, .imgSUPR, True, "")
            barOutilsAjout(imgMINI, .imgMINI, True, "")
            barOutilsAjout(imgMAXI, .imgMAXI, False, "")
            barOutilsAjout(imgINVERSE, .imgINVERSE, True, "")
            barOutilsAjout(imgArrowUp, .imgArrowUp, True, "")
            barOutilsAjout(imgArrowDown, .imgArrowDown, False, "")
            barOutilsAjout(imgTopArrowUp, .imgTopArrowUp, True, "")
            barOutilsAjout(imgTopArrowDown, .imgTopArrowDown, False, "")
            barOutilsAjout(imgINS_LIN, .imgINS_LIN, True, "")
            barOutilsAjout(imgADD_LIN, .imgADD_LIN, True, "")
        End With

        TabForm_Resize(Me, ListView1, ImgQuitter)

        ' Editing works on the copy in TabXXX, so TabTab changes only when VALIDER runs.
        NbTabXXX = NbTab
        For nutab = 1 To NbTabXXX
            TabXXX(nutab) = TabTab(nutab)
        Next nutab

        'Construire les colonnes
        'affecter selon le nom de la colonne
        nutab = 0
        ' Numbers the list columns 1 to 22 in the order of these lines. List column 0 is Num, so x
        ' = 23 columns are added. Changing the order here changes the column indices that the
        ' header code below uses.
        nutab += 1 : TabTab_nuCol_Name = nutab
        nutab += 1 : TabTab_nuCol_Titre = nutab
        nutab += 1 : TabTab_nuCol_DataType = nutab
        nutab += 1 : TabTab_nuCol_Alignment = nutab
        nutab += 1 : TabTab_nuCol_format = nutab
        nutab += 1 : TabTab_nuCol_Width = nutab
        nutab += 1 : TabTab_nuCol_Length = nutab
        nutab += 1 : TabTab_nuCol_Coef = nutab
        nutab += 1 : TabTab_nuCol_Masquer = nutab

        nutab += 1 : TabTab_nuCol_Som = nutab

        nutab += 1 : TabTab_nuCol_Max = nutab
        nutab += 1 : TabTab_nuCol_NumMax = nutab
        nutab += 1 : TabTab_nuCol_Min = nutab
        nutab += 1 : TabTab_nuCol_MinNonNul = nutab
        nutab += 1 : TabTab_nuCol_NumMin = nutab
        nutab += 1 : TabTab_nuCol_NumMinNonNul = nutab
        nutab += 1 : TabTab_nuCol_MaxAbs = nutab
        nutab += 1 : TabTab_nuCol_NumMaxAbs = nutab

        nutab += 1 : TabTab_nuCol_Nbr = nutab
        nutab += 1 : TabTab_nuCol_NbrNul = nutab
        nutab += 1 : TabTab_nuCol_NbrNonNul = nutab


        nutab += 1 : TabTab_nuCol_NbrTxt = nutab
        x = nutab + 1

        Me.Text = "Colonnes/Table/" & MsgNum(Table_Objet, False) & " " & Table_Titre
        With ListView1
            For nutab = 1 To x
                .Columns.Add("")
            Next nutab

            Tab_Ini_Opt(ListView1)
            .View = System.Windows.Forms.View.Details

            With .Columns
                'aligner à droite
                For nutab = 2 To x
                    ' Every column except Num is first right-aligned, and the text columns below
                    ' are set back to left.
                    .Item(nutab - 1).TextAlign = HorizontalAlignment.Right
                Next nutab
                .Item(0).Text = "Num"
                With .Item(TabTab_nuCol_Name)
                    .Text = msgout(-554, "", "", "")
                    .TextAlign = HorizontalAlignment.Left
                End With
                With .Item(TabTab_nuCol_Titre)
                    .Text = msgout(-848, "", "", "")
                    .TextAlign = HorizontalAlignment.Left
                    ' The Title column is set to 3000 twips, converted to pixels.
                    .Width = VB6.TwipsToPixelsX(3000)
                End With
                With .Item(TabTab_nuCol_DataType)
                    .Text = "TypeDonnée"
                    .TextAlign = HorizontalAlignment.Left
                End With
                With .Item(TabTab_nuCol_Alignment)
                    .Text = "Alignement"
                    .TextAlign = HorizontalAlignment.Left
                End With
                With .Item(TabTab_nuCol_format)
                    .Text = "Format"
                    .TextAlign = HorizontalAlignment.Left
                End With
                .Item(TabTab_nuCol_Width).Text = "Largeur"
                .Item(TabTab_nuCol_Length).Text = "Longueur"
                .Item(TabTab_nuCol_Coef).Text = "Coef"
                .Item(TabTab_nuCol_Som).Text = "Som"


                .Item(TabTab_nuCol_Max).Text = "Max"
                .Item(TabTab_nuCol_Min).Text = "Min"
                .Item(TabTab_nuCol_MinNonNul).Text = "MinNonNul"
                .Item(TabTab_nuCol_MaxAbs).Text = "MaxAbs"
                .Item(TabTab_nuCol_NumMax).Text = "NumMax"
                .Item(TabTab_nuCol_NumMin).Text = "NumMin"
                .Item(TabTab_nuCol_NumMaxAbs).Text = "NumMaxAbs"
                .Item(TabTab_nuCol_NumMinNonNul).Text = "NumMinNonNul"

                .Item(TabTab_nuCol_Nbr).Text = "Nbr"
                .Item(TabTab_nuCol_NbrNul).Text = "NbrNul"
                .Item(TabTab_nuCol_NbrNonNul).Text = "NbrNonNul"
                .Item(TabTab_nuCol_NbrTxt).Text = "NbrTxt"


                'HELP_ID_MASQUER
                With .Item(TabTab_nuCol_Masquer)
                    .Text = msgout(-435, "", "", "")
                    .TextAlign = HorizontalAlignment.Left
                End With
            End With
            ' Runs after the default headers are set. Its key "MODIF_TAB" pairs with
            ' SaveListView_setup in VALIDER.
            LoadListView_setup(ListView1, "MODIF_TAB")
            Aff_TabTab()
        End With

        ' Starts in the Num-ascending state, so the move arrows are visible at first.
        dercol = 0
        SortOrder = System.Windows.Forms.SortOrder.Ascending
        refreshmnu()

    End Sub
	
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
		'click sur une ligne à la souris
		If (dertab > 0) Then
			' Uses dertab from the last Click; the command text carries the row index to xcmd's
			' MODIF case.
			xcmd("MODIF." & dertab)
		End If
	End Sub
	
	Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        With sender
            ' Val gives 0 for non-numeric text, which makes the double-click do nothing. ndxtab
            ' keeps the zero-based list position separately.
            dertab = CShort(Val(.FocusedItem.Text))
            ndxtab = CShort(Val(CStr(.FocusedItem.Index)))

        End With
        refreshmnu()
    End Sub
	
    Public Sub mnuTableOuvrir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableOuvrir.Click
        xcmd("OUVRIR")
    End Sub
	
    Public Sub mnuTableQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableQuitter.Click
        xcmd("QUITTER")
    End Sub
	
    Public Sub mnuTableSauver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableSauver.Click
        xcmd("ENREG_SOUS")
    End Sub
	
    Public Sub mnuTableValider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTableValider.Click
        xcmd("VALIDER")
    End Sub
	
    Public Sub mnuTitre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTitre.Click
        Dim Prompt, Title As String
        Prompt = MsgNum("#-848# table", False)
        Title = MsgNum("#-710#", False)

        ' If the box is cancelled, InputBox returns an empty string and the title is kept.
        Dim c As String = InputBox(Prompt, Title, Table_Titre)
        If c <> "" Then Table_Titre = c
    End Sub
	
    Public Sub mnuToutAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutAfficher.Click
        xcmd("TOUT_AFFICHER")
    End Sub
	
    Public Sub mnuToutInverserAffichage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutInverserAffichage.Click
        xcmd("TOUT_INVERSER_AFFICHAGE")
    End Sub
	
    Public Sub mnuToutMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutMasquer.Click
        xcmd("TOUT_MASQUER")
    End Sub
	
    Public Sub mnuToutModifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutModifier.Click
        xcmd("TOUT_MODIFIER")
    End Sub
	
    Public Sub mnuVider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVider.Click
        xcmd("TABLE_VIDER")
    End Sub
End Class
