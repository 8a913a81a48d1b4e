''' <summary>
''' Message form whose title shows text -624 and the current macro's name while a macro runs, and is
''' empty otherwise. ESC stops the macro before closing, while VAL only closes. The layout is
''' restored on load and saved on close.
''' </summary>
Friend Class xMsgBox
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdESC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdESC.Click
		cmn_ml_jv.stopmacro()
		Me.Close()
	End Sub
	
	Private Sub cmdVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVAL.Click
		Me.Close()
	End Sub
	
	Private Sub xMsgBox_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        SetupFormRead(Me, "")
        Dim txt As String = ""
        If macrorun() Then
            txt = msgout(-624, "", "", "") & " " & NomMac(NbNivmac)
        End If
        Me.Text = txt
	End Sub
	
	Private Sub xMsgBox_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
		Me.Dispose()
    End Sub
End Class
