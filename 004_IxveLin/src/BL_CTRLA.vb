' Restores the form's position on load and saves it after closing. A right click opens BL_AFFC
' modally and then redraws through BL1_affctrlbou and AffCtrlAss, and a resize redraws through
' AffCtrlAss. A close by the user clears CTRLA_visible before WcfgENCAS_CTRL_A runs.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class BL_CTRLA
	Inherits System.Windows.Forms.Form

    Private Sub BL_CTRLA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load  'init pos
        SetupFormRead(Me, "")
    End Sub

    Private Sub BL_CTRLA_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' MouseButtons.Right is &H200000, so dividing gives 2, the VB6 right-button value; left
        ' gives 1.
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        If Button = VB6.MouseButtonConstants.RightButton Then
            BL_AFFC.ShowDialog() : BL01_module.BL1_affctrlbou() : AffCtrlAss()
        End If
    End Sub

    Private Sub BL_CTRLA_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only a user close clears the flag; Cancel is written back unchanged, so the form still
        ' closes.
        If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then
            CTRLA_visible = 0 : BL01_module.WcfgENCAS_CTRL_A()
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub BL_CTRLA_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub BL_CTRLA_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Created skips size events raised while the form is still being built.
        If sender.Created = True Then AffCtrlAss()
    End Sub
End Class
