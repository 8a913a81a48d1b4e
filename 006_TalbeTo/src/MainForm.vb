' Main window of a catalogue program. On load it sets the program identity and globals, reads
' configuration and profile, builds menus and a toolbar, and then does one of two things: it opens
' a single dialog chosen by a command-line switch and ends the process, or it runs a start
' command. Menu items, toolbar images and tagged items all become command strings passed to xcmd.
' xcmd shows the matching dialog, or passes unknown strings to the consult, technical-support and
' shared handlers in turn.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Class MainForm
	Inherits System.Windows.Forms.Form
	
	
	Sub mnuEd_Unit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEd_Unit.Click
		xcmd("UNITES_EDITION")
	End Sub
	
	
	Sub mnuEditer_OptionsRTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_OptionsRTF.Click
		xcmd("OPT_RTF")
	End Sub
	
	
	Private Sub Main_Renamed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim K As Short
		Dim c As Char
		' The key is turned into its code and back into a character, and only U or u acts. This
		' opens RTF_Options the same way as UNITES_EDITION, but bypasses xcmd, so nothing is
		' written to his.
		K = Asc(e.KeyChar)
		c = Chr(K)
		If c = "U" OrElse c = "u" Then
			OuvreOnglet = 2
			RTF_Options.ShowDialog()
		End If
	End Sub
	
	Private Sub Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim CodeMat, Prf As String
		Dim Mat, Rev As Short
		Dim Codproprevet As String
		
		
		
		rac = "MX"
		Prog = "ML_CAT"
		rac3 = "CAT"
		
		ProgID = e_ProgID.Catalogue
		
		iniGammeMELODY()
		initGlobalVariables()
		
		
		titre_prog = "MELODY Catalogues"
		
		prog_name = Prog
		
		protect = 15000
		serie = 15000
		
		' NiveauClé copies protect, so it must be assigned after protect.
		NiveauClé = protect
		
		TestModeMiseAuPoint()
		
		init()
		Init_Cmn_Cm()

		Call LitFicRail()
		Call IniTitreTypSec()

		Prf = ""
		Call lectprof(Prf)
		Call RTF_LoadCfg()
		
		Ini_MnuSupTech()
		Ini_mnuConsult()
		' Both calculation menus are hidden here, after the consult and support menus are built.
		mnuCalcul.Visible = False
		mnuCalcul_CodeSteel.Visible = False
		Ini_MnuAide()
		maincaption("")
		SetupFormRead(Me, "")
		
		' The form is shown before the toolbar is built, and barOutilsInit receives the bottom of
		' the menu's display rectangle.
		Me.Show()
		
		
		With ICO
			barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
			barOutilsAjout(imgNOTE, .imgNOTE, True, "Options édition")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")
		End With
		
		If Command() > "" Then his("' " & Msgout(-894, "", "", "") & " : " & Command(), False, False)
		CodeMat = Command()
		If CodeMat > "" Then
			' A quoted argument loses its first and last characters, so "/MAT" in quotes becomes
			' /MAT before the switch tests.
			If StrLeft(CodeMat, Chr(34), False) And StrRight(CodeMat, Chr(34), False) Then CodeMat = Mid(CodeMat, 2) : CodeMat = StrDelRight(CodeMat, 1)
			' Every branch shows one modal dialog and then ends the process, so the main window
			' never stays open in switch mode. Val reads the number from CodeMat as wStrLeft
			' leaves it.
			If StrLeft(CodeMat, "/GAM", False) Then
				Tab_Prf_Gam.ShowDialog()
				End
			ElseIf wStrLeft(CodeMat, "/NUGAM=") Then 
				Mat_raz(Selec, 0)
				Mat = Val(CodeMat) : OuvreOnglet = StrGetTab(CodeMat) : Selec(Mat) = True
				PROP_GAM.ShowDialog()
				End
			ElseIf StrLeft(CodeMat, "/MAT", False) Then 
				Tab_Mat.ShowDialog()
				End
			ElseIf StrLeft(CodeMat, "/AJMAT", 0) And Not StrLeft(CodeMat, "/AJMAT=", 0) Then 
				ML_val(1) = 999
				ML_val(2) = NBMATER + 1
				PROP_MAT.ShowDialog()
				End
			ElseIf wStrLeft(CodeMat, "/NUMAT=") Then 
				Mat = Val(CodeMat)
				' A number outside 0..NBMATER shows the material table instead, then ends.
				If Mat < 0 Or Mat > NBMATER Then Tab_Mat.ShowDialog() : End
				ML_val(Mat) = True
				PROP_MAT.ShowDialog()
				End
			ElseIf wStrLeft(CodeMat, "/AJMAT=") Then 
				Mat = Val(CodeMat)
				ML_val(1) = 999
				ML_val(2) = Mat
				PROP_MAT.ShowDialog()
				End
			ElseIf StrLeft(CodeMat, "/REV", 0) Then 
				Tab_Rev.ShowDialog()
				End
			ElseIf StrLeft(CodeMat, "/AJREV", 0) Then 
				' For /AJREV=12, Mid from position 7 gives "=12", TrimStart gives "12" and Val
				' gives 12. For plain /AJREV, Rev becomes 0.
				Rev = Val(Mid(CodeMat, Len("/AJREV") + 1).TrimStart("="c))
				ML_val(1) = 999
				ML_val(2) = Rev
				PROP_REV.ShowDialog()
				End
			ElseIf StrLeft(CodeMat, "/RAIL", 0) Then 
				MX_Tab_Rails.ShowDialog()
				End
			End If
		End If
		
		' Reached only when no switch branch ran; a non-empty start command goes through the
		' normal dispatcher.
		Codproprevet = ExtracCMDstart()
		If Codproprevet > "" Then xcmd(Codproprevet)
	End Sub
	
	Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		
	End Sub
	
	''' <summary>
	''' Each command is logged with his first. Unknown strings try the consult handler, then
	''' technical support. If both decline, the string is stored in the shared cmd and cmdcmn runs,
	''' which is how EDITER and OUVRE.XX_PREFER are handled.
	''' </summary>
	Sub xcmd(ByRef c As String)
		Dim n As String
		
		
		n = ""
		his(c, False, False)
		Select Case c
			Case "TAB_REV" : Tab_Rev.ShowDialog()
			Case "TAB_MAT" : Tab_Mat.ShowDialog()
			Case "TAB_RAIL" : MX_Tab_Rails.ShowDialog()
			Case "TAB_GAM" : Tab_Prf_Gam.ShowDialog()
			' The two RTF_Options commands differ only in the OuvreOnglet value set before the
			' dialog opens.
			Case "UNITES_EDITION" : OuvreOnglet = 2 : RTF_Options.ShowDialog()
			Case "OPT_RTF" : OuvreOnglet = 0 : RTF_Options.ShowDialog()
			' End stops the process at once without raising FormClosed, so SetupFormSave is not
			' reached on this path; the session history is closed first (under Mono, End closes no file).
			Case "QUITTER" : FileClose(nuHIS) : End
			Case "CFG.EDITION" : Cfg_Ed.ShowDialog()
			Case Else
				If ExecCmd_mnuConsult(c) Then Exit Sub
				
				If Not ExecCmd_mnuSupTech(c) Then
					cmd = c
					cmdcmn()
				End If
		End Select
	End Sub
	
	Sub mnuFicMat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicMat.Click
		xcmd("TAB_MAT")
	End Sub
	
	Sub mnuFicRails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicRails.Click
		xcmd("TAB_RAIL")
	End Sub
	
	Sub mnuFicRev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicRev.Click
		xcmd("TAB_REV")
	End Sub
	
	Sub mnuGamPrf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGamPrf.Click
		xcmd("TAB_GAM")
	End Sub
	
	Sub mnuQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuitter.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub Main_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
		
		
		MainMESSAGE("", False)
	End Sub
	
	Private Sub Main_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		
		' Form placement is saved before Dispose, on every close that passes through FormClosed.
		SetupFormSave(Me, "")
		Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		
		AppelAide("Présentation", "")
	End Sub
	
	Private Sub imgAIDE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseMove
		
		
		MainMESSAGE("Appel de l'aide en ligne", False)
	End Sub
	
	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		' DerButtonMouse is set by MouseDown, which fires before Click, so a right click runs
		' EDITION_DEFAUT.
		If (DerButtonMouse = e_MouseButton.RIGHT) Then
			xcmd("EDITION_DEFAUT")
		Else
			xcmd("EDITER")
		End If
	End Sub
	
	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		' MouseButtons values are multiples of 1048576, so Left gives 1, Right (2097152) gives 2
		' and Middle gives 4.
		DerButtonMouse = eventArgs.Button \ 1048576
	End Sub
	
	Private Sub imgNOTE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseMove
		MainMESSAGE("Editer la note de calcul, ClicD=Dernier", False)
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	Sub mnuSupTech_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSupTech.Click
		' The index identifies which array item raised the event, and that item's Tag holds its
		' command string.
		Dim Index As Short = mnuSupTech.GetIndex(eventSender)
		tag2cmd(mnuSupTech(Index).Tag)
	End Sub
	
	Sub mnuConsult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuconsult.Click
		Dim Index As Short = mnuconsult.GetIndex(eventSender)
		tag2cmd(mnuconsult(Index).Tag)
	End Sub
	
	Sub tag2cmd(ByVal tag_Renamed As String)
		' The tag passes through NoBlanc before dispatch, so xcmd compares the result and not the
		' raw tag.
		xcmd(NoBlanc(tag_Renamed))
	End Sub
	
	Sub mnuAide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAide.Click
		Dim Index As Short = mnuAide.GetIndex(eventSender)
		tag2cmd(mnuAide(Index).Tag)
	End Sub
	
	Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' There is no Handles clause here; under Option Strict Off, a sender that is not a
		' ToolStripMenuItem fails at this conversion.
		Dim it As System.Windows.Forms.ToolStripMenuItem = eventSender
		tag2cmd(it.Tag)
	End Sub
	
	Private Sub Main_Renamed_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
		' Repainting is skipped while the window is minimized.
		If WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
			Refresh()
		End If
	End Sub
	
	Private Sub mnuPreferencesGamme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreferencesGamme.Click
		xcmd("OUVRE.XX_PREFER")
	End Sub
End Class
