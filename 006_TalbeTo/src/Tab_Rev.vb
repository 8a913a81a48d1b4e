''' <summary>
''' Shows the revêtement records rev(1) to rev(NbRev) in a ListView and sends every button, menu,
''' key and list event through xcmd as a command string. xcmd deletes by shifting the array down and
''' saving, opens the PROP_REV dialog with the chosen entries marked in ML_val, recolours selected
''' entries from the colour submenus, or exports the list to RTF. Unless the command returns early,
''' it then calls Selec_gosub to recount the selected rows and shows or hides the toolbar buttons.
''' Load builds the columns, restores the saved layout, fills the colour menus and the list, and
''' closing saves the form and column setup.
''' </summary>
Friend Class Tab_Rev
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Reset to False on every xcmd call and set True only by QUITTER, just before the form closes.
	''' </summary>
	Dim ExitSub As Boolean
	''' <summary>
	''' Starts at 0, so a first click on column 0 flips the order to Descending at once.
	''' </summary>
	Dim LastSortColumn As Short
	Dim SortOrder As Short = System.Windows.Forms.SortOrder.Ascending
	''' <summary>
	''' Record number from the text of the last clicked row, 0 until a row is clicked; used by
	''' delete, new and double-click.
	''' </summary>
	Dim derRev As Short
    ''' <summary>
    ''' ListView column positions, set in Load to 1 to 6 in the order Nom, Prix, Color, Ep, Pp, cfr;
    ''' column 0 holds the record number.
    ''' </summary>
    Private nuTab_Nom, nuTab_Color, nuTab_Prix, nutab_Ep, nutab_Pp, nutab_cfr As Byte
    Private IsInitializing As Boolean

    Private Sub Tab_Rev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click
        xcmd("INIT")
    End Sub

    Private Sub Tab_Rev_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        xcmd("INIT")
    End Sub


    Private Sub Tab_Rev_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Skips the layout helper while IsInitializing is True.
        If IsInitializing Then Exit Sub
        TabForm_Resize(Me, Me.ListView1, Me.ImgQuitter)
    End Sub
	
    Private Sub Tab_Rev_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form and column layout are saved before Dispose so the next Load can restore them.
        SetupFormSave(Me, "")
        SaveListView_setup(Me.ListView1, "TAB_REV")
        Me.Dispose()
        

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("FIC_REV", "")
    End Sub

    Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
        xcmd("NOUVEAU")
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        xcmd("MODIFIER")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        xcmd("SUPPRIMER")
    End Sub

    Private Sub ListView1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        xcmd("INIT")
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Clicking the same column again flips Ascending and Descending,
        ' while a new column keeps the current direction.
        If LastSortColumn = eventArgs.Column Then
            If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
                SortOrder = System.Windows.Forms.SortOrder.Descending
            ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then
                SortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If
        LastSortColumn = eventArgs.Column

        With ListView1
            .Sorting = SortOrder
            ' Sorting is set before the comparer so Sort uses the new direction; the comparer
            ' works on the clicked column.
            .ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
            .Sort()
        End With
        ' Sorting moves rows but not their text, and Selec_gosub reads record numbers from the
        ' text, so the selection still maps to the right entries.
        xcmd("INIT")

    End Sub
	
	Private Sub xcmd(ByRef cmd As String)
		
		Dim QuelMat As Short
        his("CMD " & cmd, False, False)
        ExitSub = False
		
		' The "MODIFIER.01" To "MODIFIER.99" case is a string range: "MODIFIER.5" and
		' "MODIFIER.10" both fall inside it.
		Select Case cmd
            Case "EDIT_TOUT", "EDIT_SELEC"
                Dim RTFObj As RTFENGINECOMLib.GrRtfDocumentEngine = New RTFENGINECOMLib.GrRtfDocumentEngine
                Dim RtfMAch As RTF_module.e_periphRTF = RTF_module.e_periphRTF.editor

                Init_EdRTF(RTFObj, disc & "MELODY - Catalogue des matériaux.RTF", "")
                ' EDIT_TOUT and EDIT_SELEC differ only in the StrRight test on "TOUT", which picks
                ' the whole list or the selection, as the toolbar tooltip says.
                RTF_Edit_ListView(RTFObj, ListView1, StrRight(cmd, "TOUT", False))
                Close_EdRTF(RTFObj, RtfMAch)
                RTFObj = Nothing

            Case "SUPPRIMER"
                ' Runs only when a row has been clicked and its number is still within 1 to NbRev,
                ' and asks for confirmation twice.
                If derRev > 0 And derRev <= NbRev Then
                    If MsgBox("Veuillez-vous supprimer " & rev(derRev).nom & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        If MsgBox("Veuillez-vous VRAIMENT supprimer " & rev(derRev).nom & " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                            Dim qm As Short
                            ' Closes the gap: with NbRev=5 and derRev=2, rev(3), rev(4) and rev(5)
                            ' move to slots 2, 3 and 4, and NbRev becomes 4.
                            For qm = derRev + 1 To NbRev
                                rev(qm - 1) = rev(qm)
                            Next qm
                            NbRev = NbRev - 1
                            ' Saved first, then the list is rebuilt from the shortened array.
                            REV_Save()
                            Aff_TabRev()
                        End If
                    End If
                End If

            Case "NOUVEAU" ' nouveau revêtement
                ' ML_val carries input to PROP_REV: slot 1 gets 999 and slot 2 the last clicked
                ' row number for a new entry.
                ML_val(1) = 999
                ML_val(2) = derRev
                PROP_REV.ShowDialog()
                ' The list is rebuilt only when the dialog reports -1 in ML_retour.
                If ML_retour = -1 Then
                    Aff_TabRev()
                End If

            Case "MODIFIER.01" To "MODIFIER.99"
                ' Len("MODIFIER")+2 is 10, the first character after the dot, so "MODIFIER.12"
                ' gives 12.
                QuelMat = CShort(Mid(cmd, Len("MODIFIER") + 2))
                If (0 < QuelMat) And (QuelMat <= NbRev) Then
                    ' ML_val is cleared so that only this one entry is marked -1 for the dialog.
                    Mat_raz(ML_val, 0)
                    ML_val(QuelMat) = -1
                    PROP_REV.ShowDialog()
                    If ML_retour = -1 Then
                        Aff_TabRev()
                    End If
                End If

            Case "MODIFIER" ' propriétés
                ' Marks every selected row in ML_val and returns their count in QuelMat; the
                ' dialog opens only if the count is above 0.
                Selec_gosub(QuelMat)

                If QuelMat > 0 Then
                    PROP_REV.ShowDialog()
                    If ML_retour = -1 Then
                        Aff_TabRev()
                    End If
                End If


            Case "QUITTER"
                ExitSub = True
                Me.Close()
                ' Returns at once so the toolbar refresh after bye doesn't run on a closing form.
                Exit Sub

            ' Does nothing itself; it falls through to the selection recount and toolbar refresh.
            Case "INIT"

            Case Else
                ' The first StrLeft prefix that matches wins; ALL_C acts on every row and SEL_C
                ' only on the selected ones.
                Select Case True
                    Case StrLeft(cmd, "ALL_C", False) : ListViewALL_2_selec(ListView1, 0)
                    Case StrLeft(cmd, "SEL_C", False) : ListViewSelected_2_selec(ListView1, 0)
                    Case Else
                        ' Any other command goes to the shared table handler and skips the colour
                        ' code.
                        Table_Cmd(Me, cmd)
                        GoTo bye
                End Select
                Dim numclr As Integer
                ' The trailing number is the OLE colour that AjMnu_C appended, so "SEL_C255" gives
                ' 255; a negative result returns without the refresh.
                numclr = StrRight_GetInt(cmd)
                If numclr < 0 Then Exit Sub
                chgCOLOR(numclr)
        End Select
bye:
        Selec_gosub(QuelMat)

        ' The Short count becomes a Boolean here: 0 hides the buttons and any other count shows
        ' them.
        imgPROP.Visible = QuelMat
        imgSUPPRIMER.Visible = QuelMat
        ' New entries stop at 100 records, which also keeps double-click numbers within the
        ' two-digit MODIFIER range.
        imgNOUVEAU.Visible = NbRev < 100
    End Sub

    ''' <summary>
    ''' Sets colour c on each entry flagged in Selec, index 0 to NbRev, and saves and redisplays
    ''' only if at least one colour changed.
    ''' </summary>
    Sub chgCOLOR(ByVal c As Integer)
        Dim qm As Short
        Dim changement As Boolean
        For qm = 0 To NbRev
            If Selec(qm) Then
                With rev(qm)
                    If .Color <> c Then
                        changement = True
                        .Color = c
                    End If
                End With
            End If
        Next
        If changement Then
            REV_Save()
            Aff_TabRev()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ML_val from scratch: each selected row with a record number above 0 gets -1 at that
    ''' number, and NbSelec returns the count.
    ''' </summary>
    Private Sub Selec_gosub(ByRef NbSelec As Short)
        Dim imat As Short
        Dim qm As Short
        Dim wi As ListViewItem
        Mat_raz(ML_val, 0)
        NbSelec = 0
        With ListView1
            For qm = 1 To .Items.Count
                wi = .Items.Item(qm - 1)
                ' The record number comes from the row text rather than its position, so this
                ' still works after a sort.
                imat = CShort(Val(wi.Text))
                If (wi.Selected) And (imat > 0) Then
                    NbSelec = NbSelec + 1
                    ML_val(imat) = -1
                End If
                wi = Nothing
            Next qm
        End With
    End Sub
	
	Private Sub Tab_Rev_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
            ' Escape closes the form through the same path as the Quit button.
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
	
    Private Sub Tab_Rev_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim itmx As ColumnHeader
        Dim nbColtot, js, ja, qm, nbopt As Short

        SetupFormRead(Me, "")


        With ICO
            ' The toolbar is placed just below the menu strip.
            barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, Me.MenuStrip1.DisplayRectangle.Bottom)
            barOutilsAjout(imgPROP, .imgPROP, True, "")
            barOutilsAjout(imgEDIT, .imgNOTE, True, "Edition RTF: G=tout, D=sélection")
            barOutilsAjout(imgNOUVEAU, .imgPLUS, True, "Nouveau")
            barOutilsAjout(imgSUPPRIMER, .imgSUPR, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        nbColtot = 0
        nbColtot = nbColtot + 1 : nuTab_Nom = nbColtot
        nbColtot = nbColtot + 1 : nuTab_Prix = nbColtot
        nbColtot = nbColtot + 1 : nuTab_Color = nbColtot
        nbColtot = nbColtot + 1 : nutab_Ep = nbColtot
        nbColtot = nbColtot + 1 : nutab_Pp = nbColtot
        nbColtot = nbColtot + 1 : nutab_cfr = nbColtot

        ' One column more than the six data columns, for column 0, so 7 are added.
        nbopt = nbColtot + 1
        For qm = 1 To nbopt
            itmx = ListView1.Columns.Add("")
        Next qm
        Tab_Ini_Opt(ListView1)
        With ListView1
            .View = System.Windows.Forms.View.Details
            With .Columns
                .Item(0).Text = "Num"
                .Item(nuTab_Nom).Text = "Nom"
                .Item(nuTab_Color).Text = "Couleur" : .Item(nuTab_Color).TextAlign = HorizontalAlignment.Right
                .Item(nuTab_Prix).Text = "Prix/m2" : .Item(nuTab_Prix).TextAlign = HorizontalAlignment.Right
                .Item(nutab_Ep).Text = "ép(mm)" : .Item(nutab_Ep).TextAlign = HorizontalAlignment.Right
                .Item(nutab_Pp).Text = "PP(t/m2)" : .Item(nutab_Pp).TextAlign = HorizontalAlignment.Right
                .Item(nutab_cfr).Text = "c.frot" : .Item(nutab_cfr).TextAlign = HorizontalAlignment.Right
            End With
            .Alignment = System.Windows.Forms.ListViewAlignment.Default
        End With

        ' Called after the headers are set, so saved widths and order override the defaults.
        LoadListView_setup(Me.ListView1, "TAB_REV")

        ' js and ja start at 0 and each menu helper advances them, so every basic colour gets the
        ' next slot in both submenus.
        For qm = 1 To nBasicColors
            AjMnu_C(js, ja, BasicColors(qm))
        Next

        ' The list is fitted to the window once here, as Tab_Mat does.
        Tab_Rev_Resize(Me, EventArgs.Empty)
        Aff_TabRev()
        xcmd("INIT")
    End Sub


    Sub AjMnu_C(ByRef js As Short, ByRef ja As Short, ByVal c As Color)
        Dim OUL As Integer
        ' The OLE integer gives the colour name and also becomes the command suffix read back in
        ' xcmd.
        OUL = ColorTranslator.ToOle(c)
        Dim txt As String
        txt = Color_2_name(OUL)

        Aj_MnuSel_C(js, txt, "SEL_C" & OUL, 0)
        Aj_MnuAll_C(ja, txt, "ALL_C" & OUL, 0)

    End Sub

    Sub Aj_MnuAll_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
        ' Hands the slot number back through IndeX before i moves on to the next slot.
        IndeX = CByte(i)
        createFormMenuItems(mnusALL_COLOR, i, caption, COMMANDE, 0)
        i = i + 1
    End Sub

    Sub Aj_MnuSel_C(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Byte = 0)
        IndeX = CByte(i)
        createFormMenuItems(mnusSEL_COLOR, i, caption, COMMANDE, 0)
        i = i + 1
    End Sub

    Private Sub createFormMenuItems(ByRef parentItem As ToolStripMenuItem, ByRef i As Short, ByRef caption As String, ByRef COMMANDE As String, Optional ByRef InsertingPos As Short = 0)
        Dim objItem As System.Windows.Forms.ToolStripItem
        Dim separator As Boolean = False

        ' At slot 0 nothing is inserted and the item already in the dropdown at that position is
        ' reused; higher slots insert a new item.
        If caption = "-" Then
            objItem = New ToolStripSeparator()
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, objItem)
            separator = True
        Else
            objItem = New ToolStripMenuItem()
            If i > 0 Then parentItem.DropDownItems.Insert(i + InsertingPos, objItem)
        End If
        ' Stops if there is still no item at the target position.
        If parentItem.DropDownItems.Count <= i + InsertingPos Then Exit Sub
        objItem = DirectCast(parentItem.DropDownItems(i + InsertingPos), System.Windows.Forms.ToolStripItem)
        With objItem
            .Text = MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            If Not separator Then
                ' Removed before it is added so a reused item never fires the handler twice.
                RemoveHandler .Click, AddressOf mnuItem_Click
                AddHandler .Click, AddressOf mnuItem_Click
            End If
        End With
    End Sub
    Private Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        With CType(eventSender, System.Windows.Forms.ToolStripMenuItem)
            ' The Tag holds the command string, and NoBlanc is applied before it reaches xcmd.
            tag2cmd(.Tag)
        End With
    End Sub
    Sub tag2cmd(ByVal tag_Renamed As String)
        Me.xcmd(NoBlanc(tag_Renamed))
    End Sub


    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        ' Opens the dialog for the last clicked row, for example "MODIFIER.7".
        If derRev <= 0 Then Exit Sub
        xcmd("MODIFIER." & derRev)
    End Sub

    ''' <summary>
    ''' Also bound to ListView1.Click, so both click handlers run; this one records the focused
    ''' row's number.
    ''' </summary>
    Private Sub ListView1_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
        derRev = Val(eventSender.FocusedItem.Text)
        xcmd("INIT")

    End Sub
	
	Private Sub Tab_Rev_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
		Case System.Windows.Forms.Keys.Delete
            xcmd("SUPPRIMER")
        End Select
    End Sub
	
	''' <summary>
	''' Rebuilds every row from rev(1..NbRev); the row text is the record number that derRev and
	''' Selec_gosub read back.
	''' </summary>
	Sub Aff_TabRev()
		
		Dim qm As Short
        Dim itmX As ListViewItem

        Me.lblNomFic.Text = FicRevetement
        With ListView1
            .Items.Clear()
            For qm = 1 To NbRev
                itmX = .Items.Add("")
                With rev(qm)
                    itmX.Text = qm
                    ListView_AddSubItem(itmX, nuTab_Nom, Trim(.nom))
                    ListView_AddSubItem(itmX, nuTab_Prix, .prix)
                    ListView_AddSubItem(itmX, nuTab_Color, Color_2_name(.Color))
                    ' Shown multiplied by 1000 for the ép(mm) column, so 0.005 appears as 5.
                    ListView_AddSubItem(itmX, nutab_Ep, .ep * 1000)
                    ListView_AddSubItem(itmX, nutab_Pp, .PP)
                    ListView_AddSubItem(itmX, nutab_cfr, .cfr)
                End With
            Next qm
        End With

    End Sub
	
	Private Sub ListView1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Leave
		xcmd("INIT")
	End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        ' A right click on the button exports only the selection and any other click exports
        ' everything.
        xcmd(IIf(DerButtonMouse = e_MouseButton.RIGHT, "EDIT_SELEC", "EDIT_TOUT"))
    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        ' MouseButtons.Left is &H100000 and Right is &H200000, so this stores 1 or 2.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub mnuREV_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuREV_New.Click
        xcmd("NOUVEAU")
    End Sub

    Private Sub mnuREV_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuREV_Quit.Click
        xcmd("QUITTER")
    End Sub
End Class
