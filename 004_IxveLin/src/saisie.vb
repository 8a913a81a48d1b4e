' Dialog that reads one input line for the current command cmd. On load it builds the toolbar,
' labels and help from message entries tied to nucmd, then fills the combo with command-specific
' lists and recent lines. Enter, OK or the repeat button passes the text to TRAITLIGNE; only when
' that reports success is the line pushed onto a five-entry history and the form closed. Escape or
' quit sets xi to -1 and clears okagain before closing. The shared okagain flag decides whether a
' repeat button is offered, and OK clears it.
Option Strict Off
Option Explicit On
Friend Class saisie
    Inherits System.Windows.Forms.Form
	
	Private aide As String
	''' <summary>
	''' Command seen on the previous load; when cmd differs, the history count is reset so lines
	''' from another command are not offered.
	''' </summary>
	Private dercmd As String
	Private PrivateHelpFileName As String
	Private Const MaxDerLigne As Short = 5
	''' <summary>
	''' Recent accepted lines, newest at index 1; index 0 is never used, so slots 1 to MaxDerLigne
	''' hold the history.
	''' </summary>
	Private DerLigne(MaxDerLigne) As String
	''' <summary>
	''' Number of valid history slots, from 0 up to MaxDerLigne.
	''' </summary>
	Private NderLigne As Short
	Private IsInitializing As Boolean = True
	
	''' <summary>
	''' Cancel path: marks the input as abandoned with xi = -1 and stops any repeat before closing.
	''' </summary>
	Private Sub annule()
		okagain = False
		xi = -1
		his("", False, False)
		Me.Close()
	End Sub


    Private Sub saisie_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        txtSAISIE.Focus()
    End Sub


	''' <summary>
	''' Enter (13) validates and Escape (27) cancels, whichever control has focus inside the form.
	''' </summary>
	Private Sub saisie_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return
				Call valide()
			Case System.Windows.Forms.Keys.Escape
				Call annule()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub saisie_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim x As Short
		Dim msg As String
		Call SetupFormRead(Me, "")
		
        With ICO
            Call barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, Me.MainMenu1.DisplayRectangle.Bottom)
            Call barOutilsAjout(imgOK, .imgVALIDER, True, "")
            ' The repeat button is offered only while the caller has okagain set.
            If okagain Then
                Call barOutilsAjout(imgBIS, .imgAPPLIQUER, False, "")
            End If
            Me.Text = Prog & " - Commande " & cmd
            aide = "" : PrivateHelpFileName = ""
            ' A zero nucmd leaves both labels and the help key empty, so no help button is added.
            If nucmd Then
                aide = MsgOutX(nucmd, 2)
                Call remplace_var_environ(aide)
                PrivateHelpFileName = MsgOutX(nucmd, 3)
                If PrivateHelpFileName > "" Then Call remplace_var_environ(PrivateHelpFileName)
                ' The offset moves away from zero, so nucmd 10 reads entry 11 and nucmd -10 reads
                ' -11; the help text below uses offset 2 the same way.
                x = nucmd + 1 * System.Math.Sign(nucmd)
                msg = msgout(x, "", "", "")
                Call remplace_var_environ(msg)
                msg = TPL_ReplaceCode(e_Periph_graph.ecran, msg, "")
                Me.lblLibCmd.Text = msg & LibelleSaisieSuppl
                x = nucmd + 2 * System.Math.Sign(nucmd)
                msg = msgout(x, "", "", "")
                Call remplace_var_environ(msg)
                msg = TPL_ReplaceCode(e_Periph_graph.ecran, msg, "")
                Me.lblAidCmd.Text = msg
            End If
            If aide > "" Then
                Call barOutilsAjout(imgAIDE, .imgAIDE, False, "")
            End If
        End With
		With txtSAISIE
			.Items.Clear()
			If cmd <> dercmd Then
				NderLigne = 0
			End If
			Select Case cmd
				Case "LSTBAR"
					Call cmb_ini_lstbar(txtSAISIE, "")
				Case "LSTNOE"
					Call cmb_ini_lstnoe(txtSAISIE)
			End Select
			' History lines are added after any LSTBAR or LSTNOE entries.
			For x = 1 To NderLigne
				.Items.Add(DerLigne(x))
			Next x
			.Text = ChgComma(defaut, "", "", "", "", "", "")
		End With
		dercmd = cmd
	End Sub

	
	Private Sub saisie_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SetupFormSave(Me, "")
        ' The extra label text is appended for one load only, so it is cleared here.
        LibelleSaisieSuppl = ""
		Me.Dispose()
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		Call CHM(aide, PrivateHelpFileName)
	End Sub



	Private Sub imgBIS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgBIS.Click
		Call valide()
	End Sub


	Private Sub imgOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK.Click
		' OK ends any repeat loop, while the repeat button keeps okagain as it is.
		okagain = False
		Call valide()
	End Sub


	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		Call annule()
    End Sub


    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        Call About.ShowDialog()
    End Sub
	
	Public Sub mnuCOULEUR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCOULEUR.Click
        Call Cfg_Couleurs.ShowDialog()
    End Sub
	
	Public Sub mnuHlpCmd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHlpCmd.Click
        Call AppelAide(aide, "")
    End Sub
	
	Public Sub mnuHlpFen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHlpFen.Click
		Call AppelAide("fensaisie", "")
	End Sub
	
	Public Sub mnuOptAffDon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAffDon.Click
		Call OptAff_Don.ShowDialog()
	End Sub
	
	Public Sub mnuOptAffRes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAffRes.Click
		Call OptAff_Res.ShowDialog()
	End Sub
	
	Private Sub valide()
        Dim x, res As Short
		ligne = txtSAISIE.Text
		' A zero res keeps the form open with the text unchanged, so the user can correct it.
		Call TRAITLIGNE(ligne, res)
		If res Then
			' When the history is full, the count is dropped to 4 so the shift overwrites slot 5;
			' with 5 entries, slots 1 to 4 move to 2 to 5, the oldest is lost and the count
			' returns to 5.
			If NderLigne >= MaxDerLigne Then
				NderLigne = MaxDerLigne - 1
			End If
			For x = NderLigne To 1 Step -1
				DerLigne(x + 1) = DerLigne(x)
			Next x
			DerLigne(1) = ligne
			If NderLigne < MaxDerLigne Then
				NderLigne = NderLigne + 1
			End If
			' xi = 0 after a successful line also stops the repeat loop.
			If xi = 0 And okagain Then
				okagain = False
			End If
			Me.Close()
		End If
	End Sub
End Class
