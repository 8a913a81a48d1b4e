' A Windows Forms dialog that edits the display options of one attachment type and, if wanted,
' redraws the drawing as soon as a control changes. Affi copies the shared option state into the
' controls, and valide copies it back and writes the combo choices to the configuration. Each
' check box, combo and text change goes through ValideAuto, which applies and redraws only when
' auto-apply is on and iniLoadForm is False. Code that sets controls itself saves iniLoadForm,
' sets it True, then restores it, so those changes do not each cause a redraw. Toolbar images send
' string commands to xcmd, which loads, saves, applies, prints or closes.
Option Strict Off
Option Explicit On
Friend Class BL03_OptAff
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Index into OptAffAtt for this dialog; ValideAuto and the auto-calc handlers use the literal
	''' 3 instead, so the two must stay equal.
	''' </summary>
	Const attTYP As Short = 3 'attache
	''' <summary>
	''' Key under which form layout, the AutoAff flag and the two combo indices are stored in the
	''' configuration.
	''' </summary>
	Const nprg As String = "ML_ATT03"
	''' <summary>
	''' True once the last-used tab has been restored for this open form; reset on close so the next
	''' open restores it again.
	''' </summary>
	Dim iniSS As Boolean
	''' <summary>
	''' Mouse button from the last MouseDown on a toolbar image, read later by the Click handler
	''' because Click does not say which button was used.
	''' </summary>
	Private derButton As e_MouseButton
	''' <summary>
	''' While True, the change handlers below return at once without applying anything.
	''' </summary>
	Private IsInitializing As Boolean
	
	''' <summary>
	''' Every option change funnels into ValideAuto, which also ignores changes while iniLoadForm is
	''' set.
	''' </summary>
	Private Sub chkBL06_VueCoupe_DessinCongés_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_VueCoupe_DessinCongés.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAtt_Prof_Name_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAtt_Prof_Name.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAttache_PouPot_cote_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAttache_PouPot_cote.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAttache_PouPot_Dessus_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAttache_PouPot_Dessus.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAttache_PouPot_Elev_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAttache_PouPot_Elev.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAttache_SolPou_cote_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAttache_SolPou_cote.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAttache_SolPou_Dessus_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAttache_SolPou_Dessus.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub chkVueAttache_SolPou_Elev_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkVueAttache_SolPou_Elev.CheckStateChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub cmbELEV_CoupesNettes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbELEV_CoupesNettes.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub cmbCOUPE_CoupesNettes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCOUPE_CoupesNettes.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
		xcmd("SAVE")
	End Sub
	
	Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
		' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
		' division by &H100000 gives 1, 2 and 4; a right click yields 2.
		Dim Button As Short = eventArgs.Button \ &H100000
		derButton = Button
	End Sub
	
	Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
		' The button stored by imgTPL_MouseDown picks the template action; any other value does
		' nothing.
		Select Case derButton
			Case e_MouseButton.MIDDLE
				xcmd("TPL.EDIT")
			Case e_MouseButton.RIGHT
				xcmd("TPL.CHG")
			Case e_MouseButton.LEFT
				xcmd("TPL.OPEN")
		End Select
	End Sub
	
	Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		derButton = Button
	End Sub
	
	Private Sub BL03_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Activated fires each time the form regains focus, so the flag limits the tab restore to
		' the first activation.
		If iniSS = False Then
			SSTab_LastTab(Me, sstab1, False, -1)
			iniSS = True
		End If
	End Sub
	
	Private Sub BL03_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' KeyChar codes are compared with Keys values: Return is 13 (apply and close) and
			' Escape is 27 (close without applying).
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
	
	Private Sub BL03_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' barOutilsInit sets up the bar with the quit button before the other buttons are added,
		' in display order.
		With ICO
			barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
			barOutilsAjout_AutoVerif(Me)
			barOutilsAjout(imgIMPR, .imgTRACER, True, "Appliquer+Imprimer\Dessin")
			barOutilsAjout(imgMAXI, .imgMAXI, True, "")
			barOutilsAjout(imgMINI, .imgMINI, False, "")
			barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
			barOutilsAjout(imgLOAD, .imgOUVRIR, False, "Ouvrir: clicG=parcourir clicD=dernier")
			barOutilsAjout(imgCOULEURS, .imgCOLORS, True, "")
			barOutilsAjout(imgTPL, .imgTPL, False, "")
			barOutilsAjout(imgUNIT, .imgBTN_MLU, True, "")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")
		End With
		
		' Affi fills the controls under iniLoadForm, saved layout is read next, and
		' chkAutoValide_Click then sets the buttons to match the AutoAff mode.
		Ini_lblOptEd(Me, False)
		Affi()
		SetupFormRead(Me, nprg)
		chkAutoValide_Click()
	End Sub
	
	''' <summary>
	''' Keeps the buttons in line with AutoAff. When it is True, Valider, Appliquer and the ON image
	''' are hidden and the OFF image is shown, so the OFF/ON images act as a toggle. Turning the
	''' mode on applies at once unless a load is in progress.
	''' </summary>
	Private Sub chkAutoValide_Click()
		Const attTYP As Short = 3
		If OptAffAtt(attTYP).AutoAff = True And iniLoadForm = False Then
			ValideAuto()
		End If
		imgVALIDER.Visible = Not OptAffAtt(attTYP).AutoAff
		imgAPPLIQUER.Visible = Not OptAffAtt(attTYP).AutoAff
		imgAUTOCALCUL_ON.Visible = Not OptAffAtt(attTYP).AutoAff
		imgAUTOCALCUL_OFF.Visible = OptAffAtt(attTYP).AutoAff
		' CShort turns True into -1 and False into 0, so the stored AutoAff is -1 or 0.
		wcfgInt(nprg, "AutoAff", CShort(OptAffAtt(attTYP).AutoAff))
	End Sub
	
	''' <summary>
	''' Layout and current tab are saved on every close, whether or not the options were applied.
	''' </summary>
	Private Sub BL03_OptAff_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		SetupFormSave(Me, nprg)
		SSTab_SaveDer(Me, sstab1, False)
		iniSS = False
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		CHMatt(e_JType.Clip_AngleSimple, "ATT03_OPT_AFF")
	End Sub
	
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub
	
	Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
		xcmd("AFFICHER_PEN")
	End Sub
	
	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		xcmd("IMPRIMER")
	End Sub
	
	Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
		Select Case derButton
			Case e_MouseButton.MIDDLE
			Case e_MouseButton.RIGHT
				xcmd("LOAD_DER")
			Case e_MouseButton.LEFT
				xcmd("LOAD")
		End Select
	End Sub
	
	Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		derButton = Button
	End Sub
	
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("MINI")
	End Sub
	
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgUNIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT.Click
		OuvreOnglet = 2
		RTF_Options.ShowDialog()
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
		Dim oldLoad As Boolean = iniLoadForm
		iniLoadForm = True
		' With CheckState Unchecked=0 and Checked=1, the product is 1 only when all three are
		' checked. So all checked gives 1-1=0, clearing them all, and any unchecked gives 1-0=1,
		' checking all three.
		Dim valeur As Short = 1 - (chkVueAttache_SolPou_Elev.CheckState * chkVueAttache_SolPou_Dessus.CheckState * chkVueAttache_SolPou_cote.CheckState)
		chkVueAttache_SolPou_cote.CheckState = valeur
		chkVueAttache_SolPou_Dessus.CheckState = valeur
		chkVueAttache_SolPou_Elev.CheckState = valeur
		iniLoadForm = oldLoad
		' Only one apply and redraw runs, after iniLoadForm is restored, instead of one for each
		' box.
		ValideAuto()
	End Sub
	
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		Dim oldLoad As Boolean = iniLoadForm
		iniLoadForm = True
		' Same toggle as Label3_Click, for the second group of three view boxes.
		Dim valeur As Short = 1 - (chkVueAttache_PouPot_Elev.CheckState * chkVueAttache_PouPot_Dessus.CheckState * chkVueAttache_PouPot_cote.CheckState)
		chkVueAttache_PouPot_cote.CheckState = valeur
		chkVueAttache_PouPot_Dessus.CheckState = valeur
		chkVueAttache_PouPot_Elev.CheckState = valeur
		iniLoadForm = oldLoad
		ValideAuto()
	End Sub
	
	Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblopted.Click
		OuvreOnglet = 2
		Cfg_Ed.ShowDialog()
		' Refreshes the label after the dialog closes, in case its settings changed.
		Ini_lblOptEd(Me, False)
	End Sub
	
	''' <summary>
	''' The combo lists are rebuilt each time, and the stored index is their position. The elevation
	''' list has 7 entries (0 to 6, ending with "toutes"), but the section list has only 6 (0 to 5).
	''' A03_Elev_nuCoupe must lie within 0..6 and A03_coupe_nuCoupe within 0..5, or setting
	''' SelectedIndex throws ArgumentOutOfRangeException.
	''' </summary>
	Sub Affi()
		Dim oldLoad As Boolean = iniLoadForm
		iniLoadForm = True
		BL03_Aff_OptAff(Me)
		With cmbELEV_CoupesNettes
			.Items.Clear()
			.Items.Add("aucune")
			.Items.Add("file 1 de boulons")
			.Items.Add("file 2 de boulons")
			.Items.Add("grugeage supérieur")
			.Items.Add("grugeage inférieur")
			.Items.Add("grugeages latéraux")
			.Items.Add("toutes")
			.SelectedIndex = A03_Elev_nuCoupe
		End With
		With cmbCOUPE_CoupesNettes
			.Items.Clear()
			.Items.Add("aucune")
			.Items.Add("file 1 de boulons")
			.Items.Add("file 2 de boulons")
			.Items.Add("grugeage supérieur")
			.Items.Add("grugeage inférieur")
			.Items.Add("grugeages latéraux")
			.SelectedIndex = A03_coupe_nuCoupe
		End With
		OptAffAtt_Affi(Me, e_JType.Clip_AngleSimple)
		
		iniLoadForm = oldLoad
	End Sub
	
	''' <summary>
	''' Sets the seven view check boxes to one value, 1 for MAXI and 0 for MINI, then applies once.
	''' </summary>
	Private Sub chkTOUT(ByRef valeur As Short)
		Dim oldLoad As Boolean = iniLoadForm
		iniLoadForm = True
		chkVueAttache_SolPou_Elev.CheckState = valeur
		chkVueAttache_SolPou_Dessus.CheckState = valeur
		chkVueAttache_SolPou_cote.CheckState = valeur
		chkVueAttache_PouPot_Elev.CheckState = valeur
		chkVueAttache_PouPot_Dessus.CheckState = valeur
		chkVueAttache_PouPot_cote.CheckState = valeur
		chkVueAtt_Prof_Name.CheckState = valeur
		iniLoadForm = oldLoad
		ValideAuto()
	End Sub
	
	Sub ValideAuto()
		' Leaves at once during a load or when auto-apply is off; otherwise it copies the controls
		' back and redraws.
		If iniLoadForm Or OptAffAtt(3).AutoAff = False Then Exit Sub
		valide()
		BL_GRAPH.redess()
	End Sub
	
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		OptAffAtt(3).AutoAff = False
		chkAutoValide_Click()
	End Sub
	
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		OptAffAtt(3).AutoAff = True
		chkAutoValide_Click()
	End Sub
	
	''' <summary>
	''' Copies the controls back into the shared state and writes both combo indices to the
	''' configuration; called before each save, print, apply or close.
	''' </summary>
	Private Sub valide()
		BL03_Sav_OptAff(Me)
		A03_Elev_nuCoupe = cmbELEV_CoupesNettes.SelectedIndex
		WCfgStr(nprg, "OptAff_Elev.DIV", A03_Elev_nuCoupe, False)
		A03_coupe_nuCoupe = cmbCOUPE_CoupesNettes.SelectedIndex
		WCfgStr(nprg, "OptAff_Coupe.DIV", A03_coupe_nuCoupe, False)
		OptAffAtt_Recup(Me, e_JType.Clip_AngleSimple)
	End Sub
	
	Private Sub txt03_LngS_Coupe_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt03_LngS_Coupe.TextChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub txtVueAtt_Nota_Interligne_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVueAtt_Nota_Interligne.TextChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub txtVueAtt_Prof_Csize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVueAtt_Prof_Csize.TextChanged
		If IsInitializing Then Exit Sub
		ValideAuto()
	End Sub
	
	''' <summary>
	''' Every command is first passed to his; a name no Case matches is passed on there and does
	''' nothing else.
	''' </summary>
	Public Sub xcmd(ByRef c As String)
		his(c, False, False)
		
		Select Case c
			Case "MAXI"
				chkTOUT(1)
			Case "MINI"
				chkTOUT(0)
			Case "LOAD_DER"
				' If no file name comes back (empty string), nothing is loaded or redrawn.
				Dim fichier As String = FichierPlusRécent(dSTANDARD, "*.BLG03")
				If fichier > "" Then
					OPTGRA_Load(fichier, 999)
					' __ redessine __
					BL_GRAPH.redess()
					' Affi runs after the load so the controls show the loaded values; it sets
					' iniLoadForm, so refilling them does not apply them again.
					Affi()
				End If
			Case "LOAD"
				Dim Titre, macro, applisDir, Filter As String
				Dim Fichier As String
				Filter = "#-501#|*.BLG03"
				macro = "BLG03"
				applisDir = ""
				Titre = ""

				' Prompts for a .BLG03 file starting in dSTANDARD; an empty result means cancel,
				' and nothing is loaded.
				Fichier = Main_ShowOpen(Filter, macro, 87, applisDir, dSTANDARD, Titre, False, False)
				If Fichier > "" Then
					OPTGRA_Load(Fichier, 999)
					' __ redessine __
					BL_GRAPH.redess()
					Affi()
				End If
			Case "SAVE"
				Dim Fichier, macro, Filter, Titre As String
				Titre = ""
				Filter = "#-501#|*.BLG03"
				macro = "BLG03"
				Fichier = Main_ShowSave(Titre, Filter, macro, 88, dSTANDARD)
				If Fichier > "" Then
					' The controls are applied before writing, so the file holds what the dialog
					' shows rather than the last applied state.
					valide()
					BL03_OPTGRA_save(Fichier)
				End If
			Case "TPL.EDIT"
				ATT_TPL_Edit(e_JType.Clip_AngleSimple)
			Case "TPL.CHG"
				ATT_TPL_Chg(Me, e_JType.Clip_AngleSimple)
			Case "TPL.OPEN"
				ATT_TPL_Open(Me, e_JType.Clip_AngleSimple)
			Case "IMPRIMER"
				' Applies the options before printing; unlike APPLIQUER it does not redraw the
				' screen.
				valide()
				Call MLgraph(GRAPH.e_Periph_graph.impr, "")
			Case "AFFICHER_PEN"
				Cfg_Couleurs.ShowDialog()
			Case "QUITTER"
				Me.Close()
			Case "VALIDER"
				' Applies then closes; QUITTER closes without applying, and FormClosed saves only
				' layout and tab.
				valide()
				Me.Close()
			Case "APPLIQUER"
				valide()
				BL_GRAPH.redess()
		End Select
	End Sub
End Class
