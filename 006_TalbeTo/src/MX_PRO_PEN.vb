' A form that edits the width, style and color shared by every pen that is both selected and
' visible. On load, the first such pen fills the controls, and any attribute on which a later pen
' differs gets its checkbox set to Indeterminate. Most edits tick the matching checkbox and call
' ValideAuto, which runs exe only when auto-validation is on and iniLoadForm is clear. exe writes
' only the Checked attributes, and only to pens whose value differs. It saves each changed pen and
' repaints once. iniLoadForm must wrap every bulk control change so that event handlers do not
' apply a half-built state.
Option Strict Off
Option Explicit On
Partial Public Class MX_PRO_PEN
	Inherits System.Windows.Forms.Form
	
	Private IsInitializing As Boolean
    ''' <summary>
    ''' Reset to False at the start of each xcmd command and set to True after QUITTER or VALIDER.
    ''' </summary>
    Private ExitSub As Boolean
	''' <summary>
	''' When True, each edit is applied at once through ValideAuto. It is persisted under
	''' "Pro_Pen.AutoValide".
	''' </summary>
	Private AutoValide As Boolean
	
	
	Private Sub MX_PRO_PEN_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' Layout is saved before Dispose, while the controls can still be read.
		SetupFormSave(Me, "")
		
		Call Dispose()
		
		
	End Sub
	
	Private Sub MX_PRO_PEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			' Escape goes through xcmd so that quitting is logged exactly like the toolbar button.
			xcmd("QUITTER")
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		' KeyAscii is never altered here, so the key is swallowed only when it was already a null
		' character.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	''' <summary>
	''' The OFF image is only visible while AutoValide is True, so clicking it switches
	''' auto-validation off. chkAutoValide_Click then swaps the images and saves the setting.
	''' </summary>
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		
		AutoValide = False
		
		chkAutoValide_Click()
		
	End Sub
	
	''' <summary>
	''' Switching auto-validation on also applies the current checked edits immediately, through
	''' chkAutoValide_Click.
	''' </summary>
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		
		AutoValide = True
		
		chkAutoValide_Click()
		
	End Sub
	
	Public Sub ValideAuto()
		
		' This guard lets every handler call ValideAuto unconditionally: nothing is applied during
		' bulk loads or in manual mode.
		If (iniLoadForm Or Not AutoValide) Then Exit Sub
		
		Call exe()
		
	End Sub
	
	Private Sub MX_PRO_PEN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		Dim n As Short
		
		Dim color As Integer
		Dim style As Short
		Dim w As Short
		Dim init As Boolean
		With ICO
			barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
			barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
			barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")

			barOutilsAjout_AutoVerif(Me)

			barOutilsAjout(imgMAXI, .imgMAXI, True, "")
			barOutilsAjout(imgMINI, .imgMINI, False, "")
			barOutilsAjout(imgAIDE, .imgAIDE, True, "")

			img_prevCOLOR.Image = .imgPETIT_MOINS.Image
			img_nextCOLOR.Image = .imgPETIT_PLUS.Image
		End With
		
		DrawWidth_next.Image = ICO.imgPETIT_PLUS.Image
        With DrawWidth_previous
            .Image = ICO.imgPETIT_MOINS.Image
            ToolTip1.SetToolTip(DrawWidth_previous, msgout(-363, "", "", ""))
        End With
		' Set before the controls are filled, so that cmb_Style.SelectedIndexChanged and the
		' checkbox handlers exit early instead of ticking boxes or applying.
		iniLoadForm = True

		' The seven style names are added in code order 0 to 6, so a combo index equals a pen
		' Style value.
		For n = 0 To 6
			cmb_Style.Items.Add(DrawStyle_2_str(n))
        Next n
		
		Call initializeImage(picDrawWidth)
        picDrawWidth.Image.Tag = New Picture_VB6Data
		
        ' Example: three pens with widths 2, 2 and 3 show width 2, and chg_DrawWidth becomes
        ' Indeterminate. Because exe applies only Checked attributes, the mixed widths survive
        ' until the user picks a width.
        For n = 1 To nPEN
            If (Selec(n) And PEN_Visible(n)) Then
                With n
                    If Not init Then
                        'première valeur
                        init = True
                        w = PEN_tab(n).Width
                        picDrawWidth.Image.Tag.DrawWidth = w

                        style = PEN_tab(n).Style
                        cmb_Style.SelectedIndex = style

                        color = PEN_tab(n).Color
                        picCOLOR.BackColor = ColorTranslator.FromOle(color)

                        Call P_refresh(picDrawWidth, 0, -2)
                    Else
                        If (w <> PEN_tab(n).Width) Then
                            chg_DrawWidth.CheckState = System.Windows.Forms.CheckState.Indeterminate
                        End If
                        If (style <> PEN_tab(n).Style) Then
                            chg_Style.CheckState = System.Windows.Forms.CheckState.Indeterminate
                        End If
                        If (color <> PEN_tab(n).Color) Then
                            chg_Color.CheckState = System.Windows.Forms.CheckState.Indeterminate
                        End If
                    End If
                End With
            End If
        Next n

        ' The default -1 becomes 1, which converts to True. A saved Boolean True (stored as -1)
        ' also reads back as True, and 0 reads as False.
        AutoValide = Math.Abs(GCfgInt(Prog, "Pro_Pen.AutoValide", -1))
		
		' The flag is cleared before chkAutoValide_Click, so with auto-validation on, exe runs
		' once at load. Since exe only writes Checked attributes, this changes nothing unless a
		' box is Checked.
		iniLoadForm = False
		
		chkAutoValide_Click()
		
        SetupFormRead(Me, "")
		
	End Sub
	
	Private Sub chkAutoValide_Click()

        If (AutoValide And Not iniLoadForm) Then
            Call ValideAuto()
        End If

        ' In auto mode, edits apply themselves, so Valider and Appliquer are hidden and only the
        ' OFF toggle is shown.
        imgVALIDER.Visible = Not AutoValide
        imgAPPLIQUER.Visible = Not AutoValide
        imgAUTOCALCUL_ON.Visible = Not AutoValide
        imgAUTOCALCUL_OFF.Visible = AutoValide

        wcfgInt(Prog, "Pro_Pen.AutoValide", AutoValide)

    End Sub
	
	Private Sub xcmd(ByRef c As String)
		
		hisActivControl(Me)
		his("CMD " & c, False, False)
		
		ExitSub = False
		
		Select Case c
			
			Case "MINI"
				' Check_All runs with the flag set so that each CheckedChanged handler exits. A
				' single ValideAuto afterwards then applies the combined result.
				iniLoadForm = True
				Check_All(Me, 0)
				iniLoadForm = False
				
				' contrôle automatique pas de validation
				Call ValideAuto()
				
			Case "MAXI"
				iniLoadForm = True
				Check_All(Me, 1)
				iniLoadForm = False
				
				' contrôle automatique pas de validation
				Call ValideAuto()
				
			Case "QUITTER"
				Me.Close()
				
				ExitSub = True
			
			Case "APPLIQUER"
                ' Applies the edits and redraws, but keeps the form open for further edits.
                Call exe()
                Call redess()
			
			Case "VALIDER"
                ' Passing True makes exe close the form after applying.
                Call exe(True)
                ExitSub = True
			
		End Select
		
	End Sub
	
    ''' <summary>
    ''' Reads the controls once, then updates the selected visible pens. When funload is True, the
    ''' form closes afterwards.
    ''' </summary>
    Private Sub exe(Optional ByRef funload As Boolean = False)
        Dim changePEN As Boolean
        Dim n As Short
        Dim w As Short
        Dim setting_width As Boolean, setting_style As Boolean, setting_color As Boolean
        Dim style As Short
        Dim CountChanged As Short
        Dim color As Integer
        CountChanged = 0

        '_ setting checked
        setting_width = chg_DrawWidth.CheckState = System.Windows.Forms.CheckState.Checked
        If (setting_width) Then
            w = picDrawWidth.Image.Tag.drawwidth
        End If

        setting_style = chg_Style.CheckState = System.Windows.Forms.CheckState.Checked
        If (setting_style) Then
            style = cmb_Style.SelectedIndex
        End If

        setting_color = chg_Color.CheckState = System.Windows.Forms.CheckState.Checked
        If (setting_color) Then
            color = ColorTranslator.ToOle(picCOLOR.BackColor)
        End If

        '_ setting pens
        For n = 1 To nPEN
            If (Selec(n) And PEN_Visible(n)) Then
                With n
                    changePEN = False
                    ' Comparing before assigning means unchanged pens are neither saved nor
                    ' counted. Example: three pens, width set to 4, two already at 4 gives one
                    ' PEN_Wcfg call, CountChanged = 1 and a single redess.
                    If (setting_width And PEN_tab(n).Width <> w) Then
                        changePEN = True
                        PEN_tab(n).Width = w
                    End If
                    If (setting_style And PEN_tab(n).Style <> style) Then
                        changePEN = True
                        PEN_tab(n).Style = style
                    End If
                    If (setting_color And PEN_tab(n).Color <> color) Then
                        changePEN = True
                        PEN_tab(n).Color = color
                    End If
                    If changePEN Then
                        Call PEN_Wcfg(n)
                        CountChanged += 1
                    End If
                End With
            End If
        Next n

        '_ repaint
        If (CountChanged > 0) Then
            Call redess()
        End If

        '_ close the form
        If (funload) Then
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
	
	Private Sub chg_thickness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chg_DrawWidth.CheckedChanged
		
		' This guard stops Check_All and form loading from logging or applying each box
		' separately.
		If (iniLoadForm) Then
			Exit Sub
		End If
		
		Call hisCHK(chg_DrawWidth)
		
		Call ValideAuto()
		
	End Sub
	
	Private Sub chg_Color_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chg_Color.CheckedChanged
		
		If (iniLoadForm) Then
			Exit Sub
		End If
		
		Call hisCHK(chg_Color)
		
		Call ValideAuto()
		
	End Sub
	
	Private Sub Thickness_previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawWidth_previous.Click
		
		' DerButtonMouse was set by the MouseDown handler, which fires before Click. A right click
		' calls P_refresh with step 0, a left click with -1.
		Select Case DerButtonMouse
			
			Case e_MouseButton.RIGHT
				P_refresh(picDrawWidth, 0, -2)
			Case Else
				P_refresh(picDrawWidth, -1, -2)
				
		End Select
		
		' Changing the width implies the user wants it applied, so the checkbox is forced to
		' Checked even if it was Indeterminate.
		chg_DrawWidth.CheckState = System.Windows.Forms.CheckState.Checked
		
		Call ValideAuto()
		
	End Sub
	
	Private Sub Thickness_previous_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawWidth_previous.MouseDown
		
		' MouseButtons.Left is &H100000 and Right is &H200000, so dividing gives 1 for left and 2
		' for right.
		DerButtonMouse = CType(e.Button \ &H100000, e_MouseButton)
		
	End Sub
	
	Private Sub Thickness_next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawWidth_next.Click
		
		P_refresh(picDrawWidth, 1, -2)
		
		chg_DrawWidth.CheckState = System.Windows.Forms.CheckState.Checked
		
		Call ValideAuto()
		
	End Sub
	
	Private Sub Thickness_next_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DrawWidth_next.MouseDown
		
		DerButtonMouse = CType(e.Button \ &H100000, e_MouseButton)
		
	End Sub
	
	Private Sub picCOLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCOLOR.Click
		
		With ColorDialog1
			.Color = picCOLOR.BackColor
			' Cancelling leaves the color, its checkbox and the pens untouched.
			If (.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then Exit Sub
			picCOLOR.BackColor = .Color
		End With
		
		chg_Color.CheckState = System.Windows.Forms.CheckState.Checked
		
        ValideAuto()
		
	End Sub
	
	Private Sub cmb_Style_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Style.SelectedIndexChanged
		
		' This guard keeps the SelectedIndex set during loading from ticking chg_Style.
		If (iniLoadForm) Then Exit Sub
		
		chg_Style.CheckState = System.Windows.Forms.CheckState.Checked
		
		Call ValideAuto()
		
	End Sub
	
	Private Sub img_prevCOLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_prevCOLOR.Click
		
		With picCOLOR
            ' Steps the swatch backward through the basic color list, then ticks and applies it
            ' like any other color edit.
            .BackColor = BasicColors_PrevColor(.BackColor)
        End With

        chg_Color.CheckState = System.Windows.Forms.CheckState.Checked

        ValideAuto()
		
	End Sub
	
	Private Sub img_nextCOLOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_nextCOLOR.Click
		
		With picCOLOR
            ' Steps the swatch forward through the basic color list. The color is then ticked and
            ' applied just as in img_prevCOLOR_Click.
            .BackColor = BasicColors_NextColor(.BackColor)
        End With

        chg_Color.CheckState = System.Windows.Forms.CheckState.Checked

        ValideAuto()

	End Sub
End Class
