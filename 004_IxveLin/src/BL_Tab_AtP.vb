' Runs a table window that lists numbered PtqAtt entries in ListView1 and turns every button, menu
' item, key and list click into a text command for xcmd. xcmd either acts on PtqAtt itself or
' hands unknown commands to Table_Cmd. PtqAtt itself is changed by emptying entries through
' ATT_vider, setting or toggling their msk flags, or closing the window. Each list item's text is
' read as its PtqAtt index. DerATT holds the last clicked row and decides which buttons show,
' while ExitSub lets the Activated loop stop once a command has closed the form.
Option Strict Off
Option Explicit On
Friend Class BL_Tab_AtP
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Set True only by VALIDER and QUITTER and reset at the start of every xcmd call, so after
	''' each command it tells the Activated loop whether the form has just been closed.
	''' </summary>
	Private ExitSub As Boolean
	''' <summary>
	''' Number read from the text of the last clicked list row; it stays 0 until a row is clicked,
	''' and while it is 0 the Enter key sends "MODIFIER.0" but double click and imgPROP send
	''' nothing.
	''' </summary>
	Private DerATT As Short
	Private IsInitializing As Boolean
	'=========================================================
	'=================== PROGRAMMATION LIEE AU FORM ==========
	
	Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Position of the clicked item counted from _ficder_0, so the item two places below
		' _ficder_0 gives Index 2.
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(Me._ficder_0)
		' After table_ouvrir_der, the list is set up again and refilled so it shows the newly
		' opened data.
		table_ouvrir_der(Index)
		Tab_IniAff(ListView1)
		Aff_TabXXX()
	End Sub
	
	Private Sub BL_Tab_AtP_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim lScroll As Boolean
		' xaX is set before inisaisie, and the loop below keeps calling saisieDon while NbNivmac
		' is above 0, running xac(1) through xcmd whenever xi is positive.
		xaX = 1000
		inisaisie()
		
		Do While NbNivmac > 0
			
			lScroll = False
			saisieDon(lScroll)
			If xi > 0 Then
				xcmd(xac(1))
				' Without this check the loop would keep reading input for a form that VALIDER or
				' QUITTER has already closed.
				If ExitSub Then Exit Sub
			End If
		Loop 
		
	End Sub
	
	Private Sub BL_Tab_AtP_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		If IsInitializing Then Exit Sub
		TabForm_Resize(Me, ListView1, ImgQuitter)
		
	End Sub
	
	Private Sub BL_Tab_AtP_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' On close the table is marked as not open and SetupFormSave is called with an empty
		' second argument before the form is disposed.
		table_open = False
		SetupFormSave(Me, "")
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
		' Passes the clicked ColumnHeader object, not its index, to the shared column-click
		' handler.
		Table_ListView1_ColumnClick(ListView1.Columns.Item(eventArgs.Column), ListView1)
	End Sub
	
	Private Sub xcmd(ByRef cmd As String)
		' cette macro est  executée après macro associe à la saisie
		Dim Aff As Boolean
		Dim iLoc, J As Integer
		Dim lSel(200) As Boolean
		' his receives the command with two leading spaces before any handling takes place.
		his("  " & cmd, False, False)
		ExitSub = False
		
		' A "MODIFIER.n" command leaves the form: Val(cmd) is stored as a Single in ML_val(1) and
		' the form closes, skipping the button update at the end.
		If wStrLeft(cmd, "MODIFIER.") Then
			Table_Quitter(ListView1)
			ML_val(1) = CSng(Val(cmd))
			Me.Close()
			Exit Sub
		End If
		
		' Commands that begin or end with SELEC pass through ListViewSelected_2_selec before the
		' Select Case, so the Selec test in SELEC_VIDER comes after it.
		If StrLeft(cmd, "SELEC", False) Or StrRight(cmd, "SELEC", False) Then
			ListViewSelected_2_selec(ListView1, 0)
		End If

        Select Case cmd
            Case "TOUT_VIDER"
                ' Empties every entry from 1 to NbPtqAtt, whether shown or not, then refreshes the
                ' list and calls BL_UTI2.redess.
                For iLoc = 1 To NbPtqAtt
                    Me.ATT_vider(iLoc)
                Next iLoc
                Aff_TabAtP()
                BL_UTI2.redess()
            Case "SELEC_VIDER"
                For iLoc = 1 To NbPtqAtt
                    If Selec(iLoc) Then
                        Me.ATT_vider(iLoc)
                    End If
                Next iLoc
                Aff_TabAtP()
                BL_UTI2.redess()
            ' SELECTION_MINI sets msk on every entry, SELECTION_MAXI clears it, and INVERSER flips
            ' each one; none of them depends on which rows are selected.
            Case "SELECTION_MINI"
                For iLoc = 1 To NbPtqAtt
                    PtqAtt(iLoc).msk = True
                Next iLoc
                BL_UTI2.redess()
                Aff_TabAtP()
            Case "SELECTION_MAXI"
                For iLoc = 1 To NbPtqAtt
                    PtqAtt(iLoc).msk = False
                Next iLoc
                BL_UTI2.redess()
                Aff_TabAtP()
            Case "INVERSER"
                For iLoc = 1 To NbPtqAtt
                    PtqAtt(iLoc).msk = Not PtqAtt(iLoc).msk
                Next iLoc
                BL_UTI2.redess()
                Aff_TabAtP()
            Case "SELEC_AFFICHER"
                ' lSel is indexed by PtqAtt number, and list rows whose text gives 0 or less are
                ' skipped.
                Mat_raz(lSel, False, -1, -1)
                With ListView1
                    For iLoc = 1 To .Items.Count
                        With .Items.Item(iLoc - 1)
                            J = Val(.Text)
                            If J > 0 Then lSel(J) = .Selected
                        End With
                    Next
                End With
                For iLoc = 1 To NbPtqAtt
                    ' Selected rows get msk False and all others msk True; with rows "2" and "5"
                    ' selected and NbPtqAtt = 6, entries 2 and 5 are cleared and 1, 3, 4 and 6 are
                    ' set.
                    PtqAtt(iLoc).msk = Not lSel(iLoc)
                Next iLoc
                BL_UTI2.redess()
                Aff_TabAtP()
            Case "SELEC_MASQUER"
                Mat_raz(lSel, False, -1, -1)
                With ListView1
                    For iLoc = 1 To .Items.Count
                        With .Items.Item(iLoc - 1)
                            J = Val(.Text)
                            If J > 0 Then lSel(J) = .Selected
                        End With
                    Next
                End With
                For iLoc = 1 To NbPtqAtt
                    ' The reverse of SELEC_AFFICHER: only the selected rows get msk True.
                    PtqAtt(iLoc).msk = lSel(iLoc)
                Next iLoc
                BL_UTI2.redess()
                Aff_TabAtP()
            Case "SUPPRIMER"
                Mat_raz(lSel, False, -1, -1)
                With ListView1
                    For iLoc = 1 To .Items.Count
                        With .Items.Item(iLoc - 1)
                            J = Val(.Text)
                            If J > 0 Then lSel(J) = .Selected
                        End With
                    Next
                End With
                ' Only entries whose rows were selected in the list are emptied; the list is then
                ' redrawn so the emptied rows show their new state.
                For iLoc = 1 To NbPtqAtt
                    If lSel(iLoc) Then
                        Me.ATT_vider(iLoc)
                    End If
                Next iLoc
                Aff_TabAtP()
                BL_UTI2.redess()
            Case "VALIDER"
                ' VALIDER and QUITTER run the same steps; setting ExitSub makes the Activated loop
                ' return.
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                Exit Sub
            Case "QUITTER"
                Table_Quitter(ListView1)
                ExitSub = True
                Me.Close()
                Exit Sub
            ' INIT does nothing in the Select Case, so calling it only updates the button
            ' visibility below.
            Case "INIT"
            Case Else
                ' Every other command goes to the shared table handler, including EXCEL,
                ' SELECTION_TOUT, INVERSER_SELECTION, AIDE_GEN_TABLE, AJ_NDC and PROP_TAB.
                Call Table_Cmd(Me, cmd)
        End Select
		
		
		' imgPROP shows once a row has been clicked, and imgSUPPRIMER also needs sys(20) = 0.
		Aff = (DerATT > 0)
		Me.imgPROP.Visible = Aff
		Me.imgSUPPRIMER.Visible = Aff And sys(20) = 0
		
	End Sub
	
	Private Sub BL_Tab_AtP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Enter
				' Enter works like a double click but sends the command even when DerATT is 0.
				xcmd("MODIFIER." & CStr(DerATT))
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
		End Select
		' KeyAscii is not changed here, so Handled becomes True only for a NUL character.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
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
	
	Private Sub ListView1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
		' Shifts the MouseButtons value down to a small code: Left (&H100000) gives 1, Right
		' (&H200000) gives 2, Middle (&H400000) gives 4; the Click handlers read DerButtonMouse
		' afterwards.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
		xcmd(Table_kEDIT)
	End Sub
	
	Private Sub imgEDIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEDIT.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	
	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		xcmd(Table_kIMPR)
	End Sub
	
	Private Sub imgIMPR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgIMPR.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub BL_Tab_AtP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Sets the shared table names before Tables_IniForm, then sizes and fills the list and
		' runs INIT so imgPROP and imgSUPPRIMER start hidden while DerATT is 0.
		Table_Objet = "Portique/#-389#"
		table_obj = "ATP"
		Call Tables_IniForm(Me)
		TabForm_Resize(Me, ListView1, ImgQuitter)
		Aff_TabAtP()
		xcmd("INIT")
		
	End Sub
	
	''' <summary>
	''' Although named as a click handler, it runs on the Leave event of ICmbHeader.
	''' </summary>
	Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
		Table_OnClick_ICmbHeader(ICmbHeader)
		
	End Sub
	
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
		If DerATT > 0 Then xcmd("MODIFIER." & CStr(DerATT))
	End Sub
	
	Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
		' FocusedItem is reached through late binding on sender; a row with text "3" sets DerATT
		' to 3, and INIT then shows imgPROP.
		DerATT = CShort(Val(sender.FocusedItem.Text))
		xcmd("INIT")
	End Sub
	
	Private Sub BL_Tab_AtP_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Divides KeyData by &H10000, so Shift gives 1, Control 2 and Alt 4, added together when
		' held at once.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Delete
				xcmd("SUPPRIMER")
		End Select
	End Sub
	
	Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
		' Relies on imgEXCEL_MouseDown having already stored the button code: a right click calls
		' ExportExcel_CHG, and any other click sends EXCEL.
		If DerButtonMouse = e_MouseButton.RIGHT Then
			ExportExcel_CHG()
		Else
			xcmd("EXCEL")
		End If
		
	End Sub
	
	Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
		ExportExcel_MSG()
		
	End Sub
	
	Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
		xcmd(TABLE_imgFTR_activer_Click)
	End Sub
	
	Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
		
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
	''' Public entry that lets menu tags and other callers send commands; the tag goes through
	''' NoBlanc before xcmd sees it.
	''' </summary>
	Public Sub tag2cmd(ByVal tag_Renamed As String)
		xcmd(NoBlanc(tag_Renamed))
	End Sub
	
	Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Index is the sender's offset from _mnuFiltre_0, and the Tag of the item at that position
		' becomes the command.
		Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(Me._mnuFiltre_0)
		tag2cmd(CStr(mnuFiltres.DropDownItems.Item(Index).Tag))
	End Sub
	
	Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Same offset scheme as mnuFiltre_Click, counted from _mnuTable_0 in mnuFichier.
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(Me._mnuTable_0)
		tag2cmd(CStr(mnuFichier.DropDownItems.Item(Index).Tag))
	End Sub
	
	Public Sub mnuTout_Vider_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTout_Vider.Click
		xcmd("TOUT_VIDER")
	End Sub
	
	Public Sub mnuToutInverserAffichage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutInverserAffichage.Click
		' Flips every entry's msk through INVERSER, unlike mnuSelInvers, whose INVERSER_SELECTION
		' goes to Table_Cmd.
		xcmd("INVERSER")
	End Sub
	
	''' <summary>
	''' Removes the stored block for this entry through delBlocUTI, then clears its flags and sets
	''' its counters to zero; callers redraw the list afterwards.
	''' </summary>
	Public Sub ATT_vider(ByRef nuPtqAtt As Short)
		Call delBlocUTI(ficlia, "???_ATT", nuPtqAtt)
		With PtqAtt(nuPtqAtt)
			.AttOK = False
			.BLK_don = False
			.BLK_res = False
			.txtrv = 0
			.nbLstBou = 0
			.nbLstSec = 0
		End With
	End Sub
	
	Private Sub imgFTR_Editer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFTR_Editer.Click
		xcmd(TABLE_imgFTR_editer_Click)
	End Sub
	
	Private Sub imgFTR_Editer_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgFTR_Editer.MouseClick
		' Same button code as the MouseDown handlers, but it is stored on MouseClick.
		DerButtonMouse = e.Button \ &H100000
	End Sub
	
	Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
		TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
	End Sub
	
	Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
		TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
	End Sub

    Public Sub mnuToutAfficher_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutAfficher.Click
        ' Menu duplicates of imgMAXI and imgMINI: show all clears msk on every entry, hide all
        ' sets it.
        xcmd("SELECTION_MAXI")
    End Sub

    Public Sub mnuToutMasquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToutMasquer.Click
        xcmd("SELECTION_MINI")
    End Sub

    Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
        ' Opens the joint of the last row clicked, as a double click does.
        If DerATT > 0 Then xcmd("MODIFIER." & CStr(DerATT))
    End Sub

End Class
