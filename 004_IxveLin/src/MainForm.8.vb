' Routes clicks on the form's toolbar images and menu items to actions, mostly by passing a
' command string to cmd, by showing a modal dialog, or by branching on the current joint type held
' in ATT_typ. Image clicks that depend on the mouse button work in two steps: a MouseDown handler
' stores the button code in the shared field DerButtonMouse, and the Click handler, which WinForms
' raises after MouseDown, branches on that stored value. Menus of generated standard entries turn
' the clicked item's position in its drop-down list into a number appended to a command such as
' STD08_. OutilsEC3_CarSection builds a starting section from the profile library and the
' configuration, shows the SECTION dialog, and writes the result back only when the dialog reports
' acceptance.
Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Right and middle clicks send the two WWW commands and a left click opens the help contents;
	''' DerButtonMouse has already been set by imgAIDE_MouseDown, because MouseDown fires before
	''' Click. A stored value that matches none of the three cases does nothing.
	''' </summary>
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				cmd("WWW.AVANTAGES")
			Case e_MouseButton.MIDDLE
				cmd("WWW.WELVIDEX")
			Case e_MouseButton.LEFT
				CHM_PrgSommaire()
		End Select
		
	End Sub
	
	Private Sub imgAIDE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseDown
		' MouseButtons flags start at bit 20, so integer division by &H100000 gives 1 for Left, 2
		' for Right, 4 for Middle, 8 and 16 for the two extra buttons, and 0 for None. Example:
		' Right is &H200000, and &H200000 \ &H100000 = 2. The Click handlers compare this number
		' against e_MouseButton members.
		Dim Button As Short = eventArgs.Button \ &H100000
		
		' The button has to be kept in a form-wide field because Click only receives plain
		' EventArgs, which carry no button. Every image's MouseDown writes this same field, so the
		' most recent press on any of them wins.
		DerButtonMouse = Button
		
	End Sub
	
	Private Sub imgCONSEIL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCONSEIL.Click
		' redess is called before MsgBox, which is modal and blocks until the user closes it;
		' conseil is read only at that moment.
		redess()
		MsgBox(conseil)
	End Sub
	
	Private Sub imgCONSEIL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgCONSEIL.MouseMove
		' This runs on every mouse move over the icon and rewrites the same status text each time,
		' passing False as the second argument.
		MainMESSAGE("Clic dessus cette icône pour avoir un diagnostic précis de l'assemblage", False)
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		Dim n As e_icoNOTE
		
		' If the stored button matches no case, nothing is sent.
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				' S1_icoNOTE, S2_icoNOTE and S3_icoNOTE select which note entry each button
				' triggers, and cmd_icoNOTE maps the chosen entry to its command string.
				n = S1_icoNOTE
			Case e_MouseButton.MIDDLE
				n = S2_icoNOTE
			Case e_MouseButton.RIGHT
				n = S3_icoNOTE
			Case Else
				Exit Sub
		End Select
		
		cmd(cmd_icoNOTE(n))
		
	End Sub
	
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		
		DerButtonMouse = Button
		
	End Sub
	
	Private Sub imgOUVR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgOUVR.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		
		DerButtonMouse = Button
		
	End Sub
	
	Private Sub imgOUVR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVR.Click
		
		' This uses the same button-to-slot scheme as imgNOTE_Click: the stored button selects
		' S1_icoOPEN, S2_icoOPEN or S3_icoOPEN, and cmd_IcoOPEN turns that slot into the command.
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				' clic gauche
				cmd(cmd_IcoOPEN(S1_icoOPEN))
			Case e_MouseButton.MIDDLE
				' clic central
				cmd(cmd_IcoOPEN(S2_icoOPEN))
			Case e_MouseButton.RIGHT
				' clic droit
				cmd(cmd_IcoOPEN(S3_icoOPEN))
		End Select
		
	End Sub
	
	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
		ouvre_prop()
	End Sub
	
	''' <summary>
	''' Opens property editing for the current joint type, and imgPROP_Click also comes through
	''' here. Rectangular-tube bases and plated circular-tube feet get their dialogs shown modally
	''' over this form, while most other listed types go through cmd with a type-specific command.
	''' Splice1 and Splice2 share one command, and any unlisted type falls back to the generic PROP
	''' command.
	''' </summary>
	Sub ouvre_prop()
		
		Select Case ATT_typ
			Case e_JType.Base_RectTube : BL12.ShowDialog(Me)
			Case e_JType.Pied_TubeCirc_BRD : MsgBox("BL14.show modal")
			Case e_JType.Pied_TubeCirc_PLA : BL13.ShowDialog(Me)
			Case e_JType.TubeBride : cmd("BL09_PROP")
			Case e_JType.Enc_PouPou : cmd("BL07_PROP")
			Case e_JType.Splice1, e_JType.Splice2 : cmd("BL06_PROP")
			Case e_JType.Tube : cmd("BL05_PROP")
			Case e_JType.AngleGusset : cmd("BL04_BAR")
			Case e_JType.Clip_AngleSimple : cmd("BL03_BAR")
			Case Else : cmd("PROP")
		End Select
		
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		
		cmd("QUITTER")
		
	End Sub
	
	Private Sub imgRECADRE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgRECADRE.Click
		
		' The middle button has its own Case with an empty body, so a middle click does nothing
		' and cannot fall into another branch.
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				' clic gauche
				cmd("AFFICHER_ZOOM")
			Case e_MouseButton.MIDDLE
			Case e_MouseButton.RIGHT
				' clic droit
				cmd("REDESS")
		End Select
		
	End Sub
	
	Private Sub imgRECADRE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgRECADRE.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		
		DerButtonMouse = Button
		
	End Sub
	
	Private Sub imgUTI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUTI.Click
		' A right click always goes through OUVRE.UTI2, while a left click reopens ficlia directly
		' when that file exists. Any other stored button keeps the current state unchanged.
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				cmd("OUVRE.UTI2")
			Case e_MouseButton.LEFT
				If FichierExiste(ficlia, False) Then
					' The And operator evaluates both operands, and the extra form is closed only
					' when sys(20) is 1 and the joint type is enc. The order of steps is close,
					' save with BL_SaveUTI, then openUTI on the same path.
					If sys(20) = 1 And ATT_typ = e_JType.enc Then Encas_Main_Form.Close()
					BL_SaveUTI()
					openUTI(ficlia)
				Else
					' If ficlia is missing, a left click falls back to the same command that a
					' right click sends.
					cmd("OUVRE.UTI2")
				End If
			Case Else
				'conserve la config standard
		End Select
	End Sub
	
	Sub mnuCalculQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculQuitter.Click
		
		cmd("QUIT.CALCUL")
		
	End Sub
	
	Sub mnuCalD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalD.Click
		' Tube and AngleGusset joints use the assembly calculation command, and every other type
		' uses CALCUL.D.
		Select Case ATT_typ
			Case e_JType.Tube, e_JType.AngleGusset
				cmd("CALCUL.ASS")
			Case Else
				cmd("CALCUL.D")
		End Select
	End Sub
	
	Sub mnuCalG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalG.Click
		cmd("CALCUL.G")
	End Sub
	
	Sub mnuCalPied_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalPied.Click
		cmd("CALCUL.PIED")
	End Sub
	
	Sub mnuConsultFicBou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConsultFicBou.Click
		Tab_Bou.ShowDialog(Me)
	End Sub
	
	Sub mnuDon3Att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon3Att.Click
		cmd("BL3_ATT")
	End Sub
	
	Sub mnuDon3Bar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon3Bar.Click
		cmd("BL03_BAR")
	End Sub
	
	Sub mnuDon3eff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon3eff.Click
		cmd("EFF")
	End Sub
	
	Sub mnuEditer_OptionsTXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_OptionsTXT.Click
		cmd("EDITER_OPT.TXT")
	End Sub
	
	Sub mnuEditer_NoteRTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_NoteRTF.Click
		cmd("EDITER_EDIT.RTF")
	End Sub
	
	Sub mnuEditer_NoteTXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_NoteTXT.Click
		cmd("EDITER_EDIT.TXT")
	End Sub
	
	Sub mnuENCAS_PouPou_ImportBL1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuENCAS_PouPou_ImportBL1.Click
		cmd("BL07_IMPORT_BL01")
	End Sub
	
	Sub mnuExport_Options_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport_Options.Click
		cmd("OPT_EXPORT_CAD")
	End Sub
	
	Sub mnuExportVision_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportVision.Click
		cmd("VISION")
	End Sub
	
	Sub mnuExportXSTEEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportXSTEEL.Click
		cmd("SAVE_XST")
	End Sub
	
	Sub mnuFicDef_mnuFicNouveau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicDef_mnuFicNouveau.Click
		cmd("FICDEF")
	End Sub
	
	Sub mnuGen03_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn03 As Short
		' The fixed offset of 1 treats one item as preceding the generated entries in mnuNew3, so
		' the first generated entry yields 0. IndexOf returns -1 for an item that is not in the
		' list, which would give -2 here.
		nn03 = mnuNew3.DropDownItems.IndexOf(eventSender) - 1
		cmd("STD03_" & nn03)
	End Sub
	
	Sub mnuGen07_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen07_défaut.Click
		cmd("BL07.NOUVEAU.DEFAUT")
	End Sub
	
	Sub mnuGen08_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn08 As Short
		' The index is taken relative to _mnuGen08_0, so the first generated entry gives 0
		' wherever it sits in the list. Example: with _mnuGen08_0 at index 3 and the clicked item
		' at index 5, nn08 is 2 and the command sent is STD08_2.
		nn08 = mnusENCAS_PouPot.DropDownItems.IndexOf(eventSender) - mnusENCAS_PouPot.DropDownItems.IndexOf(_mnuGen08_0)
		cmd("STD08_" & nn08)
	End Sub
	
	Sub mnuGen09_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn09 As Short
		' Uses the same relative indexing as mnuGen08_Click, measured from _mnuGen09_0.
		nn09 = mnusAtt09.DropDownItems.IndexOf(eventSender) - mnusAtt09.DropDownItems.IndexOf(_mnuGen09_0)
		cmd("STD09_" & nn09)
	End Sub
	
	Sub mnuGen09_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen09_défaut.Click
		cmd("BL09.NOUVEAU.DEFAUT")
	End Sub
	
	Sub mnuGen10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn10 As Short
		' Uses the same relative indexing, measured from _mnuGen10_0 in mnusAtt10.
		nn10 = mnusAtt10.DropDownItems.IndexOf(eventSender) - mnusAtt10.DropDownItems.IndexOf(_mnuGen10_0)
		cmd("STD10_" & nn10)
	End Sub
	
	Sub mnuGen10_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen10_défaut.Click
		cmd("BL10.NOUVEAU.DEFAUT")
	End Sub
	
	Sub mnuGen11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn11 As Short
		' Uses the same relative indexing, measured from _mnuGen11_0 in mnusAtt11.
		nn11 = mnusAtt11.DropDownItems.IndexOf(eventSender) - mnusAtt11.DropDownItems.IndexOf(_mnuGen11_0)
		cmd("STD11_" & nn11)
	End Sub
	
	Sub mnuGen11_défaut1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen11_défaut1.Click
		cmd("CREA_NOE_TUB_I")
	End Sub
	
	Sub mnuGen11_défaut2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen11_défaut2.Click
		cmd("CREA_NOE_TUB_R")
	End Sub
	
	Sub mnuGen11_défaut3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen11_défaut3.Click
		cmd("CREA_NOE_TUB_O")
	End Sub
	
	Sub mnuGen12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Uses the same relative indexing, measured from _mnuGen12_0; mnu2Gen12_Click sends the
		' same STD12_ commands from a second menu.
		Dim nn12 As Short = mnuNEW12.DropDownItems.IndexOf(eventSender) - mnuNEW12.DropDownItems.IndexOf(_mnuGen12_0)
		cmd("STD12_" & nn12)
	End Sub
	
	Sub mnuGen13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn13 As Short = mnuNEW13.DropDownItems.IndexOf(eventSender) - mnuNEW13.DropDownItems.IndexOf(_mnuGen13_0)
		cmd("STD13_" & nn13)
	End Sub
	
	Sub mnuGen14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn14 As Short = mnuNEW14.DropDownItems.IndexOf(eventSender) - mnuNEW14.DropDownItems.IndexOf(_mnuGen14_0)
		cmd("STD14_" & nn14)
	End Sub
	
	Sub mnu2Gen12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' This second menu counts from its own first generated item _mnu2Gen12_0, so an entry at
		' the same relative position sends the same STD12_ number as it does in mnuNEW12.
		Dim nn12 As Short = mnus2new12.DropDownItems.IndexOf(eventSender) - mnus2new12.DropDownItems.IndexOf(_mnu2Gen12_0)
		cmd("STD12_" & nn12)
	End Sub
	
	Sub mnu2Gen13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn13 As Short
		' Mirrors mnuGen13_Click, counting from _mnu2Gen13_0 in the second menu.
		nn13 = mnus2new13.DropDownItems.IndexOf(eventSender) - mnus2new13.DropDownItems.IndexOf(_mnu2Gen13_0)
		cmd("STD13_" & nn13)
	End Sub
	
	Sub mnu2Gen14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn14 As Short
		' Mirrors mnuGen14_Click, counting from _mnu2Gen14_0 in the second menu.
		nn14 = mnus2new14.DropDownItems.IndexOf(eventSender) - mnus2new14.DropDownItems.IndexOf(_mnu2Gen14_0)
		cmd("STD14_" & nn14)
	End Sub
	
	Sub mnuGen12_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen12_défaut.Click
		' Sends the same command as mnus2new12_defaut_Click, and the 13 and 14 defaults below pair
		' up in the same way.
		cmd("CREA_PIED.TUBR")
	End Sub
	
	Sub mnuGen13_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen13_défaut.Click
		cmd("CREA_PIED.TUBCIRC.PLA")
	End Sub
	
	Sub mnuGen14_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen14_défaut.Click
		cmd("CREA_PIED.TUBCIRC.BRD")
	End Sub
	
	Sub mnuImport_Prof_FL2ML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport_Prof_FL2ML.Click
		' The file name is appended to dprg with no separator in between.
		consultfic(dprg & "PROF_FL2ML.MLX")
	End Sub
	
	Sub MnuImportPTQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuImportPTQ.Click
		cmd("OUVRE.UTI")
	End Sub
	
	Sub mnuNewAtt1_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn01 As Short
		' The fixed offset of 3 treats three items as preceding the standard entries in mnuNewEnc.
		' The item at index 3 therefore sends STD01_0.
		nn01 = mnuNewEnc.DropDownItems.IndexOf(eventSender) - 3
		cmd("STD01_" & nn01)
	End Sub
	
	Sub mnuNewAtt2_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn02 As Short
		' The fixed offset of 2 treats two items as preceding the entries in mnuNewPied. The item
		' at index 2 therefore sends STD02_0.
		nn02 = mnuNewPied.DropDownItems.IndexOf(eventSender) - 2
		cmd("STD02_" & nn02)
	End Sub
	
	Sub mnuNewAtt4_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn04 As Short
		' Uses the same fixed offset of 2 for mnuNewT_L.
		nn04 = mnuNewT_L.DropDownItems.IndexOf(eventSender) - 2
		cmd("STD04_" & nn04)
	End Sub
	
	Sub mnuNewAtt5_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn05 As Short
		' Uses the same fixed offset of 2 for mnuNewAtt5.
		nn05 = mnuNewAtt5.DropDownItems.IndexOf(eventSender) - 2
		cmd("STD05_" & nn05)
	End Sub
	
	Sub mnuNewAtt6_Default_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewSpliceJoint_Default1.Click
		cmd("BL06.NOUVEAU.DEFAUT1")
	End Sub
	
	Sub mnuNewAtt6_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn06 As Short
		' The fixed offset of 1 means the item at index 1 of mnuNouveau_Eclisse sends STD06_0.
		nn06 = mnuNouveau_Eclisse.DropDownItems.IndexOf(eventSender) - 1
		cmd("STD06_" & nn06)
	End Sub
	
	Sub mnugen07_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim nn07 As Short
		' Uses the same relative indexing as mnuGen08_Click, measured from _mnuGen07_0.
		nn07 = mnusENCAS_PouPou.DropDownItems.IndexOf(eventSender) - mnusENCAS_PouPou.DropDownItems.IndexOf(_mnuGen07_0)
		cmd("STD07_" & nn07)
	End Sub
	
	Sub mnuNewOutils_PLAQ_EFP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewOutils_PLAQ_EFP.Click
		cmd("TOOL|PLAQ_EFP")
	End Sub
	
	Sub mnuNewOutils_PLAQ_PRS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewOutils_PLAQ_PRS.Click
		cmd("TOOL|PLAQ_PRS")
	End Sub
	
	Sub mnuNewTool16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewTool16.Click
		cmd("TOOL|GRPBOU_CIS")
	End Sub
	
	Sub mnuNewTools_PlatineMN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewTools_PlatineMN.Click
		cmd("TOOL|PLAQ_NMM")
	End Sub
	
	Sub mnuNewTools_VerifBCH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewTools_VerifBCH.Click
		cmd("TOOL|BCH_VERIF")
	End Sub
	
	Sub mnuNewTools_VerifBou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewTools_VerifBou.Click
		cmd("TOOL|BOU_VERIF")
	End Sub
	
	Sub mnuNewTools_VerifTIG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewTools_VerifTIG.Click
		cmd("TOOL|TIG_VERIF")
	End Sub
	
	Sub mnuOptAff2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff2.Click
		cmd("AFFICHER_OPT2")
	End Sub
	
	Sub mnuOptAff_Sauver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff_Save.Click
		cmd("AFFICHER_SAVE")
	End Sub
	
	Sub mnuOptAff1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff1.Click
		cmd("AFFICHER_OPT1")
	End Sub
	
	Sub mnuOptAffTpl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAffTpl.Click
		BL_fenTPL(ATT_typ)
	End Sub
	
	Sub mnuOptCalcul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptCalcul.Click
		
		Select Case ATT_typ
			Case e_JType.Enc_PouPou
				' OuvreOnglet is set before ShowDialog so that the value is in place when BL07
				' opens, and BL06 gets the same value 4 below. All other joint types use the
				' generic OPT_CALCUL command.
				OuvreOnglet = 4
				BL07.ShowDialog(Me)
				
			Case e_JType.Splice1, e_JType.Splice2
				OuvreOnglet = 4
				BL06.ShowDialog(Me)
			Case Else
				cmd("OPT_CALCUL")
		End Select
		
	End Sub
	
	Sub mnuOptEd_opt1_all_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptEd_opt1_all.Click
		' Sends the EDITER_OPT1 command with the .999 suffix, unlike mnuOptEd_opt1_Click, which
		' sends EDITER_OPT1 alone.
		cmd("EDITER_OPT1.999")
	End Sub
	
	Sub mnuOptEd_opt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptEd_opt1.Click
		cmd("EDITER_OPT1")
	End Sub
	
	Sub mnuOptEd_opt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptEd_opt2.Click
		cmd("EDITER_OPT2")
	End Sub
	
	Sub mnuOptEd_rtf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptEd_rtf.Click
		cmd("EDITER_OPT.RTF")
	End Sub
	
	Sub mnuOptEd_txt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptEd_txt.Click
		' Sends the same command as mnuEditer_OptionsTXT_Click.
		cmd("EDITER_OPT.TXT")
	End Sub
	
	Sub mnuOptUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptUnit.Click
		' Reuses the Edit menu's unit handler by passing mnuEd_Unit as sender with an empty
		' EventArgs, so both menu entries take the same path.
		mnuEd_Unit_Click(mnuEd_Unit, New System.EventArgs())
	End Sub
	
	Sub OutilsEC3_CarSection()
		Dim car As METAL.Tcar
		Dim pro As METAL.Tprof
		Dim NuProf As Short
		
		pro = New METAL.Tprof
		'--- cherche section IPE 400
		Call METAL.profcar_metre("IPE", 400, NuProf, car, pro, 0)
		section_tmp.nuprf = NuProf
		section_tmp.car = car
		section_tmp.pro = pro
		'--- lire dernière section
		NuProf = GCfgInt(Prog, "EC3.CAR.SEC_NUPRF", -9999)
		If NuProf <> -9999 Then
			section_tmp.nuprf = NuProf
			Call METAL.GcfgCAR("EC3.CAR.SEC_CAR", section_tmp.car)
			Call METAL.GcfgPRO("EC3.CAR.SEC_PRO", section_tmp.pro)
		End If
		' When no material is stored, the material number falls back to nuMatAcier. The dialog is
		' kept by its instance: once closed it disposes itself, and SECTION would then be a new one.
		Dim dlgSection As SECTION = SECTION
		SECTION.numat = GCfgInt(Prog, "EC3.CAR.SEC_NUMAT", nuMatAcier)
		' ML_str and ML_val are filled before ShowDialog so that they are in place when the dialog
		' opens. Index 1 carries the title text, and ML_val(1) to ML_val(3) carry 999, 999 and 0.
		ML_str(1) = "Caractéristiques section simple suivant EC3"
		ML_val(1) = 999
		ML_val(2) = 999
		ML_val(3) = 0
		SECTION.ShowDialog(Me)
		' An ML_retour of -1 is the only result that saves, and any other value leaves the
		' configuration untouched. The section is written under the EC3.CAR.SEC prefix, and the
		' material number goes to EC3.CAR.SEC_NUMAT, the key read back at the start of the next
		' call.
		If ML_retour = -1 Then
			Call METAL.WCfgSec("EC3.CAR.SEC", section_tmp)
			' The material is read back from the dialog after it closes, so changes made in the
			' dialog are saved.
			Call wcfgInt(Prog, "EC3.CAR.SEC_NUMAT", dlgSection.numat)
		End If
	End Sub
	
	Sub mnuOutils_Sommaire_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOutils_Sommaire.Click
		CHM("/htm/Sommaire", "FRA_MEL_ATT_TOOLS")
	End Sub
	
	Sub mnus2new12_defaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnus2new12_defaut.Click
		cmd("CREA_PIED.TUBR")
	End Sub
	
	Sub mnus2new13_defaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnus2new13_defaut.Click
		cmd("CREA_PIED.TUBCIRC.PLA")
	End Sub
	
	Sub mnus2new14_defaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnus2new14_defaut.Click
		cmd("CREA_PIED.TUBCIRC.BRD")
	End Sub
	
	Sub mnuUTI_FICDEF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUTI_FICDEF.Click
		cmd("BL_UTI_FICDEF")
	End Sub
	
	Sub mnuvaldef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuValDef.Click
		cmd("VALDEF")
	End Sub
	
	Sub mnuDon4Bar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Bar.Click
		
		' Tube-weld joints and angle-gusset joints get their own bar commands, and all other
		' types, Tube included, go to BL05_PROP.
		Select Case ATT_typ
			Case e_JType.TubeSoudure
				cmd("BL11_BAR")
			Case e_JType.AngleGusset
				cmd("BL04_BAR")
			Case Else
				cmd("BL05_PROP")
		End Select
		
	End Sub
	
	Sub mnuDon4Eff_Diag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Eff_Diag.Click
		cmd("EFF")
	End Sub
	
	Sub mnuDon4Eff_memb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Eff_memb.Click
		cmd("EFFORTS_MEMB")
	End Sub
	
	Sub mnuDon4Gen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon4Gen.Click
		cmd("DON.GEN")
	End Sub
	
	Sub mnuDonAppui_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDonAppui.Click
		cmd("PROP")
	End Sub
	
	Sub mnuDonGen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDonGen.Click
		cmd("DON.GEN")
	End Sub
	
	Sub mnuENVIRON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreferencesModule.Click
		cmd("ENVIRON")
	End Sub
	
	Sub mnuExportDXF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportDXF.Click
		cmd("EXPORT.DXF")
	End Sub
	
	Sub mnuExportHPGL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportHPGL.Click
		cmd("EXPORT.HGL")
	End Sub
	
	Sub mnuEditer_Opt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_Opt1.Click
		' Sends the same command as mnuOptEd_opt1_Click, and mnuEditer_Opt2_Click below likewise
		' matches mnuOptEd_opt2_Click.
		cmd("EDITER_OPT1")
	End Sub
	
	Sub mnuEditer_Opt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_Opt2.Click
		cmd("EDITER_OPT2")
	End Sub
	
	Sub mnuImprDessin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImprDessin.Click
		cmd("TRACER")
	End Sub
	
	Sub mnuNew41_inf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNew41_inf.Click
		cmd("CREA_NOE_L_MEMB_INF")
	End Sub
End Class
