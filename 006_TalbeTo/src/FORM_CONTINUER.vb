' Shows a yes/no/fix confirmation, stores the user's answer in the shared cancel_continue variable
' and closes. Buttons, keys, the timer button and the image clicks all pass a command string to
' xcmd, which maps it to a code: 0 continue, 1 stop, 2 fix this choice, 3 continue by timer. Load
' sets the code to 0 first, so closing the window any other way counts as continue. Print and
' display options run without closing the form.
Option Strict Off
Option Explicit On

Friend Class FORM_CONTINUER
	Inherits System.Windows.Forms.Form


	Private Sub cmdFIXER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFIXER.Click
		xcmd("FIXER")
	End Sub

	Private Sub cmdNON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNON.Click
		xcmd("FIN")
	End Sub

	Private Sub cmdOUI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOUI.Click
		xcmd("OUI")
	End Sub

	Private Sub FORM_CONTINUER_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Escape stops; any other key, even a lone modifier, answers yes at once.
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			xcmd("FIN")
		Else
			xcmd("OUI")
		End If

	End Sub

	Private Sub FORM_CONTINUER_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
	End Sub

	Private Sub FORM_CONTINUER_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		lblMSG.Text = msgout(-191) '  "Voulez-vous continuer ? (Oui / Non / Fixer ce choix)"
		SetupFormRead(Me)
		' The icons are copied from the ICO form's image controls rather than loaded here.
		With My.Forms.ICO
			imgIMPR.Image = .imgIMPR.Image
			imgOptAff.Image = .imgoption_aff.Image
		End With
		cancel_continue = 0

	End Sub

	Sub xcmd(ByRef c As String)
		Select Case c
			Case "OPT_AFF" : OptAff_Don.ShowDialog()
			Case "IMPRIMER" : mlgraph(GRAPH.e_Periph_graph.impr)
			Case "OUI"
				'message response
				cancel_continue = 0
				Me.Close()
			' "NON" and "FIN" both give code 1; an unknown command string leaves the code and the
			' form unchanged.
			Case "NON", "FIN"
				'message response
				cancel_continue = 1
				Me.Close()
			Case "FIXER"
				'message response
				cancel_continue = 2
				Me.Close()
			Case "TEMPO"
				'message response
				cancel_continue = 3
				Me.Close()
		End Select
	End Sub


	Private Sub FORM_CONTINUER_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Saves the form's settings before Dispose releases it.
		SetupFormSave(Me)
		Me.Dispose()
	End Sub

	Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
		xcmd("IMPRIMER")
	End Sub


	Private Sub imgOptAff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptAff.Click
		xcmd("OPT_AFF")
	End Sub

	Private Sub cmdContinueByTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinueByTempo.Click
		xcmd("TEMPO")
	End Sub
End Class
