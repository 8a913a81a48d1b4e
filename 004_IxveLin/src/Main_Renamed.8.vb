Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' DoubleClick carries no button or position, so this relies on DerButtonMouse, xmouse and
	''' ymouse as MouseDown and MouseMove last stored them.
	''' </summary>
	Private Sub graph_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles graph.DoubleClick
		Dim screen_ As Short
		
		Select Case DerButtonMouse
			Case e_mouse_button.LEFT_BUTTON
				' A left double click in the CartoucheCoinInfDroit area opens Cfg_Ed modally and
				' skips the screen choice below.
				If CartoucheCoinInfDroit(xmouse, ymouse) Then
					VB6.ShowForm(Cfg_Ed, VB6.FormShowConstants.Modal)
					Exit Sub
				End If
				screen_ = BOLERO1.DS1_Screen
			Case e_mouse_button.RIGHT_BUTTON
				screen_ = BOLERO1.DS3_Screen
			' The middle button always zooms, whatever DS1_Screen or DS3_Screen hold.
			Case e_mouse_button.MIDDLE_BUTTON
				cmd("AFFICHER_ZOOM")
				Exit Sub
			Case Else
			Exit Sub
		End Select
		' Only screen values 0, 1 and 2 do anything. Any other value makes the double click do
		' nothing.
		Select Case screen_
			Case 0
				BOLERO1.Disp_Opt1(9999)
			Case 1
				ouvre_prop()
			Case 2
				BOLERO1.OptAff_Show(-2147484)
		End Select
	End Sub
	
	'UPGRADE_WARNING: L'événement graph.MouseDown a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	
	Private Sub graph_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles graph.MouseDown
		' MouseButtons keeps buttons from bit 20 up, so integer division by &H100000 gives the VB6
		' codes: Left &H100000 -> 1, Right &H200000 -> 2, Middle &H400000 -> 4. Several buttons
		' held together add up, e.g. Left+Right -> 3.
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)
		' Keys.Shift, Control and Alt are &H10000, &H20000 and &H40000, so this gives the VB6
		' shift mask 1, 2 and 4. Ctrl+Shift -> 3.
		Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
		' The graph routines work in twips. At 96 DPI one pixel is 15 twips, so X = 100 px becomes
		' 1500.
		Dim X As Single = CSng(VB6.PixelsToTwipsX(eventArgs.X))
		Dim Y As Single = CSng(VB6.PixelsToTwipsY(eventArgs.Y))
		
		' Stored before graphMouseDown runs, so the Click and DoubleClick handlers later see this
		' press's button and position.
		DerButtonMouse = Button
		xmouse = X
		ymouse = Y
		
		graphMouseDown(Button, Shift, X, Y)
	End Sub
	
	'UPGRADE_WARNING: L'événement graph.MouseMove a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	
	Private Sub graph_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles graph.MouseMove
		' Same button, shift and twip conversion as in graph_MouseDown.
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)
		Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
		Dim X As Single = CSng(VB6.PixelsToTwipsX(eventArgs.X))
		Dim Y As Single = CSng(VB6.PixelsToTwipsY(eventArgs.Y))
		
		xmouse = X
		ymouse = Y
		
		graphMouseMove(Button, Shift, X, Y)
	End Sub
	
	'UPGRADE_WARNING: L'événement graph.MouseUp a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	
	Private Sub graph_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles graph.MouseUp
		' Same button, shift and twip conversion as in graph_MouseDown. Unlike MouseDown, nothing
		' is stored here.
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)
		Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
		Dim X As Single = CSng(VB6.PixelsToTwipsX(eventArgs.X))
		Dim Y As Single = CSng(VB6.PixelsToTwipsY(eventArgs.Y))
		
		graphMouseUp(Button, Shift, X, Y)
	End Sub
	
	''' <summary>
	''' The button comes from imgAIDE_MouseDown, which WinForms raises before Click. Other buttons
	''' do nothing.
	''' </summary>
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		Select Case DerButtonMouse
			Case e_mouse_button.RIGHT_BUTTON
				cmd("WELVIDEX.AVANTAGES")
			Case e_mouse_button.MIDDLE_BUTTON
				cmd("WELVIDEX.COM")
			Case e_mouse_button.LEFT_BUTTON
				CHM_PrgSommaire()
		End Select
	End Sub
	
	'UPGRADE_WARNING: L'événement imgAIDE.MouseDown a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	Private Sub imgAIDE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseDown
		' Saved for imgAIDE_Click, whose EventArgs carry no button.
		DerButtonMouse = CShort(eventArgs.Button \ &H100000)
	End Sub
	
	Private Sub imgCONSEIL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCONSEIL.Click
		' redess runs before the message box, which is modal and blocks until dismissed.
		redess()
		MsgBox(conseil)
	End Sub
	
	Private Sub imgCONSEIL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgCONSEIL.MouseMove
		MainMESSAGE("Clic dessus cette icône pour avoir un diagnostic précis de l'assemblage", False)
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		' If the last button was none of the three cases, S keeps its default value 0, and that
		' entry of cmd_icoNOTE is sent.
		Dim S As e_icoNOTE
		
		Select Case DerButtonMouse
			Case e_mouse_button.LEFT_BUTTON
				S = S1_icoNOTE
			Case e_mouse_button.MIDDLE_BUTTON
				S = S2_icoNOTE
			Case e_mouse_button.RIGHT_BUTTON
				S = S3_icoNOTE
		End Select
		
		cmd(cmd_icoNOTE(S))
	End Sub
	
	'UPGRADE_WARNING: L'événement imgNOTE.MouseDown a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		' Saved for imgNOTE_Click, whose EventArgs carry no button.
		DerButtonMouse = CShort(eventArgs.Button \ &H100000)
	End Sub
	
	'UPGRADE_WARNING: L'événement imgOUVR.MouseDown a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	Private Sub imgOUVR_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgOUVR.MouseDown
		' Saved for imgOUVR_Click, whose EventArgs carry no button.
		DerButtonMouse = CShort(eventArgs.Button \ &H100000)
	End Sub
	
	Private Sub imgOUVR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVR.Click
		' A button other than left, middle or right sends no command.
		Select Case DerButtonMouse
			Case e_mouse_button.LEFT_BUTTON
				cmd(cmd_IcoOPEN(S1_icoOPEN))
			Case e_mouse_button.MIDDLE_BUTTON
				cmd(cmd_IcoOPEN(S2_icoOPEN))
			Case e_mouse_button.RIGHT_BUTTON
				cmd(cmd_IcoOPEN(S3_icoOPEN))
		End Select
	End Sub
	
	Private Sub imgPROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPROP.Click
		ouvre_prop()
	End Sub
	''' <summary>
	''' Opens the properties view for the current ATT_typ. It is shared by the toolbar icon and the
	''' right-button double click on the graph. Types not listed fall through to the generic "PROP"
	''' command.
	''' </summary>
	Sub ouvre_prop()
		Select Case ATT_typ
			Case e_TypAtt.TypAtt_Pied_TubeRect
				VB6.ShowForm(BL12, VB6.FormShowConstants.Modal)
			Case e_TypAtt.TypAtt_Pied_TubeCirc_BRD
				MsgBox("BL14.show modal")
			Case e_TypAtt.TypAtt_Pied_TubeCirc_PLA
				VB6.ShowForm(BL13, VB6.FormShowConstants.Modal)
			Case e_TypAtt.TypAtt_TubeBride
				cmd("BL09_PROP")
			Case e_TypAtt.TypAtt_Enc_PouPou
				cmd("BL07_PROP")
			Case e_TypAtt.TypAtt_Eclissage
				cmd("BL06_PROP")
			Case e_TypAtt.TypAtt_Tube
				cmd("BL05_PROP")
			' These two types open their bar data rather than a properties form. "BL03_BAR" is the
			' same command as mnuDon3Bar.
			Case e_TypAtt.TypAtt_CornGousset
				cmd("BL04_BAR")
			Case e_TypAtt.TypAtt_Art_Corn
				cmd("BL03_BAR")
			Case Else
				cmd("PROP")
		End Select
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		cmd("QUITTER")
	End Sub
	
	Private Sub imgRECADRE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgRECADRE.Click
		
		Select Case DerButtonMouse
			Case e_mouse_button.LEFT_BUTTON
				cmd("AFFICHER_ZOOM")
			' The middle button does nothing on this icon. This empty case stays so that it does
			' not fall into another branch.
			Case e_mouse_button.MIDDLE_BUTTON
			Case e_mouse_button.RIGHT_BUTTON
				cmd("REDESS")
		End Select
	End Sub
	
	'UPGRADE_WARNING: L'événement imgRECADRE.MouseDown a été mis à niveau vers Visual Studio 2005 Amélioration : Plus de 16 boutons peuvent maintenant être détectés. Cliquez ICI pour plus d'informations.'
	Private Sub imgRECADRE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgRECADRE.MouseDown
		' Saved for imgRECADRE_Click, whose EventArgs carry no button.
		DerButtonMouse = CShort(eventArgs.Button \ &H100000)
	End Sub
	
	Private Sub imgUTI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUTI.Click
		Select Case DerButtonMouse
			Case e_mouse_button.RIGHT_BUTTON
				cmd("OUVRE.UTI2")
			Case e_mouse_button.LEFT_BUTTON
				' Left click reopens ficlia only if it exists. Otherwise it behaves like a right
				' click.
				If FichierExiste(ficlia, False) Then
					' VB And evaluates both operands. Encas_Main_Form is closed only when sys(20)
					' is 1 and the type is typatt_enc.
					If sys(20) = 1 And ATT_typ = e_TypAtt.typatt_enc Then Encas_Main_Form.Close()
					' Saved before openUTI replaces the current data with ficlia.
					BL_SaveUTI()
					openUTI(ficlia)
				Else
					cmd("OUVRE.UTI2")
				End If
		End Select
	End Sub
	
	Sub mnuCalculQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculQuitter.Click
		cmd("QUIT.CALCUL")
	End Sub
	
	Sub mnuCalD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalD.Click
		' CornGousset and Tube run the "CALCUL.ASS" calculation. All other types use "CALCUL.D".
		Select Case ATT_typ
			Case e_TypAtt.TypAtt_CornGousset, e_TypAtt.TypAtt_Tube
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
		VB6.ShowForm(Tab_Bou, VB6.FormShowConstants.Modal)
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
	
	Public Sub mnuGen03_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnuNew3.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNew3.DropDownItems.IndexOf(eventSender) - 1
		cmd("STD03_" & Index)
	End Sub
	
	Sub mnuGen07_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen07_défaut.Click
		cmd("BL07.NOUVEAU.DEFAUT")
	End Sub
	
	Public Sub mnuGen08_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnusENCAS_PouPot.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnusENCAS_PouPot.DropDownItems.IndexOf(eventSender) - mnusENCAS_PouPot.DropDownItems.IndexOf(_mnuGen08_0)
		cmd("STD08_" & Index)
	End Sub
	
	Public Sub mnuGen09_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnusAtt09.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnusAtt09.DropDownItems.IndexOf(eventSender) - mnusAtt09.DropDownItems.IndexOf(_mnuGen09_0)
		cmd("STD09_" & Index)
	End Sub
	
	Sub mnuGen09_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen09_défaut.Click
		cmd("BL09.NOUVEAU.DEFAUT")
	End Sub
	
	Public Sub mnuGen10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnusAtt10.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnusAtt10.DropDownItems.IndexOf(eventSender) - mnusAtt10.DropDownItems.IndexOf(_mnuGen10_0)
		cmd("STD10_" & Index)
	End Sub
	
	Sub mnuGen10_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen10_défaut.Click
		cmd("BL10.NOUVEAU.DEFAUT")
	End Sub
	
	Public Sub mnuGen11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnusAtt11.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnusAtt11.DropDownItems.IndexOf(eventSender) - mnusAtt11.DropDownItems.IndexOf(_mnuGen11_0)
		cmd("STD11_" & Index)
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
	
	Public Sub mnuGen12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnuNEW12.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNEW12.DropDownItems.IndexOf(eventSender) - mnuNEW12.DropDownItems.IndexOf(_mnuGen12_0)
		cmd("STD12_" & Index)
	End Sub
	
	Public Sub mnuGen13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnuNEW13.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNEW13.DropDownItems.IndexOf(eventSender) - mnuNEW13.DropDownItems.IndexOf(_mnuGen13_0)
		cmd("STD13_" & Index)
	End Sub
	Public Sub mnuGen14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnuNEW14.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNEW14.DropDownItems.IndexOf(eventSender) - mnuNEW14.DropDownItems.IndexOf(_mnuGen14_0)
		cmd("STD14_" & Index)
	End Sub
	
	Public Sub mnu2Gen12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnus2new12.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnus2new12.DropDownItems.IndexOf(eventSender) - mnus2new12.DropDownItems.IndexOf(_mnu2Gen12_0)
		cmd("STD12_" & Index)
	End Sub
	
	Public Sub mnu2Gen13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnus2new13.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnus2new13.DropDownItems.IndexOf(eventSender) - mnus2new13.DropDownItems.IndexOf(_mnu2Gen13_0)
		cmd("STD13_" & Index)
	End Sub
	
	Public Sub mnu2Gen14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnus2new14.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnus2new14.DropDownItems.IndexOf(eventSender) - mnus2new14.DropDownItems.IndexOf(_mnu2Gen14_0)
		cmd("STD14_" & Index)
	End Sub
	
	Sub mnuGen12_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen12_défaut.Click
		cmd("CREA_PIED.TUBR")
	End Sub
	
	Sub mnuGen13_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen13_défaut.Click
		cmd("CREA_PIED.TUBCIRC.PLA")
	End Sub
	
	Sub mnuGen14_défaut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGen14_défaut.Click
		cmd("CREA_PIED.TUBCIRC.BRD")
	End Sub
	
	Sub mnuImport_Prof_FL2ML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport_Prof_FL2ML.Click
		' dprg is joined with no separator added, so it must end with a path separator for this to
		' name a file inside that folder.
		consultfic(dprg & "PROF_FL2ML.MLX")
	End Sub
	
	Sub mnuImporter_AdvanceMétal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImporter_AdvanceMétal.Click
		cmd("IMPORT_ADV_M")
	End Sub
	Sub MnuImportPTQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuImportPTQ.Click
		cmd("OUVRE.UTI")
	End Sub
	Public Sub mnuNewAtt1_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		
		'UPGRADE_ISSUE: MenuItem propriété mnuNewEnc.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNewEnc.DropDownItems.IndexOf(eventSender) - 3
		cmd("STD01_" & Index)
	End Sub
	Public Sub mnuNewAtt2_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		
		'UPGRADE_ISSUE: MenuItem propriété mnuNewPied.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNewPied.DropDownItems.IndexOf(eventSender) - 2
		cmd("STD02_" & Index)
	End Sub
	Public Sub mnuNewAtt4_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		
		'UPGRADE_ISSUE: MenuItem propriété mnuNewT_L.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNewT_L.DropDownItems.IndexOf(eventSender) - 2
		cmd("STD04_" & Index)
	End Sub
	Public Sub mnuNewAtt5_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		
		'UPGRADE_ISSUE: MenuItem propriété mnuNewAtt5.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNewAtt5.DropDownItems.IndexOf(eventSender) - 2
		cmd("STD05_" & Index)
	End Sub
	
	Sub mnuNewAtt6_Default_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewAtt6_Default.Click
		cmd("BL06.NOUVEAU.DEFAUT")
	End Sub
	
	Public Sub mnuNewAtt6_std_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		
		'UPGRADE_ISSUE: MenuItem propriété mnuNouveau_Eclisse.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnuNouveau_Eclisse.DropDownItems.IndexOf(eventSender) - 1
		cmd("STD06_" & Index)
	End Sub
	Public Sub mnugen07_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short
		'UPGRADE_ISSUE: MenuItem propriété mnusENCAS_PouPou.Index a une mise à niveau non prise en charge. Cliquez ICI pour plus d'informations.
		Index = mnusENCAS_PouPou.DropDownItems.IndexOf(eventSender) - mnusENCAS_PouPou.DropDownItems.IndexOf(_mnuGen07_0)
		cmd("STD07_" & Index)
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
		
		' The template window is chosen from the current ATT_typ, not from the menu item.
		BOLERO1.BL_fenTPL(ATT_typ)
		
	End Sub
	
	Sub mnuOptCalcul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptCalcul.Click
		Select Case ATT_typ
			Case e_TypAtt.TypAtt_Enc_PouPou
				' Set before the modal show, because ShowForm does not return until BL07 closes.
				OuvreOnglet = 4
				VB6.ShowForm(BL07, VB6.FormShowConstants.Modal)
			Case e_TypAtt.TypAtt_Eclissage
				' Set before the modal show, because ShowForm does not return until BL06 closes.
				OuvreOnglet = 4
				VB6.ShowForm(BL06, VB6.FormShowConstants.Modal)
			Case Else
				cmd("OPT_CALCUL")
		End Select
	End Sub
	Public Sub mnuOptEd_opt1_all_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptEd_opt1_all.Click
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
		' Sends the same command as mnuEditer_OptionsTXT.
		cmd("EDITER_OPT.TXT")
	End Sub
	
	Sub mnuOptUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptUnit.Click
		' Reuses the mnuEd_Unit handler and passes that item as sender, so both menu entries
		' behave the same.
		mnuEd_Unit_Click(mnuEd_Unit, New System.EventArgs())
	End Sub
End Class
