' Follows the same pattern as BL_CTRLA: the position is restored on load and saved after closing,
' and a right click opens BL_AFFC modally and then redraws. A user close clears CTRLB_visible and
' calls WcfgENCAS_CTRL_B, but a resize redraws through BL1_affctrlbou rather than AffCtrlAss.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class BL_CTRLB
	Inherits System.Windows.Forms.Form

    Private Sub BL_CTRLB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")
    End Sub

    Private Sub BL_CTRLB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Integer division by &H100000 maps MouseButtons values to VB6 codes: Right (&H200000)
        ' gives 2.
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        If Button = VB6.MouseButtonConstants.RightButton Then
            BL_AFFC.ShowDialog() : BL1_affctrlbou() : AffCtrlAss()
        End If
    End Sub

    Private Sub BL_CTRLB_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then
            CTRLB_visible = 0 : WcfgENCAS_CTRL_B()
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub BL_CTRLB_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub BL_CTRLB_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Created is read late-bound, since sender is Object, to skip size events before the form
        ' exists.
        If sender.Created = True Then BL1_affctrlbou()
    End Sub
End Class
