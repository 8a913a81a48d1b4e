' Drives a list window for the TYJ tables: every button, menu, key and list event becomes a
' command string and goes through xcmd, which either handles it here or passes it to the shared
' Table_Cmd. Mouse-down handlers record the pressed button in DerButtonMouse so that the following
' click can choose between two commands. A click in ListView1 stores the focused row's number in
' der, and xcmd uses der to show or hide imgPROP and imgNOTE_Opt1 after each command. On
' activation the form replays pending commands through the same xcmd path until one of them closes
' the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class BL_Tab_tyJ
	Inherits System.Windows.Forms.Form
	' Actions valides
	' Ne pas sélectionner une table puis cliquer sur le nom d'une autre table
	' Ne pas désélectionner une table puis sélectionner un de ses descendants
	' Ne pas modifier les caratéristiques d'un modèle de table sans valider
	Private ExitSub As Boolean
	' Boolean permettant de quitter la Subroutine à chaque erreur rencontrée
	Private der As Short
	Public Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Turns the absolute position of the clicked recent-file item into an offset from
		' _ficder_0, so the first entry gives 0.
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_ficder_0)
		table_ouvrir_der(Index)
		' After the table is opened, the list layout is reset and the rows are redrawn.
		Tab_IniAff(ListView1)
		Aff_TabXXX()
	End Sub
	Private Sub BL_Tab_tyJ_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim B As Boolean
		' Si une boite de MSG est lancé, le mode est perdu et 
		xaX = 1000
		inisaisie()
		' Each pass calls saisieDon and, when xi is positive, runs the first entry of xac as a
		' command; the loop ends when NbNivmac is no longer positive, or at once if that command
		' closed the form and set ExitSub.
		Do While NbNivmac > 0
			B = False
			saisieDon(B)
			If xi > 0 Then
				xcmd(xac(1))
				If ExitSub Then Exit Sub
			End If
		Loop 
	End Sub
	Private Sub BL_Tab_tyJ_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Resizing during initialisation is ignored, because the controls that TabForm_Resize lays
		' out may not exist yet.
		If IsInitializing Then Exit Sub
		TabForm_Resize(Me, ListView1, ImgQuitter)
	End Sub
	Private Sub BL_Tab_tyJ_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim Cancel As Integer
		Table_Form_Unload(Cancel, Me)
		Me.Dispose()
	End Sub
	Private Sub imgINVERSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINVERSE.Click
		xcmd("INVERSER")
	End Sub
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("SELECTION_TOUT")
	End Sub
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("SELECTION_AUCUN")
	End Sub
	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
		' DerButtonMouse was set by imgPROP_MouseDown, which fires before Click, so a right click
		' runs the same command as the mnuTOUT_DispOpt1 menu item, and any other button works on
		' the selected rows.
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT
				xcmd("DISP_OPT1.999")
			Case Else
				xcmd("SELEC_DISP_OPT1")
		End Select
	End Sub
	Private Sub imgPROP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPROP.MouseDown
		' MouseButtons.Left is &H100000 and Right is &H200000, so integer division stores 1 for
		' left and 2 for right, the button codes that the older handler signatures used.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	Private Sub imgNOTE_Opt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_Opt1.Click
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT
				xcmd("NOTE_OPT1.999")
			Case Else
				xcmd("SELEC_NOTE_OPT1")
		End Select
	End Sub
	Private Sub imgimgNOTE_Opt1_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		DerButtonMouse = Button
	End Sub
	Private Sub imgNOTE_Opt1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE_Opt1.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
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
		Table_ListView1_ColumnClick(ListView1.Columns.Item(eventArgs.Column), ListView1)
	End Sub
	''' <summary>
	''' Central dispatcher for every user command; cmd is ByRef, and wStrLeft works on it in place
	''' in the numbered DISP_OPT1 branch.
	''' </summary>
	Private Sub xcmd(ByRef cmd As String)
		'
		' EXECUTE UNE COMMANDE GRAHIQUE utilisateur
		'
		Dim I1 As Integer
		Dim Itm As System.Windows.Forms.ListViewItem
		Dim UneTable As COMMUN.e_JType = COMMUN.e_JType.Aucun
		' Each command is passed to his before it runs.
		his("  " & cmd, False, False)
		'
		ExitSub = False
		' NB: les commandes  SELEC affecte directement la sélection
		If StrLeft(cmd, "SELEC", False) Or StrRight(cmd, "SELEC", False) Then
			ListViewSelected_2_selec(ListView1, 0)
		End If
		Select Case cmd
			Case "DER_OPTNOT2"
				' Runs only once a row has been clicked, because der is passed to the dialog as
				' the table number.
				If der > 0 Then Call OptEd_Show(der)
			Case "DER_OPTAFF2"
				If der > 0 Then Call OptAff_Show(der)
			Case "DISP_OPT1.999"
				Call Disp_Opt1_999()
			Case "NOTE_OPT1.999"
				BL_Ed_Opt1.DirectOpen = False
				Note_Opt1_999()
			Case "SELEC_NOTE_OPT1"
				Mat_raz(Selec, 0)
				With ListView1
					' Items are zero-based, hence I1 - 1; the leading number of each row's text is
					' the index into Selec, and numbers outside 1 to 29 are skipped.
					For I1 = 1 To .Items.Count
						Itm = .Items.Item(I1 - 1)
						UneTable = Val(Itm.Text)
						If 0 < UneTable And UneTable < 30 Then Selec(UneTable) = Itm.Selected
						Itm = Nothing
					Next 
					BL_Ed_Opt1.DirectOpen = False
					BL_Ed_Opt1.ShowDialog()
				End With
			Case "SELEC_DISP_OPT1"
				Mat_raz(Selec, 0)
				With ListView1
					For I1 = 1 To .Items.Count
						With .Items.Item(I1 - 1)
							UneTable = Val(.Text)
							If 0 < UneTable And UneTable < 30 Then Selec(UneTable) = .Selected
						End With
					Next 
					' OuvreOnglet is reset before PROP_TYJ opens; the numbered DISP_OPT1 branch
					' below does the same.
					OuvreOnglet = 0
					PROP_TYJ.ShowDialog()
				End With
			' These are string ranges, not numeric ones: "DISP_OPT1.12" sorts between
			' "DISP_OPT1.1" and "DISP_OPT1.9" and matches, while "DISP_OPT1.999" has already been
			' taken by its own case above, and "DISP_OPT1.0" sorts below both ranges and falls
			' through to Table_Cmd.
			Case "DISP_OPT1.1" To "DISP_OPT1.9", "DISP_OPT1.01" To "DISP_OPT1.99"
				wStrLeft(cmd, "DISP_OPT1.")
				' Example: "DISP_OPT1.12" is reworked by wStrLeft and Val then reads 12, so only
				' Selec(12) is set before the property dialog opens.
				UneTable = Val(cmd)
				If 0 < UneTable And UneTable < 30 Then
					Mat_raz(Selec, 0)
					Selec(UneTable) = True
					OuvreOnglet = 0
					PROP_TYJ.ShowDialog()
				End If
			Case "VALIDER"
				Table_Quitter(ListView1)
				' Exit Sub skips the visibility update at the end, because the form is already
				' closing.
				ExitSub = True
				Me.Close()
				Exit Sub
			Case "QUITTER"
				Table_Quitter(ListView1)
				ExitSub = True
				Me.Close()
				Exit Sub
			' Does nothing inside the Select, but still reaches the visibility update below, so
			' callers use it to refresh imgPROP and imgNOTE_Opt1 after der changes.
			Case "INIT"
			Case Else
				Call Table_Cmd(Me, cmd)
		End Select
		' Both buttons act on the last clicked table, so they are shown only when der holds a row
		' number.
		imgPROP.Visible = der > 0
		imgNOTE_Opt1.Visible = der > 0
	End Sub
	Private Sub BL_Tab_tyJ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Keys.Return (13) and Keys.Escape (27) equal the character codes of Enter and Esc, so
			' they can be compared with KeyAscii.
			Case System.Windows.Forms.Keys.Return
				' With no row clicked, der is 0 and the resulting "DISP_OPT1.0" is handed to
				' Table_Cmd instead of opening a dialog.
				xcmd("DISP_OPT1." & der)
			Case System.Windows.Forms.Keys.Escape
				xcmd("QUITTER")
		End Select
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
	Private Sub BL_Tab_tyJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' These two shared values set which table family the common Table_ routines work on, and
		' they are set before Tables_IniForm runs.
		Table_Objet = CStr(-888)
		table_obj = "TYJ"
		Tables_IniForm(Me)
		TabForm_Resize(Me, ListView1, ImgQuitter)
		addTooltipToControl(imgPROP, MsgNum("#-501#: #-801#=#-446# #-802#=#-472#", False), False)
		' imgNOTE_Opt1 takes imgPROP's icon and the exact position of imgSUPPRIMER, which is then
		' hidden, so the two never overlap.
		With imgNOTE_Opt1
			.Image = ICO.imgPROP.Image
			.Top = imgSUPPRIMER.Top
			.Left = imgSUPPRIMER.Left
			addTooltipToControl(imgNOTE_Opt1, MsgNum("#-260#: #-801#=#-446# #-802#=#-472#", False), False)
		End With
		imgSUPPRIMER.Visible = False
		Aff_TabTYJ()
		' der is still 0 here, so this initial refresh hides imgPROP and imgNOTE_Opt1.
		xcmd("INIT")
	End Sub
	Private Sub ICmbHeader_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ICmbHeader.Leave
		Table_OnClick_ICmbHeader(ICmbHeader)
	End Sub
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick
		If der > 0 Then xcmd("DISP_OPT1." & der)
	End Sub
	Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
		' sender is late-bound under Option Strict Off; Val keeps only the leading number of the
		' focused row's text, and text with no leading number gives 0.
		der = Val(sender.FocusedItem.Text)
		xcmd("INIT")
	End Sub
	Private Sub BL_Tab_tyJ_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Delete
				xcmd("SUPPRIMER")
		End Select
	End Sub
	Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
		' A right press recorded by imgEXCEL_MouseDown runs a different export routine; any other
		' button sends the EXCEL command.
		If DerButtonMouse = CONSTANT.e_MouseButton.RIGHT Then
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
    
	Private Sub imgFTR_Editer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_Editer.Click
		xcmd("FILTRE_EDITER")
	End Sub
	Private Sub imgFTR_activer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgFTR_activer.Click
		xcmd(TABLE_imgFTR_activer_Click())
	End Sub
	Private Sub imgFTR_activer_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgFTR_activer.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub
	
	Private Sub mnuSel_Afficher_Click()
		xcmd("SELEC_AFFICHER")
	End Sub
	Private Sub mnuSel_Masquer_Click()
		xcmd("SELEC_MASQUER")
	End Sub
	Public Sub mnuSELEC_NoteOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSELEC_NoteOpt1.Click
		xcmd("SELEC_NOTE_OPT1")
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
	
	Sub tag2cmd(ByVal tag_Renamed As String)
		' The menu item's Tag text, after NoBlanc, is run as a command, so Tags must hold valid
		' command strings.
		xcmd(NoBlanc(tag_Renamed))
	End Sub
	Public Sub mnuFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' The clicked item's position is turned into an offset from _mnuFiltre_0, and that offset
		' is used to fetch the Tag.
		Dim Index As Short = mnuFiltres.DropDownItems.IndexOf(eventSender) - mnuFiltres.DropDownItems.IndexOf(_mnuFiltre_0)
		tag2cmd(mnuFiltres.DropDownItems.Item(Index).Tag)
	End Sub
	Public Sub mnuTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(eventSender) - mnuFichier.DropDownItems.IndexOf(_mnuTable_0)
		tag2cmd(mnuFichier.DropDownItems.Item(Index).Tag)
	End Sub
	Private Sub mnuToutInverserAffichage_Click()
		xcmd("INVERSER_TOUT")
	End Sub
	Public Sub mnuTOUT_dispopt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTOUT_DispOpt1.Click
		xcmd("DISP_OPT1.999")
	End Sub
	Public Sub mnuTOUT_NoteOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTOUT_NoteOpt1.Click
		xcmd("NOTE_OPT1.999")
	End Sub
	Public Sub mnuSELEC_dispopt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSELEC_DispOpt1.Click
		xcmd("SELEC_DISP_OPT1")
	End Sub
	Private Sub mnuSEL_OPTAFF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSEL_OPTAFF2.Click
		xcmd("DER_OPTAFF2")
	End Sub
	Private Sub mnuSELEC_NoteOpt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSELEC_NoteOpt2.Click
		xcmd("DER_NOTE_OPT2")
	End Sub
    
	Private Sub Cmb_FiltersList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiltersList.SelectedIndexChanged
		TABLE_Cmb_FiltersList_Click(Me, Cmb_FiltersList)
	End Sub
    
	Private Sub Cmb_StandardsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_StandardsList.SelectedIndexChanged
		TABLE_Cmb_StandardsList_Click(Me, Cmb_StandardsList)
	End Sub
End Class
