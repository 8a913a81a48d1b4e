' Dialog for editing the properties of entries in the shared `rev` array: name, colour, prix, ep,
' pp and cfr. It either creates one new entry or edits all the entries flagged in `ML_val`. Load
' reads `ML_val` to choose the mode, and `Affrev_gosub` fills the fields from the flagged entries.
' Every command goes through `xcmd`, whether it comes from toolbar images, Escape/Enter or the
' replay loop in Activated. VALIDER checks the name, reads the fields with `LireVal_gosub` and
' writes them with `ModifRev_gosub`, then calls `METAL.REV_Save` and sets `ML_retour` to True only
' when something was written.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class PROP_REV
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set by `xcmd` after it closes the form, so the Activated replay loop stops instead of
	''' running on a closed form.
	''' </summary>
	Dim ExitSub As Boolean
	''' <summary>
	''' True when Load found 999 in `ML_val(1)`, meaning a new entry is being created rather than
	''' existing ones edited.
	''' </summary>
	Private nouveau As Boolean
	''' <summary>
	''' Count of entries shown in the form; the name field and the name check are used only when it
	''' is exactly 1.
	''' </summary>
	Private nbSEL As Short
	''' <summary>
	''' Index of the entry whose name may be reused without a duplicate error; 0 for a new entry
	''' until VALIDER assigns its number.
	''' </summary>
	Private nurev1 As Short
	Private IsInitializing As Boolean
	
    ''' <summary>
    ''' Runs one named command; `ExitSub` is reset first so only QUITTER and VALIDER end the
    ''' Activated loop.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim car_ok As Boolean
        Dim i As Short
        Dim nurev As Short
        Dim sav As Boolean
        Dim s As String = ""
        Dim nom As String = ""

        COMMUN.hisActivControl(Me)
        COMMUN.his("CMD " & c, False, False)
        ExitSub = False

        Select Case c
            ' Marks colour as changed only when the dialog returns OK, so cancelling leaves the
            ' record's colour alone.
            Case "COULEUR"
                With dlgCOLORColor
                    .Color = prop_color.BackColor
                    If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        prop_color.BackColor = .Color
                        chg_color.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                End With
            Case "QUITTER"
                ' Leaving without validating reports no change to the caller through `ML_retour`.
                ML_retour = False
                ExitSub = True
                Me.Close()
            Case "VALIDER"
                ML_retour = False
                ' A new entry takes every field, so all change flags are forced on whatever the
                ' checkboxes show.
                If nouveau Then
                    If TestNom_gosub(nom, s, car_ok, i, nurev) Then Exit Sub
                    Dim ChgPrix, ChgEP, Chgpp, ChgCFR, chgcol As Boolean
                    Dim prix, ep, pp, cfr As Single
                    Dim col As Integer

                    chgcol = True : ChgPrix = True : Chgpp = True : ChgCFR = True : ChgEP = True

                    Call LireVal_gosub(col, prix, ep, pp, cfr, chgcol, ChgPrix, ChgEP, Chgpp, ChgCFR)
                    ' The count grows before the write, so the new entry takes the next free
                    ' index. For example, with 5 entries it gets number 6, matching the
                    ' "Nouveau=6" shown at load.
                    NbRev += 1
                    nurev = NbRev
                    nurev1 = nurev
                    Call ModifRev_gosub(nurev, sav, nom, col, prix, ep, pp, cfr, chgcol, ChgPrix, ChgEP, Chgpp, ChgCFR)
                    ' Forced to True so a new entry is always saved, even if all its values match
                    ' what the slot already held.
                    sav = True
                Else
                    ' The name is checked only for a single selection; with several entries the
                    ' name is neither tested nor written.
                    If nbSEL = 1 Then
                        If TestNom_gosub(nom, s, car_ok, i, nurev) Then Exit Sub
                    End If
                    Dim ChgPrix, ChgEP, Chgpp, ChgCFR, chgcol As Boolean
                    Dim prix, ep, pp, cfr As Single
                    Dim col As Integer

                    ' Only `Checked` counts as a change; `Indeterminate` (values differ across the
                    ' selection) and `Unchecked` leave those fields untouched.
                    chgcol = (chg_color.CheckState = System.Windows.Forms.CheckState.Checked)
                    ChgPrix = (chg_Prix.CheckState = System.Windows.Forms.CheckState.Checked)
                    ChgEP = (chg_ep.CheckState = System.Windows.Forms.CheckState.Checked)
                    Chgpp = (chg_pp.CheckState = System.Windows.Forms.CheckState.Checked)
                    ChgCFR = (chg_cfr.CheckState = System.Windows.Forms.CheckState.Checked)

                    Call LireVal_gosub(col, prix, ep, pp, cfr, chgcol, ChgPrix, ChgEP, Chgpp, ChgCFR)

                    sav = False
                    ' Each entry with a nonzero flag in `ML_val` gets the same checked fields;
                    ' `sav` becomes True if any of them actually changed.
                    For nurev = 1 To NbRev
                        If ML_val(nurev) <> 0 Then
                            Call ModifRev_gosub(nurev, sav, nom, col, prix, ep, pp, cfr, chgcol, ChgPrix, ChgEP, Chgpp, ChgCFR)
                        End If
                    Next
                End If
                ' The save runs only when at least one value differed, and `ML_retour` tells the
                ' caller whether it did.
                If sav Then
                    Call METAL.REV_Save()
                    ML_retour = True
                End If

                ExitSub = True
                Me.Close()
            Case Else
                ' Any command text not handled above is reported as an unknown control, with the
                ' form's Tag as context.
                Dim err_num As Short = ML_erreur.ERR_controleINCONNU
                Call Affmsg(err_num, "CMD " & c, CStr(Me.Tag), "", "")
        End Select

    End Sub
    ''' <summary>
    ''' Returns True when the name is rejected; it has then already shown the message and focused
    ''' `txtNom`, so the caller just exits. `nom`, `w`, `i` and `nurev` are overwritten as working
    ''' variables.
    ''' </summary>
    Private Function TestNom_gosub(ByRef nom As String, ByRef w As String, _
                            ByRef car_ok As Boolean, ByRef i As Short, ByRef nurev As Short) As Boolean
        Dim Erreur As Boolean = False
        Dim err_num As Short
        nom = UCase(txtNom.Text)
        If Len(nom) = 0 Then _
            err_num = ML_erreur.ERR_txtVIDE : Call Affmsg(err_num, "", "", "", "") : txtNom.Focus() : Return True
        ' The uppercased name must start with a letter A–Z; "1ABC" is refused here with its own
        ' message.
        w = Mid(nom, 1, 1)
        If "A" > w Or "Z" < w Then _
      err_num = ML_erreur.ERR_txtPREMletLAID : Call Affmsg(err_num, "", "", "", "") : txtNom.Focus() : Return True
        car_ok = True
        ' The remaining characters may only be letters, digits, '.' or '_'. "R-1" fails at the '-'
        ' and gets the syntax message plus naming help.
        For i = 2 To Len(nom)
            w = Mid(nom, i, 1)
            If i = 1 Then
                If "A" > w Or "Z" < w Then car_ok = False
            Else
                Select Case UCase(w)
                    Case "A" To "Z", "0" To "9", Chr(46), "_"
                    Case Else
                        car_ok = False
                End Select
            End If
        Next
        If car_ok = False Then
            Dim msg = msgout(ML_erreur.ERR_txtNOMsyntaxe, "", "", "") & cr & msgout(ML_erreur.txt_aide_nom_gam, "", "", "")
            msgbox(msg)
            txtNom.Focus() : Return True
        End If

        ' saisie d'un nom = Nom d'un autre rev  -> message Erreur 
        For nurev = 1 To NbRev
            ' A name equal to another entry's name is refused, but the entry at `nurev1` is
            ' skipped so an entry can keep its own name.
            If nom = rev(nurev).nom And nurev <> nurev1 Then _
          err_num = ML_erreur.ERR_txtNOMelt : Call Affmsg(err_num, "", "", "", "") _
          : txtNom.Focus() : Return True
        Next
        Return Erreur
    End Function
    ''' <summary>
    ''' Writes into `rev(nurev)` only the fields whose flag is set and whose value differs, setting
    ''' `sav` on each real change so unchanged entries do not trigger a save.
    ''' </summary>
    Private Sub ModifRev_gosub(ByRef nurev As Short, ByRef sav As Boolean, _
                                ByRef nom As String, ByRef col As Integer, ByRef prix As Single, _
                                ByRef ep As Single, ByRef pp As Single, ByRef cfr As Single, _
                                ByRef chgcol As Boolean, ByRef chgpriX As Boolean, ByRef chgEp As Boolean, _
                                ByRef chgpp As Boolean, ByRef chgCFR As Boolean)
        With rev(nurev)

            ' The name is replaced only in single-selection mode, matching where `TestNom_gosub`
            ' ran.
            If nbSEL = 1 And .nom <> nom Then sav = True : .nom = nom

            If chgcol Then _
        If .Color <> col Then sav = True : .Color = col

            If chgpriX Then _
        If .prix <> prix Then sav = True : .prix = prix

            If chgEp Then _
        If .ep <> ep Then sav = True : .ep = ep

            If chgpp Then _
        If .PP <> pp Then sav = True : .PP = pp

            If chgCFR Then _
        If .cfr <> cfr Then sav = True : .cfr = cfr

        End With

    End Sub
    ''' <summary>
    ''' Reads only the flagged fields, leaving the others at their incoming values, which
    ''' `ModifRev_gosub` ignores anyway.
    ''' </summary>
    Private Sub LireVal_gosub(ByRef col As Integer, ByRef prix As Single, ByRef ep As Single, ByRef pp As Single, ByRef cfr As Single, _
                                ByRef chgcol As Boolean, ByRef chgpriX As Boolean, ByRef chgEp As Boolean, ByRef chgpp As Boolean, ByRef chgCFR As Boolean)
        ' The colour is stored as an OLE colour integer, the same form `Affrev_gosub` converts
        ' back with `FromOle`.
        If chgcol Then col = System.Drawing.ColorTranslator.ToOle(prop_color.BackColor)
        If chgpriX Then prix = caltxt(txtPrix.Text, True, False)  '  ML
        If chgEp Then ep = caltxt(txtEP.Text, True, False) / 1000 '  mm -> m
        ' Same mm-to-metres scaling as ep: if `caltxt` yields 12, pp becomes 0.012.
        If chgpp Then pp = caltxt(txtPP.Text, True, False) / 1000
        If chgCFR Then cfr = caltxt(txt_Cfr.Text, True, False)
    End Sub
	''' <summary>
	''' Passes the checkbox to `hisCHK` unless `IsInitializing` is set.
	''' </summary>
	Private Sub chg_cfr_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_cfr.CheckStateChanged
        If IsInitializing Then Exit Sub
        With chg_cfr : hisCHK(Me.chg_cfr) : End With
    End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call AppelAide("FIC_REV", "")
	End Sub
	
	Private Sub prop_color_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles prop_color.Click
        xcmd("COULEUR")
	End Sub
	
	''' <summary>
	''' Replays pending input while `NbNivmac` is positive: `saisieDon` loads the next action, and
	''' `xac(1)` picks which shared handler applies it to this form.
	''' </summary>
	Private Sub PROP_REV_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        xaX = 1000
        inisaisie()
        While NbNivmac > 0
            saisieDon(False)
            If xi > 0 Then
                Select Case xac(1)
                    Case "CHK"
                        Call chk_activate(Me)
                    Case "TXT"
                        Call txt_activate(Me)
                    Case "CMB"
                        Call cmb_activate(Me)
                    Case "CMD"
                        xcmd(xac(2))
                        ' After QUITTER or VALIDER the form has been closed, so the loop must not
                        ' fetch another action.
                        If ExitSub Then Exit Sub
                End Select
            End If
        End While
	End Sub
	
	''' <summary>
	''' Escape acts as QUITTER and Enter as VALIDER; their key codes 27 and 13 equal the ASCII codes
	''' of those characters.
	''' </summary>
	Private Sub PROP_REV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim keyascii As Short = Asc(eventArgs.KeyChar)
        Select Case keyascii
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
            Case System.Windows.Forms.Keys.Return
                xcmd("VALIDER")
        End Select
        eventArgs.KeyChar = Chr(keyascii)
        If keyascii = 0 Then eventArgs.Handled = True
	End Sub
	
    ''' <summary>
    ''' Builds the toolbar, chooses the mode from `ML_val`, then fills the fields through
    ''' `Affrev_gosub`.
    ''' </summary>
    Private Sub PROP_REV_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim val_elt(100) As Short
        Dim C_fr As Single
        Dim ini As Boolean
        Dim col As Integer
        Dim prix As Single
        Dim ep As Single
        Dim pp As Single
        Dim NuRev As Short

        Call SetupFormRead(Me, "")

        With ICO
            Call barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            Call barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            Call barOutilsAjout(imgAIDE, .imgAIDE, True, "")
            img_prevCOLOR.Image = .imgPETIT_MOINS.Image
            img_nextCOLOR.Image = .imgPETIT_PLUS.Image
        End With

        iniLoadForm = True

        nbSEL = 0 : ini = False

        ' test si saisie d'un nouveau rev
        nouveau = ML_val(1) = 999

        ' creation d'un nouveau rev -> 
        If nouveau Then
            lblMODE.Visible = False : chg_color.Visible = False : chg_Prix.Visible = False : chg_ep.Visible = False : chg_pp.Visible = False : chg_cfr.Visible = False
            ' `ML_val(2)` may name an existing entry whose values prefill the form; out-of-range
            ' values leave the fields as they are.
            NuRev = CShort(ML_val(2))
            If 0 < NuRev And NuRev <= NbRev Then _
          Call Affrev_gosub(NuRev, ini, col, prix, ep, pp, C_fr)
            nbSEL = 1
            ' The prefill covering is not the one being edited, so the name check skips none.
            nurev1 = 0
            ' Shows the number the new entry will receive on VALIDER.
            txtNum.Text = "Nouveau=" & NbRev + 1
        Else
            ' Each nonzero flag in `ML_val` selects that entry for display. `val_elt` keeps the
            ' flags for `cvLstElt`, which produces the text for `txtNum`.
            For NuRev = 1 To NbRev : val_elt(NuRev) = CShort(ML_val(NuRev))
                If val_elt(NuRev) Then
                    Call Affrev_gosub(NuRev, ini, col, prix, ep, pp, C_fr)
                End If
            Next
            txtNum.Text = cvLstElt(NbRev, val_elt, " ", "A", "")
        End If

        ' Name editing is offered only when exactly one entry is shown.
        lblNom.Visible = nbSEL = 1 : txtNom.Visible = nbSEL = 1

        iniLoadForm = False

    End Sub
	
    ''' <summary>
    ''' The first entry shown (`ini` False) fills every field, converting ep and pp from metres to
    ''' mm: 0.0025 shows as 2.5. Later entries only set a field's checkbox to `Indeterminate` where
    ''' their value differs from the first entry's.
    ''' </summary>
    Private Sub Affrev_gosub(ByRef nurev As Short, ByRef ini As Boolean, ByRef col As Integer, ByRef prix As Single, ByRef ep As Single, ByRef pp As Single, ByRef cfr As Single)
        ' `nurev1` and `txtNom` end up holding the last entry shown, which is the only one when
        ' `nbSEL` is 1.
        nurev1 = nurev
        nbSEL = nbSEL + 1
        With rev(nurev)
            txtNom.Text = .nom
            If Not ini Then
                ini = True
                col = .Color : prop_color.BackColor = System.Drawing.ColorTranslator.FromOle(col)
                prix = .prix : txtPrix.Text = CStr(prix)
                ep = .ep : txtEP.Text = CStr(ep * 1000)
                pp = .PP : txtPP.Text = CStr(pp * 1000)
                cfr = .cfr : txt_Cfr.Text = CStr(cfr)
            Else
                If col <> .Color Then chg_color.CheckState = System.Windows.Forms.CheckState.Indeterminate
                If prix <> .prix Then chg_Prix.CheckState = System.Windows.Forms.CheckState.Indeterminate
                If ep <> .ep Then chg_ep.CheckState = System.Windows.Forms.CheckState.Indeterminate
                If pp <> .PP Then chg_pp.CheckState = System.Windows.Forms.CheckState.Indeterminate
                If cfr <> .cfr Then chg_cfr.CheckState = System.Windows.Forms.CheckState.Indeterminate

            End If
        End With
    End Sub

    Private Sub PROP_REV_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        MainMESSAGE("", False)
    End Sub

	''' <summary>
	''' Passes the form to `SetupFormSave`, then disposes it, so nothing on the form may be used
	''' after closing.
	''' </summary>
	Private Sub PROP_REV_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call SetupFormSave(Me, "")
        Me.Dispose()
	End Sub
	
	Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
	End Sub
	
	Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
    ''' <summary>
    ''' Typing in a value field checks its change box so VALIDER applies it to every selected entry.
    ''' </summary>
    Private Sub txt_Cfr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Cfr.TextChanged
        If IsInitializing Then Exit Sub
        chg_cfr.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub

    Private Sub txt_Cfr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Cfr.Leave
        hisTXT(txt_Cfr)
    End Sub

    Private Sub txtEP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEP.TextChanged
        If IsInitializing Then Exit Sub
        chg_ep.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub

    Private Sub txtEP_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEP.Leave
        hisTXT(txtEP)
    End Sub

    Private Sub txtnom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNom.Leave
        hisTXT(txtNom)
    End Sub

    Private Sub txtPP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPP.TextChanged
        If IsInitializing Then Exit Sub
        chg_pp.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub

    Private Sub txtPP_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPP.Leave
        hisTXT(txtPP)
    End Sub

    Private Sub txtPrix_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrix.TextChanged
        If IsInitializing Then Exit Sub
        chg_Prix.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub

    Private Sub txtPrix_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrix.Leave
        hisTXT(txtPrix)
    End Sub

    ''' <summary>
    ''' Steps the colour back through the basic colour list and marks colour as changed; the
    ''' next-colour handler below does the same forward.
    ''' </summary>
    Private Sub img_prevCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_prevCOLOR.Click
        With prop_color
            .BackColor = BasicColors_PrevColor(.BackColor)
            chg_color.CheckState = System.Windows.Forms.CheckState.Checked
        End With
    End Sub

    Private Sub img_nextCOLOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_nextCOLOR.Click
        With prop_color
            .BackColor = BasicColors_NextColor(.BackColor)
            chg_color.CheckState = System.Windows.Forms.CheckState.Checked
        End With
    End Sub
End Class
