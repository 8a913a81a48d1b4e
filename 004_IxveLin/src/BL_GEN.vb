' Edits general study settings: the title, the txtFROTT coefficient, the sigmae value and the
' extreme snow coefficient. Load copies these globals into the text boxes. Enter or the OK image
' runs valide, which writes the boxes back to the globals, stores ACIER and NEIGE config entries,
' then closes. Escape or the quit image closes without writing anything.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class BL_GEN
    Inherits System.Windows.Forms.Form
''' <summary>
''' Set on the first activation and cleared on close.
''' </summary>
Dim iniSS As Boolean

Private Sub annule()
Me.Close()
End Sub

Private Sub BL_GEN_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    If iniSS = False Then
        iniSS = True
    End If
End Sub

Private Sub BL_GEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    Select Case KeyAscii
        Case System.Windows.Forms.Keys.Enter
            valide()
        Case System.Windows.Forms.Keys.Escape
            annule()
    End Select
    ' The character is written back unchanged, so Handled is set only when the typed character is
    ' code 0.
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then
        eventArgs.Handled = True
    End If
End Sub

Private Sub BL_GEN_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    SetupFormRead(Me, "")
    
    Text = Prog & " Généralités"
    txtTITRE.Text = Etude
    
    With ICO
        barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)

        'COPIE L'IMAGE VALIDER
        barOutilsAjout(imgOK, .imgVALIDER, True, "")

        'COPIE L'IMAGE AIDE
        barOutilsAjout(imgAIDE, .imgAIDE, True, "")
    End With

    Ini_lblOptEd(Me, True)

    txtFROTT.Text = CStr(nuf)

    ' The box shows sigmae times 1000. For example, 0.24 is formatted from 240.
    txtSIGMA.Text = valPRS(sigmae * 1000)

    txtCoefNe.Text = NeigeCoefExtrem
    
End Sub

Private Sub BL_GEN_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    ' Saves the form setup before Dispose releases the form.
    SetupFormSave(Me, "")

    iniSS = False

    Me.Dispose()
End Sub


Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
    AppelAide("DONGEN", "FRA_MEL_ATT_ATT01")
End Sub

Private Sub imgOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK.Click
    valide()
End Sub

Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
    annule()
End Sub

Private Sub valide()
    Etude = txtTITRE.Text
    Recup_RepPage(Me)

    nuf = valtxt(txtFROTT.Text) 'Coeff frottement
    ' Reverses the load scaling, so an entry of 240 stores 0.24.
    sigmae = Get_PRS(txtSIGMA.Text) / 1000

    NeigeCoefExtrem = valtxt(txtCoefNe.Text)

    ' Stores three space-separated values, with the third always 21000, for example "0.3 0.24
    ' 21000".
    WCfgStr(Prog, "ACIER", nuf & " " & sigmae & " 21000", False)
    WCfgStr(Prog, "NEIGE", NeigeCoefExtrem, False)

    Me.Close()
End Sub

Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
    ' Sets OuvreOnglet before Cfg_Ed opens as a modal dialog. The label is refreshed after that
    ' dialog closes.
    OuvreOnglet = 2
    Cfg_Ed.ShowDialog()
    Ini_lblOptEd(Me, True)
End Sub

End Class
