Partial Friend Class BL06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalculates and redraws after an edit, as the other joint forms do: nothing while the form
    ''' is loading, when automatic checking is off for this joint, or when the inputs do not read.
    ''' </summary>
    Public Sub VerifAuto()
        ' iniLoadForm is true while the form fills its own controls, so each change event fired by
        ' that fill returns here. The form is not recalculated once per control.
        If iniLoadForm Or Not OptAffAtt(attTYP).AutoVerif Then Exit Sub
        ' In the code shown LireValeurs returns True after every read. The calculation therefore
        ' runs on whatever the controls hold.
        If Not LireValeurs() Then Exit Sub
        BL06_calcul()
        BL_GRAPH.redess()
    End Sub

    ''' <summary>
    ''' The reverse of affi_val: every input goes back into Eclisse. A splice with neither flange
    ''' plate is the web-only type, as BL06_load decides it.
    ''' </summary>
    Private Function LireValeurs() As Boolean
        ' The three titles go to shared variables, not into Eclisse. They are read on every
        ' recalculation, like the other inputs.
        Etude = txtTitre_Etude.Text
        BOLERO1.TitreStructure = txtTitre_Structure.Text
        BOLERO1.TitreAttache = txtTitre_Attache.Text
        Recup_RepPage(Me)

        With Eclisse
            .POU_sec = POU_sec
            .POU_numat = CmbMat_numat(cmbPOUmat)
            .POU_nurev = CMB_ItemData(cmbPOUrev)
            .jeu = Get_DIM(txtJEU, False, False)

            .PLa_sec = PLa_sec
            .PLA_numat = CmbMat_numat(cmbPLAmat)
            .PLA_nurev = CMB_ItemData(cmbPLArev)
            Recu_DIMdef(txtPLAlng, .PLA_long_ini)
            ' The plate position is stored one below the list index: item 0 gives -1, item 1 gives
            ' 0, item 2 gives 1. With no selection the index is -1, which stores -2.
            .PLa_pos = cmbPLA_pos.SelectedIndex - 1

            ' Only Checked turns the inner plate on; an Indeterminate box reads as off. The same
            ' holds for every box read below.
            .PLi = (chk_PLi.CheckState = System.Windows.Forms.CheckState.Checked)
            .PLi_sec = PLi_sec
            .PLi_numat = CmbMat_numat(cmbPLImat)
            .PLi_nurev = CMB_ItemData(cmbPLIrev)
            Recu_DIMdef(txtPLIlng, .PLi_long_ini)

            .PLe = (chk_PLe.CheckState = System.Windows.Forms.CheckState.Checked)
            .PLe_sec = PLe_sec
            .PLe_numat = CmbMat_numat(cmbPLEmat)
            .PLe_nurev = CMB_ItemData(cmbPLErev)
            Recu_DIMdef(txtPLElng, .PLe_long_ini)

            .DeformationGenante = (chk_DeformationGenante.CheckState = System.Windows.Forms.CheckState.Checked)
            ' The raw list index is stored, so the order of the items in cmb_Verif_Dmax is the
            ' meaning of the value.
            .Verif_MaxDistance = cmb_Verif_Dmax.SelectedIndex
            .Filetage_NoCis = (chk_Filetage_NoCis.CheckState = System.Windows.Forms.CheckState.Checked)
            .NoTest_MaxEdgeX = (chk_NoTest_MaxEdgeX.CheckState = System.Windows.Forms.CheckState.Checked)
            ' A friction coefficient that evaluates to zero or less falls back to 0.3. For
            ' example, an empty box or "-0.2" both end as 0.3.
            .coef_frot = caltxt(txtFROT.Text, True, False)
            If .coef_frot <= 0 Then .coef_frot = 0.3
            ' The class is one above the list index: item 0 is class 1 and item 2 is class 3.
            .ClasseAttHR = cmbClasseAttHR.SelectedIndex + 1
            .ProfilesCollisionTolerance = Get_DIM(txtBou_ProfilesCollisionTolerance, False, False)

            .BouFic = cmbBouFic.Text
            .BouCls = cmb_val(cmbBouCls)
            .BouAme_Dia = cmb_val(cmbBouAme_Dia)
            .BouAil_Dia = cmb_val(cmbBouAil_Dia)
            .BouAME_SymX = (chk_BouAME_SymX.CheckState = System.Windows.Forms.CheckState.Checked)
            .BouAIL_SymX = (chk_BouAIL_SymX.CheckState = System.Windows.Forms.CheckState.Checked)
            ' The group count is the list index itself. Item 0 is no group and item 1 is one
            ' group, which is why test_BouAilNbGrp and lblBouNbGro set index 1.
            .BouAme_NbGrp = cmbBouAme_NbGrp.SelectedIndex
            .BouAil_NbGrp = cmbBouAil_NbGrp.SelectedIndex
            Recu_DIMdef(txtBouAme_jeu, .BouAme_Jeu)
            Recu_DIMdef(txtBouAil_jeu, .BouAil_Jeu)
            ' Groups 1 and 2 sit in the control arrays at 0 and 1; the nx and ny counters are
            ' single controls.
            For i As Short = 1 To 2
                ' Each group's grid takes its position choice, spacings dX/dy and edge distances
                ' ex/ey from the control at index i - 1. For example, group 2 reads
                ' txtBouAme_Dx(1).
                .BouAME(i).PosP0 = cmbBouAme_PosP0(i - 1).SelectedIndex
                Recu_DIMdef(txtBouAme_Dx(i - 1), .BouAME(i).dX)
                Recu_DIMdef(txtBouAme_Dy(i - 1), .BouAME(i).dy)
                Recu_DIMdef(txtBouAme_ex(i - 1), .BouAME(i).ex)
                Recu_DIMdef(txtBouAme_ey(i - 1), .BouAME(i).ey)
                .BouAIL(i).PosP0 = cmbBouAil_PosP0(i - 1).SelectedIndex
                Recu_DIMdef(txtBouAil_Dx(i - 1), .BouAIL(i).dX)
                Recu_DIMdef(txtBouAil_Dy(i - 1), .BouAIL(i).dy)
                Recu_DIMdef(txtBouAil_ex(i - 1), .BouAIL(i).ex)
                Recu_DIMdef(txtBouAil_ey(i - 1), .BouAIL(i).ey)
            Next i
            ' The counters' Value is read as it stands, so a count of 1 (what lblBouNx and
            ' lblBouNy restore) is the smallest they put here.
            .BouAME(1).Nx = _TXTBouAme_nx_0.Value : .BouAME(2).Nx = _TXTBouAme_nx_1.Value
            .BouAME(1).Ny = _TXTBouAme_ny_0.Value : .BouAME(2).Ny = _TXTBouAme_ny_1.Value
            .BouAIL(1).Nx = _TXTBouAil_nx_0.Value : .BouAIL(2).Nx = _TXTBouAil_nx_1.Value
            .BouAIL(1).Ny = _TXTBouAil_ny_0.Value : .BouAIL(2).Ny = _TXTBouAil_ny_1.Value

            ' The joint type is set again on each read. Unticking both flange plates makes the
            ' following BL06_calcul run as the web-only type.
            ATT_typ = IIf(.PLi Or .PLe, e_JType.Splice1, e_JType.Splice2)
        End With
        ' The bolt file and class are written to the settings under key BOU as "file class", on
        ' every read and not only on validation.
        WCfgStr(nprg, "BOU", Eclisse.BouFic & " " & Eclisse.BouCls, False)
        Return True
    End Function

    ''' <summary>
    ''' A new web plate section: its material list and its plus/minus buttons follow it, as for the
    ''' beam (OnChgPOUSEC).
    ''' </summary>
    Sub OnChgPLaSec()
        ' The material list is refreshed before the plus/minus buttons. The three handlers differ
        ' only in the section variable and its controls.
        Call OnChg_Sec_Mat(cmbPLAmat, PLa_sec.nuprf)
        Call OnChange_Sec(PLa_sec, imgPLAsec_Moins, imgPLAsec_Plus)
    End Sub
    Sub OnChgPLESec()
        Call OnChg_Sec_Mat(cmbPLEmat, PLe_sec.nuprf)
        Call OnChange_Sec(PLe_sec, imgPLEsec_Moins, imgPLEsec_Plus)
    End Sub
    Sub OnChgPLISec()
        Call OnChg_Sec_Mat(cmbPLImat, PLi_sec.nuprf)
        Call OnChange_Sec(PLi_sec, imgPLIsec_Moins, imgPLIsec_Plus)
    End Sub

    ''' <summary>
    ''' A flange plate just turned on needs flange bolts: with no flange group yet, one is set.
    ''' </summary>
    Private Sub test_BouAilNbGrp()
        ' The combo must be enabled and hold an index 1. The index must be below 1, meaning no
        ' group (0) or no selection (-1). Otherwise an existing choice of one or more groups is
        ' left alone.
        If cmbBouAil_NbGrp.Enabled And cmbBouAil_NbGrp.SelectedIndex < 1 And cmbBouAil_NbGrp.Items.Count > 1 Then
            cmbBouAil_NbGrp.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Prepares ML_val for the SECTION dialog, as the other joint forms do: list bounds 998/999,
    ''' slots 10 to 19 cleared, then 13 and 14 set.
    ''' </summary>
    Private Sub ini_val10_gosub()
        Dim i As Short
        ' Slots 1 and 2 get the fixed values 998 and 999 before the SECTION dialog reads ML_val.
        ML_val(1) = 998
        ML_val(2) = 999
        ML_val(3) = 0
        ML_val(4) = 0
        ML_val(5) = 0
        For i = 0 To 9
            ML_val(10 + i) = 0
        Next
        ' Slots 14 and 13 are set after the loop because the loop clears slots 10 to 19. Setting
        ' them before it would lose them.
        ML_val(14) = -1
        ML_val(13) = -1
    End Sub

#Region "icon bar"
    Private Sub BL06_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The layout and the last open tab are saved before Dispose. iniSS goes back to False so
        ' the next opening starts anew.
        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        ' Help always opens the Splice1 page, whatever type ATT_typ holds.
        CHMatt(e_JType.Splice1, "att06_saisie")
    End Sub
    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' Only the flag of this form's joint type changes. chkAutoVerif_Click then brings the form
        ' in line with it.
        OptAffAtt(attTYP).AutoVerif = False
        chkAutoVerif_Click()
    End Sub
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(attTYP).AutoVerif = True
        chkAutoVerif_Click()
    End Sub
    Private Sub imgEFFORTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS.Click
        xcmd("EFFORTS")
    End Sub
    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        xcmd("TRACER")
    End Sub
    Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
        xcmd("EXPORT_VISION")
    End Sub

    ' The mouse button picks one of the icon's three commands: it is kept on MouseDown, which
    ' comes before Click.
    Private Sub img_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) _
        Handles imgDISP.MouseDown, imgNOTE.MouseDown, imgSAVE.MouseDown, imgQUIT.MouseDown,
                imgPSEC_Moins.MouseDown, imgPSEC_PLUS.MouseDown, imgPLAsec_Moins.MouseDown, imgPLAsec_Plus.MouseDown,
                imgPLEsec_Moins.MouseDown, imgPLEsec_Plus.MouseDown, imgPLIsec_Moins.MouseDown, imgPLIsec_Plus.MouseDown
        ' MouseButtons values are multiples of 0x100000, so the division gives Left 0x100000 → 1,
        ' Right 0x200000 → 2 and Middle 0x400000 → 4. The Click handlers read DerButtonMouse
        ' afterwards, so MouseDown must keep it first.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        xcmd(cmd_icoPROPDISP)
    End Sub
    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd(cmd_icoPROPNOTE)
    End Sub
    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd(cmd_icoPROPSAVE)
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd(cmd_icoPROPQUIT)
    End Sub

    ''' <summary>
    ''' The plus/minus buttons of a section: left steps to the next or previous section, right jumps
    ''' to the last or first, as on the other joint forms.
    ''' </summary>
    Private Sub xcmd_SecPlusMoins(ByVal piece As String, ByVal plus As Boolean)
        Dim stCMD As String = ""
        ' A button other than left or right leaves stCMD empty, and xcmd then gets, for example,
        ' "PLASEC_" with no step.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT : stCMD = IIf(plus, "DERN", "PREM")
            Case e_MouseButton.LEFT : stCMD = IIf(plus, "SUIV", "PREC")
        End Select
        ' The command is the piece, "SEC_" and the step. A left click on the web plate's plus
        ' gives "PLASEC_SUIV"; a right click on the beam's minus gives "POUSEC_PREM".
        xcmd(piece & "SEC_" & stCMD)
    End Sub
    Private Sub imgPSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
        xcmd_SecPlusMoins("POU", False)
    End Sub
    Private Sub imgPSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
        xcmd_SecPlusMoins("POU", True)
    End Sub
    Private Sub imgPLAsec_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLAsec_Moins.Click
        xcmd_SecPlusMoins("PLA", False)
    End Sub
    Private Sub imgPLAsec_Plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLAsec_Plus.Click
        xcmd_SecPlusMoins("PLA", True)
    End Sub
    Private Sub imgPLEsec_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLEsec_Moins.Click
        xcmd_SecPlusMoins("PLE", False)
    End Sub
    Private Sub imgPLEsec_Plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLEsec_Plus.Click
        xcmd_SecPlusMoins("PLE", True)
    End Sub
    Private Sub imgPLIsec_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLIsec_Moins.Click
        xcmd_SecPlusMoins("PLI", False)
    End Sub
    Private Sub imgPLIsec_Plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLIsec_Plus.Click
        xcmd_SecPlusMoins("PLI", True)
    End Sub

    ' Optimisations (xcmd strips the OPTIM. prefix before choosing).
    Private Sub imgOptim_Dia_Ame_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptim_Dia_Ame.Click
        ' All four optimisation icons go through xcmd with the same prefix, so a new one needs
        ' only its own suffix.
        xcmd("OPTIM.DIA_AME")
    End Sub
    Private Sub imgOptim_Dia_Aile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptim_Dia_Aile.Click
        xcmd("OPTIM.DIA_AILE")
    End Sub
    Private Sub imgPLA_Optim_Sec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLA_Optim_Sec.Click
        xcmd("OPTIM.PLA_SEC")
    End Sub
    Private Sub imgPLA_Optim_Lng_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPLA_Optim_Lng.Click
        xcmd("OPTIM.PLA_LNG")
    End Sub
#End Region

#Region "labels"
    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        ' OuvreOnglet is set before the modal dialog opens so Cfg_Ed can read it. Ini_lblOptEd
        ' runs only once that dialog has closed, to show the options as left.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        Ini_lblOptEd(Me, True)
    End Sub
    Private Sub lblPOUSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPOUSEC.Click
        ' The label reuses the button's handler with a fresh EventArgs, so both open the beam
        ' section the same way.
        cmdPouSEC_Click(cmdPOUsec, New System.EventArgs())
    End Sub

    ' A column heading puts its column back to the computed value (0, or the first item), as the
    ' headings of the other joint forms do; the one recalculation runs at the end.
    Private Sub ColonneDefaut(ByVal ParamArray txt() As System.Windows.Forms.TextBox)
        ' The previous flag is restored rather than set to False. A call made while the form is
        ' loading stays silent, and VerifAuto at the end then also returns.
        Dim a As Boolean = iniLoadForm
        iniLoadForm = True
        For Each t As System.Windows.Forms.TextBox In txt
            ' Each Text change fires Saisie_Changed. Under iniLoadForm, VerifAuto returns at once,
            ' so the boxes are reset without a calculation each.
            t.Text = "0"
        Next
        iniLoadForm = a
        VerifAuto()
    End Sub
    Private Sub ColonneDefaut(ByVal ParamArray cmb() As System.Windows.Forms.ComboBox)
        Dim a As Boolean = iniLoadForm
        iniLoadForm = True
        For Each c As System.Windows.Forms.ComboBox In cmb
            ' A disabled or empty combo is skipped, so plates that are turned off keep their own
            ' choice.
            If c.Enabled And c.Items.Count > 0 Then c.SelectedIndex = 0
        Next
        iniLoadForm = a
        VerifAuto()
    End Sub
    Private Sub lblATTlng_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblATTlng.Click
        ' The lengths go back through the RAZ_LNG command of xcmd rather than through
        ' ColonneDefaut.
        xcmd("RAZ_LNG")
    End Sub
    Private Sub lblAMEmat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblAMEmat.Click
        ColonneDefaut(cmbPOUmat, cmbPLAmat, cmbPLEmat, cmbPLImat)
    End Sub
    Private Sub lblREV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblREV.Click
        ColonneDefaut(cmbPOUrev, cmbPLArev, cmbPLErev, cmbPLIrev)
    End Sub
    Private Sub lblBou_PosP0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBou_PosP0.Click
        ColonneDefaut(cmbBouAme_PosP0(0), cmbBouAme_PosP0(1), cmbBouAil_PosP0(0), cmbBouAil_PosP0(1))
    End Sub
    Private Sub lblBouDia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouDia.Click
        ColonneDefaut(cmbBouAme_Dia, cmbBouAil_Dia)
    End Sub
    Private Sub lblBouNbGro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouNbGro.Click
        ' One group each, the least a bolted web and flange need.
        Dim a As Boolean = iniLoadForm
        iniLoadForm = True
        ' The web always gets one group; the flanges get one only when their combo is enabled, the
        ' same test test_BouAilNbGrp uses.
        cmbBouAme_NbGrp.SelectedIndex = 1
        If cmbBouAil_NbGrp.Enabled Then cmbBouAil_NbGrp.SelectedIndex = 1
        iniLoadForm = a
        VerifAuto()
    End Sub
    Private Sub lblBouTolérances_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouTolérances.Click
        ColonneDefaut(txtBouAme_jeu, txtBouAil_jeu, txtBou_ProfilesCollisionTolerance)
    End Sub
    Private Sub lblBou_Dx_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBou_Dx.Click
        ColonneDefaut(txtBouAme_Dx(0), txtBouAme_Dx(1), txtBouAil_Dx(0), txtBouAil_Dx(1))
    End Sub
    Private Sub lblBou_Dy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBou_Dy.Click
        ColonneDefaut(txtBouAme_Dy(0), txtBouAme_Dy(1), txtBouAil_Dy(0), txtBouAil_Dy(1))
    End Sub
    Private Sub lblBouEx_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouEx.Click
        ColonneDefaut(txtBouAme_ex(0), txtBouAme_ex(1), txtBouAil_ex(0), txtBouAil_ex(1))
    End Sub
    Private Sub lblBouEy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouEy.Click
        ColonneDefaut(txtBouAme_ey(0), txtBouAme_ey(1), txtBouAil_ey(0), txtBouAil_ey(1))
    End Sub
    ' A row or column count of 1 is the least the bolt generator uses (BL06_GenLstBou).
    Private Sub lblBouNx_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouNx.Click
        Dim a As Boolean = iniLoadForm
        iniLoadForm = True
        ' All four counters are set under iniLoadForm so their ValueChanged events do not each
        ' recalculate.
        _TXTBouAme_nx_0.Value = 1 : _TXTBouAme_nx_1.Value = 1
        _TXTBouAil_nx_0.Value = 1 : _TXTBouAil_nx_1.Value = 1
        iniLoadForm = a
        VerifAuto()
    End Sub
    Private Sub lblBouNy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBouNy.Click
        Dim a As Boolean = iniLoadForm
        iniLoadForm = True
        _TXTBouAme_ny_0.Value = 1 : _TXTBouAme_ny_1.Value = 1
        _TXTBouAil_ny_0.Value = 1 : _TXTBouAil_ny_1.Value = 1
        iniLoadForm = a
        VerifAuto()
    End Sub
#End Region

#Region "inputs"
    Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
        Dim initF As Boolean
        ' IsInitializing covers the designer's set-up and iniLoadForm covers the form's own fills.
        ' A selection made by either loads nothing.
        If IsInitializing Then Exit Sub
        If iniLoadForm Then Exit Sub
        ' Item 0 loads nothing; the others name a preset in the standards folder, merged in.
        If cmbFicBLS.SelectedIndex = 0 Then Exit Sub
        ' The values on screen are read into Eclisse first, so the preset is merged into the
        ' current edits rather than into older data.
        LireValeurs()
        BL06_load(dSTANDARD & cmbFicBLS.Items.Item(cmbFicBLS.SelectedIndex).ToString & ".BLS06", True, False, True)
        ' affi_val refills the controls under iniLoadForm so their change events stay silent. The
        ' one VerifAuto afterwards then calculates the merged joint once.
        initF = iniLoadForm
        iniLoadForm = True
        affi_val()
        iniLoadForm = initF
        VerifAuto()
    End Sub

    Private Sub Saisie_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles cmb_Verif_Dmax.SelectedIndexChanged,
                _TXTBouAme_nx_0.ValueChanged, _TXTBouAme_nx_1.ValueChanged, _TXTBouAme_ny_0.ValueChanged, _TXTBouAme_ny_1.ValueChanged,
                _TXTBouAil_nx_0.ValueChanged, _TXTBouAil_nx_1.ValueChanged, _TXTBouAil_ny_0.ValueChanged, _TXTBouAil_ny_1.ValueChanged,
                txtBouAme_Dx.TextChanged, txtBouAme_Dy.TextChanged, txtBouAme_ex.TextChanged, txtBouAme_ey.TextChanged,
                txtBouAil_Dx.TextChanged, txtBouAil_Dy.TextChanged, txtBouAil_ex.TextChanged, txtBouAil_ey.TextChanged,
                txtBouAme_jeu.TextChanged, txtBouAil_jeu.TextChanged, txtBou_ProfilesCollisionTolerance.TextChanged,
                txtPLAlng.TextChanged, txtPLElng.TextChanged, txtPLIlng.TextChanged, txtJEU.TextChanged, txtFROT.TextChanged,
                txtTitre_Etude.TextChanged, txtTitre_Structure.TextChanged, txtRepChapitre.TextChanged, txtRepChapitr2.TextChanged
        ' Only IsInitializing is tested here; the iniLoadForm and AutoVerif checks are inside
        ' VerifAuto.
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
#End Region

End Class
