' Edits the shared condition record Cond_tmp for a filter. On load it fills the level and
' comparator lists, sets its title from ML_val(1) and copies Cond_tmp into the controls. Choosing
' another property opens Tab_AddLine and shows Cond_tmp again when that dialog returns -1.
' Validating writes the controls back into Cond_tmp and sets ML_retour to -1, while quitting sets
' 0, so the caller reads ML_retour once this dialog closes.
Option Strict Off
Option Explicit On
Friend Class PROP_FTR
	Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------------
    ' Module    : PROP_FTR
    ' Fichier   : PROP_FTR.FRM
    ' Contenu   : saisie d'un filtre
    '                       (utilisé également dans TAB/ADD)
    '---------------------------------------------------------------------------------------

    Private Sub xcmd(ByRef c As String)
        Call COMMUN.hisActivControl(Me) ' garder en mémoire le controle actif
        Select Case c
            Case "CHG_PROP"
                xai(3) = 0
                ' ML_retour is shared with Tab_AddLine, so after ShowDialog it holds that dialog's
                ' result, where -1 means Cond_tmp now describes another property.
                Tab_AddLine.ShowDialog()
                If ML_retour = -1 Then
                    ' une sélection a été effectuée
                    Call aff_cond_tmp()
                End If
            Case "QUITTER"
                ML_retour = 0
                Me.Close()
            Case "VALIDER"
                ML_retour = -1
                ' The coefficient is read back even when its box is disabled for text or enum
                ' types, so it keeps the value shown.
                Cond_tmp.coef = valtxt(Me.txtCOEF.Text)
                Cond_tmp.titre_prop = Me.txtTITRE.Text
                ' List indexes start at 0 while levels start at 1, so index 0 stores level 1 and
                ' index 9 stores level 10.
                Cond_tmp.nuniv = CByte(Me.cmbNIVEAU.SelectedIndex + 1)
                ' Single conditions store the parsed number and other types keep the raw text; IIf
                ' evaluates both branches, so valtxt runs for every type.
                Cond_tmp.comparateur = IIf(Cond_tmp.datatype = e_datatype._single, valtxt(Me.txtVALEUR.Text), Me.txtVALEUR.Text)
                Cond_tmp.comparatif = Me.cmbCOMPA.SelectedIndex
                Me.Close()
        End Select
    End Sub

    Private Sub PROP_FTR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
            Case System.Windows.Forms.Keys.Return : xcmd("VALIDER")
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub PROP_FTR_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetupFormRead(Me)

        With ICO
            Call barOutilsInit(Me.ImgQuitter, .ImgQUITTER)
            Call barOutilsAjout(Me.imgVALIDER, .imgVALIDER)
            Call barOutilsAjout(Me.imgAIDE, .imgAIDE)
            Me.imgPARCOURIR.Image = .imgOUVRIR.Image
        End With
        Call iniCmbPlageNum(Me.cmbNIVEAU, 1S, 10S, -999S)
        Call IniCmbCondition(Me.cmbCOMPA)
        ' A value of 0 gives the "new" title, and any other value is shown as the number of the
        ' condition being changed.
        Me.Text = IIf(ML_val(1) = 0, "Condition/Nouvelle", "Condition/Modifier " & CStr(ML_val(1)))
        Call aff_cond_tmp()
    End Sub

    Public Sub aff_cond_tmp()
        Me.lblNOM_PROP.Text = Cond_tmp.nom_prop

        ' Only types other than text and enum take a coefficient.
        Dim bEnable As Boolean = (Cond_tmp.datatype <> e_datatype._text) And (Cond_tmp.datatype <> e_datatype._enum)

        Me.txtCOEF.Text = Cond_tmp.coef
        Me.txtCOEF.Enabled = bEnable
        Me.lblCOEF.Enabled = bEnable

        Me.txtTITRE.Text = Cond_tmp.titre_prop
        ' le niveau 0 est affiché 0
        Me.cmbNIVEAU.SelectedIndex = IIf(Cond_tmp.nuniv = 0, 0, Cond_tmp.nuniv - 1)
        Me.lblTYPE.Text = datatype2str(Cond_tmp.datatype)
        Me.txtVALEUR.Text = Cond_tmp.comparateur    ' il y a toujours quelque chose

        ' comparatif must be a valid index in the list filled by IniCmbCondition, because the
        ' selection is set from it directly.
        Me.cmbCOMPA.SelectedIndex = Cond_tmp.comparatif
    End Sub

    Private Sub PROP_FTR_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' ecrire_ini
        Call SetupFormSave(Me)
        ' The settings are saved first, while the form still exists.
        Me.Dispose()
    End Sub

    ' ---[AIDE]-----------------------------------------------------------------------------------------------------
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call CHMcmn("FRA_MEL_TAB/Gen_Filtres", Langue_Interface.Value & "_MEL_TAB")
    End Sub

    Private Sub imgPARCOURIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPARCOURIR.Click
        xcmd("CHG_PROP")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        Call xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub

    Private Sub lblNOM_PROP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblNOM_PROP.Click
        ' Clicking the property name opens the same property choice as the browse image.
        Call xcmd("CHG_PROP")
    End Sub
End Class
