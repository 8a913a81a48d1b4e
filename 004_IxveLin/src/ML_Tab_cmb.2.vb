' Drives a form that lists general combinations and edits, copies, prints, recolours and deletes
' them. Toolbar images, menu items and list-view clicks each become a command string for xcmd,
' which acts on the shared arrays cmb_cmn, cmb_tab, ncmb and Selec, counted by nbcmb. Most
' commands then refresh the table with Aff_TabCmb, and xcmd ends by resetting button and menu
' states. Activated feeds queued input to xcmd in a loop until that input runs out or QUITTER sets
' ExitSub.
Option Strict Off
Option Explicit On
Partial Friend Class ML_Tab_cmb
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' ficder_Click measures the position of a clicked recent-file entry from this separator.
	''' </summary>
	Public WithEvents _ficder_0 As System.Windows.Forms.ToolStripSeparator

	' MODULE COMBINAISON GENERALES POUR MONO-LAME

	Private Sub Ini_Cmb_Tab()

	End Sub

	Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim ficObj As System.Windows.Forms.ToolStripItem = eventSender
		' Index is the clicked item's offset from _ficder_0 in the same drop-down; for example,
		' with the separator at position 5 and the item at 7, Index is 2.
		Dim Index As Short = mnuFichier.DropDownItems.IndexOf(ficObj) - mnuFichier.DropDownItems.IndexOf(_ficder_0)

		table_ouvrir_der(Index)

		Tab_IniAff(ListView1)
		Aff_TabXXX()
	End Sub

	Private Sub ML_Tab_cmb_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim bp As Boolean

		xaX = 1000

		inisaisie()

		' Each pass reads one input with saisieDon, and when xi > 0 it runs its first token
		' xac(1); the loop leaves only when NbNivmac reaches 0 or a command such as QUITTER sets
		' ExitSub.
		While NbNivmac > 0
			bp = False
			saisieDon(bp)
			If xi > 0 Then
				xcmd(xac(1))
				If ExitSub Then Exit Sub
			End If
		End While

	End Sub

	Private Sub ML_Tab_cmb_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Layout is skipped while the form is still initializing.
		If IsInitializing Then Exit Sub
		TabForm_Resize(Me, ListView1, ImgQuitter)

	End Sub

	Private Sub ML_Tab_cmb_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Table_Form_Unload(0, Me)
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

	Private Sub imgNOUVEAU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOUVEAU.Click
		xcmd("AJ.CMB.RDM")

	End Sub

	Private Sub imgOUVRIR_mlc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVRIR_MLC.Click
		mnuLoadAssCmb_Click(eventSender, eventArgs)
	End Sub

	Private Sub imgOUVRIR_cmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVRIR_CMB.Click
		mnuLoadFicCmb_Click(eventSender, eventArgs)
	End Sub

	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
		' DerButtonMouse is set by imgPROP_MouseDown, which runs before Click: right button edits
		' every combination, anything else edits the selection; keyboard activation keeps whatever
		' value was stored last.
		Select Case DerButtonMouse  'Clic souris ou clavier
			Case CONSTANT.e_MouseButton.RIGHT
				xcmd("TOUT_MODIF")
			Case Else
				xcmd("SELEC_MODIF")
		End Select

	End Sub

	Private Sub imgPROP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPROP.MouseDown
		' MouseButtons values are multiples of &H100000 (Left &H100000, Right &H200000), so
		' integer division gives 1 for left and 2 for right, for the comparison in imgPROP_Click.
		DerButtonMouse = eventArgs.Button \ &H100000

	End Sub

	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
		xcmd("QUITTER")

	End Sub

	Private Sub imgSUPPRIMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPPRIMER.Click
		xcmd("SUPPRIMER")

	End Sub

	Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
		xcmd("TRACER")

	End Sub

	Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
		Table_ListView1_ColumnClick(ListView1.Columns(eventArgs.Column), ListView1)
	End Sub

	''' <summary>
	''' c is ByRef. Commands ending in _OUI or _NON, QUITTER, SUPPRIMER with nothing selected and
	''' unmatched ALL_C/SEL_C commands return early and skip the final button refresh.
	''' </summary>
	Private Sub xcmd(ByRef c As String) 'REM MODULE QUI GERE TOUT LES INTERFACE Mnu et Img et Comboforce Grille etc
		Dim i, o, f, q As Integer
		Dim s, bp As Boolean

		Dim Tab1(998) As Boolean
		Dim sav0 As Integer
		Dim sav1 As String

		' When s is true, grid values are read back with mllectu before a change and recalculated
		' after it.
		s = sys(20) = 1
		If c <> "INIT" Then his("  " & c, False, False)
		ExitSub = False
		If StrRight(c, "_OUI", False) Then selec_Flags(c, True) : Exit Sub
		If StrRight(c, "_NON", False) Then selec_Flags(c, False) : Exit Sub
		If StrLeft(c, "SELEC", False) Or StrRight(c, "SELEC", False) Then _
		ListViewSelected_2_selec(ListView1, 0)

		' Clearing c also clears the caller's string once the sequence has run.
		If StrLeft(c, "SEQ.TRACAGE", False) Then Exec_SeqTraçage(c, SeqDraw_device) : c = ""

		Select Case c
			'----------------PAVE A
			Case "OPTCAL.DFOPOT"
				DFOPOT_OPTCAL_ShowDialog()

			Case "CREER.DFOPOT"
				ListViewSelected_2_selec(ListView1, 0)
				DFOPOT_Create_from_SelectedComb()
				Aff_TabCmb()

			Case "CREER.CAS_ELU"
				ListViewSelected_2_selec(ListView1, 0)
				Create_ELUCase_from_SelectedUComb()

			Case "SELEC_COPY"
				If s Then mllectu() ' Récupère les valeurs de la grille
				autosav("Combinaisons\Sélection\Copier", "", "", "")
				' The For bound is evaluated once, so copies added at the end are not copied
				' again; with nbcmb = 3 and rows 1 and 3 selected, copies land at 4 and 5.
				For i = 1 To nbcmb
					If Selec(i) Then
						' 998 is the same ceiling that hides imgNOUVEAU below.
						If nbcmb >= 998 Then Exit For
						nbcmb = nbcmb + 1
						cmb_cmn(nbcmb) = cmb_cmn(i)
						cmb_tab(nbcmb) = cmb_tab(i)
						ncmb(nbcmb) = ncmb(i)
						' Coefficients move by reading those of i, then writing them to the new
						' index.
						Call CBU_Get_Coefs(i)
						Call CBU_Set_Coefs(nbcmb)
					End If
				Next i
				'on réaffiche tout
				Aff_TabCmb()
				If s Then calculML(False, False, False) 'recalcule et raffiche

			Case "SELEC_NOM.NUM"
				' selec_tmp tells CBU_NomsIndicés which combinations to process; TOUT_NOM.NUM
				' marks all of them instead.
				For i = 1 To nbcmb
					cmb_cmn(i).selec_tmp = Selec(i)
				Next i
				CBU_NomsIndicés()
				Aff_TabCmb()

			Case "TOUT_NOM.NUM"
				For i = 1 To nbcmb
					cmb_cmn(i).selec_tmp = True
				Next i
				CBU_NomsIndicés()
				Aff_TabCmb()

			Case "CMB_PERSO.LIA_AUTO.ON"
				Cmb_LiaAuto = True

			Case "CMB_PERSO.LIA_AUTO.OFF"
				Cmb_LiaAuto = False

			Case "CHARGER_CMB"
				OuvreFicCMB()
				Aff_TabCmb()

			Case "TOUT_SAUVER"
				Call SauverFicCmb(True)

			Case "SELEC_SAUVER"
				ListViewSelected_2_selec(ListView1, i)
				If i = 0 Then Mat_raz(Selec, -1) 'remet à zéro la matrice des selections
				Call SauverFicCmb(False)

			Case "TOUT_MODIF" 'MODIFIER TOUT ET NON PAS LES SELECTIONNEES

				For q = 1 To nbcmb
					cmb_cmn(q).selec_tmp = True
				Next

				CONSTANT.show_input = CONSTANT.e_show_input.SHOW_SELECTED_PROPERTIES
				ML_PROP_CMB.ShowDialog()
				Aff_TabCmb()

			Case "TRACER"
				' Display mode and case name are saved so that printing each selected combination
				' can change them temporarily.
				sav0 = GOAffCha 'Sauve l'affichage des nb
				sav1 = GONomCas 'sauve nom cas
				GOAffCha = e_AffEff_Cha.nucmb
				With ListView1
					For i = 1 To .Items.Count
						Dim LvItem_cmb As System.Windows.Forms.ListViewItem = .Items((i) - 1)
						' Val reads the row's leading number; a row without one gives 0 and is
						' skipped.
						q = Val(LvItem_cmb.Text)
						If LvItem_cmb.Selected And q > 0 Then
							GONomCas = q
							Call MLgraph(e_Periph_graph.impr, "")
						End If
						LvItem_cmb = Nothing
					Next
				End With
				GOAffCha = sav0 'remet l'affichage des nb
				GONomCas = sav1 'remet nom cas
			Case "TRI.CMB"
				autosav("Suppression des combinaisons en doublons", "", "", "")
				tricmb(1)
				Aff_TabCmb()

			Case "SUPPRIMER_TOUT" 'suppression de toutes les combinaisons perso
				If nbcmb > 0 Then
					' Inside a macro the deletion goes ahead without asking.
					If macrorun() Then 'en cas de macro
						bp = True 'ok
					ElseIf confirm_suppr Then 'confirmation
						bp = MsgBox("Voulez-vous vraiment supprimer toutes les combinaisons perso ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
					Else 'supression sans confirmation
						bp = True
					End If

					If bp Then
						autosav("Suppression de toutes les combinaisons perso", "", "", "")
						' Only the count is reset; autosav has already stored the previous state.
						nbcmb = 0
						Aff_TabCmb()
					End If

				End If

			Case "OUVRIR_MLC"
				OuvreFicMLC()
				Aff_TabCmb()

			Case "GCMB"
				cmd = c
				cmdGCMB()
				Aff_TabCmb()

			Case "CMB"
				cmd = c
				cmdCMB()
				Aff_TabCmb()

			Case "GEN_CMBRDM_CM66"
				CmbRDM_genCM66("RDM", True)
				Aff_TabCmb()

			Case "RECUP.CMBAUTO"
				CmbRDM_recup_CmbAuto("RDM", True)
				Aff_TabCmb()

			Case "CMB.CM66"
				generCmbCM("RDM", True)
				Aff_TabCmb()

			Case "GEN_CMBRDM.NEWMARK"
				CmbRDM_genNewmark("NW", True)
				Aff_TabCmb()

			Case "GEN_CMBRDM.EX"
				CmbRDM_genExpl("XX", True)
				Aff_TabCmb()

			Case "AJ.CMB.RDM"
				CONSTANT.show_input = CONSTANT.e_show_input.SHOW_SINGLE_INPUT
				With ML_PROP_CMB
					' DerCmb is handed to the dialog as its starting combination.
					.nucmb0 = DerCmb
					.ShowDialog()
				End With
				Aff_TabCmb()
			Case "SELECTION_MINI", "SELECTION_MAXI" 'REM selection de la 1ere ligne puis de la derniere ligne
				' o is never assigned in xcmd, so it is still 0 here.
				tables.Table_cmd_selec(ListView1, c, o)
				Aff_TabCmb()

			Case "INVERSER"
				tables.Table_cmd_selec(ListView1, c, o)
				Aff_TabCmb()
			Case "SELEC_MODIF" 'MODIFIER UNIQUEMENT LES CMB SELECIONNEES
				XXX_ini_selec_tmp(nbcmb, cmb_cmn, False)
				selec_tmp(i, q)
				CONSTANT.show_input = CONSTANT.e_show_input.SHOW_SELECTED_PROPERTIES
				ML_PROP_CMB.ShowDialog()
				Aff_TabCmb()
			' The range compares strings, so any command text between these bounds matches;
			' "MODIFIER.007" gives Mid from character 10, "007", so q = 7.
			Case "MODIFIER.001" To "MODIFIER.999" 'modifier un truc seul
				XXX_ini_selec_tmp(nbcmb, cmb_cmn, False)

				q = CInt(Mid(c, Len("MODIFIER") + 2))
				cmb_cmn(q).selec_tmp = True
				CONSTANT.show_input = CONSTANT.e_show_input.SHOW_SELECTED_PROPERTIES
				ML_PROP_CMB.ShowDialog()
				Aff_TabCmb()

			Case "SUPPRIMER"
				f = 0
				With ListView1
					For i = 1 To .Items.Count
						Dim LvItem_cmb As System.Windows.Forms.ListViewItem = .Items((i) - 1)
						If LvItem_cmb.Selected Then
							f = f + 1
							q = Val(LvItem_cmb.Text)
							' Tab1 collects combination numbers while f counts every selected row,
							' including rows whose number reads as 0.
							If q > 0 Then Tab1(q) = True
						End If
						LvItem_cmb = Nothing
					Next
				End With

				If f = 0 Then Exit Sub 'rien du tout de sélectionné

				autosav("Supprimer " & f & "#-599#", "", "", "")

				' Deleting from the top down means that if CBU_Supprimer compacts the arrays, the
				' lower numbers still to delete keep their positions.
				For q = nbcmb To 1 Step -1
					If Tab1(q) Then
						Call CBU_Supprimer(q)
					End If
				Next q
				Aff_TabCmb()
				redess()

			Case "QUITTER"
				Table_Quitter(ListView1)
				' ExitSub stops the Activated loop after the form closes.
				ExitSub = True
				Me.Close()
				Exit Sub

			Case "INIT"
			Case Else
				Dim Der_cmd As Integer
				' ALL_C and SEL_C commands load Selec from all rows or from the selected rows,
				' then read a colour from the trailing integer; any other command goes to
				' Table_Cmd and still gets the refresh below.
				If StrLeft(c, "ALL_C", False) Then
					ListViewALL_2_selec(ListView1, 0)
				ElseIf StrLeft(c, "SEL_C", False) Then
					ListViewSelected_2_selec(ListView1, 0)
				Else
					Table_Cmd(Me, c)
					Exit Select
				End If

				Der_cmd = StrRight_GetInt((c))
				If Der_cmd >= 0 Then
					chgCOLOR(Der_cmd) : Exit Select
				End If
				' Without a trailing integer, the refresh is skipped.
				Exit Sub
		End Select

		' Property and delete icons need a current combination; adding needs room below 998 and at
		' least one load case.
		bp = DerCmb > 0
		imgPROP.Visible = bp
		imgSUPPRIMER.Visible = bp
		bp = (nbcmb < 998 And nbcas > 0)
		imgNOUVEAU.Visible = bp
		mnuAJCMB.Visible = bp
		mnuGenerer.Enabled = nbcas > 0

		mnuLiaisonAuto_off.Enabled = Cmb_LiaAuto
		mnuLiaisonAuto_on.Enabled = Not Cmb_LiaAuto
		With mnuLiaisonAuto
			.Text = "Liaison auto (" & IIf(Cmb_LiaAuto, "activée", "désactivée") & ")"
			' The item shows the Cmb_LiaAuto state but is usable only when LiaAuto = 1.
			.Enabled = LiaAuto = 1
		End With

	End Sub

	''' <summary>
	''' Sets the colour of every selected combination to c. Grid readback and autosav run once, at
	''' the first real change, so the undo point is taken only if something changes; with selected
	''' colours 2, 5, 5 and c = 5, only the first is changed.
	''' </summary>
	Sub chgCOLOR(ByVal c As Integer)
		Dim s, Cela As Boolean
		Dim i As Short

		s = sys(20) = 1

		For i = 1 To nbcmb
			If Selec(i) Then
				With cmb_tab(i)
					If .Color <> c Then
						If Not Cela Then
							Cela = True
							If s Then mllectu() ' Récupère les valeurs de la grille
							autosav("Combinaisons\" & "#-489#", "", "", "")
						End If
						.Color = c
					End If
				End With
			End If
		Next i
		If Cela Then
			' When s is true, a full recalculation rebuilds the case table; otherwise a redraw is
			' enough.
			If s Then
				'on refraichit tout car il faut reconstruire le cas tab
				calculML(False, True, False)
			Else
				redess()
			End If
			Aff_TabCmb()
		End If
	End Sub
End Class
