Option Strict Off
Option Explicit On

''' <summary>
''' The data form of the rectangular tube column base (type 12): it shows PiedR, reads it back
''' and sends the icon bar's commands to the module BL12_PiedRect.
''' </summary>
Partial Friend Class BL12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of this form's entry in OptAffAtt, read for its AutoVerif mode.
    ''' </summary>
    Const attTYP As Short = e_JType.Base_RectTube
    ''' <summary>
    ''' Settings section for the form layout and the AutoVerif value.
    ''' </summary>
    Const nprg As String = "ML_ATT12"
    ''' <summary>
    ''' Set on the first activation so the last-used tab is restored once; BL12_FormClosed clears it
    ''' for the next opening.
    ''' </summary>
    Dim iniSS As Boolean

    ''' <summary>
    ''' The saved layout is read first, then the icon bar and section icons are built and
    ''' ini_icoPROP runs, all before the lists and values are filled and the first computation runs.
    ''' </summary>
    Private Sub BL12_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, nprg)

        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")
            barOutilsAjout_AutoVerif(Me)
            barOutilsAjout(imgSAVE, .imgSAUVE, True, "")
            barOutilsAjout(imgEFFORTS, .imgEFFORTS, True, "")
            barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
            barOutilsAjout(imgTRACER, .imgTRACER, False, "")
            barOutilsAjout(imgVISION, .imgVISION, False, "")
            barOutilsAjout(imgDISP, .imgoption_aff, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        ' These minus and plus icons step the column section; their Click handlers use the mouse
        ' button stored on MouseDown.
        imgPETITPLUS(imgPSEC_PLUS)
        imgPETITMOINS(imgPSEC_Moins)
        imgPREDIM_EPLA.Image = ICO.imgPREDIM.Image

        ini_icoPROP(Me, e_JType.Base_RectTube, False, False)

        ' While the lists are filled and the values shown, each change handler's VerifAuto
        ' returns at once; chkAutoVerif_Click then runs the first computation.
        iniLoadForm = True

        mdl_pieds.TIG_FormLoad(Me)
        mdl_pieds.BCH_FormLoad(Me)

        affi_val()
        iniLoadForm = False
        chkAutoVerif_Click()
    End Sub

    Private Sub BL12_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus; the flag limits SSTab_LastTab to the
        ' first one, so coming back from a dialog does not move the tab.
        If Not iniSS Then
            SSTab_LastTab(Me, SSTab1, False, -1)
            iniSS = True
        End If
    End Sub

    Private Sub BL12_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then xcmd("QUITTER")
    End Sub

    Private Sub BL12_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, nprg)
        ' SSTab_SaveDer keeps the current tab for SSTab_LastTab on the next opening.
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the controls from PiedR. The column and shear-key sections go through POT_sec_tmp
    ''' and BCH_sec_tmp, which the section commands step through.
    ''' </summary>
    Sub affi_val()
        With PiedR
            ' POT_sec_tmp starts from PiedR, and the label, material list and section icons are
            ' set from it; LireValeurs copies it back.
            POT_sec_tmp = .POT.sec
            cmdPOTsec.Text = LibelléSection(POT_sec_tmp, True, 1, 1000, False, -1)
            BL_CmbMat_Init(cmbPOTmat, .POT.numat)
            OnChange_Sec(POT_sec_tmp, imgPSEC_Moins, imgPSEC_PLUS, False)

            BL_CmbMat_Init(cmbPLAmat, .PLA_numat)
            REV_IniCmb(cmbPLArev, .PLA_nurev, True, True, "Aucun")
            txtPLA_h.Text = valDIM(.PLA_h_ini, False, False)
            txtPLA_b.Text = valDIM(.PLA_b_ini, False, False)
            ' Thicknesses pass through valDIM to display units and then to a number, so each list
            ' is filled in the same unit that Get_DIM reads back in LireValeurs.
            IniLstEp(cmbPLA_E, DBLval(valDIM(.PLA_e_ini, False, False)), 0, 0, False, True)
            IniLstEp(cmbEPRE, DBLval(valDIM(.PRE_e, False, False)), 0, 0, False, True)
            IniLstEp(cmbECAL, DBLval(valDIM(.CAL_e, False, False)), 0, 0, False, True)

            ' The TIG, BCH and BET parts are shown by mdl_pieds routines that LireValeurs mirrors
            ' with TIG_lire_val, BCH_lire_val and BET_lire_val.
            mdl_pieds.TIG_affi_val(Me, .TIG)
            mdl_pieds.BCH_affi_val(Me, .BCH)
            mdl_pieds.BET_affi_val(Me, .BET)
        End With
    End Sub

    ''' <summary>
    ''' Reads the controls back into PiedR. The results are left to BL12_calcul.
    ''' </summary>
    Function LireValeurs() As Boolean
        ' The three titles go to their globals first, then Recup_RepPage reads from the form,
        ' before PiedR is filled.
        Etude = txtTitre_Etude.Text
        TitreStructure = txtTitre_Structure.Text
        TitreAttache = txtTitre_Attache.Text
        Recup_RepPage(Me)

        With PiedR
            ' A section chosen with the stepping commands reaches PiedR only here, from
            ' POT_sec_tmp.
            .POT.sec = POT_sec_tmp
            .POT.numat = CmbMat_numat(cmbPOTmat)

            .PLA_numat = CmbMat_numat(cmbPLAmat)
            .PLA_nurev = CMB_ItemData(cmbPLArev)
            ' Get_DIM turns the entered text back into the stored dimension, the reverse of the
            ' valDIM display in affi_val.
            .PLA_h_ini = Get_DIM(txtPLA_h.Text, False, False)
            .PLA_b_ini = Get_DIM(txtPLA_b.Text, False, False)
            .PLA_e_ini = Get_DIM(cmbPLA_E.Text, False, False)
            .PRE_e = Get_DIM(cmbEPRE.Text, False, False)
            .CAL_e = Get_DIM(cmbECAL.Text, False, False)

            mdl_pieds.TIG_lire_val(Me, .TIG, e_JType.Base_RectTube)
            mdl_pieds.BCH_lire_val(Me, .BCH, e_JType.Base_RectTube)
            mdl_pieds.BET_lire_val(Me, .BET, e_JType.Base_RectTube)
        End With
        ' The result is True once every read completes; callers still test it before computing or
        ' saving.
        LireValeurs = True
    End Function

    ''' <summary>
    ''' Nothing runs while the form is loading or when automatic checking is off for this form.
    ''' </summary>
    Public Sub VerifAuto()
        If iniLoadForm = True Or OptAffAtt(attTYP).AutoVerif = False Then Exit Sub
        ' The computation follows the read and the redraw follows the computation, so redess shows
        ' the new results.
        If LireValeurs() = False Then Exit Sub
        BL12_calcul()
        redess()
    End Sub

    Sub xcmd(ByRef c As String)
        Select Case c
            Case "TRACER"
                MLgraph(e_Periph_graph.impr, "")
            Case "EXPORT_VISION"
                If LireValeurs() Then Export_Vision()
            Case "EFFORTS"
                ' ML_val(1) is cleared before the loads dialog opens; after it closes, VerifAuto
                ' recomputes only when automatic checking is on.
                ML_val(1) = 0
                BL_REA3D.ShowDialog()
                VerifAuto()
            Case "PREDIM_EPLA"
                ' The best standard thickness replaces the entered one and is shown.
                If LireValeurs() Then
                    BL12_Predim_Epla()
                    ' iniLoadForm is raised while the thickness list is refilled so any VerifAuto
                    ' reached from its change events returns at once.
                    iniLoadForm = True
                    IniLstEp(cmbPLA_E, DBLval(valDIM(PiedR.PLA_e_ini, False, False)), 0, 0, False, True)
                    iniLoadForm = False
                End If
            Case "POT_SEC", "POTSEC_PREM", "POTSEC_PREC", "POTSEC_SUIV", "POTSEC_DERN"
                ' mdl_pieds.POT_xcmd steps POT_sec_tmp for these commands; a recomputation follows
                ' only when it returns True.
                If mdl_pieds.POT_xcmd(c, Me) Then VerifAuto()
            Case "SECTION_BECHE", "SECTION_BECHE_PREM", "SECTION_BECHE_PREC", "SECTION_BECHE_SUIV", "SECTION_BECHE_DERN"
                If mdl_pieds.BCH_xcmd(c, Me) Then VerifAuto()
            Case "APPLIQUER"
                ' APPLIQUER computes and redraws whatever the AutoVerif mode, and keeps the form
                ' open.
                If LireValeurs() Then
                    BL12_calcul()
                    redess()
                End If
            Case "VALIDER"
                ' retourUTI is set to 0 before the read; the form closes only if LireValeurs
                ' succeeds.
                retourUTI = 0
                If LireValeurs() Then
                    BL12_calcul()
                    redess()
                    Close()
                End If

            Case Else
                ' Each ENREG command reads the form first, so the saved data matches the screen;
                ' if reading fails nothing is saved.
                If StrLeft(c, "ENREG", False) Then
                    If LireValeurs() Then
                        Select Case c
                            Case "ENREG"
                                AutoSaveBLF()
                            Case "ENREG_SOUS"
                                BL_SaveATTas("", False)
                            Case "ENREG_QUITTER"
                                AutoSaveBLF()
                                Close()
                            ' End stops the application at once, so BL12_FormClosed and its
                            ' SetupFormSave do not run after ENREG_FIN, ENREG_UTI_QUITTER or
                            ' QUITTER_FIN.
                            Case "ENREG_FIN"
                                AutoSaveBLF()
                                End
                            Case "ENREG_UTI"
                                BL_SaveUTI()
                                ' The UTI variants close with retourUTI = 3, while VALIDER and
                                ' QUITTER leave it at 0.
                                retourUTI = 3
                                Close()
                            Case "ENREG_UTI_QUITTER"
                                BL_SaveUTI()
                                End
                            Case "ENREG_STD_BLF"
                                BL_SaveATTas(dSTANDARD, False)
                            Case "ENREG_STD_BLS"
                                BL_SaveATTas(dSTANDARD, True)
                            Case "ENREG_XST"
                                ATT_SaveXST()
                            Case "ENREG_SENDTO"
                                PRG_SendAnEmail()
                        End Select
                    End If
                ElseIf wStrLeft(c, "EDITER_") Then
                    ' Note commands read the form before acting and pass the full command name on,
                    ' as the AFFICHER_ commands below do.
                    If LireValeurs() Then xcmd_NOTE(c, e_JType.Base_RectTube)
                ElseIf StrLeft(c, "QUITTER", False) Then
                    ' ML_retour is cleared for each QUITTER variant before the form closes or the
                    ' program ends.
                    ML_retour = 0
                    Select Case c
                        Case "QUITTER"
                            retourUTI = 0
                            Close()
                        Case "QUITTER_FIN"
                            End
                        Case "QUITTER_UTI"
                            retourUTI = 3
                            Close()
                    End Select
                ElseIf wStrLeft(c, "AFFICHER_") Then
                    If LireValeurs() Then xcmd_PROPDISP(c, e_JType.Base_RectTube)
                End If
        End Select
    End Sub

    Private Sub chkAutoVerif_Click()
        ' iniLoadForm = 0 compares a Boolean with 0, true only when iniLoadForm is False under
        ' Option Strict Off; in automatic mode a computation runs at once, and the validate, apply
        ' and ON icons hide while OFF shows.
        If OptAffAtt(attTYP).AutoVerif And iniLoadForm = 0 Then VerifAuto()
        imgVALIDER.Visible = Not (OptAffAtt(attTYP).AutoVerif)
        imgAPPLIQUER.Visible = Not (OptAffAtt(attTYP).AutoVerif)
        imgAUTOCALCUL_ON.Visible = Not (OptAffAtt(attTYP).AutoVerif)
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(attTYP).AutoVerif
        ' CShort(True) is -1, so AutoVerif is stored as -1 or 0.
        wcfgInt(nprg, "AutoVerif", CShort(OptAffAtt(attTYP).AutoVerif))
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        OptAffAtt(attTYP).AutoVerif = False
        chkAutoVerif_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(attTYP).AutoVerif = True
        chkAutoVerif_Click()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.Base_RectTube, "PROP")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgEFFORTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS.Click
        xcmd("EFFORTS")
    End Sub

    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        ' The command name comes from cmd_icoPROPDISP; imgDISP_MouseDown stores the pressed button
        ' in COMMUN.DerButtonMouse before this Click runs.
        xcmd(cmd_icoPROPDISP())
    End Sub

    Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
        ' Integer division by &H100000 turns MouseButtons Left, Right and Middle into 1, 2 and 4,
        ' the values the Click handlers compare with e_MouseButton.
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd(cmd_icoPROPNOTE())
    End Sub

    Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd(cmd_icoPROPQUIT())
    End Sub

    Private Sub imgTRACER_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTRACER.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub cmdPOTsec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPOTsec.Click
        xcmd("POT_SEC")
    End Sub

    Private Sub imgPSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
        ' Right button jumps to the first section, left steps to the previous one; the middle
        ' button does nothing.
        Select Case COMMUN.DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT : xcmd("POTSEC_PREM")
            Case CONSTANT.e_MouseButton.LEFT : xcmd("POTSEC_PREC")
        End Select
    End Sub

    Private Sub imgPSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_Moins.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgPSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
        ' Right button jumps to the last section, left steps to the next one; the middle button
        ' does nothing.
        Select Case COMMUN.DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT : xcmd("POTSEC_DERN")
            Case CONSTANT.e_MouseButton.LEFT : xcmd("POTSEC_SUIV")
        End Select
    End Sub

    Private Sub imgPSEC_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_PLUS.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgSEC_BECHE_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSEC_BECHE_PLUS.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd(cmd_icoPROPSAVE())
    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        xcmd("TRACER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
        xcmd("EXPORT_VISION")
    End Sub

    Private Sub imgPREDIM_EPLA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPREDIM_EPLA.Click
        xcmd("PREDIM_EPLA")
    End Sub

    Private Sub lblPOTSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPOTSEC.Click
        xcmd("POT_SEC")
    End Sub

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        ' OuvreOnglet is set to 2 before Cfg_Ed opens; afterwards Ini_lblOptEd refreshes the label
        ' from the new settings.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        Ini_lblOptEd(Me, True)
    End Sub

    ' Each input change runs VerifAuto, except while the controls are being created.
    Private Sub Entrée_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
            chk_BCH_tourner.CheckStateChanged, cmbBCH_MAT.SelectedIndexChanged, txtBCH_lng.TextChanged, _
            cmbPLAmat.SelectedIndexChanged, cmbPLArev.SelectedIndexChanged, cmbPOTmat.SelectedIndexChanged, _
            txtPLA_h.TextChanged, txtPLA_b.TextChanged, cmbECAL.SelectedIndexChanged, cmbECAL.TextChanged, _
            cmbTIG_CLS.SelectedIndexChanged, cmbTIG_DIA.SelectedIndexChanged, cmbTIG_ModeFlexion.SelectedIndexChanged, _
            cmbTIG_TYP.SelectedIndexChanged, cmbTIG_ADHERENCE.SelectedIndexChanged, txtTIG_H.TextChanged, _
            cmb_SensCrosses.SelectedIndexChanged, txtPLAQUETTE_b.TextChanged, cmbSML_mat.SelectedIndexChanged, _
            txtTitre_Etude.TextChanged, txtTitre_Structure.TextChanged, txtTitre_Attache.TextChanged, txtRepChapitre.TextChanged, txtRepChapitr2.TextChanged
        ' Past this check, VerifAuto still skips while iniLoadForm is set or AutoVerif is off.
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
End Class
