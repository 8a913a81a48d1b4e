' Part of a dialog form that turns command strings into actions and keeps dependent controls in
' step. xcmd is the single dispatcher: buttons, image clicks and the Enter and Escape keys all
' hand it a command name, and it opens sub-dialogs, steps or edits the working beche and poteau
' sections, recalculates, saves, or closes the form. The section image buttons work in two steps:
' MouseDown records which mouse button was pressed in DerButtonMouse, and the later Click reads it
' to choose between jumping to an end and stepping by one. Most control change handlers end by
' calling VerifAuto, some after first enabling or showing related controls.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class BL02
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Commands that depend on the form's current entries call LireValeurs(False) first and act
	''' only when it returns True, so a failed read leaves the form open and nothing saved.
	''' </summary>
	Private Sub xcmd(ByRef c As String)
		
		Dim j As Short
		Select Case c
			Case "VISION"
				If LireValeurs(False) Then Export_Vision()
			Case "TAB_CHA"
				Call BL_Tab_cas.ShowDialog()
			Case "TAB_ATT"
				BL_Tab_Att.ShowDialog()
			' The PREM and DERN cases pass -999 and 999 to Offset_Section and PREC and SUIV pass
			' -1 and 1; each case then refreshes the caption and arrows through aff_sec_BECHE.
			Case "SECTION_BECHE_PREM": BCH_sec_tmp = Offset_Section(BCH_sec_tmp, -999, False): aff_sec_BECHE()
			Case "SECTION_BECHE_PREC": BCH_sec_tmp = Offset_Section(BCH_sec_tmp, -1, False): aff_sec_BECHE()
			Case "SECTION_BECHE_SUIV": BCH_sec_tmp = Offset_Section(BCH_sec_tmp, 1, False): aff_sec_BECHE()
			Case "SECTION_BECHE_DERN": BCH_sec_tmp = Offset_Section(BCH_sec_tmp, 999, False): aff_sec_BECHE()
			Case "SECTION_BECHE"
				' ML_str and ML_val are filled before SECTION.ShowDialog, and the section to edit
				' goes in through section_tmp.
				ML_str(1) = "111" : ML_val(1) = 1 : ML_val(2) = 2 : ML_val(3) = 0
				section_tmp = BCH_sec_tmp
				SECTION.ShowDialog()
				' Only a return of -1 in ML_retour writes the edited section back, so any other
				' return keeps BCH_sec_tmp unchanged.
				If ML_retour = -1 Then BCH_sec_tmp = section_tmp : aff_sec_BECHE()
				
			Case "SECTION_POTEAU_PREM"
				sec_tmp_poteau = Offset_Section(sec_tmp_poteau, -999, False)
				GoTo suite
			Case "SECTION_POTEAU_PREC"
				sec_tmp_poteau = Offset_Section(sec_tmp_poteau, -1, False)
				GoTo suite
