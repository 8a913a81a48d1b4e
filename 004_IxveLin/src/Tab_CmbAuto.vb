''' <summary>
''' Window that lists the CBA files and their entries, held in the shared arrays FicCmbAuto,
''' nbFicCmbAuto and CmbAuto, and lets the user consult, load, delete or reset them. Each button,
''' menu, key and list event becomes a command string passed to xcmd, which either handles it here
''' or forwards it to the common Table_Cmd routine. On Activated the same dispatcher is fed commands
''' read by saisieDon. DerFicCmb holds the current file number, which is set by clicking a row and
''' decides whether the consult and delete buttons are shown. When sys(20) is 1, commands that
''' change the list are bracketed by mllectu before the change and calculML after it.
''' </summary>
Friend Class Tab_CmbAuto
    Inherits System.Windows.Forms.Form
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private ExitSub As Boolean '   Flag exit Code.:
    ''' <summary>
    ''' Position in FicCmbAuto of the current file, or 0 when there is none; SELEC_SUPPR moves it
    ''' along with its file when the array is compacted.
    ''' </summary>
    Dim DerFicCmb As Short

    Private IsInitializing As Boolean
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Ini_Cmb_Tab()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Index is the clicked item's offset from _ficder_0, so the first item after _ficder_0
        ' gives 1; for example, with _ficder_0 at position 4 and the clicked item at 6, Index is
        ' 2.
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem)) - mnuFichier.DropDownItems.IndexOf(_ficder_0)

        table_ouvrir_der(Index)
        ' After the file is opened, the list view is re-initialised before the table is redrawn,
        ' so that the columns match the new contents.
        Tab_IniAff(ListView1)
        Aff_TabXXX()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Tab_CmbAuto_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        Dim i As Boolean

        ' xaX is set before inisaisie so that the input routines start from this value.
        xaX = 1000

        inisaisie()
        ' While NbNivmac stays above zero, each pass reads input with saisieDon and, when xi is
        ' positive, runs xac(1) through xcmd, the same dispatcher that buttons use.
        While NbNivmac > 0
            i = False
            saisieDon(i)
            If xi > 0 Then
                xcmd(xac(1))
                ' xcmd clears ExitSub at its start and only QUITTER sets it, so the loop ends here
                ' once a read command has closed the form.
                If ExitSub = True Then
                    Exit Sub
                End If
            End If
        End While
        Exit Sub


    End Sub
    Private Sub Tab_CmbAuto_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Resize
        If IsInitializing Then Exit Sub
        ' TabForm_Resize lays out ListView1 and positions the quit image from the form's new size;
        ' it is skipped while IsInitializing is set.
        TabForm_Resize(Me, ListView1, ImgQuitter)
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Tab_CmbAuto_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        Dim Cancel As Integer
        ' Index starts at 0 and is passed to Table_Form_Unload, which may change it before the
        ' form disposes itself.
        Dim Index As Short = CShort(Cancel)

        Call Table_Form_Unload(Index, Me)
        Cancel = Index
        Me.Dispose()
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
        xcmd("CONSULTER.FIC")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub
    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        xcmd("SELEC_SUPPR")
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' The clicked column's header object is looked up so the shared sort handler can use it
        ' directly.
        Dim ColumnHeader As System.Windows.Forms.ColumnHeader = ListView1.Columns.Item(eventArgs.Column)

        Call Table_ListView1_ColumnClick(ColumnHeader, ListView1)
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub xcmd(ByRef c As String)
        Dim dfic As String
        Dim ResetCalcul As Boolean
        Dim i As Short
        Dim Tabb(998) As Boolean
        Dim DerFicLue As String = ""

        ' Every command except INIT is written to the history through his, so the INIT refreshes
        ' from Load and row clicks leave no trace.
        If c <> "INIT" Then
            Call his("  " + c, False, False)
        End If
        ExitSub = False
        ResetCalcul = (sys(20) = 1)
        ' Selection commands first copy the list view's highlighted rows into the Selec flags, so
        ' the branches below work on what the user currently sees.
        If StrLeft(c, "SELEC", False) Or StrRight(c, "SELEC", False) Then
            Call ListViewSelected_2_selec(ListView1, 0)
        End If
        Select Case c
            Case "CONSULTER.FIC"
                If 0 < DerFicCmb Then
                    dfic = FicCmbAuto(DerFicCmb)

                    ' A bare name such as BETON becomes dSTANDARD & "BETON.CBA"; a name that
                    ' already contains a drive colon or a backslash keeps its folder, and the
                    ' extension is added only when it is missing.
                    If 0 < InStr(dfic, ":") Or 0 < InStr(dfic, "\") Then
                    Else
                        dfic = dSTANDARD & dfic
                    End If
                    If Not StrRight(dfic, ".CBA", False) Then
                        dfic = dfic & ".CBA"
                    End If

                    If FichierExiste(dfic, True) Then
                        ' The modification time is taken before consultfic and compared
                        ' afterwards; if the file is unchanged, the reload and recalculation are
                        ' skipped.
                        Dim dt As Date = FileDateTime(dfic)
                        Call consultfic(dfic)
                        If dt = FileDateTime(dfic) Then Exit Select
                        If ResetCalcul Then Call mllectu()
                        CmbAuto_Charger()
                        If ResetCalcul Then Call calculML(False, False, False)
                    End If
                End If
            Case "OUVRIR_CBA"
                OuvreFicCBA()
                Aff_TabCmbAuto()
            Case "SELEC_SUPPR"
                If ResetCalcul Then Call mllectu()
                ' autosav is called before the arrays change, labelled with the current file's
                ' name.
                Call autosav("#-387# Fichier CmbAuto " & ExtractNameFile(FicCmbAuto(DerFicCmb)), "", "", "")
                ' The kept entries are compacted in place, in their original order. For example,
                ' with 4 files, file 2 selected and DerFicCmb = 3, files 1, 3 and 4 become 1, 2
                ' and 3, and DerFicCmb becomes 2; had file 2 been current, DerFicCmb would become
                ' 0.
                i = 0
                For j As Short = 1 To nbFicCmbAuto
                    If Not Selec(j) Then
                        i = i + 1
                        FicCmbAuto(i) = FicCmbAuto(j)
                        If j = DerFicCmb Then DerFicCmb = i
                    ElseIf j = DerFicCmb Then
                        DerFicCmb = 0
                    End If
                Next j
                ' Entries beyond the new count are left in the array but are no longer reached.
                nbFicCmbAuto = i
                CmbAuto_Charger()
                ' CmbAuto_Wcfg_LstFic is called after the count is updated, so the reduced list is
                ' the one that gets stored.
                CmbAuto_Wcfg_LstFic()
                Aff_TabCmbAuto()
                If ResetCalcul Then Call calculML(False, True, False)
                Call redess()
            Case "ALL_REMOVE"
                If ResetCalcul Then Call mllectu()
                Call autosav("CombAuto\Tout\Supprimer", "", "", "")
                ' Only the counts and the current file are reset; the entries in the arrays stay
                ' but are no longer reached.
                nbFicCmbAuto = 0
                nbCmbAuto = 0
                DerFicCmb = 0
                ' The cleared list is stored and shown without calling CmbAuto_Charger, since the
                ' count of entries is already 0.
                CmbAuto_Wcfg_LstFic()
                Aff_TabCmbAuto()
                If ResetCalcul Then Call calculML(False, True, False)
                Call redess()
            Case "SELECTION_MINI"
                Table_cmd_selec(ListView1, c, 0)
                Aff_TabCmbAuto()
            Case "SELECTION_MAXI"
                Table_cmd_selec(ListView1, c, 0)
                Aff_TabCmbAuto()
            Case "INVERSER"
                Table_cmd_selec(ListView1, c, 0)
                Aff_TabCmbAuto()
            ' The form is closed and the routine exits at once, skipping the button-visibility
            ' update at the end, and ExitSub stops the Activated loop.
            Case "QUITTER"
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                Exit Sub
            ' INIT does nothing itself, but it still reaches the visibility update below, which is
            ' why row clicks and Load send it.
            Case "INIT"
            Case Else
                ' Names such as INIT_CBA.FR and INIT_CBA.EC rebuild the default file list for that
                ' suffix and then reload it, save it and show it.
                If wStrLeft(c, "INIT_CBA.") Then
                    If ResetCalcul Then Call mllectu()
                    Call autosav("Réinitialiser/CmbAuto/" & c, "", "", "")
                    CmbAuto_DefaultFilesList(c)
                    CmbAuto_Charger()
                    CmbAuto_Wcfg_LstFic()
                    If ResetCalcul Then Call calculML(False, False, False)
                    Aff_TabCmbAuto()
                Else
                    ' Any other command, for example EXCEL, MODIFIER.3 or AIDE_GEN_TABLE, is
                    ' handled by the shared table code.
                    Call Table_Cmd(Me, c)
                End If
        End Select
        ' The consult and delete buttons only make sense when a current file exists.
        imgPROP.Visible = (DerFicCmb <> 0)
        imgSUPPRIMER.Visible = (DerFicCmb <> 0)
    End Sub
    Private Sub Tab_CmbAuto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Cancel As Short = KeyAscii
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Enter
                ' Enter sends MODIFIER followed by the current file number, for example
                ' MODIFIER.3, which falls through to Table_Cmd.
                xcmd("MODIFIER." & CStr(DerFicCmb))
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        ' KeyAscii is not altered above, so the key character is put back unchanged and is marked
        ' handled only when it was already 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
    Public Sub mnuCmb_ConsulterFic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCmb_ConsulterFic.Click
        Call xcmd("CONSULTER.FIC")
    End Sub
    Public Sub mnuCmbAuto_RéInit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCmbAuto_RéInit.Click
        Call xcmd("INIT_CBA.FR")
    End Sub

    Public Sub mnuFile_Load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFile_Load.Click
        Call xcmd("OUVRIR_CBA")
    End Sub

    Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
        Call xcmd("AIDE_GEN_TABLE")
    End Sub
    Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
        Call xcmd("AJ_NDC")
    End Sub
    Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
        Call xcmd("PROP_TAB")
    End Sub
    Private Sub ListView1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As MouseEventArgs) Handles ListView1.MouseDown
        ' WinForms MouseButtons values are multiples of &H100000, so Left gives 1, Right 2 and
        ' Middle 4; the stored button lets a later Click handler tell left from right.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        xcmd(Table_kEDIT())
    End Sub
    Private Sub imgEDIT_MouseDown(ByVal eventSender As Object, ByVal eventArgs As MouseEventArgs) Handles imgEDIT.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd(Table_kIMPR())
    End Sub
    Private Sub imgIMPR_MouseDown(ByVal eventSender As Object, ByVal eventArgs As MouseEventArgs) Handles imgIMPR.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Tab_CmbAuto_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Ini_Cmb_Tab()
        ' The object code and table type are set before Tables_IniForm, which sets up the form for
        ' this kind of table.
        Table_Objet = CStr(-611)
        table_obj = "CBA"

        Call Tables_IniForm(Me)
        Call TabForm_Resize(Me, ListView1, ImgQuitter)

        With My.Forms.ICO
            imgPROP.Visible = False
        End With
        ' INIT runs through xcmd only to set the initial button visibility, without writing to the
        ' history.
        Call xcmd("INIT")

    End Sub
    ''' <summary>
    ''' Although it is named as a click handler, it runs when ICmbHeader loses focus.
    ''' </summary>
    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        Call Table_OnClick_ICmbHeader(ICmbHeader)
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
        If DerFicCmb <> 0 Then
            xcmd("MODIFIER." & CStr(DerFicCmb))
        End If

    End Sub
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        ' The first column of a row holds a number: positive for a file, negative for an entry
        ' whose nufic names its file. For example, "-5" gives DerFicCmb = CmbAuto(5).nufic, while
        ' 0 or non-numeric text leaves DerFicCmb unchanged.
        Dim Num As Short = CShort(Val(sender.FocusedItem.Text))
        Select Case Num
            Case Is > 0
                DerFicCmb = Num
            Case Is < 0
                DerFicCmb = CmbAuto(-Num).nufic
        End Select
        xcmd("INIT")
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Tab_CmbAuto_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Keys.Shift, Control and Alt are &H10000, &H20000 and &H40000, so dividing KeyData by
        ' &H10000 gives 1, 2 or 4 for each modifier.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Cancel As Short = KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                Call xcmd("SELEC_SUPPR")
            Case Else
        End Select

    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' DerButtonMouse is set by imgEXCEL_MouseDown before Click fires, so a right click runs
        ' ExportExcel_CHG instead of the export command.
        If DerButtonMouse = CONSTANT.e_MouseButton.RIGHT Then
            ExportExcel_CHG()
        Else
            Call xcmd("EXCEL")
        End If
    End Sub
    Private Sub imgEXCEL_MouseDown(ByVal eventSender As Object, ByVal eventArgs As MouseEventArgs) Handles imgEXCEL.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgEXCEL_MouseMove(ByVal eventSender As Object, ByVal eventArgs As MouseEventArgs) Handles imgEXCEL.MouseMove
        ' Each mouse move over the Excel image calls ExportExcel_MSG.
        Call ExportExcel_MSG()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        Call xcmd(TABLE_imgFTR_activer_Click())
    End Sub
    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As Object, ByVal eventArgs As MouseEventArgs) Handles imgFTR_activer.MouseDown
        DerButtonMouse = (eventArgs.Button \ &H100000)
    End Sub
    Public Sub mnuSelInvers_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuSelInvers.Click
        xcmd("INVERSER_SELECTION")
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call Table_chkRTF_Click(Me)
    End Sub

    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        xcmd("OPTIONS_EDITION")
    End Sub
    Public Sub tag2cmd(tag_Renamed As String)
        ' Blanks are removed from the menu tag with NoBlanc before dispatch, so a tag with spaces
        ' maps to the same command string that the Select Case tests.
        xcmd(NoBlanc(tag_Renamed))
    End Sub

    Public Sub mnuFiltre_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        ' Index is the clicked item's offset from _mnuFiltre_0, and the Tag of the drop-down item
        ' at that position is sent as the command.
        Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem)) - mnuFiltres.DropDownItems.IndexOf(_mnuFiltre_0)
        tag2cmd(CStr(mnuFiltres.DropDownItems.Item(Index).Tag))
    End Sub
    Public Sub mnuTable_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        ' Index is measured from _mnuTable_0 in mnuFichier, and the Tag of the item at that
        ' position becomes the command.
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem)) - mnuFichier.DropDownItems.IndexOf(_mnuTable_0)
        tag2cmd(CStr(mnuFichier.DropDownItems.Item(Index).Tag))
    End Sub


    Private Sub mnuCmbAuto_ReInit_Eurocode_Click(sender As Object, e As EventArgs) Handles mnuCmbAuto_ReInit_Eurocode.Click
        xcmd("INIT_CBA.EC")
    End Sub

    Private Sub mnu_ALL_delete_Click(sender As Object, e As EventArgs) Handles mnu_ALL_delete.Click
        xcmd("ALL_REMOVE")
    End Sub

    Private Sub mnuALL_select_Click(sender As Object, e As EventArgs) Handles mnuALL_select.Click
        xcmd("SELECTION_TOUT")
    End Sub

    Private Sub mnuSELEC_SUPPR_Click(sender As Object, e As EventArgs) Handles mnuSELEC_SUPPR.Click
        xcmd("SELEC_SUPPR")
    End Sub

    Private Sub mnuCmb_InitFR_Click(sender As Object, e As EventArgs) Handles mnuCmb_InitFR.Click
        xcmd("INIT_CBA.FR")
    End Sub

    Private Sub mnuCmb_InitEC_Click(sender As Object, e As EventArgs) Handles mnuCmb_InitEC.Click
        xcmd("INIT_CBA.EC")
    End Sub

    Private Sub imgFTR_Editer_Click(sender As Object, e As EventArgs) Handles imgFTR_Editer.Click
        Call xcmd(TABLE_imgFTR_editer_Click())
    End Sub

    Private Sub imgFTR_Editer_MouseClick(sender As Object, e As MouseEventArgs) Handles imgFTR_Editer.MouseClick
        DerButtonMouse = (e.Button \ &H100000)
    End Sub

    Private Sub Cmb_FiltersList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        ' Choosing a filter in the combo box is handled entirely by the shared table code, which
        ' receives both the form and the combo box.
        TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
    End Sub

    Private Sub Cmb_StandardsList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
    End Sub

End Class
