' A dialog that edits the pen width, Csize, RSize and colour of every FNT_tab entry that is both
' selected and visible, plus one global print ratio. Load seeds the controls from the first
' matching entry and sets a chg_ box to Indeterminate wherever a later entry differs. Each edit
' ticks the matching chg_ box, and when AutoValide is on it calls exe at once. exe copies only the
' Checked properties onto each matching entry, saves the entries that changed and redraws.
' COMMUN.iniLoadForm is the shared flag that mutes the change handlers while controls are filled
' or toggled in code.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class MX_PRO_FNT
	Inherits System.Windows.Forms.Form
	Dim IsInitializing As Boolean
	Dim ExitSub As Boolean
	''' <summary>
	''' When True, each edit is applied at once through ValideAuto and the Valider/Appliquer buttons
	''' are hidden; it is stored under the config key Pro_FNT.AutoValide.
	''' </summary>
	Dim AutoValide As Boolean
	''' <summary>
	''' The form layout is saved before Dispose, and Load restores it later with SetupFormRead.
	''' </summary>
	Private Sub MX_PRO_FNT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		COMMUN.SetupFormSave(Me, "")
		Me.Dispose()
	End Sub
	Private Sub MX_PRO_FNT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Escape goes through xcmd so that closing is logged the same way as the toolbar button.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then 'quitter
			xcmd("QUITTER")
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		' KeyAscii is not changed above, so the key is only swallowed if the incoming character
		' was already Chr(0).
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Turning auto mode off only refreshes the toolbar and persists the setting, because
	''' chkAutoValide_Click runs ValideAuto only when AutoValide is True.
	''' </summary>
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		AutoValide = False
		chkAutoValide_Click()
	End Sub
	
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		AutoValide = True
		chkAutoValide_Click()
	End Sub
	
	Sub ValideAuto()
		' This is the single gate for auto-apply: nothing runs while controls are being filled in
		' code, or in manual mode.
		If COMMUN.iniLoadForm Or Not AutoValide Then Exit Sub
		exe()
	End Sub
	
	Private Sub MX_PRO_FNT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim Csize As Single
		Dim Color As Integer
		Dim nfnt As Short
		Dim DrawWidth As Short
		Dim first As Boolean
		Dim RSize As Single
		
		With ICO
			COMMUN.barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
			COMMUN.barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			COMMUN.barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
			COMMUN.barOutilsAjout_AutoVerif(Me)
			COMMUN.barOutilsAjout(imgMAXI, .imgMAXI, True, "")
			COMMUN.barOutilsAjout(imgMINI, .imgMINI, False, "")
			COMMUN.barOutilsAjout(imgAIDE, .imgAIDE, True, "")
			
			img_prevCOLOR.Image = .imgPETIT_MOINS.Image
			img_nextCOLOR.Image = .imgPETIT_PLUS.Image
		End With
		
		'thickness
		DrawWidth_next.Image = ICO.imgPETIT_PLUS.Image
		With DrawWidth_previous
			.Image = ICO.imgPETIT_MOINS.Image
			ToolTip1.SetToolTip(DrawWidth_previous, COMMUN.msgout(-363, "", "", ""))
		End With
		'
		COMMUN.iniLoadForm = True
		
		'INIT MAX
		COMMUN.initializeImage(Me.picDrawWidth)
		' exe reads the chosen width back from this Tag's DrawWidth, so the Tag must exist before
		' P_refresh or exe touch it.
		Me.picDrawWidth.Image.Tag = New COMMUN.Picture_VB6Data
		
		For nfnt = 1 To COMMUN.nFNT
			' The same selected-and-visible filter is used in exe, so the controls reflect exactly
			' the entries that will be changed.
			If Selec(nfnt) And CShort(FNT_Visible(nfnt)) Then
				With FNT_tab(nfnt)
					' The first match supplies the shown values and the later ones are compared
					' against it. For example, widths 2, 2 and 3 leave chg_DrawWidth
					' Indeterminate, and exe then skips width unless the user ticks the box.
					If Not first Then
						first = True
						DrawWidth = .Width
						picDrawWidth.Image.Tag.DrawWidth = DrawWidth
						'
						Csize = .Csize
						Me.txt_Csize.Text = Csize
						RSize = .RSize
						Me.txt_Rsize.Text = RSize
						Color = .Color
						picCOLOR.BackColor = System.Drawing.ColorTranslator.FromOle(Color)
						P_refresh(Me.picDrawWidth, 0, -2)
					Else
						If DrawWidth <> .Width Then
							Me.chg_DrawWidth.CheckState = System.Windows.Forms.CheckState.Indeterminate
						End If
						'
						If Csize <> .Csize Then
							Me.chg_Csize.CheckState = System.Windows.Forms.CheckState.Indeterminate
						End If
						'
						If RSize <> .RSize Then
							Me.chg_Rsize.CheckState = System.Windows.Forms.CheckState.Indeterminate
						End If
						'
						If Color <> .Color Then
							Me.chg_Color.CheckState = System.Windows.Forms.CheckState.Indeterminate
						End If
					End If
				End With
			End If
		Next nfnt
		
		txt_PrintRatio.Text = FNT_PrintRatio
		'
		AutoValide = CBool(System.Math.Abs(GCfgInt(Prog, "Pro_FNT.AutoValide", -1)))
		'
		COMMUN.iniLoadForm = False
		' This runs after the flag is cleared, so in auto mode exe runs once on opening; it
		' changes only Checked properties and saves the print ratio.
		chkAutoValide_Click()
		COMMUN.SetupFormRead(Me, "")
	End Sub
	
	Private Sub chkAutoValide_Click()
		If AutoValide And Not COMMUN.iniLoadForm Then
			ValideAuto()
		End If
		'
		imgVALIDER.Visible = Not AutoValide
		imgAPPLIQUER.Visible = Not AutoValide
		imgAUTOCALCUL_ON.Visible = Not AutoValide
		imgAUTOCALCUL_OFF.Visible = AutoValide
		wcfgInt(Prog, "Pro_FNT.AutoValide", CShort(AutoValide))
	End Sub
	
	
	Private Sub xcmd(ByRef c As String)
		Dim OrgIniLoadForm As Boolean
		
		hisActivControl(Me)
		his("CMD " & c, False, False)
		ExitSub = False
		OrgIniLoadForm = COMMUN.iniLoadForm
		Select Case c
			Case "MINI"
				' Muting around Check_All stops each checkbox handler from firing its own exe; a
				' single ValideAuto follows. The original flag is restored rather than False so
				' that a call made during loading stays muted.
				COMMUN.iniLoadForm = True
				Check_All(Me, 0)
				COMMUN.iniLoadForm = OrgIniLoadForm
				ValideAuto()
			Case "MAXI"
				COMMUN.iniLoadForm = True
				Check_All(Me, 1)
				COMMUN.iniLoadForm = OrgIniLoadForm
				ValideAuto()
			Case "QUITTER"
				Me.Close()
				ExitSub = True
			Case "APPLIQUER"
				exe()
				' redess runs even when nothing changed, and exe may already have redrawn once
				' when k > 0.
				redess()
			Case "VALIDER"
				' The 1 converts to True, so exe closes the form after applying.
				exe(1)
				ExitSub = True
		End Select
	End Sub
	
	Private Sub exe(Optional ByRef funload As Boolean = False)
		Dim p_PenWidth As Short
		Dim p_change_Width As Boolean
		Dim p_change_Color As Boolean
		Dim p_Color As Integer
		Dim p_change_csize As Boolean
		Dim p_change_Rsize As Boolean
		
		Dim i As Short
		Dim k As Short
		Dim x As Boolean
		Dim p_csize As Single
		Dim p_RSize As Single
		
		' Unchecked properties keep these defaults but are never written, because each assignment
		' below also requires its p_change_ flag.
		p_PenWidth = 0
		
		'BARRE DES INFOS
		p_change_Width = Me.chg_DrawWidth.CheckState = CheckState.Checked
		If p_change_Width Then
			p_PenWidth = CShort(picDrawWidth.Image.Tag.drawwidth)
		End If
		'
		p_change_csize = Me.chg_Csize.CheckState = CheckState.Checked
		If p_change_csize Then
			p_csize = cmn_ml_jv.caltxt(Me.txt_Csize.Text, True, False)
		End If
		'
		p_change_Rsize = Me.chg_Rsize.CheckState = CheckState.Checked
		If p_change_Rsize Then
			p_RSize = cmn_ml_jv.caltxt(Me.txt_Rsize.Text, True, False)
		End If
		'
		p_change_Color = chg_Color.CheckState = CheckState.Checked
		If p_change_Color Then
			p_Color = System.Drawing.ColorTranslator.ToOle(picCOLOR.BackColor)
		End If
		'
		For i = 1 To COMMUN.nFNT
			If Selec(i) And CShort(FNT_Visible(i)) Then
				x = False
				
				With FNT_tab(i)
					
					' For example, with width ticked at 3 and entries of widths 3 and 1, only the
					' second is written and k becomes 1.
					If p_change_Width And .Width <> p_PenWidth Then
						.Width = p_PenWidth
						x = True
					End If
					'
					If p_change_csize And .Csize <> p_csize Then
						.Csize = p_csize
						x = True
					End If
					'
					If p_change_Rsize And .RSize <> p_RSize Then
						.RSize = p_RSize
						x = True
					End If
					'
					If p_change_Color And .Color <> p_Color Then
						.Color = p_Color
						x = True
					End If
				End With
				
				If x Then
					FNT_Wcfg(i)
					k = k + 1
				End If
			End If
		Next i
		
		' The print ratio has no chg_ box and is applied on every exe. A value of zero or less,
		' such as "0", falls back to 2.5 before it is saved.
		FNT_PrintRatio = cmn_ml_jv.caltxt(txt_PrintRatio.Text, True, False)
		If FNT_PrintRatio <= 0 Then
			FNT_PrintRatio = 2.5
		End If
		WcfgSng("MELODY", "FNT_PRINTRATIO", FNT_PrintRatio)
		
		If k > 0 Then redess()
		' Closing happens only after the redraw and the config writes, so Valider persists
		' everything first.
		If funload Then
			Me.Close()
		End If
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		xcmd("VALIDER")
	End Sub
	
	Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
		xcmd("APPLIQUER")
	End Sub
	
	
	
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		xcmd("MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		xcmd("MINI")
	End Sub
	
	
	Private Sub chg_thickness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chg_DrawWidth.CheckedChanged
		If COMMUN.iniLoadForm Then Exit Sub
		hisCHK(chg_DrawWidth)
		ValideAuto()
	End Sub
	Private Sub chg_Color_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chg_Color.CheckedChanged
		If COMMUN.iniLoadForm Then Exit Sub
		hisCHK(chg_Color)
		ValideAuto()
	End Sub
	Private Sub Thickness_previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawWidth_previous.Click
		' The right button calls P_refresh with a step of 0 instead of -1, which is the same call
		' Load uses to draw the starting width.
		If DerButtonMouse = CONSTANT.e_MouseButton.RIGHT Then
			P_refresh(picDrawWidth, 0, -2)
		Else
			P_refresh(picDrawWidth, -1, -2)
		End If
		' Changing the width ticks its box so exe applies it even if it was Indeterminate.
		chg_DrawWidth.CheckState = CheckState.Checked
		ValideAuto()
	End Sub
	Private Sub Thickness_previous_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawWidth_previous.MouseDown
		' MouseDown fires before Click, so Click sees this value. Integer division of the
		' MouseButtons flags gives Left 1, Right 2 and Middle 4.
		DerButtonMouse = e.Button \ &H100000
	End Sub
	Private Sub Thickness_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawWidth_next.Click
		P_refresh(picDrawWidth, 1, -2)
		chg_DrawWidth.CheckState = CheckState.Checked
		ValideAuto()
	End Sub
	Private Sub Thickness_next_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawWidth_next.MouseDown
		DerButtonMouse = e.Button \ &H100000
	End Sub
	
	Private Sub picCOLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCOLOR.Click
		With ColorDialog1
			.Color = picCOLOR.BackColor
			' Cancelling leaves both the colour and chg_Color unchanged, so nothing is applied.
			If DialogResult.Cancel = .ShowDialog() Then
				Exit Sub
			End If
			picCOLOR.BackColor = .Color
		End With
		chg_Color.CheckState = CheckState.Checked
		ValideAuto()
	End Sub
	
	Private Sub cmb_Style_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If COMMUN.iniLoadForm Then Exit Sub
		
		chg_Csize.CheckState = CheckState.Checked
		ValideAuto()
	End Sub
	
	Private Sub chg_Rsize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chg_Rsize.CheckedChanged
		If COMMUN.iniLoadForm Then Exit Sub
		hisCHK(chg_Rsize)
		ValideAuto()
	End Sub
	
	Private Sub txt_Csize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Csize.LostFocus
		hisTXT(txt_Csize)
	End Sub
	
	Private Sub txt_Csize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Csize.TextChanged
		' Typing ticks the box so exe will parse and apply the field; the flag check stops Load's
		' seeding from doing so.
		If COMMUN.iniLoadForm Then Exit Sub
		chg_Csize.CheckState = CheckState.Checked
		ValideAuto()
	End Sub
	
	''' <summary>
	''' The history entry is logged on LostFocus, once per edit, rather than on each keystroke that
	''' TextChanged sees.
	''' </summary>
	Private Sub txt_Rsize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Rsize.LostFocus
		hisTXT(txt_Rsize)
	End Sub
	
	Private Sub txt_Rsize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Rsize.TextChanged
		If COMMUN.iniLoadForm Then Exit Sub
		chg_Rsize.CheckState = CheckState.Checked
		ValideAuto()
	End Sub
	
	Private Sub txt_PrintRatio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_PrintRatio.TextChanged
		' There is no box to tick here, because exe always reads the print ratio.
		If COMMUN.iniLoadForm Then Exit Sub
		ValideAuto()
	End Sub
	
	Private Sub img_prevCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_prevCOLOR.Click
		With picCOLOR
			' Stepping the colour counts as an edit, so chg_Color is ticked before auto-apply
			' runs.
			.BackColor = BasicColors_PrevColor(.BackColor)
			chg_Color.CheckState = CheckState.Checked
		End With
		ValideAuto()
	End Sub
	
	Private Sub img_nextCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_nextCOLOR.Click
		With picCOLOR
			.BackColor = BasicColors_NextColor(.BackColor)
			chg_Color.CheckState = CheckState.Checked
		End With
		ValideAuto()
	End Sub
End Class