' Shared tail of the four poteau step commands. The stepped section's pro goes through
' PROF_ECHELLE with factor 1000 before display, and control then leaves the Select at the next
' Case line.
suite: 
				sec_tmp_poteau.pro = PROF_ECHELLE(sec_tmp_poteau.pro, 1000)
				aff_sec_POTEAU()
			Case "SECTION_POTEAU_SUIV"
				sec_tmp_poteau = Offset_Section(sec_tmp_poteau, 1, False)
				GoTo suite
			Case "SECTION_POTEAU_DERN"
				sec_tmp_poteau = Offset_Section(sec_tmp_poteau, 999, False)
				GoTo suite
			Case "SECTION_POTEAU"
				' ML_val(10) to ML_val(19) are cleared in the loop before 11 and 13 are set, so
				' those two must stay after the loop.
				ML_str(1) = CStr(-645) : ML_val(1) = 998 : ML_val(2) = 999 : ML_val(3) = 0 : ML_val(4) = 0 : ML_val(5) = 0 : For j = 0 To 9
					ML_val(10 + j) = 0
				Next j
				ML_val(13) = -1 : ML_val(11) = -1
				
				section_tmp = sec_tmp_poteau
				' The dialog receives pro passed through PROF_ECHELLE with factor 1/1000. On
				' accept the inverse factor 1000 is applied before storing, so the two calls must
				' stay paired.
				section_tmp.pro = PROF_ECHELLE(sec_tmp_poteau.pro, 1 / 1000)
				SECTION.ShowDialog()
				' On cancel sec_tmp_poteau is not reassigned and the display is not refreshed.
				If ML_retour = -1 Then
					section_tmp.pro = PROF_ECHELLE(section_tmp.pro, 1000)
					sec_tmp_poteau = section_tmp
					aff_sec_POTEAU()
				End If
				
			Case "TRACER"
				Call BL_GRAPH.MLgraph(GRAPH.e_Periph_graph.impr, "")
			Case "EFFORTS"
				' nuatt and nubar are both set to 1 before BL_CHA2 opens. Afterwards TestEnc
				' always runs, but VerifAuto runs only when the AutoVerif option is on.
				With BL_CHA2
					.nuatt = 1
					.nubar = 1
					.ShowDialog()
				End With
				TestEnc()
				If OptAffAtt(2).AutoVerif Then VerifAuto()
			Case "MINI"
				' MINI passes 0 to chkTOUT and MAXI passes 1.
				chkTOUT(0)
			Case "MAXI"
				chkTOUT(1)
			Case "VAL"
				If (LireValeurs(False)) Then
					' VAL saves CAL_PIED.DER and recalculates only when sys(20) is 1. In every
					' case where the read succeeds it still redraws the graph and closes the form.
					If sys(20) = 1 Then
						tra = "P"
						SaveDATA(dtrv & "CAL_PIED.DER")
						BLcalcul(False)
					End If
					Call BL_GRAPH.redess()
					Me.Close()
				End If
			Case "APPLIQUER"
				
				' APPLIQUER always saves CAL_PIED.DER and recalculates, then refreshes the form
				' with affiche and keeps it open.
				If LireValeurs(False) Then
					tra = "P"
					SaveDATA(dtrv & "CAL_PIED.DER")
					BLcalcul(False)
					affiche()
					Call BL_GRAPH.redess()
				End If
			Case Else
				' Other commands are dispatched by prefix in this order: ENREG, EDITER_, QUITTER,
				' then AFFICHER_. A name that matches none of them does nothing.
				If StrLeft(c, "ENREG", False) Then
					If (LireValeurs(False)) Then
						Select Case c
							Case "ENREG": AutoSaveBLF()
							Case "ENREG_SOUS": BL_SaveATTas((""), False)
							' End stops the whole application at once, so ENREG_FIN and
							' ENREG_UTI_QUITTER save first and never return here. The _QUITTER and
							' _UTI cases instead close only this form and exit.
							Case "ENREG_QUITTER": AutoSaveBLF() : Me.Close() : Exit Sub
							Case "ENREG_FIN": AutoSaveBLF() : End
							' retourUTI is set to 3 before closing so that it holds this value
							' once the form has closed.
							Case "ENREG_UTI": BL_SaveUTI() : retourUTI = 3 : Me.Close() : Exit Sub
							Case "ENREG_UTI_QUITTER": BL_SaveUTI() : End
							Case "ENREG_STD_BLF": BL_SaveATTas((dSTANDARD), False)
							' After saving a BLS standard, cmbFicBLS is filled again.
							Case "ENREG_STD_BLS": BL_SaveATTas((dSTANDARD), True) : Call ini_cmbFicBLS(Me.cmbFicBLS, e_JType.Base_Isection)
							Case "ENREG_XST": ATT_SaveXST()
							Case "ENREG_SENDTO": PRG_SendAnEmail()
						End Select
					End If
					
				ElseIf wStrLeft(c, "EDITER_") Then
					If LireValeurs(False) Then xcmd_NOTE(c, e_JType.Base_Isection)
				ElseIf StrLeft(c, "QUITTER", False) Then
					' Every QUITTER variant clears ML_retour to 0 and, unlike the other branches,
					' does not call LireValeurs.
					ML_retour = 0
					Select Case c
						' Plain QUITTER writes CAL_PIED.DER only when the AutoVerif option is on,
						' then closes the form.
						Case "QUITTER" : If OptAffAtt(2).AutoVerif Then Call SaveDATA(dtrv & "CAL_PIED.DER")
							Me.Close()
							Exit Sub
						Case "QUITTER_FIN" : End
						Case "QUITTER_UTI" : retourUTI = 3 : Me.Close() : Exit Sub
					End Select
				ElseIf wStrLeft(c, "AFFICHER_") Then
					If LireValeurs(False) Then Call xcmd_PROPDISP(c, e_JType.Base_Isection)
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Each handler here exits while IsInitializing is set, so VerifAuto does not run while the
	''' form is still filling its controls.
	''' </summary>
	Private Sub chkToujoursBeche_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkToujoursBeche.CheckStateChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub


	Private Sub chkToujoursTiges_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkToujoursTiges.CheckStateChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub


	Private Sub cmb_EpCalage_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpCalage.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmb_EpCalage_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpCalage.TextChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmb_EpPlaquette_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' A new list selection is routed through the TextChanged handler, so typed and selected
		' values update the same controls.
		cmb_EpPlaquette_TextChanged(cmb_EpPlaquette, New System.EventArgs())
	End Sub
	
	Private Sub cmb_EpPlaquette_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_EpPlaquette.TextChanged
		If IsInitializing Then Exit Sub
		Dim b As Boolean
		' The plaquette dimension controls are enabled only for a positive value: a thickness
		' giving 8 enables them, while 0 disables them.
		b = valtxt(Me.cmb_EpPlaquette.Text) > 0
		cmbPLAQUETTE_DimMode.Enabled = b
		txtPLAQUETTE_DimModeVal.Enabled = b
		URTF_DIM.Item(3).Enabled = b
		Call VerifAuto()
	End Sub
	
	Private Sub cmbAcierPlats_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAcierPlats.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' Unlike most handlers here, this one calls VerifAuto only when the AutoVerif option is
		' on.
		If OptAffAtt(2).AutoVerif Then Call VerifAuto()
	End Sub
	
	Private Sub cmbTIG_ADHERENCE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_ADHERENCE.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbBECHE_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBECHE_MAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbTIG_CLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_CLS.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbTIG_DIA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_DIA.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbENC_beche_position_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbENC_beche_position.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEPLA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPLA.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEPLA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPLA.TextChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEpRaidHoriz_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEpRaidHoriz.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEpRaidHoriz_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEpRaidHoriz.TextChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEpRaidObliq_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEpRaidObliq.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEpRaidObliq_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEpRaidObliq.TextChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEPRE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPRE.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' Forwarding to cmbEPRE_TextChanged keeps the calage label and combo enabled in step with
		' the selected value.
		cmbEPRE_TextChanged(cmbEPRE, New System.EventArgs())
		Call VerifAuto()
	End Sub
	
	Private Sub cmbEPRE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPRE.TextChanged
		If IsInitializing Then Exit Sub
		Dim b As Boolean
		' Any nonzero value from caltxt enables the calage controls, and zero disables them.
		b = caltxt(cmbEPRE.Text, True, False) <> 0
		lbl_EpCalage.Enabled = b
		cmb_EpCalage.Enabled = b
		Call VerifAuto()
	End Sub
	
	Private Sub cmbERAID_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbERAID.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbERAID.GetIndex(eventSender)
		Call VerifAuto()
	End Sub


	Private Sub cmbERAID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbERAID.TextChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbERAID.GetIndex(eventSender)
		Call VerifAuto()
	End Sub
	
	Private Sub cmbNBTIG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNBTIG.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' on_NbTig runs before VerifAuto, so the check sees its changes.
		on_NbTig()
		Call VerifAuto()
	End Sub
	
	Private Sub cmbPLAQUETTE_DimMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPLAQUETTE_DimMode.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' The dimension panel at index 3 is shown for every mode except index 0.
		URTF_DIM.Item(3).Visible = Me.cmbPLAQUETTE_DimMode.SelectedIndex <> 0
		Call VerifAuto()
	End Sub
	
	Private Sub cmbPlatine_TrouMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPlatine_TrouMode.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim b_pos_vis, Descrip_Vis As Boolean
		Descrip_Vis = True
		' Index 0 shows the description and hides the position panel. Indexes 1 and 2 show both.
		' Index 3 hides both. Any other index, such as -1 with no selection, behaves like 0.
		Select Case cmbPlatine_TrouMode.SelectedIndex
			Case 0
			Case 1 : b_pos_vis = True
			Case 2 : b_pos_vis = True
			Case 3 : Descrip_Vis = False
		End Select
		txtPlatine_TrouModeVal.Visible = Descrip_Vis
		URTF_DIM.Item(2).Visible = b_pos_vis
		
		Call VerifAuto()
	End Sub
	
	Private Sub cmbRaidART_Position_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidART_Position.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		' A position change re-runs the angle handler rather than calling VerifAuto directly.
		txtANGLE_TextChanged(txtANGLE, New System.EventArgs())
	End Sub
	
	Private Sub cmbTIG_TYP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTIG_TYP.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Call VerifAuto()
	End Sub
	
	Private Sub BL02_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' iniSS makes SSTab_LastTab run only on the first activation, not each time the form
		' regains focus.
		If Not iniSS Then
			Call SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
			iniSS = True
		End If
	End Sub
	
	Private Sub BL02_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter validates and closes. Escape quits.
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return : xcmd("VAL")
			Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub aff_sec_POTEAU()
		' Only the displayed copy has pro passed through PROF_ECHELLE with factor 1/1000.
		' OnChange_Sec and later commands still receive the stored sec_tmp_poteau.
		Dim sec_aff As METAL.t_section = sec_tmp_poteau
		sec_aff.pro = PROF_ECHELLE(sec_tmp_poteau.pro, 1 / 1000)
		cmdSECTION_POTEAU.Text = METAL.LibelléSection(sec_aff, True, 1, 1000, False, -1)
		
		Call OnChange_Sec(sec_tmp_poteau, Me.imgSEC_POTEAU_Moins, Me.imgSEC_POTEAU_Plus, False)
		Call VerifAuto()
	End Sub
	
	Private Sub aff_sec_BECHE()
		' The beche section is shown without any PROF_ECHELLE step, unlike the poteau.
		cmdSECTION_BECHE.Text = METAL.LibelléSection(BCH_sec_tmp, True, 1, 1000, False, -1)
		Call OnChange_Sec(BCH_sec_tmp, Me.imgSEC_BECHE_Moins, Me.imgSEC_BECHE_PLUS, False)
		Call VerifAuto()
	End Sub
	
	Private Sub cmdSECTION_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSECTION_BECHE.Click
		Call xcmd("SECTION_BECHE")
	End Sub
	
	Private Sub imgSEC_BECHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE.Click
		Call xcmd("SECTION_BECHE")
	End Sub
	
	Private Sub imgSEC_BECHE_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_Moins.Click
		' The choice depends on the button recorded by the MouseDown handler: right jumps to the
		' first section and left steps back one.
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT : Call xcmd("SECTION_BECHE_PREM")
			Case CONSTANT.e_MouseButton.LEFT : Call xcmd("SECTION_BECHE_PREC")
		End Select
	End Sub
	
	Private Sub imgSEC_BECHE_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_Moins.MouseDown
		' MouseButtons.Left is &H100000 and Right is &H200000, so integer division gives 1 for
		' left and 2 for right.
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	
	Private Sub imgSEC_BECHE_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC_BECHE_PLUS.Click
		' Reads the last recorded button in the same way: right jumps to the last section and left
		' steps forward one.
		Select Case DerButtonMouse
			Case CONSTANT.e_MouseButton.RIGHT : Call xcmd("SECTION_BECHE_DERN")
			Case CONSTANT.e_MouseButton.LEFT : Call xcmd("SECTION_BECHE_SUIV")
		End Select
	End Sub
	
End Class
