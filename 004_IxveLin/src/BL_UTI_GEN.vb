' A dialog edits general settings kept in the shared arrays ML_str and ML_val. On load it copies a
' title and values into its controls. The VALIDER command writes them back, sets ML_retour to -1
' and closes the form. QUITTER is reached through Escape or the quit button; it sets ML_retour to
' 0 and closes without saving, so ML_retour tells whether edits were kept.
Option Strict Off
Option Explicit On
Friend Class BL_UTI_GEN
    Inherits System.Windows.Forms.Form
    Private Sub annule()
        Me.Close()
    End Sub

    Private Sub BL_UTI_GEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL_UTI_GEN_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me)
        BL_GEN.Text = Prog & " Généralités"
        txtTITRE.Text = ML_str(1)
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER)
            barOutilsAjout(imgOK, .imgVALIDER, True)
            barOutilsAjout(imgAIDE, .imgAIDE, True)
        End With
        txtZportiq.Text = ML_val(1)
        txtCoefNe.Text = ML_val(3)
        ' Abs turns a stored Boolean True (-1) into 1, which is Checked, while 0 stays Unchecked.
        chkDeformGenante.CheckState = System.Math.Abs(ML_val(2))
        ' ML_val(4) counts from 1 but the list index counts from 0, so a value of 3 selects index
        ' 2.
        cmbNbBouMini.SelectedIndex = ML_val(4) - 1
    End Sub

    Private Sub BL_UTI_GEN_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me)
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("DONGEN")
    End Sub

    Private Sub imgOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK.Click
        xcmd("VALIDER")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    ''' <summary>
    ''' The buttons and the Escape key all route through this dispatcher. Any other command string
    ''' does nothing.
    ''' </summary>
    Public Sub xcmd(ByRef c As String)
        Select Case c
            Case "QUITTER"
                ML_retour = 0
                Close()
            Case "VALIDER"
                ML_str(1) = txtTITRE.Text
                ML_val(1) = DBLval(txtZportiq.Text)
                ML_val(2) = (chkDeformGenante.CheckState = System.Windows.Forms.CheckState.Checked)
                ' This adds back the 1 that was subtracted on load.
                ML_val(4) = cmbNbBouMini.SelectedIndex + 1
                ML_retour = -1
                Close()
        End Select
    End Sub
End Class
