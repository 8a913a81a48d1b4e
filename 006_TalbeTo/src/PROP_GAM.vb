Option Strict Off
Option Explicit On

''' <summary>
''' Properties of the profile ranges marked in Selec (1 to ngam): their material, their default
''' price and its unit and, for a single range, the references tried first for beams and for
''' columns. Tab_Prf_Gam ("MODIFIER") and the /NUGAM=n switch open it; OuvreOnglet picks the
''' starting tab. With several ranges, a field is applied only when its box is ticked.
''' </summary>
Friend Class PROP_GAM
    Private IsInitializing As Boolean
    Private NbSelec As Short
    Private nugam As Short ' the first selected range

    Private Sub xcmd(ByRef c As String)
        hisActivControl(Me)
        his("CMD " & c, False, False)
        Select Case c
            Case "QUITTER"
                ML_retour = 0
                Me.Close()
            Case "VALIDER"
                Lire_gosub()
                ML_retour = -1
                Me.Close()
            Case Else
                affmsg(-37, "CMD " & c, CStr(Me.Tag), "", "")
        End Select
    End Sub

    Private Sub PROP_GAM_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim n As Short
        Dim noms As String = ""
        Dim ModifMat As CheckState = CheckState.Checked, ModifPrx As CheckState = CheckState.Checked

        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
        End With
        iniLoadForm = True

        ' The items follow e_ModePrixRef: kg, m3, ml.
        With cmbModePrix.Items
            .Add("/kg")
            .Add("/m3")
            .Add("/m")
        End With

        NbSelec = 0
        nugam = 0
        For n = 1 To ngam
            If Selec(n) Then
                NbSelec = NbSelec + 1
                noms = noms & " " & Trim(gam(n).nom)
                If nugam = 0 Then
                    nugam = n
                Else
                    ' Ranges that differ leave the box indeterminate.
                    If gam(n).numat <> gam(nugam).numat Then ModifMat = CheckState.Indeterminate
                    If gam(n).PrixDefaut <> gam(nugam).PrixDefaut Or gam(n).ModePrixRef <> gam(nugam).ModePrixRef Then ModifPrx = CheckState.Indeterminate
                End If
            End If
        Next
        lblNomGam.Text = Trim(noms)
        imgVALIDER.Enabled = (NbSelec > 0)

        If nugam > 0 Then
            With gam(nugam)
                CmbMat_Init(cmbMat, IIf(.numat > 0, NomMateriau(.numat), "DEFAUT"), True)
                txtPrix.Text = CStr(.PrixDefaut)
                cmbModePrix.SelectedIndex = .ModePrixRef
            End With
        End If
        chg_Mat.CheckState = ModifMat
        chg_Mat.Visible = (NbSelec > 1)
        chg_Prix.CheckState = ModifPrx
        chg_Prix.Visible = (NbSelec > 1)

        ' The first references tried belong to one range, so they are offered for one only.
        _SSTab1_TabPage1.Enabled = (NbSelec = 1)
        If NbSelec = 1 Then
            For n = 1 To gam(nugam).nref
                cmbMiniPou.Items.Add(CStr(RefProfMini(nugam, n)))
                cmbMiniPot.Items.Add(CStr(RefProfMini(nugam, n)))
            Next
            If gam(nugam).nref > 0 Then
                cmbMiniPou.SelectedIndex = Math.Min(Math.Max(gam(nugam).nuRefMiniOptim(1), 1), gam(nugam).nref) - 1
                cmbMiniPot.SelectedIndex = Math.Min(Math.Max(gam(nugam).nuRefMiniOptim(2), 1), gam(nugam).nref) - 1
            End If
        End If

        System_Renamed.SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
        ' Restores the window's place and translates the #-n# captions.
        SetupFormRead(Me, "")
        iniLoadForm = False
    End Sub

    ''' <summary>
    ''' Writes the fields back to every selected range and saves the files that changed: the
    ''' range materials (PROF_MAT.MLX), the prices and the first references (PROF_MIN.JVX).
    ''' </summary>
    Private Sub Lire_gosub()
        Dim n, numat, mode, pou, pot As Short
        Dim prix As Single
        Dim ModifMat As Boolean = (chg_Mat.CheckState = CheckState.Checked) Or (NbSelec = 1)
        Dim ModifPrx As Boolean = (chg_Prix.CheckState = CheckState.Checked) Or (NbSelec = 1)
        Dim savMat, savPrx As Boolean

        numat = CMB_ItemData(cmbMat)
        prix = caltxt(txtPrix.Text, True, False)
        mode = Math.Max(cmbModePrix.SelectedIndex, 0)
        For n = 1 To ngam
            If Selec(n) Then
                With gam(n)
                    If ModifMat And .numat <> numat Then
                        .numat = numat
                        savMat = True
                    End If
                    If ModifPrx And (.PrixDefaut <> prix Or .ModePrixRef <> mode) Then
                        .PrixDefaut = prix
                        .ModePrixRef = mode
                        savPrx = True
                    End If
                End With
            End If
        Next
        If savMat Then Save_Prof_Mat()
        If savPrx Then PrixProfils_Save("", 0)

        If NbSelec = 1 And cmbMiniPou.SelectedIndex >= 0 Then
            pou = cmbMiniPou.SelectedIndex + 1
            pot = cmbMiniPot.SelectedIndex + 1
            With gam(nugam)
                If .nuRefMiniOptim(1) <> pou Or .nuRefMiniOptim(2) <> pot Then
                    .nuRefMiniOptim(1) = pou
                    .nuRefMiniOptim(2) = pot
                    Save_Prof_MiniOptim()
                End If
            End With
        End If
    End Sub

    Private Sub chg_Mat_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Mat.CheckStateChanged
        If IsInitializing Then Exit Sub
        cmbMat.Enabled = (chg_Mat.CheckState = CheckState.Checked)
        lblMat.Enabled = cmbMat.Enabled
    End Sub

    Private Sub chg_Prix_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chg_Prix.CheckStateChanged
        If IsInitializing Then Exit Sub
        txtPrix.Enabled = (chg_Prix.CheckState = CheckState.Checked)
        cmbModePrix.Enabled = txtPrix.Enabled
        lblPrix.Enabled = txtPrix.Enabled
    End Sub

    Private Sub PROP_GAM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(eventArgs.KeyChar)
            Case Keys.Escape : xcmd("QUITTER")
            Case Keys.Return : xcmd("VALIDER")
        End Select
    End Sub

    Private Sub PROP_GAM_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        System_Renamed.SSTab_SaveDer(Me, SSTab1, False)
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
End Class
