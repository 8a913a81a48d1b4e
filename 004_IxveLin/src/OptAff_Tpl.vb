Option Strict Off
Option Explicit On

''' <summary>
''' Choice of the frame of a joint drawing for slot 0 (Aff_Tpl(0), TPL_FileName(0)): nothing but
''' the title, the standard title block, or a title-block file. ML_retour tells BL_fenTPL how the
''' dialog ended: -1 validated, 0 cancelled.
''' </summary>
Friend Class OptAff_Tpl

    ''' <summary>
    ''' Key under which SetupFormRead and SetupFormSave keep this window's settings.
    ''' </summary>
    Const nprg As String = "OPTAFF_TPL"

    ''' <summary>
    ''' A blank or all-space name returns "" at once; any other name is trimmed and looked up with
    ''' FichierDossiers, and callers test the result with FichierExiste.
    ''' </summary>
    Private Function FichierTrouvé(ByVal f As String) As String
        If Trim(f) = "" Then Return ""
        Return FichierDossiers(Trim(f), True, True, True)
    End Function

    ''' <summary>
    ''' Commands come from the buttons and keys below; an unknown command does nothing.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Select Case c
            Case "VALIDER"
                ' Each option button maps to one template type: the file option gives BA_Norm, the
                ' standard option gives ML_Norm, and anything else gives Auc.
                If optFICHIER.Checked Then
                    Aff_Tpl(0) = e_tpl_type.BA_Norm
                ElseIf optSTANDARD.Checked Then
                    Aff_Tpl(0) = e_tpl_type.ML_Norm
                Else
                    Aff_Tpl(0) = e_tpl_type.Auc
                End If
                ' The file name is stored even when the file option is not chosen, so the next
                ' opening shows it again in txtFICHIER.
                TPL_FileName(0) = Trim(txtFICHIER.Text)
                ' The drawing reads the template from its slot, as after an edit (ATT_TPL_Edit).
                If Aff_Tpl(0) = e_tpl_type.BA_Norm Then TPL_Load(0)
                ' ML_retour is set before Close so the caller can read it once the dialog returns.
                ML_retour = -1
                Me.Close()
            Case "QUITTER"
                ML_retour = 0
                Me.Close()
            Case "FICHIER"
                With dlgFICHIER
                    .Filter = "Cartouches (*.BL_TPL*)|*.BL_TPL*|Tous les fichiers (*.*)|*.*"
                    .InitialDirectory = dSTANDARD
                    .FileName = ""
                    If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                        ' The text is set before the option is checked: TextChanged runs
                        ' Maj_Fichier, which enables optFICHIER when the chosen file can be found.
                        txtFICHIER.Text = .FileName
                        optFICHIER.Checked = True
                    End If
                End With
            Case "EDITER"
                Dim f As String = FichierTrouvé(txtFICHIER.Text)
                ' The path is quoted so that a name with blanks reaches Notepad as a single
                ' argument.
                If FichierExiste(f, False) Then ExecCmd("NOTEPAD.EXE """ & f & """")
        End Select
    End Sub

    Private Sub OptAff_Tpl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDE, .imgVALIDER, True, "")
        End With
        ' Starts at 0, so closing the window any way other than VALIDER counts as cancelled.
        ML_retour = 0
        txtFICHIER.Text = TPL_FileName(0)
        Select Case Aff_Tpl(0)
            Case e_tpl_type.BA_Norm : optFICHIER.Checked = True
            Case e_tpl_type.ML_Norm : optSTANDARD.Checked = True
            Case Else : optAUCUN.Checked = True
        End Select
        ' Called again after the option buttons are set, because the TextChanged call from the
        ' line above ran before optFICHIER could be checked.
        Maj_Fichier()
        SetupFormRead(Me, nprg)
    End Sub

    ''' <summary>
    ''' The file choice is offered only when the file can be found (as imgTPL_S3 does).
    ''' </summary>
    Private Sub Maj_Fichier()
        Dim ok As Boolean = FichierExiste(FichierTrouvé(txtFICHIER.Text), False)
        optFICHIER.Enabled = ok
        cmdEDITER.Enabled = ok
        ' A saved file choice whose file is gone falls back to the standard title block, e.g.
        ' Aff_Tpl(0) = BA_Norm with a deleted file opens with Standard checked.
        If Not ok And optFICHIER.Checked Then optSTANDARD.Checked = True
    End Sub

    Private Sub OptAff_Tpl_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, nprg)
        Me.Dispose()
    End Sub

    Private Sub OptAff_Tpl_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then
            xcmd("QUITTER")
            ' Handled stops the Escape key from being processed any further once the dialog has
            ' been cancelled.
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtFICHIER_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFICHIER.TextChanged
        Maj_Fichier()
    End Sub

    Private Sub cmdFICHIER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFICHIER.Click
        xcmd("FICHIER")
    End Sub

    Private Sub cmdEDITER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEDITER.Click
        xcmd("EDITER")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
        xcmd("VALIDER")
    End Sub
End Class
