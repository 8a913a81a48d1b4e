' Shows the about dialog. On load it restores the saved form settings, builds a version line from
' shared program values and picks a licence message from the serial number. On close it saves the
' settings and disposes the form. Its buttons close the dialog, show system information, query the
' protection key or open a web page.
Option Strict Off
Option Explicit On
Friend Class About
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub
	
    Private Sub cmdSysInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSysInfo.Click
        Call StartSysInfo()
    End Sub

    Private Sub cmdInfoHASP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInfoHASP.Click
        Call interroHASP_ML("", True)
    End Sub
	
	Private Sub About_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' KeyPreview lets Escape close the dialog even when a button has focus.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			Me.Close()
		End If
		
		' The key code is written back unchanged, and a zero code marks the keystroke as handled
		' so it is swallowed.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub About_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim VER As String
		
		Call SetupFormRead(Me, "")
		
		logoWELVIDEX.Image = ICO.logoWELVIDEX.Image
		If My.Application.Info.Version.Revision <> 0 Then
			VER = "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
		ElseIf My.Application.Info.Version.Minor <> 0 Then 
			VER = "." & My.Application.Info.Version.Minor
		Else
			VER = ""
		End If
		
		Me.Text = "A propos de " & titre_prog & " " & vers
		lblAUTEUR.Text = auteur
		VER = "Version " & vers & "." & Revi
		' The service-pack suffix appears only for positive numbers; a value of 2 appends " SP2".
		If ServicePackNum > 0 Then VER = VER & " SP" & ServicePackNum
		VER = VER & " Protection requise " & protect 
		lblSERIE.Text = VER
		VER = ""
		
        Select Case serie
            ' A serial of 999, 0 or any negative value counts as missing protection. Any other
            ' serial gets the licence text, plus a warning when the key level is below the
            ' required protection.
            Case 999, 0, Is < 0
                VER = "protection absente ou insuffisante"
            Case Else
                VER = msgout(-197, titre_prog, client) & vbCr & msgout(-198) & msgout(-199)
                If NiveauClé < protect Then VER = VER & vbCr & vbCr & "protection absente ou insuffisante"
        End Select

		lblLICENCE.Text = VER
	End Sub
	
    Private Sub About_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Settings are saved before Dispose, while the form's state can still be read.
        Call SetupFormSave(Me, "")

        Me.Dispose()
    End Sub
	
	Private Sub WELVIDEX_COM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WELVIDEX_COM.Click
		Call Ouvrir_Site_Web("http://www.welvidex.fr")
	End Sub
End Class
