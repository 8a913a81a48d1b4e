' Shows a splice's stored settings on the form and runs the form's commands. affi_val copies the
' Eclisse record into the controls. For each of four sections (beam, web plate, inner flange
' plate, outer flange plate) it keeps the current section in a form-level variable, labels its
' button and calls a matching OnChg handler. The chg*SEC methods step a section and then call
' VerifAuto. xcmd dispatches command strings, and most of its input, save, print and optimisation
' branches first require LireValeurs to return True.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports IxveLin.COMMUN
Imports IxveLin.METAL
Imports IxveLin.GRAPH

Partial Friend Class BL06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every control from Eclisse. Each section is stored before its OnChg handler runs,
    ''' because the handler reads the form-level variable and not the record.
    ''' </summary>
    Public Sub affi_val()
        With Eclisse
            POU_sec = .POU_sec : cmdPOUsec.Text = LibelléSection(POU_sec, True)
            Call BL_CmbMat_Init(cmbPOUmat, .POU_numat)
            Call REV_IniCmb(cmbPOUrev, .POU_nurev, True, True, "Aucun")
            Call OnChgPOUSEC()
            txtJEU.Text = RTF_module.valDIM(.jeu)

            PLa_sec = .PLa_sec : cmdPLAsec.Text = LibelléSection(PLa_sec, True)
            Call BL_CmbMat_Init(cmbPLAmat, .PLA_numat)
            Call REV_IniCmb(cmbPLArev, .PLA_nurev, True, True, "Aucun")
            Call OnChgPLaSec()
            Call Affi_DIMdef(txtPLAlng, .PLA_long_ini)

            ' A True Boolean converts to -1 and Math.Abs makes it 1, which is Checked. False gives
            ' 0, which is Unchecked.
            chk_PLi.CheckState = Math.Abs(CInt(.PLi))
            PLi_sec = .PLi_sec : cmdPLIsec.Text = LibelléSection(PLi_sec, True)
            Call BL_CmbMat_Init(cmbPLImat, .PLi_numat)
            Call REV_IniCmb(cmbPLIrev, .PLi_nurev, True, True, "Aucun")
            Call OnChgPLISec()
            Call Affi_DIMdef(txtPLIlng, .PLi_long_ini)
            ' The handler is called directly because assigning a CheckState equal to the current
            ' one raises no CheckStateChanged event. The controls that depend on the box would
            ' otherwise keep their old state.
            chk_PLi_CheckStateChanged(chk_PLi, New System.EventArgs())

            chk_PLe.CheckState = Math.Abs(CInt(.PLe))
            PLe_sec = .PLe_sec : cmdPLEsec.Text = LibelléSection(PLe_sec, True)
            Call BL_CmbMat_Init(cmbPLEmat, .PLe_numat)
            Call REV_IniCmb(cmbPLErev, .PLe_nurev, True, True, "Aucun")
            Call OnChgPLESec()
            Call Affi_DIMdef(txtPLElng, .PLe_long_ini)
            chk_PLe_CheckStateChanged(chk_PLe, New System.EventArgs())

            chk_DeformationGenante.CheckState = Math.Abs(CInt(.DeformationGenante))
            ' The same Math.Abs conversion turns a stored value of -1 into index 1.
            cmb_Verif_Dmax.SelectedIndex = Math.Abs(.Verif_MaxDistance)
            chk_Filetage_NoCis.CheckState = Math.Abs(CInt(.Filetage_NoCis))
            chk_NoTest_MaxEdgeX.CheckState = Math.Abs(CInt(.NoTest_MaxEdgeX))
            txtFROT.Text = .coef_frot

            ' A class value of 0 is replaced by Courante, and the record itself is changed. The
            ' next line then never computes index -1.
            If .ClasseAttHR = 0 Then .ClasseAttHR = e_ClasseAtt.Courante ' pour adapter les fichiers anciens
            ' The class values start at 1 while the combo indexes start at 0. For example, a
            ' stored class of 2 selects index 1.
            cmbClasseAttHR.SelectedIndex = .ClasseAttHR - 1

            txtBou_ProfilesCollisionTolerance.Text = RTF_module.valDIM(.ProfilesCollisionTolerance)
            chk_BouAME_SymX.CheckState = Math.Abs(CInt(.BouAME_SymX))
            chk_BouAIL_SymX.CheckState = Math.Abs(CInt(.BouAIL_SymX))
            ' These initial bolt values are kept so they can be compared with later user changes.
            BouCls_ini = .BouCls
            BouDiaAme_ini = Eclisse.BouAme_Dia : BouDiaAil_ini = Eclisse.BouAil_Dia
            Call iniCmbFICBOU(cmbBouFic, .BouFic)
            ' Each group-count combo is cleared and refilled with the range 0 to 2, and the stored
            ' count is passed in.
            cmbBouAme_NbGrp.Items.Clear() : Call iniCmbPlageNum(cmbBouAme_NbGrp, 0, 2, .BouAme_NbGrp)
            cmbBouAil_NbGrp.Items.Clear() : Call iniCmbPlageNum(cmbBouAil_NbGrp, 0, 2, .BouAil_NbGrp)
            Call Affi_DIMdef(txtBouAme_jeu, .BouAme_Jeu)
            Call Affi_DIMdef(txtBouAil_jeu, .BouAil_Jeu)
            ' Bolt groups are numbered 1 and 2 in the record, while the control arrays start at 0.
            ' Group i therefore fills element i-1.
            For i As Short = 1 To 2
                cmbBouAme_PosP0(i - 1).SelectedIndex = .BouAME(i).PosP0
                Call Affi_DIMdef(txtBouAme_Dx(i - 1), .BouAME(i).dX) : Call Affi_DIMdef(txtBouAme_Dy(i - 1), .BouAME(i).dy)
                ' Nx and Ny go to separately named controls rather than an array, so the index
                ' selects which of the two controls gets the value.
                If (0 = i - 1) Then _TXTBouAme_nx_0.Value = .BouAME(i).Nx
                If (1 = i - 1) Then _TXTBouAme_nx_1.Value = .BouAME(i).Nx

                Call Affi_DIMdef(txtBouAme_ex(i - 1), .BouAME(i).ex)
                If (0 = i - 1) Then _TXTBouAme_ny_0.Value = .BouAME(i).Ny
                If (1 = i - 1) Then _TXTBouAme_ny_1.Value = .BouAME(i).Ny

                Call Affi_DIMdef(txtBouAme_ey(i - 1), .BouAME(i).ey)

                cmbBouAil_PosP0(i - 1).SelectedIndex = .BouAIL(i).PosP0
                Call Affi_DIMdef(txtBouAil_Dx(i - 1), .BouAIL(i).dX) : Call Affi_DIMdef(txtBouAil_Dy(i - 1), .BouAIL(i).dy)
                If (0 = i - 1) Then _TXTBouAil_nx_0.Value = .BouAIL(i).Nx
                If (1 = i - 1) Then _TXTBouAil_nx_1.Value = .BouAIL(i).Nx
                Call Affi_DIMdef(txtBouAil_ex(i - 1), .BouAIL(i).ex)
                If (0 = i - 1) Then _TXTBouAil_ny_0.Value = .BouAIL(i).Ny
                If (1 = i - 1) Then _TXTBouAil_ny_1.Value = .BouAIL(i).Ny
                Call Affi_DIMdef(txtBouAil_ey(i - 1), .BouAIL(i).ey)
            Next i
            ' The index is shifted by one, so a position of -1 maps to index 0 and a position of 0
            ' maps to index 1.
            cmbPLA_pos.SelectedIndex = (1 + .PLa_pos)
        End With
    End Sub

    ''' <summary>
    ''' The order of the four items must match the PosP0 values, because affi_val uses PosP0
    ''' directly as SelectedIndex.
    ''' </summary>
    Sub ini_CmbBou_PosP0(ByRef cmb As System.Windows.Forms.ComboBox)
        With cmb.Items : .Clear()
            .Add("Milieu joint") : .Add("Coupe Poutre")
            .Add("Extrémité éclisse") : .Add("Milieu moitié éclisse")
        End With
    End Sub

    ''' <summary>
    ''' d is an offset in the section list. xcmd passes -1 or 1 for the previous or next section,
    ''' and -999 or 999 for the first or last. The plate variants below pass True as a third
    ''' argument to Offset_Section, but this beam call does not.
    ''' </summary>
    Sub chgPOUSEC(ByRef d As Short)
        POU_sec = Offset_Section(POU_sec, d) : cmdPOUsec.Text = LibelléSection(POU_sec, True)
        Call OnChgPOUSEC()
        Call VerifAuto()
    End Sub
    Sub chgPLAsec(ByRef d As Short)
        PLa_sec = Offset_Section(PLa_sec, d, True) : cmdPLAsec.Text = LibelléSection(PLa_sec, True)
        Call OnChgPLaSec()
        Call VerifAuto()
    End Sub
    ''' <summary>
    ''' Refreshes the material combo from the new profile number, updates the two step images and
    ''' re-evaluates whether the flange bolt controls are enabled.
    ''' </summary>
    Sub OnChgPOUSEC()
        Call OnChg_Sec_Mat(cmbPOUmat, POU_sec.nuprf)
        Call OnChange_Sec(POU_sec, imgPSEC_Moins, imgPSEC_PLUS)
        Call BouAile_Enabled()
    End Sub
    Sub chgPLESEC(ByRef d As Short)
        PLe_sec = Offset_Section(PLe_sec, d, True) : cmdPLEsec.Text = LibelléSection(PLe_sec, True)
        Call OnChgPLESec()
        Call VerifAuto()
    End Sub
    Sub chgPLISEC(ByRef d As Short)
        PLi_sec = Offset_Section(PLi_sec, d, True) : cmdPLIsec.Text = LibelléSection(PLi_sec, True)
        Call OnChgPLISec()
        Call VerifAuto()
    End Sub
    ''' <summary>
    ''' c is a command name. Exact names are matched first, and any other name falls to the prefix
    ''' tests under Case Else.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim a As Boolean, b As Boolean
        With Me
            Select Case c
                Case "RAZ_LNG"
                    ' The previous iniLoadForm value is saved and restored around the three
                    ' assignments. The flag is therefore raised only while the lengths are zeroed,
                    ' and VerifAuto then runs once for the whole reset.
                    a = iniLoadForm : iniLoadForm = True
                    txtPLAlng.Text = 0 : txtPLIlng.Text = 0 : txtPLElng.Text = 0
                    iniLoadForm = a
                    Call VerifAuto()

                Case "TAB_CHA" : BL_Tab_cas.ShowDialog()
                Case "TAB_ATT" : BL_Tab_Att.ShowDialog()
                ' As in the other guarded branches, the action runs only if LireValeurs accepts
                ' the form's input.
                Case "EXPORT_VISION" : If (LireValeurs()) Then Call Export_Vision()

                Case "TRACER" : Call MLgraph(e_Periph_graph.impr, "")
                Case "POUSEC_PREM" : .chgPOUSEC(-999)
                Case "POUSEC_PREC" : .chgPOUSEC(-1)
                Case "POUSEC_SUIV" : .chgPOUSEC(1)
                Case "POUSEC_DERN" : .chgPOUSEC(999)

                Case "PLASEC_PREM" : .chgPLAsec(-999)
                Case "PLASEC_PREC" : .chgPLAsec(-1)
                Case "PLASEC_SUIV" : .chgPLAsec(1)
                Case "PLASEC_DERN" : .chgPLAsec(999)

                Case "PLISEC_PREM" : .chgPLISEC(-999)
                Case "PLISEC_PREC" : .chgPLISEC(-1)
                Case "PLISEC_SUIV" : .chgPLISEC(1)
                Case "PLISEC_DERN" : .chgPLISEC(999)

                Case "PLESEC_PREM" : .chgPLESEC(-999)
                Case "PLESEC_PREC" : .chgPLESEC(-1)
                Case "PLESEC_SUIV" : .chgPLESEC(1)
                Case "PLESEC_DERN" : .chgPLESEC(999)

                ' ML_val(1) is cleared before the loads dialog opens, and VerifAuto runs after it
                ' closes.
                Case "EFFORTS" : ML_val(1) = 0
                    BL_CHA2.ShowDialog()
                    Call VerifAuto()

                Case "POU_SEC"
                    ' The section dialog is set up through shared state: a caption in ML_str(1),
                    ' the ML_val flags, and a copy of the section in section_tmp.
                    ML_str(1) = "Poutre" : Call ini_val10_gosub()
                    ML_val(11) = -1
                    ML_val(15) = -1
                    section_tmp = POU_sec : SECTION.ShowDialog()
                    ' ML_retour = -1 means the dialog was accepted. Only then is section_tmp
                    ' copied back and the checks re-run, so a cancel leaves POU_sec unchanged.
                    If (ML_retour = -1) Then
                        POU_sec = section_tmp : cmdPOUsec.Text = LibelléSection(POU_sec, True)
                        Call OnChgPOUSEC()
                        Call VerifAuto()
                    End If

                Case "PLA_SEC"
                    ' Same sequence as the beam branch. This one sets flags 19 and 15 instead of
                    ' 11 and 15.
                    ML_str(1) = "Connecteurs d'ame" : Call ini_val10_gosub()
                    ML_val(19) = -1
                    ML_val(15) = -1
                    section_tmp = PLa_sec : SECTION.ShowDialog()
                    If (ML_retour = -1) Then
                        PLa_sec = section_tmp : cmdPLAsec.Text = LibelléSection(PLa_sec, True)
                        Call OnChgPLaSec()
                        Call VerifAuto()
                    End If

                Case "PLE_SEC"
                    ' The flange plate branches set only flag 15 before opening the dialog.
                    ML_str(1) = "Connecteurs extérieurs d'ailes" : Call ini_val10_gosub()
                    ML_val(15) = -1
                    section_tmp = PLe_sec : SECTION.ShowDialog()
                    If (ML_retour = -1) Then
                        PLe_sec = section_tmp : cmdPLEsec.Text = LibelléSection(PLe_sec, True)
                        Call OnChgPLESec()
                        Call VerifAuto()
                    End If

                Case "PLI_SEC"
                    ML_str(1) = "Connecteurs intérieurs d'ailes" : Call ini_val10_gosub()
                    ML_val(15) = -1
                    section_tmp = PLi_sec : SECTION.ShowDialog()
                    If (ML_retour = -1) Then
                        PLi_sec = section_tmp : cmdPLIsec.Text = LibelléSection(PLi_sec, True)
                        Call OnChgPLISec()
                        Call VerifAuto()
                    End If

                Case "APPLIQUER" : If (LireValeurs()) Then Call BL_GRAPH.redess()
                ' In a single-line If, both statements after Then are conditional. The form closes
                ' only if LireValeurs succeeds.
                Case "VALIDER" : If (LireValeurs()) Then Call BL_GRAPH.redess() : .Close()

                Case Else
                    ' All save commands share a single LireValeurs check before the specific
                    ' command is chosen.
                    If StrLeft(c, "ENREG", False) Then
                        If (LireValeurs()) Then
                            Select Case c
                                Case "ENREG" : Call AutoSaveBLF()
                                Case "ENREG_SOUS" : Call BL_SaveATTas("")
                                Case "ENREG_QUITTER" : Call AutoSaveBLF() : .Close()
                                ' End stops the whole application straight after saving, without
                                ' closing the form normally.
                                Case "ENREG_FIN" : Call AutoSaveBLF() : End

                                ' retourUTI = 3 is set before closing so the caller can tell how
                                ' the form was left.
                                Case "ENREG_UTI" : Call BL_Liaison_UTI.BL_SaveUTI() : retourUTI = 3 : .Close()
                                Case "ENREG_UTI_QUITTER" : Call BL_Liaison_UTI.BL_SaveUTI() : End

                                Case "ENREG_STD_BLF" : Call BL_SaveATTas(dSTANDARD)
                                ' After a standard file is saved, the BLS file combo is reloaded
                                ' so it lists that file.
                                Case "ENREG_STD_BLS" : Call BL_SaveATTas(dSTANDARD, True) : Call ini_cmbFicBLS(cmbFicBLS, e_JType.Splice1)
                                Case "ENREG_XST" : Call ATT_SaveXST()
                                Case "ENREG_SENDTO" : Call PRG_SendAnEmail()
                            End Select
                        End If

                    ElseIf wStrLeft(c, "EDITER_") Then
                        If (LireValeurs()) Then Call xcmd_NOTE(c, e_JType.Splice1)

                    ElseIf StrLeft(c, "QUITTER", False) Then
                        ' ML_retour is set to 0 for every quit variant, so callers see the form as
                        ' not accepted.
                        ML_retour = 0
                        Select Case c
                            Case "QUITTER" : .Close()
                            Case "QUITTER_FIN" : End
                            Case "QUITTER_UTI" : retourUTI = 3 : .Close()
                        End Select

                    ElseIf wStrLeft(c, "AFFICHER_") Then
                        ' Exit Select leaves the outer Select once the display command has run.
                        If (LireValeurs()) Then Call xcmd_PROPDISP(c, e_JType.Splice1) : Exit Select

                    ElseIf wStrLeft(c, "OPTIM.") Then
                        If (LireValeurs()) Then
                            Select Case c
                                Case "DIA_AME" : Call BL06_Optim_DIA_ame()
                                Case "DIA_AILE" : Call BL06_Optim_DIA_aile()
                                Case "PLA_SEC" : Call BL06_Optim_PLA_Sec()
                                Case "PLA_LNG" : Call BL06_Optim_PLA_lng()
                            End Select
                            ' After an optimisation, affi_val redisplays the record with
                            ' iniLoadForm raised, and the flag is then restored. VerifAuto runs
                            ' once at the end.
                            b = iniLoadForm : iniLoadForm = True
                            Call .affi_val() : iniLoadForm = b
                            Call VerifAuto()
                        End If
                    End If
            End Select
        End With
    End Sub

End Class
