' Saves the form's setup when it closes and sends the Escape key to the QUITTER command.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class MX_RubricStyle
    Inherits System.Windows.Forms.Form

    Private Sub ME_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs before Dispose, so the save still sees the live form.
        COMMUN.SetupFormSave(Me, "")

        Me.Dispose()
    End Sub

    Private Sub ME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' AscW gives the character code. Integer holds any code because KeyChar is one
        ' UTF-16 unit.
        Dim KeyAscii As Integer = AscW(eventArgs.KeyChar)
        ' Keys.Escape equals the Escape character code, 27, so it can match KeyAscii directly.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            xcmd("QUITTER")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        ' A zero code marks the key handled, so it is swallowed.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
