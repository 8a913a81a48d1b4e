' Display-options form for type 9 (attTYP, e_JType.TubeBride). Its checkboxes for the flat and
' elevation views are filled from module-level A09_ flags, and read back into those flags and into
' the config section named by nprg. Toolbar images and the Enter and Esc keys all go through xcmd,
' which dispatches string commands. MouseDown handlers store the pressed button in DerButtonMouse
' so the following Click can branch on it. While iniLoadForm is True, ValideAuto ignores checkbox
' changes; otherwise, with AutoAff on, each change re-reads every option and redraws at once.
Option Strict Off
Option Explicit On
Friend Class BL09_OptAff
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Gives the "BLG09" file extension through Format(attTYP, "00"), and is the index into
    ''' CMN_PTQ_ATT.OptAffAtt.
    ''' </summary>
    Private Const attTYP As Short = 9
    ''' <summary>
    ''' Config section key used by wcfgInt, WCfgStr, WCfgLstBln and SetupFormRead/SetupFormSave.
    ''' </summary>
    Private Const nprg As String = "ML_ATT09"
    ''' <summary>
    ''' True once the last-used tab has been restored for this opening; FormClosed resets it.
    ''' </summary>
    Private iniSS As Boolean
    Private IsInitializing As Boolean

    ''' <summary>
    ''' Command dispatcher shared by toolbar clicks, keys and the MAXI/MINI buttons; unknown strings
    ''' fall through with no effect.
    ''' </summary>
    Public Sub xcmd(ByRef c As String)
        Dim nFichier As String
        Call his(c, False, False)
        Select Case c
            Case "MAXI"
                Call chkTOUT(1)
            Case "MINI"
                Call chkTOUT(0)
            Case "LOAD_DER"
                ' Picks the newest "*.BLG09" file in dSTANDARD; a blank result, for example when
                ' nothing matches, skips the load.
                nFichier = FichierPlusRécent(dSTANDARD, "*.BLG" & Format(attTYP, "00"))
                If nFichier > "" Then Call OPTGRA_Load(nFichier, 999) : Call redess() : Call BL09_Affi()
            Case "LOAD"
                nFichier = Main_ShowOpen("#-501#|*.BLG" & Format(attTYP, "00"), "BLG" & Format(attTYP, "00"), 87, "", dSTANDARD, "", False, False)
                If nFichier > "" Then
                    ' After loading, redess redraws with the loaded options and BL09_Affi pushes
                    ' them into the checkboxes.
                    Call BL09_OPTGRA_Load(nFichier)
                    Call redess()
                    Call BL09_Affi()
                End If
            Case "SAVE"
                nFichier = Main_ShowSave("", "#-501#|*.BLG" & Format(attTYP, "00"), "BLG" & Format(attTYP, "00"), 88, dSTANDARD)
                If nFichier > "" Then
                    ' Reads the checkboxes first so the saved file matches what is on screen, not
                    ' the last applied state.
                    Call valide()
                    Call BL09_OPTGRA_save(nFichier)
                End If
            Case "TPL.EDIT"
                Call ATT_TPL_Edit(e_JType.TubeBride)
            Case "TPL.CHG"
                Call ATT_TPL_Chg(Me, e_JType.TubeBride)
            Case "TPL.OPEN"
                Call ATT_TPL_Open(Me, e_JType.TubeBride)
            Case "IMPRIMER"
                Call valide()
                ' valide runs first so the printout reflects the current checkbox state.
                Call MLgraph(GRAPH.e_Periph_graph.impr, "")
            Case "AFFICHER_PEN"
                Call Cfg_Couleurs.ShowDialog()
            Case "QUITTER"
                ' Closes without reading the checkboxes; with AutoAff on, changes were already
                ' applied as they were made.
                Call Me.Close()
            Case "VALIDER"
                Call valide()
                Call Me.Close()
            Case "APPLIQUER"
                ' Applies and redraws but keeps the form open, unlike VALIDER.
                Call valide()
                Call redess()
        End Select
    End Sub
    Private Sub chk_VueBRD_MasquerTUBE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_VueBRD_MasquerTUBE.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
    Private Sub chkElev_mskPLAd_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLAd.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
    Private Sub chkElev_mskPLAg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElev_mskPLAg.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
    Private Sub chkElevBou_Axes_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevBou_Axes.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
    Private Sub chkElevBou_Cotations_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
    Private Sub chkElevBou_Trous_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElevBou_Trous.CheckStateChanged
        If IsInitializing Then Exit Sub
        Call ValideAuto()
    End Sub
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT
            Case e_MouseButton.LEFT : Call xcmd("SAVE")
        End Select
    End Sub
    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' WinForms MouseButtons values are Left &H100000, Right &H200000 and Middle &H400000, so
        ' integer division yields 1, 2 or 4.
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE : Call xcmd("TPL.EDIT")
            Case e_MouseButton.RIGHT : Call xcmd("TPL.CHG")
            Case e_MouseButton.LEFT : Call xcmd("TPL.OPEN")
        End Select
    End Sub
    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub BL09_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus; the flag limits tab restoration to
        ' the first activation.
        If iniSS Then Exit Sub
        Call SSTab_LastTab(Me, Me.SSTab1, False, -1)
        iniSS = True
    End Sub
    Private Sub BL09_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is set on the form, so Enter and Esc reach this handler even when a
        ' checkbox has focus.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                Call xcmd("VALIDER")
            Case System.Windows.Forms.Keys.Escape : Call xcmd("QUITTER")
        End Select
        ' Writes the code back into the event; a zero code would also mark the key as handled.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub BL09_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With ICO
            Call barOutilsInit(Me.imgQUIT, .ImgQUITTER, "", 1, 0)
            Call barOutilsAjout(Me.imgVALIDER, .imgVALIDER, True, "")
            Call barOutilsAjout(Me.imgAPPLIQUER, .imgAPPLIQUER, False, "")
            Call barOutilsAjout_AutoVerif(Me)
            Call barOutilsAjout(Me.imgIMPR, .imgTRACER, True, "Appliquer+Imprimer\Dessin")
            Call barOutilsAjout(Me.imgMAXI, .imgMAXI, True, "")
            Call barOutilsAjout(Me.imgMINI, .imgMINI, False, "")
            Call barOutilsAjout(Me.imgSAVE, .imgSAUVE, True, "")
            Call barOutilsAjout(Me.imgLOAD, .imgOUVRIR, False, "Ouvrir: #-603#=parcourir #-607#=dernier")
            Call barOutilsAjout(Me.imgCOULEURS, .imgCOLORS, True, "")
            Call barOutilsAjout(Me.imgTPL, .imgTPL, False, "")
            Call barOutilsAjout(Me.imgUNIT, .imgBTN_MLU, True, "")
            Call barOutilsAjout(Me.imgAIDE, .imgAIDE, True, "#-677#: #-603#=#-679# #-607#=#-681#")
        End With
        Call Ini_lblOptEd(Me, False)
        ' Fills the checkboxes from the A09_ flags while iniLoadForm is held True, so no redraw
        ' fires per checkbox.
        Call BL09_Affi()

        Call SetupFormRead(Me, nprg)
        iniLoadForm = True
        iniLoadForm = False
        ' Runs with iniLoadForm False, so when AutoAff is on the form applies and redraws once on
        ' opening; it also sets which toolbar images are shown.
        Call chkAutoValide_Click()
    End Sub
    
    Private Sub chkAutoValide_Click()
        ' Index 9 is the same slot as attTYP.
        With CMN_PTQ_ATT.OptAffAtt(9) '★9
            ' Turning AutoAff on applies the current options at once, except during form load.
            If .AutoAff And Not iniLoadForm Then Call ValideAuto()
            ' In auto mode the manual Valider/Appliquer buttons and the ON image are hidden; only
            ' the OFF image remains.
            Me.imgVALIDER.Visible = Not .AutoAff
            Me.imgAPPLIQUER.Visible = Not .AutoAff
            Me.imgAUTOCALCUL_ON.Visible = Not .AutoAff
            Me.imgAUTOCALCUL_OFF.Visible = .AutoAff
            ' Persists the mode so the next opening starts in the same state.
            Call wcfgInt(nprg, "AutoAff", CShort(.AutoAff))
        End With
    End Sub
    Private Sub BL09_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the form layout and the selected tab before disposing, so the next opening
        ' restores both.
        Call SetupFormSave(Me, nprg)
        Call SSTab_SaveDer(Me, Me.SSTab1, False)
        iniSS = False
        Me.Dispose()
    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Dim a As String
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                ' Right-click opens help for the selected tab; for tab 2 the topic is
                ' "A09_AFF_TAB2". Left-click opens the general page.
                a = "A09_AFF_TAB" & SSTab1.SelectedIndex
                Call AppelAide(a, Langue_Interface.Value & "_MEL_ATT_ATT09")
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.LEFT
                a = "A09_AFF"
                Call AppelAide(a, Langue_Interface.Value & "_MEL_ATT_ATT09")
        End Select
    End Sub
    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        Call xcmd("APPLIQUER")
    End Sub
    Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
        Call xcmd("AFFICHER_PEN")
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        Call xcmd("IMPRIMER")
    End Sub
    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        Select Case DerButtonMouse
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT : Call xcmd("LOAD_DER")
            Case e_MouseButton.LEFT : Call xcmd("LOAD")
        End Select
    End Sub
    Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        DerButtonMouse = Button
    End Sub
    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Call xcmd("MAXI")
    End Sub
    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Call xcmd("MINI")
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        Call xcmd("QUITTER")
    End Sub
    Private Sub imgUNIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT.Click
        OuvreOnglet = 2
        Call RTF_Options.ShowDialog()
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub
    Private Sub lblElev_Masquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_Masquer.Click
        With CMN_PTQ_ATT.OptAffAtt(attTYP) '★9
            ' AutoAff is turned off while both boxes change, so their change handlers skip
            ' ValideAuto; one ValideAuto after restoring it does a single redraw.
            Dim asav As Short = .AutoAff
            Dim val As Short
            .AutoAff = False
            ' With Checked=1 and Unchecked=0, both checked gives 1 - 1*1 = 0 and clears both; any
            ' other mix gives 1 - 0 = 1 and checks both.
            val = 1 - chkElev_mskPLAg.CheckState * chkElev_mskPLAd.CheckState
            chkElev_mskPLAg.CheckState = val
            chkElev_mskPLAd.CheckState = val
            .AutoAff = asav
            Call ValideAuto()
        End With
    End Sub
    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        OuvreOnglet = 2
        Call Cfg_Ed.ShowDialog()
        ' Refreshes the label after the dialog closes, since its settings may have changed.
        Call Ini_lblOptEd(Me, False)
    End Sub
    Public Sub BL09_Affi_Plat()
        Call iniCHK(chk_VueBRD_MasquerTUBE, A09_VueBRD_MasquerTUBE)
    End Sub
    Public Sub BL09_Affi_Elev()
        Call iniCHK(chkElev_mskPLAg, A09_Elev_mskPLAg)
        Call iniCHK(chkElev_mskPLAd, A09_Elev_mskPLAd)
        Call iniCHK(chkElevBou_Axes, A09_ElevBou_axes)
        Call iniCHK(chkElevBou_Trous, A09_ElevBou_trous)
    End Sub
    ''' <summary>
    ''' Saves and restores iniLoadForm rather than setting it False, so a caller that already holds
    ''' it True, such as Load, keeps it.
    ''' </summary>
    Public Sub BL09_Affi()
        Dim sauv As Boolean
        sauv = iniLoadForm
        iniLoadForm = True

        Call BL09_Affi_Elev()
        Call BL09_Affi_Plat()
        Call OptAffAtt_Affi(Me, e_JType.TubeBride)

        iniLoadForm = sauv
    End Sub
    Public Sub BL09_Recup_Plat()
        ' Only Checked counts as True; Unchecked and Indeterminate both give False.
        A09_VueBRD_MasquerTUBE = (chk_VueBRD_MasquerTUBE.CheckState = CheckState.Checked)
        Call WCfgStr(nprg, "VueBRD_MasquerTUBE", A09_VueBRD_MasquerTUBE, False)
    End Sub
    Public Sub BL09_Recup_Elev()
        A09_Elev_mskPLAg = (chkElev_mskPLAg.CheckState = CheckState.Checked)
        A09_Elev_mskPLAd = (chkElev_mskPLAd.CheckState = CheckState.Checked)
        ' The two mask flags are stored as one list under "OptAff_Elev.MSK", padded with False
        ' entries; axes and holes go under "OptAff_Elev.BOU" the same way.
        Call WCfgLstBln(nprg, "OptAff_Elev.MSK", A09_Elev_mskPLAg, A09_Elev_mskPLAd, False, False, False, False, False, False, False, False, False)

        A09_ElevBou_axes = (chkElevBou_Axes.CheckState = CheckState.Checked)
        A09_ElevBou_trous = (chkElevBou_Trous.CheckState = CheckState.Checked)
        Call WCfgLstBln(nprg, "OptAff_Elev.BOU", A09_ElevBou_axes, A09_ElevBou_trous, False, False, False, False, False, False, False, False, False)
    End Sub
    ''' <summary>
    ''' Copies every checkbox into the shared flags and config: elevation first, then flat, then the
    ''' common options for this type.
    ''' </summary>
    Public Sub valide()
        Call BL09_Recup_Elev()
        Call BL09_Recup_Plat()
        Call OptAffAtt_Recup(Me, e_JType.TubeBride)
    End Sub

    ''' <summary>
    ''' valeur is 1 for MAXI and 0 for MINI. The five boxes change with auto-validation suppressed,
    ''' and one ValideAuto follows.
    ''' </summary>
    Private Sub chkTOUT(ByRef valeur As Short)
        Dim sauv As Boolean
        sauv = iniLoadForm
        iniLoadForm = True

        Call iniCHK(chk_VueBRD_MasquerTUBE, valeur)

        Call iniCHK(chkElev_mskPLAg, valeur)
        Call iniCHK(chkElev_mskPLAd, valeur)
        Call iniCHK(chkElevBou_Axes, valeur)
        Call iniCHK(chkElevBou_Trous, valeur)

        iniLoadForm = sauv
        Call ValideAuto()
    End Sub
    Public Sub ValideAuto()
        ' Exits while boxes are being filled in code or when auto mode is off; only user changes
        ' in auto mode reach valide and redess.
        If iniLoadForm Or Not CMN_PTQ_ATT.OptAffAtt(attTYP).AutoAff Then Exit Sub
        Call valide()
        Call redess()
    End Sub
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        CMN_PTQ_ATT.OptAffAtt(attTYP).AutoAff = False
        Call chkAutoValide_Click()
    End Sub
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        ' chkAutoValide_Click then applies and redraws at once, since iniLoadForm is False outside
        ' loading.
        CMN_PTQ_ATT.OptAffAtt(attTYP).AutoAff = True
        Call chkAutoValide_Click()
    End Sub

    Private Sub lblALL_frmElev_Bou_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblALL_frmElev_Bou.DoubleClick
        Dim sauv As Boolean
        sauv = iniLoadForm
        iniLoadForm = True

        ' Same toggle as lblElev_Masquer_Click: both checked clears both, otherwise both become
        ' checked. Here iniLoadForm, not AutoAff, suppresses the per-box handlers.
        Dim val As Short = 1 - chkElevBou_Axes.CheckState * chkElevBou_Trous.CheckState
        chkElevBou_Trous.CheckState = val
        chkElevBou_Axes.CheckState = val

        iniLoadForm = sauv
        Call ValideAuto()
    End Sub
End Class
