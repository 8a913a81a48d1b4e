' Lets the user choose a default file, and turn its use on or off, for seven "Attaches Tubes"
' slots, two "Pieds" slots and three "Encastrements" slots, each shown as a check box with a label
' holding the file name. Load copies the flags and names from the BL05_module, BL02_module_PIEDS
' and BL01_module arrays into the controls. Clicking a label opens a file dialog, and the VALIDER
' command writes the controls back to those arrays and to the configuration through WCfgStr.
' Toolbar clicks, Escape and the Activated input loop all send their commands through xcmd, which
' sets ExitSub so the loop knows when to stop. Closing the form saves its layout and the last
' selected tab.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class FIC_DEFAUT
	Inherits System.Windows.Forms.Form
	Private ExitSub As Boolean
	Private iniSS As Boolean
    Private IsInitializing As Boolean
	''' <summary>
	''' Sets every check box from v and from whether its label holds a file name, so that
	''' SELECTION_MINI (v = 0) clears all slots and SELECTION_MAXI (v = 1) checks only the slots
	''' that already have a file.
	''' </summary>
	Public Sub chg_chk(ByRef v As Short)
		
		Dim j As Short
		
		For j = 0 To 6
			' The comparison yields True (-1) or False (0) and is And-ed with v. For example, v =
			' 1 with the label "a.bl5" gives 1 And -1 = 1, which is Checked, while an empty label
			' gives 1 And 0 = 0, which is Unchecked.
			chkMenuTube(j).CheckState = System.Math.Abs(v And (lblFileTube(j).Text > ""))
		Next j
		
		For j = 0 To 1
			chkMenuPied(j).CheckState = System.Math.Abs(v And (lblFilePied(j).Text > ""))
		Next j
		
		For j = 0 To 2
			chkMenuEnc(j).CheckState = System.Math.Abs(v And (lblFileEnc(j).Text > ""))
		Next j
		
	End Sub
	
	'=================================================================================================
	
	Private Sub xcmd(ByRef c As String)
		Dim s As String
		Dim n As Short
		Dim texte As String
		
		' Each command is logged through his before it is dispatched.
		s = "CMD " & c
		Call his(s, False, False)
		
		Select Case c
			
			Case "SELECTION_MINI"
				Call chg_chk(0)
				
			Case "SELECTION_MAXI"
				Call chg_chk(1)
				
			Case "QUITTER", "QUIT"
				Me.Close()
				' Set after Close so that the Activated loop sees it when xcmd returns and leaves
				' at once.
				ExitSub = True
				
			Case "VALIDER"
				
				' Set before the writes, so the Activated loop stops once this command returns.
				ExitSub = True
				
				texte = ""
				For n = 0 To 6
					BL05_module.O5_DefaultFileName(n) = lblFileTube(n).Text
					' The flag stored is CShort(Boolean), so a checked slot is saved as -1 and an
					' unchecked one as 0. Load maps -1 back to Checked with Abs.
					BL05_module.O5_UseDefaultFile(n) = CShort(chkMenuTube(n).CheckState = System.Windows.Forms.CheckState.Checked)
					
					' Builds a space-separated flag list with a leading space. For example, with
					' only slots 0 and 2 checked it reads " -1 0 -1 0 0 0 0".
					texte = texte & " " & BL05_module.O5_UseDefaultFile(n)
					
					' Each slot's name goes under its own key, DefaultFile_Name_0 to
					' DefaultFile_Name_6, and the flag list is written once after the loop.
					Call WCfgStr("MELODY_ATTACHES_TUBES", "DefaultFile_Name_" & CStr(n), BL05_module.O5_DefaultFileName(n), False)
				Next n
				
				Call WCfgStr("MELODY_ATTACHES_TUBES", "Use_DefaultFile", texte, False)
				
				texte = ""
				For n = 0 To 1
					BL02_module_PIEDS.O2_DefaultFileName(n) = lblFilePied(n).Text
					BL02_module_PIEDS.O2_UseDefaultFile(n) = CShort(chkMenuPied(n).CheckState = System.Windows.Forms.CheckState.Checked)
					
					texte = texte & " " & BL02_module_PIEDS.O2_UseDefaultFile(n)
					
					Call WCfgStr("MELODY_ATTACHES_PIEDS", "DefaultFile_Name_" & CStr(n), BL02_module_PIEDS.O2_DefaultFileName(n), False)
				Next n
				
				Call WCfgStr("MELODY_ATTACHES_PIEDS", "Use_DefaultFile", texte, False)
				
				texte = ""
				For n = 0 To 2
					BL01_module.O1_DefaultFileName(n) = lblFileEnc(n).Text
					BL01_module.O1_UseDefaultFile(n) = CShort(chkMenuEnc(n).CheckState = System.Windows.Forms.CheckState.Checked)
					
					texte = texte & " " & BL01_module.O1_UseDefaultFile(n)
					
					Call WCfgStr("MELODY_ATTACHES_ENCASTR", "DefaultFile_Name_" & CStr(n), BL01_module.O1_DefaultFileName(n), False)
				Next n
				
				Call WCfgStr("MELODY_ATTACHES_ENCASTR", "Use_DefaultFile", texte, False)
				
				' The form closes only after all three groups have been stored and written.
				Me.Close()
				
			Case Else
				' Any other command resets ExitSub so that the Activated loop keeps reading input.
				ExitSub = False
		End Select
		
		
	End Sub
	
	'=================================================================================================
    Private Sub chkMenuEnc_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMenuEnc.CheckStateChanged
        ' Skipped while IsInitializing is set. Otherwise the check-state changes made by Load and
        ' chg_chk also recolor the labels.
        If IsInitializing Then Return

        Dim Index As Short = chkMenuEnc.GetIndex(eventSender)
        ' A checked slot shows its label on a white background, and an unchecked slot blends its
        ' label into the form's background color.
        lblFileEnc(Index).BackColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(chkMenuEnc(Index).CheckState = CheckState.Checked, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White), System.Drawing.ColorTranslator.ToOle(Me.BackColor))))
    End Sub
    Private Sub chkMenuPied_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMenuPied.CheckStateChanged
        If IsInitializing Then Return

        Dim Index As Short = chkMenuPied.GetIndex(eventSender)
        lblFilePied(Index).BackColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(chkMenuPied(Index).CheckState = CheckState.Checked, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White), System.Drawing.ColorTranslator.ToOle(Me.BackColor))))
    End Sub
    Private Sub chkMenuTube_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMenuTube.CheckStateChanged
        If IsInitializing Then Return

        Dim Index As Short = chkMenuTube.GetIndex(eventSender)
        lblFileTube(Index).BackColor = System.Drawing.ColorTranslator.FromOle(CInt(IIf(chkMenuTube(Index).CheckState = CheckState.Checked, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White), System.Drawing.ColorTranslator.ToOle(Me.BackColor))))
    End Sub

	'=================================================================================================
	
	Private Sub FIC_DEFAUT_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		Dim Specifique As Boolean
		
		' The last-used tab is restored only once per opening, because FormClosed clears iniSS
		' again.
		If Not iniSS Then
			Call SSTab_LastTab(Me, SSTab2, False, -1)
			iniSS = True
		End If
		
		xaX = 5
		
		Call inisaisie()
		
		' Runs while NbNivmac is positive. Each pass reads input through saisieDon and, when xi >
		' 0, dispatches on the category in xac(1), with xac(2) carrying the command name for CMD.
		Do While NbNivmac > 0
			
			Specifique = False
			Call saisieDon(Specifique)
			If xi > 0 Then
				Select Case xac(1)
					
					Case "CHK"
						Call Chk_Activate(Me)
						
					Case "CMB"
						Call cmb_activate(Me)
						
					Case "CMD"
						Call xcmd(xac(2))
						' Leaves the handler right away after QUITTER or VALIDER, because the form
						' is closing.
						If ExitSub Then Exit Sub
						
					Case "TXT"
						Call txt_activate(Me)
						
				End Select
			End If
			
		Loop 
		
	End Sub
	
	'=================================================================================================
	
	Private Sub FIC_DEFAUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' Escape behaves like the quit button.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			Call xcmd("QUITTER")
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		' KeyAscii is not changed above, so the key is marked handled only when its character code
		' is 0.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	'=================================================================================================
	
	Private Sub FIC_DEFAUT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Autorisation As Short
		
		
		Call SetupFormRead(Me, "")
		
		' Builds the toolbar from the quit, validate, mini, maxi and help images. Their Click
		' handlers below send the matching commands to xcmd.
		Call barOutilsInit(imgQUITTER, ICO.ImgQUITTER, "", 1, 0)
		Call barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
		Call barOutilsAjout(imgMINI, ICO.imgMINI, True, "")
		Call barOutilsAjout(imgMAXI, ICO.imgMAXI, False, "")
		Call barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
		
		
		For Autorisation = 0 To 6
			' The captions come from Msgout entries 30–36 for tubes, 40–41 for feet and 45–47 for
			' recesses.
			Me.chkMenuTube(Autorisation).Text = Msgout(30 + Autorisation, "", "", "")
			' Abs turns a stored flag of -1 into 1, which is Checked.
			Me.chkMenuTube(Autorisation).CheckState = System.Math.Abs(BL05_module.O5_UseDefaultFile(Autorisation))
			Me.lblFileTube(Autorisation).Text = LCase(BL05_module.O5_DefaultFileName(Autorisation))
		Next Autorisation 
		
		For Autorisation = 0 To 1
			Me.chkMenuPied(Autorisation).Text = Msgout(40 + Autorisation, "", "", "")
			Me.chkMenuPied(Autorisation).CheckState = System.Math.Abs(BL02_module_PIEDS.O2_UseDefaultFile(Autorisation))
			Me.lblFilePied(Autorisation).Text = LCase(BL02_module_PIEDS.O2_DefaultFileName(Autorisation))
		Next Autorisation 
		For Autorisation = 0 To 2
			Me.chkMenuEnc(Autorisation).Text = Msgout(45 + Autorisation, "", "", "")
			Me.chkMenuEnc(Autorisation).CheckState = System.Math.Abs(BL01_module.O1_UseDefaultFile(Autorisation))
			Me.lblFileEnc(Autorisation).Text = LCase(BL01_module.O1_DefaultFileName(Autorisation))
		Next Autorisation 
        dlgOpen.InitialDirectory = disc
    End Sub
	
	'=================================================================================================
    Private Sub FIC_DEFAUT_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		If IsInitializing = True Then Exit Sub
		
		' All layout values are in twips, with m as a 50-twip margin.
		Dim m As Single = 50
		
		With SSTab2
			
			' taille et position de la structure à onglets
			
			.Left = VB6.TwipsToPixelsX(m)
			' The tab control starts one margin from the left and is 200 twips narrower than the
			' form.
			.Width = Me.Width - VB6.TwipsToPixelsX(4 * m)
			
			Dim lWidth1 As Single
			Dim lWidth2 As Single
			Dim lLeft2 As Single
			
			lLeft2 = 6 * m
			' Labels start at 300 twips. For a tab 6000 twips wide, a label is 6000 − 300 − 50 =
			' 5650 twips wide and a check box is 6000 − 100 = 5900 twips wide.
			lWidth1 = VB6.PixelsToTwipsX(.Width) - lLeft2 - m
			lWidth2 = VB6.PixelsToTwipsX(.Width) - m - m
			
			Dim n As Short
			Dim s As Short
			
			' The user's current tab is saved before tab 3 is selected for the resizing, and it is
			' restored at the end. This read must come before the switch.
			s = .SelectedIndex
			.SelectedIndex = 3
			
			For n = 0 To 6
				With lblFileTube(n)
					.Left = VB6.TwipsToPixelsX(lLeft2)
					.Width = VB6.TwipsToPixelsX(lWidth1)
				End With
				
				With chkMenuTube(n)
					.Width = VB6.TwipsToPixelsX(lWidth2)
					.Left = VB6.TwipsToPixelsX(m)
				End With
			Next n
			
			For n = 0 To 1
				With lblFilePied(n)
					.Left = VB6.TwipsToPixelsX(lLeft2)
					.Width = VB6.TwipsToPixelsX(lWidth1)
				End With
				
				With chkMenuPied(n)
					.Left = VB6.TwipsToPixelsX(m)
					.Width = VB6.TwipsToPixelsX(lWidth2)
				End With
			Next n
			
			For n = 0 To 2
				With lblFileEnc(n)
					.Left = VB6.TwipsToPixelsX(lLeft2)
					.Width = VB6.TwipsToPixelsX(lWidth1)
				End With
				
				With chkMenuEnc(n)
					.Left = VB6.TwipsToPixelsX(m)
					.Width = VB6.TwipsToPixelsX(lWidth2)
				End With
			Next n
			.SelectedIndex = s
			
		End With
		
	End Sub
	
	'=================================================================================================
	
	Private Sub FIC_DEFAUT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' Saves the form setup and the last selected tab. iniSS is cleared so the next Activated
		' restores the tab again.
		Call SetupFormSave(Me, "")
		
		Call SSTab_SaveDer(Me, SSTab2, False)
		iniSS = False
		
		Me.Dispose()
		
	End Sub
	
	'*------------------------------------------------------------------------------------------------------
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		
		Dim txt As String
		
		txt = ""
		' Opens help with an empty topic.
		Call AppelAide(txt, "")
		
	End Sub
	
	Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
		Call xcmd("SELECTION_MAXI")
	End Sub
	
	Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
		Call xcmd("SELECTION_MINI")
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
		Call xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
		Call xcmd("VALIDER")
	End Sub
	
	Private Sub lblFileEnc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFileEnc.Click
		Dim Index As Short = lblFileEnc.GetIndex(eventSender)
		
		Dim lblFileName As String = lblFileEnc(Index).Text
		
		' On a confirmed choice, the label takes the chosen file and the slot is checked. That
		' check also turns the label white through its CheckStateChanged handler.
		If lblFile_Click("BL1", "Encastrements", lblFileName, chkMenuEnc(Index).Text) Then
			lblFileEnc(Index).Text = lblFileName
			chkMenuEnc(Index).CheckState = System.Windows.Forms.CheckState.Checked
		End If
	End Sub
	
	Private Sub lblFileTube_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFileTube.Click
		
		Dim Index As Short = lblFileTube.GetIndex(eventSender)
		
		Dim lblFileName As String = lblFileTube(Index).Text
		
		If lblFile_Click("BL5", "Attaches Tubes", lblFileName, chkMenuTube(Index).Text) Then
			lblFileTube(Index).Text = lblFileName
			chkMenuTube(Index).CheckState = System.Windows.Forms.CheckState.Checked
		End If
	End Sub
	
	Private Sub lblFilePied_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblFilePied.Click
		Dim Index As Short = lblFilePied.GetIndex(eventSender)
		
		Dim lblFileName As String = lblFilePied(Index).Text
		
		If lblFile_Click("BL2", "Pieds", lblFileName, chkMenuPied(Index).Text) Then
			lblFilePied(Index).Text = lblFileName
			chkMenuPied(Index).CheckState = System.Windows.Forms.CheckState.Checked
		End If
	End Sub
	
	''' <summary>
	''' Shows an open dialog limited to existing files of the given extension, for example the
	''' filter "Pieds|*.BL2", starting at disc with the current name preselected. It returns True
	''' only when the user confirms and the resulting name is not empty, and it hands the chosen
	''' name back through the ByRef DefaultFileName.
	''' </summary>
	Private Function lblFile_Click(ByRef extension As String, ByRef TypeFileName As String, ByRef DefaultFileName As String, ByRef TitreDefaultFile As String) As Boolean
        With dlgOpen
            .Title = TitreDefaultFile
            .DefaultExt = extension
            .CheckFileExists = True
            .InitialDirectory = disc
            .Filter = TypeFileName & "|*." & extension
            .FileName = DefaultFileName
            ' Cancel leaves DefaultFileName as it was, so the caller keeps the old label text.
            If System.Windows.Forms.DialogResult.Cancel = .ShowDialog Then
                lblFile_Click = False
            Else
                DefaultFileName = .FileName
                lblFile_Click = DefaultFileName > ""
            End If
        End With
    End Function
End Class
