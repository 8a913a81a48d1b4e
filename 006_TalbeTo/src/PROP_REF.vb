' Edits the price and the visibility of the references selected in range TABPRF_nugam. On load it
' scans the references flagged in Selec, reads each price from file nufic_prx_prf at record nuprof
' and each visibility through ProRef_Visible, then fills the fields. With one selection the
' toolbar offers previous and next; with several, the chg_ checkboxes decide which value gets
' applied to all of them. Activated runs the input loop, which sends commands to xcmd; SUIVANT,
' PRECEDENT and VALIDER write the fields through Lire_gosub first, QUITTER does not. ML_retour
' tells the caller -1 for validated, 0 for quit.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class PROP_REF
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set True only by QUITTER and VALIDER; the input loop in Activated stops when it sees it.
	''' </summary>
	Private ExitSub As Boolean ' variable qui autorise ou interdit la sortie d'une sub si fausse saisie
	Private nugam As Short
	''' <summary>
	''' Index of the reference on screen, kept between 1 and nbRef by xcmd.
	''' </summary>
	Private nuref As Short
	Private nuprof As Short
	''' <summary>
	''' Number of references flagged in Selec, counted once in Load; 1 means single-reference mode.
	''' </summary>
	Private NbSelec As Short
	Private nbRef As Short
	Private IsInitializing As Boolean
	
    ''' <summary>
    ''' Runs one toolbar or keyboard command; ExitSub is reset first so only a closing command ends
    ''' the input loop.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        hisActivControl(Me)
        his("CMD " & c, False, False)
        ExitSub = False
        Select Case c
            Case "SUIVANT"
                ' The shown values are written before moving, otherwise edits to the current
                ' reference would be lost.
                Call Lire_gosub()
                If nuref < nbRef Then
                    nuref = nuref + 1
                    Call AffRef()
                    Call Aff_TabProfRef()
                End If
            Case "PRECEDENT"
                Call Lire_gosub()
                If nuref > 1 Then
                    nuref = nuref - 1
                    Call AffRef()
                    Call Aff_TabProfRef()
                End If
            Case "QUITTER"
                ML_retour = 0
                ExitSub = True
                Me.Close()
            Case "VALIDER"
                Call Lire_gosub()
                ML_retour = -1
                ExitSub = True
                Me.Close()
            Case Else
                Call affmsg(-37, "CMD " & c, Me.Tag, "", "")
        End Select
    End Sub
	
    ''' <summary>
    ''' Writes the price and visibility fields to every reference concerned: the selected ones when
    ''' several are selected, otherwise only nuref.
    ''' </summary>
    Private Sub Lire_gosub()
        Dim ModifPrx As Boolean, ModifVisible As Boolean
        Dim pouModif As Short
        Dim PrixIni, Prix As Single
        Dim prfVisibleIni, prfVisible As Boolean

        ' An Indeterminate checkbox is not Checked, so mixed values are left as they are unless
        ' the user ticks the box; with one selection both values are always applied.
        ModifPrx = (chg_Prix.CheckState = CheckState.Checked) Or (NbSelec = 1)
        ModifVisible = (chg_Visible.CheckState = CheckState.Checked) Or (NbSelec = 1)

        Prix = caltxt(txtPrix.Text, True, False)
        prfVisible = (cmb_Visible.SelectedIndex = 0)
        Dim CptPrfMod1 As Boolean = False  'il y eux des modifs sur les prix
        Dim CptPrfMod2 As Boolean = False   'Visibilités

        For pouModif = 1 To gam(nugam).nref
            If (NbSelec > 1 And Selec(pouModif)) Or (NbSelec = 1 And pouModif = nuref) Then
                ' Record numbers here come from nugamref2nuprf, while Load and AffRef compute
                ' nugam * 101 + nuref.
                nuprof = nugamref2nuprf(nugam, pouModif)

                If ModifPrx Then
                    FileGet(nufic_prx_prf, PrixIni, nuprof)
                    ' Only records whose value really differs are rewritten.
                    If PrixIni <> Prix Then
                        FilePut(nufic_prx_prf, Prix, nuprof)
                        CptPrfMod1 = True
                    End If
                End If

                If ModifVisible Then
                    prfVisibleIni = ProRef_Visible(nuprof)
                    If prfVisibleIni <> prfVisible Then
                        ProRef_SetVisible(prfVisible, nuprof)
                        CptPrfMod2 = True
                    End If
                End If
            End If
        Next pouModif

        ' The price table is saved once after the loop, and only when at least one price changed.
        If CptPrfMod1 = True Then PrixProfils_Save("", 0)

    End Sub
	
    Private Sub chg_Prix_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Prix.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim OnOff As Short
        ' CShort(True) gives -1 and CShort(False) gives 0; Enabled reads any nonzero as True, so
        ' Unchecked and Indeterminate both disable the price fields.
        OnOff = CShort(chg_Prix.CheckState = CheckState.Checked)
        hisCHK(chg_Prix)
        lblModePrix.Enabled = OnOff
        txtPrix.Enabled = OnOff
        lblPrix.Enabled = OnOff
    End Sub

    Private Sub lblprix_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPrix.Click
        ' Reapplies the current check state to the fields; the click does not toggle the box.
        chg_Prix_CheckStateChanged(chg_Prix, New System.EventArgs())
    End Sub
	
    Private Sub chg_Visible_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chg_Visible.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim OnOff As Short
        OnOff = CShort(chg_Visible.CheckState = CheckState.Checked)
        hisCHK(chg_Visible)
        cmb_Visible.Enabled = OnOff
        lbl_Visible.Enabled = OnOff
    End Sub

    Private Sub lbl_Visible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Visible.Click
        chg_Visible_CheckStateChanged(Me.chg_Visible, New System.EventArgs())
    End Sub
	
    ''' <summary>
    ''' Each activation restarts the input loop, which reads inputs while NbNivmac is positive and
    ''' dispatches them by control kind in xac(1).
    ''' </summary>
    Private Sub PROP_REF_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        xaX = 1000
        Call inisaisie()
        While NbNivmac > 0
            Dim OnControl As Boolean = False
            Call saisieDon(OnControl)
            If xi > 0 Then
                Select Case xac(1)
                    Case "CHK" : chk_activate(Me)
                    Case "TXT" : txt_activate(Me)
                    Case "CMB" : cmb_activate(Me)
                    ' Return right away after QUITTER or VALIDER so the loop does not keep running
                    ' on a closed form.
                    Case "CMD" : xcmd(xac(2)) : If ExitSub Then Exit Sub
                End Select
            End If
        End While
    End Sub
	
    Private Sub PROP_REF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Keys.Escape and Keys.Return equal the ASCII codes of those characters, so the key code
        ' can be compared directly with the typed character.
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
            Case System.Windows.Forms.Keys.Return
                xcmd("VALIDER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    Private Sub PROP_REF_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        iniLoadForm = True

        ' The items must exist before SelectedIndex is set in the loop below: index 0 means
        ' visible, 1 hidden.
        With cmb_Visible.Items
            .Add("Oui")
            .Add("Non")
        End With


        Dim prfVisibleSM As String = "", prfVisibleMM As String = ""
        Dim PremPrx As Single, deuxPrx As Single, x As Single
        Dim PremVisible As Boolean, deuxVisible As Boolean
        Dim nref As Short
        NbSelec = 0
        nugam = TABPRF_nugam

        Dim ModifPrx As Short = 0
        Dim ModifVisb As Short = 0


        For nref = 1 To gam(nugam).nref
            If Selec(nref) Then
                nuref = nref
                ' For example range 2 and reference 5 give record 2 * 101 + 5 = 207.
                nuprof = nugam * 101 + nuref
                PROFlab(nuprof, prfVisibleMM, x)
                prfVisibleSM = prfVisibleSM & " " & x
                NbSelec = NbSelec + 1

                FileGet(nufic_prx_prf, deuxPrx, nuprof)

                deuxVisible = ProRef_Visible(nuprof)

                If NbSelec = 1 Then
                    txtPrix.Text = CStr(deuxPrx)
                    ModifPrx = CheckState.Checked
                    PremPrx = deuxPrx

                    ' VB True is -1, so a hidden reference gives -(-1) = 1 ("Non") and a visible
                    ' one gives 0 ("Oui").
                    cmb_Visible.SelectedIndex = -(deuxVisible = False)
                    ModifVisb = CheckState.Checked
                    PremVisible = deuxVisible

                Else
                    ' The checkbox is indeterminate when the selected references hold different
                    ' values. It stays checked when they all agree.
                    If deuxPrx <> PremPrx Then ModifPrx = CheckState.Indeterminate
                    If deuxVisible <> PremVisible Then ModifVisb = CheckState.Indeterminate
                End If
            End If
        Next nref
        ' The previous and next buttons need NbSelec, counted in the loop above.
        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            If NbSelec = 1 Then
                barOutilsAjout(imgOK_PREVIOUS, .imgOK_PREVIOUS, True, "")
                barOutilsAjout(imgOK_NEXT, .imgOK_NEXT, True, "")
            End If
        End With

        With chg_Prix
            .CheckState = ModifPrx
            ' The checkboxes only matter with several selections; in single mode Lire_gosub
            ' applies both values anyway.
            .Visible = (NbSelec > 1)
        End With

        With chg_Visible
            .CheckState = ModifVisb
            .Visible = (NbSelec > 1)
        End With

        ' With no checkbox shown, the price label moves left to line up with the reference label.
        If NbSelec = 1 Then lblPrix.Left = lblRef.Left


        lblModePrix.Text = GamModePrixRef(nugam)

        lblNomFournisseur.Text = ExtractNameFile(Profil_Fournisseur)

        With gam(nugam)
            txtNom.Text = Trim(.nom)
            prfVisibleMM = cvDosWin(titreNuGam(nugam))
            If prfVisibleMM > "" Then
                txtTITRE.Text = prfVisibleMM
            Else
                txtTITRE.Visible = False
            End If

            ' nbRef must be set before AffRef below, which uses it to show or hide the next
            ' button.
            nbRef = .nref
        End With
        If NbSelec = 1 Then
            Call AffRef()
        Else
            With txtREF
                ' Stretches txtREF to the right edge of lblAlias so the list of selected labels
                ' fits where the alias would be.
                .Width = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(lblAlias.Left) + VB6.PixelsToTwipsX(lblAlias.Width)) - VB6.PixelsToTwipsX(.Left))
                .Text = prfVisibleSM
            End With
            lblAlias.Visible = False
        End If

        iniLoadForm = False
        Call SetupFormRead(Me, "")

    End Sub
    ''' <summary>
    ''' Shows reference nuref: its label, its profile name if any, its price and visibility, and the
    ''' previous and next buttons according to its position.
    ''' </summary>
    Sub AffRef()
        Dim x As Single
        Dim prfAlias As String = ""

        Dim prfvisible As Boolean

        nuprof = nugam * 101 + nuref
        Call PROFlab(nuprof, prfAlias, x)


        Dim Nom_Profil As String = QNomProf(nuprof, 0)
        With lblAlias
            If Nom_Profil > "" Then
                .Visible = True
                .Text = Nom_Profil
            Else
                .Visible = False
            End If
        End With

        txtREF.Text = x
        ' x is reused: after giving txtREF the label value it receives the price read from the
        ' file.
        FileGet(nufic_prx_prf, x, nuprof)
        txtPrix.Text = CStr(x)
        prfvisible = ProRef_Visible(nuprof)
        cmb_Visible.SelectedIndex = -(prfvisible = False)

        ' For example with nbRef 4 and nuref 4, only the previous button stays visible.
        imgOK_PREVIOUS.Visible = (nuref > 1)
        imgOK_NEXT.Visible = (nuref < nbRef)
    End Sub
	
    Private Sub PROP_REF_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Call MainMESSAGE("", False)
    End Sub

	
    ''' <summary>
    ''' The form layout is saved and the form disposed on every close, whether quit or validated.
    ''' </summary>
    Private Sub PROP_REF_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call SetupFormSave(Me, "")
        Me.Dispose()
    End Sub
	
    Private Sub imgOK_NEXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK_NEXT.Click
        xcmd("SUIVANT")
    End Sub
	
    Private Sub imgOK_PREVIOUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK_PREVIOUS.Click
        xcmd("PRECEDENT")
    End Sub
	
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub
	
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
	
    Private Sub txtPrix_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrix.Leave
        hisTXT(txtPrix)
    End Sub
	
    Private Sub cmb_Visible_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Visible.SelectedIndexChanged
        hisCMB(cmb_Visible)
    End Sub

End Class
