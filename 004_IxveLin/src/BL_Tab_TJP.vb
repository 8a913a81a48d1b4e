' Shows the TJP table in ListView1 and turns each button, menu, key and mouse action into a
' command string for xcmd, which handles it in one of its cases or hands it to the shared
' Table_Cmd. Each row's text begins with a number, which is parsed with Val and used as an index
' into Selec or oka, and then as a JType matched against the PtqAtt entries. The field der keeps
' the number of the last clicked row and decides which buttons are shown, and MSKwd carries the
' mask value into chg_msk. Mouse-down handlers store the pressed button in DerButtonMouse so that
' a following Click handler can choose between two commands.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class BL_Tab_TJP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by VALIDER and QUITTER once the form is closing, so the Activated loop stops sending
    ''' commands. xcmd resets it to False on each call.
    ''' </summary>
    Private ExitSub As Boolean
    ''' <summary>
    ''' Number read from the text of the last clicked row, or 0 when no row has been clicked. Enter,
    ''' double-click and button visibility all depend on it.
    ''' </summary>
    Private der As Short
    Private IsInitializing As Boolean
    ''' <summary>
    ''' Value that chg_msk writes into PtqAtt(i).msk: True for SELEC_MASQUER and False for
    ''' SELEC_AFFICHER.
    ''' </summary>
    Private MSKwd As Boolean

    Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Index is the clicked item's offset from _ficder_0 in the File menu, so _ficder_0 itself
        ' gives 0. The table is opened, its listing is reset and then it is redrawn, in that
        ' order.
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_ficder_0)
        Table_ouvrir_der(Index)
        Tab_IniAff(ListView1)
        Call Aff_TabXXX()

    End Sub

    Private Sub BL_Tab_TJP_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        xaX = 1000
        inisaisie()

        ' While NbNivMac stays positive, saisieDon is called, and whenever xi is positive xac(1)
        ' runs as a command. The loop ends early once a command has set ExitSub, because the form
        ' is then closed.
        Do While NbNivMac > 0
            Dim dOpt1 As Boolean = False
            saisieDon(dOpt1)
            If xi > 0 Then
                xcmd(xac(1))
                If ExitSub Then Exit Sub
            End If
        Loop

    End Sub

    Private Sub BL_Tab_TJP_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        If IsInitializing Then Exit Sub
        ' Layout is skipped while IsInitializing is set. Otherwise ListView1 and ImgQuitter are
        ' placed by the shared TabForm_Resize.
        TabForm_Resize(Me, Me.ListView1, Me.ImgQuitter)

    End Sub

    Private Sub BL_Tab_TJP_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim Cancel As Integer
        ' The shared unload work runs before Dispose releases the form's controls.
        Table_Form_Unload(Cancel, Me)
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
        ' DerButtonMouse was set by imgPROP_MouseDown, which fires before Click. A right click
        ' sends the same 999 command as the mnuAll display menu item, and any other button opens
        ' the properties for the selected rows only.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                xcmd("AFFICHER_OPT1." & 999)
            Case Else
                xcmd("SELEC_MODIF.DISP")
        End Select
    End Sub

    Private Sub imgPROP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPROP.MouseDown
        ' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
        ' division by &H100000 gives 1, 2 and 4. A right press stores 2.
        Dim Button As Integer = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
        xcmd("SUPPRIMER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Table_ListView1_ColumnClick(ListView1.Columns(eventArgs.Column), ListView1)
    End Sub

    ''' <summary>
    ''' Central dispatcher: it logs the command with his, handles it in one Case or passes it to
    ''' Table_Cmd, and then shows or hides imgPROP and imgSUPPRIMER according to der. Select Case
    ''' reads cmdTmp, a copy taken before the AFFICHER_OPT1 branch passes cmd to wStrLeft.
    ''' </summary>
    Private Sub xcmd(ByRef cmd As String)
        ' oka is indexed 0 to 30 by row number, and oka_sub fills it from the selected rows.
        Dim oka(30) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim nuatt As Integer
        Dim iok As Boolean

        his("  " & cmd)

        ExitSub = False

        ' Commands that StrLeft or StrRight match against SELEC, such as the SELEC_ commands and
        ' SELECTION_MINI, first run ListViewSelected_2_selec on the list.
        If StrLeft(cmd, "SELEC") Or StrRight(cmd, "SELEC") Then
            ListViewSelected_2_selec(ListView1)
        End If
        Dim cmdTmp As String = cmd

        Select Case cmdTmp

            ' Code 999 addresses all types at once, not a single row number. Both 999 commands
            ' come from the mnuAll menu items, and the display one also comes from a right click
            ' on imgPROP.
            Case "EDITER_OPT1.999"

                Note_Opt1_999()

            Case "AFFICHER_OPT1.999"

                Disp_Opt1_999()

            Case "SELEC_MODIF.NOTE"

                Mat_raz(Selec)

                With ListView1
                    ' Val reads the leading number of each row's text, and only the numbers 1 to
                    ' 29 mark Selec. A row whose text starts with 0, 30 or a non-digit is left
                    ' unmarked. OuvreOnglet is reset before the modal dialog opens.
                    For i = 1 To .Items.Count
                        With .Items.Item(i - 1)
                            j = CInt(VB.Val(.Text))
                            If (0 < j) And (j < 30) Then Selec(j) = .Selected
                        End With
                    Next i
                    OuvreOnglet = 0
                    BL_Ed_Opt1.ShowDialog(Me)
                End With

            Case "SELEC_MODIF.DISP"

                Mat_raz(Selec)

                With ListView1
                    For i = 1 To .Items.Count
                        With .Items.Item(i - 1)
                            j = CInt(VB.Val(.Text))
                            If (0 < j) And (j < 30) Then Selec(j) = .Selected
                        End With
                    Next i
                    OuvreOnglet = 0
                    PROP_TYJ.ShowDialog(Me)
                End With

            ' Strings compare character by character, so AFFICHER_OPT1.12 lies between
            ' AFFICHER_OPT1.1 and AFFICHER_OPT1.9 and matches. With der = 12 this sets Selec(12) =
            ' -1 and opens PROP_TYJ for that row alone. A number of 30 or more passes the Case but
            ' fails the 0 < j < 30 test, so nothing opens.
            Case "AFFICHER_OPT1.1" To "AFFICHER_OPT1.9", "AFFICHER_OPT1.01" To "AFFICHER_OPT1.99"

                wStrLeft(cmd, "AFFICHER_OPT1.")
                j = CInt(VB.Val(cmd))
                If (0 < j) And (j < 30) Then

                    Mat_raz(Selec)
                    Selec(j) = -1
                    OuvreOnglet = 0
                    PROP_TYJ.ShowDialog(Me)
                End If

            Case "TOUT_VIDER"

                ' Clears every PtqAtt entry from 1 to NbPtqAtt, whatever rows are selected, and
                ' then refreshes the table and BL_UTI2.
                For nuatt = 1 To NbPtqAtt
                    ATT_vider(nuatt)
                Next nuatt
                Call Aff_TabTJP()
                BL_UTI2.redess()

            Case "SELEC_VIDER"

                ' oka_sub uses i and nuatt as its own loop counters, so their values here are
                ' overwritten. Row numbers then act as JType values: with row 3 selected, every
                ' PtqAtt entry whose JType is 3 is cleared.
                oka_sub(oka, i, nuatt)
                For j = 1 To 30
                    If oka(j) Then
                        For i = 1 To NbPtqAtt
                            If j = PtqAtt(i).JType Then
                                ATT_vider(i)
                            End If
                        Next i
                    End If
                Next j
                Call Aff_TabTJP()
                BL_UTI2.redess()

            Case "SELECTION_MINI"

                ' MINI sets msk on every entry, MAXI clears it and INVERSER flips it. In each case
                ' redess runs before the table is rebuilt.
                For i = 1 To NbPtqAtt
                    PtqAtt(i).msk = True
                Next i
                BL_UTI2.redess()
                Call Aff_TabTJP()

            Case "SELECTION_MAXI"

                For i = 1 To NbPtqAtt
                    PtqAtt(i).msk = False
                Next i
                BL_UTI2.redess()
                Call Aff_TabTJP()

            Case "INVERSER"

                For i = 1 To NbPtqAtt
                    PtqAtt(i).msk = Not PtqAtt(i).msk
                Next i
                BL_UTI2.redess()
                Call Aff_TabTJP()

            Case "SELEC_AFFICHER"
                oka_sub(oka, i, nuatt)
                ' MSKwd must be set before chg_msk runs, because chg_msk reads it as the new msk
                ' value.
                MSKwd = False
                chg_msk(oka, i, j)

            Case "SELEC_MASQUER"
                oka_sub(oka, i, nuatt)
                MSKwd = True
                chg_msk(oka, i, j)

            Case "VALIDER", "QUITTER"

                ' Exit Sub skips the button update below because the form has just been closed.
                ' ExitSub also ends the Activated loop.
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                Exit Sub
            ' INIT does nothing in its own case and only reaches the button update below. Load and
            ' ListView1_Click send it after der changes for that reason.
            Case "INIT"
            Case Else
                ' Every command not handled above, such as SUPPRIMER, EXCEL or PROP_TAB from the
                ' buttons, goes to the shared Table_Cmd together with this form.
                Table_Cmd(Me, cmd)
        End Select

        ' Properties are offered only once a row with a positive number has been clicked. Delete
        ' also needs sys(20) to be 0.
        iok = der > 0

        imgPROP.Visible = iok
        imgSUPPRIMER.Visible = iok And sys(20) = 0

    End Sub

    ''' <summary>
    ''' Resets oka, then sets oka(n) to the Selected state of each row whose text starts with a
    ''' positive number n. Rows that parse to 0 or less are skipped. Example: rows 2 and 5 with only
    ''' row 5 selected give oka(2) = False and oka(5) = True.
    ''' </summary>
    Private Sub oka_sub(ByRef oka() As Boolean, ByRef i As Integer, ByRef nuatt As Integer)
        Mat_raz(oka, False, -1, -1)
        With ListView1
            For i = 1 To .Items.Count
                With .Items.Item(i - 1)
                    nuatt = CInt(VB.Val(.Text))
                    If (nuatt > 0) Then oka(nuatt) = .Selected
                End With
            Next i
        End With

    End Sub
    ''' <summary>
    ''' For each selected type number from e_JType.enc to 30, sets msk to MSKwd on every PtqAtt
    ''' entry of that JType, then redraws BL_UTI2 and the table. The three ByRef parameters serve
    ''' only as the array and loop variables, so the caller's i and j are overwritten.
    ''' </summary>
    Sub chg_msk(ByRef oka() As Boolean, ByRef i As Integer, ByRef JType As e_JType)
        For JType = e_JType.enc To 30
            If oka(JType) Then
                For i = 1 To NbPtqAtt
                    If JType = PtqAtt(i).JType Then PtqAtt(i).msk = MSKwd
                Next i
            End If
        Next JType
        BL_UTI2.redess()
        Call Aff_TabTJP()
    End Sub

    Private Sub BL_Tab_TJP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Delete key is handled in KeyDown.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Return and Escape have key codes 13 and 27, which equal their character codes, so
        ' comparing them with KeyAscii works. Enter opens the properties for row der, and Escape
        ' quits.
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                xcmd("AFFICHER_OPT1." & der)
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub imgAideGenTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAideGenTable.Click
        xcmd("AIDE_GEN_TABLE")
    End Sub

    Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
        xcmd("AJ_NDC")
    End Sub

    Private Sub imgPROP_TABLE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP_TABLE.Click
        xcmd("PROP_TAB")
    End Sub

    Private Sub ListView1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        ' Same button code as imgPROP_MouseDown: 1 for left, 2 for right, 4 for middle.
        Dim Button As Integer = eventArgs.Button \ &H100000
        DerButtonMouse = Button

    End Sub

    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        ' Table_kEDIT supplies the command string, so the shared table code chooses the edit
        ' action.
        xcmd(Table_kEDIT())
    End Sub

    Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
        Dim Button As Integer = eventArgs.Button \ &H100000
        DerButtonMouse = Button

    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd(Table_kIMPR())
    End Sub

    Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
        Dim Button As Integer = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Private Sub BL_Tab_TJP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Table_Objet and table_obj are set before Tables_IniForm runs. The listing is filled
        ' before INIT, which then hides imgPROP and imgSUPPRIMER because der is still 0.
        Table_Objet = "#-553# - #-888#"
        table_obj = "TJP"
        Tables_IniForm(Me)
        TabForm_Resize(Me, Me.ListView1, Me.ImgQuitter)
        Aff_TabTJP()
        xcmd("INIT")

    End Sub

    ''' <summary>
    ''' Runs when ICmbHeader loses focus, not on a click.
    ''' </summary>
    Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
        Table_OnClick_ICmbHeader(ICmbHeader)
    End Sub

    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick

        ' A double click opens the properties for that row alone. Nothing happens until a row with
        ' a positive number has been clicked.
        If der > 0 Then xcmd("AFFICHER_OPT1." & der)

    End Sub

    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' The focused item is read late-bound from sender. Val of text with no leading number
        ' gives 0, which hides the row buttons once INIT runs.
        der = CShort(VB.Val(sender.FocusedItem.Text))
        xcmd("INIT")
    End Sub

    Private Sub BL_Tab_TJP_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
                xcmd("SUPPRIMER")
        End Select

    End Sub

    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' A right press stored by imgEXCEL_MouseDown runs ExportExcel_CHG instead of the EXCEL
        ' command.
        If DerButtonMouse = e_MouseButton.RIGHT Then
            ExportExcel_CHG()
        Else
            xcmd("EXCEL")
        End If
    End Sub
    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        Dim Button As Integer = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        ExportExcel_MSG()
    End Sub

    Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
        xcmd(TABLE_imgFTR_activer_Click)
    End Sub

    Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
        Dim Button As Integer = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Public Sub mnuSel_Afficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Afficher.Click
        xcmd("SELEC_AFFICHER")
    End Sub

    Public Sub mnuSel_Masquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Masquer.Click
        xcmd("SELEC_MASQUER")
    End Sub

    Public Sub mnuSel_Vider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSel_Vider.Click
        xcmd("SELEC_VIDER")
    End Sub

    Public Sub mnuSelTout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelTout.Click
        xcmd("SELECTION_TOUT")
    End Sub

    Public Sub mnuSelInvers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelInvers.Click
        xcmd("INVERSER_SELECTION")
    End Sub


    Private Sub chk_RTF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_RTF.CheckStateChanged
        If IsInitializing Then Exit Sub
        Table_chkRTF_Click(Me)
    End Sub
    Private Sub cmdOPT_RTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPT_RTF.Click
        xcmd("OPTIONS_EDITION")
    End Sub
    ''' <summary>
    ''' NoBlanc is applied to the menu tag before it becomes a command, so the resulting text must
    ''' match a Case in xcmd or be handled by Table_Cmd.
    ''' </summary>
    Public Sub tag2cmd(ByVal tag_Renamed As String)
        xcmd(NoBlanc(tag_Renamed))
    End Sub
    Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The Tag of the item at position Index in mnuFiltres is run as a command through tag2cmd.
        Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(Me._mnuFiltre_0)
        tag2cmd(CStr(mnuFiltres.DropDownItems.Item(Index).Tag))
    End Sub
    Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(Me._mnuTable_0)
        tag2cmd(CStr(mnuFichier.DropDownItems.Item(Index).Tag))
    End Sub

    Public Sub mnuTout_Vider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_Vider.Click
        xcmd("TOUT_VIDER")
    End Sub

    Public Sub mnuToutInverserAffichage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutInverserAffichage.Click
        xcmd("INVERSER")
    End Sub

    ''' <summary>
    ''' Removes the stored block for entry nuatt through delBlocUTI and resets its flags and counts,
    ''' so the entry reads as empty until it is filled again.
    ''' </summary>
    Sub ATT_vider(ByRef nuatt As Short)
        delBlocUTI(ficlia, "???_ATT", nuatt)
        With PtqAtt(nuatt)
            .AttOK = False
            .BLK_don = False
            .BLK_res = False
            .txtrv = 0
            .nbLstBou = 0
            .nbLstSec = 0
        End With
    End Sub

    Private Sub mnuSelec_ModifMainOpt_Display_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles mnuSelec_ModifMainOpt_Display.Click
        xcmd("SELEC_MODIF.DISP")
    End Sub

    Private Sub mnuSelec_ModifMainOpt_Note_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles mnuSelec_ModifMainOpt_Note.Click
        xcmd("SELEC_MODIF.NOTE")
    End Sub

    Private Sub mnuAll_ModifMainOpt_Display_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles mnuAll_ModifMainOpt_Display.Click
        ' Code 999 acts on every type at once, unlike the mnuSelec items, which act only on the
        ' selected rows.
        xcmd("AFFICHER_OPT1.999")
    End Sub

    Private Sub mnuAll_ModifMainOpt_Note_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles mnuAll_ModifMainOpt_Note.Click
        xcmd("EDITER_OPT1.999")
    End Sub

    Private Sub imgFTR_Editer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                                     Handles imgFTR_Editer.Click
        xcmd(TABLE_imgFTR_editer_Click())

    End Sub

    Private Sub imgFTR_Editer_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
        Dim Button As Integer = e.Button \ &H100000
        DerButtonMouse = Button
    End Sub

    Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
        TABLE_Cmb_FiltersList_Click(Me, Me.Cmb_FiltersList)
    End Sub
    Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
        TABLE_Cmb_StandardsList_Click(Me, Me.Cmb_StandardsList)
    End Sub

    ''' <summary>
    ''' Show all maps to SELECTION_MAXI, which clears msk on every entry, and hide all below maps to
    ''' SELECTION_MINI, which sets it.
    ''' </summary>
    Public Sub mnuToutAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutAfficher.Click
        xcmd("SELECTION_MAXI")
    End Sub

    Public Sub mnuToutMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutMasquer.Click
        xcmd("SELECTION_MINI")
    End Sub

End Class
