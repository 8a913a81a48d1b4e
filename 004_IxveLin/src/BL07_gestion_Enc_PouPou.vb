' Edits the bolt groups of a form and handles its toolbar commands: xcmd receives a command string
' and dispatches it to bolt-group editing, section pickers, pre-sizing, saving, export and
' closing. Bolt groups live in GrpBou(1..NbGrpBou), with nuGRPBOUselec as the selected group;
' Aff_BouSelec copies that group into the edit controls. Most commands end in a shared refresh
' that sets which bolt buttons are visible. Many steps set iniLoadForm (and sometimes
' IsInitializing) to True while controls are filled, then clear it, so that control events do not
' redraw or re-verify halfway through.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class BL07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of an anchor point in the cmbPA_* control arrays: 0 to 3 are the plate ends (Get_Val_PLA),
    ''' BOU and BOU + 1 the two ends of the selected bolt group.
    ''' </summary>
    Private Enum e_PA
        BOU = 4
    End Enum

    ''' <summary>
    ''' Slot of OptAffAtt that holds this form's options: 7, the bolted beam-to-beam joint, as in
    ''' VerifAuto.
    ''' </summary>
    Private Enum e_OptAff_Att
        BOU = e_JType.Enc_PouPou
    End Enum

    'chargement boulons: affectations cotes de la ligne nuGRPBOUselec
    Sub Aff_BouSelec()
        ' Keeps the caller's iniLoadForm value so it can be restored at the end instead of forced
        ' to False; this lets Aff_BouSelec run inside another load phase without ending it early.
        Dim tmp_iniLoadForm As Boolean
        tmp_iniLoadForm = iniLoadForm
        iniLoadForm = True      'evite redessin pendant modifs

        ' The selected group is marked as highlighted before the redraw, so the drawing shows
        ' which group is being edited.
        allum_nuGRPBOU = nuGRPBOUselec
        redess()                    'allum nuGRPBOUselec

        With GrpBou(nuGRPBOUselec)
            cmbBOU_RepartMode.SelectedIndex = .RepartMode
            cmbBOU_Origine.SelectedIndex = .Origine
            ' The group's two anchor points are written into the BOU and BOU + 1 slots of the
            ' anchor control arrays; the following step re-runs the type handler on those same
            ' slots.
            BL07_PA_Set(Me, .p0, E_PA.BOU, False)
            txtBOU_P0dx.Text = valDIM(.P0_dx, False, False)
            BL07_PA_Set(Me, .p1, E_PA.BOU + 1, False)
            txtBOU_P1dx.Text = valDIM(.P1_dx, False, False)
            txtBOU_DistMax.Text = valDIM(.DistMax, True, False)
            txtBOU_Dist.Text = valDIM(.dist, False, False)
            txtBOU_nbBOU.Value = .NbBou
            txtBOU_LST.Text = ListRepart(nuGRPBOUselec)
        End With

        ' The type handlers run after all values are set, so the lists they rebuild match the
        ' anchor types just loaded.
        BL07_cmbPA_type_OnClick(Me, E_PA.BOU)     'mise en place liste des profils / reglement
        BL07_cmbPA_type_OnClick(Me, E_PA.BOU + 1)
        iniLoadForm = tmp_iniLoadForm
    End Sub

    ''' <summary>
    ''' Dispatches one command string. Unless a branch exits early, every command then reaches the
    ''' shared refresh after the Select, which hides or shows the bolt buttons from NbGrpBou,
    ''' nuGRPBOUselec and ModifBOU.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim i As Short, ii As Short

        With a07_VAL
            Select Case c

                Case "WIZ.ADD_BOLT"
                    ' The plate is read once, before the loop; edge changes from several wizard
                    ' passes build up in this copy.
                    Dim tmpPLA_D As New t07_Platine(0)
                    Call Get_Val_PLA(tmpPLA_D, 0)
                    ' The wizard opens again while it returns ML_retour = 2; any positive return
                    ' appends its group, and ResetBolts first empties the list so the new group
                    ' becomes group 1.
                    Do
                        BL07_BoltWizard.NbGrpBou = NbGrpBou
                        BL07_BoltWizard.ShowDialog()
                        If ML_retour > 0 Then
                            If BL07_BoltWizard.ResetBolts Then
                                NbGrpBou = 0
                            End If
                            NbGrpBou = NbGrpBou + 1
                            ' After a reset, NbGrpBou is 1, so a selection of 3 would be pulled
                            ' back to 1.
                            If nuGRPBOUselec > NbGrpBou Then nuGRPBOUselec = NbGrpBou
                            GrpBou(NbGrpBou).setFrom(BL07_BoltWizard.tmpGrp)
                            IsInitializing = True
                            iniLoadForm = True
                            Dim MAJ07Plat As Boolean
                            MAJ07Plat = False
                            ' The bottom edge is stored with its sign reversed in P1_dx: a wizard
                            ' BotEdge of 40 is compared with and written as -40.
                            If BL07_BoltWizard.TopEdge_Change And tmpPLA_D.P0_dx <> BL07_BoltWizard.TopEdge Then
                                tmpPLA_D.P0_dx = BL07_BoltWizard.TopEdge
                                MAJ07Plat = True
                            End If
                            If BL07_BoltWizard.BotEdge_Change And tmpPLA_D.P1_dx <> -BL07_BoltWizard.BotEdge Then
                                tmpPLA_D.P1_dx = -BL07_BoltWizard.BotEdge
                                MAJ07Plat = True
                            End If
                            If MAJ07Plat Then
                                Call affi_val_PLA(tmpPLA_D, 0)
                            End If
                            ' Both flags are cleared here rather than restored, so the table
                            ' refresh and VerifAuto below run as normal edits.
                            IsInitializing = False
                            iniLoadForm = False
                            allum_nuGRPBOU = NbGrpBou
                            Aff_TabBou()
                            VerifAuto()
                        End If
                    Loop Until ML_retour <> 2

                    'calcul des valeurs epaisseur platine droit /gauche passe 1
                Case "PREDIM_EPLA"
                    ' Get_Val must succeed and store the form values first; otherwise the
                    ' pre-sizing does not run.
                    If Get_Val() Then     'sauvegarde val
                        Call BL07_Predim_Epla()
                        cmbPLA_E(0).Text = valDIM(.PLaD.e_ini, False, False)    'affiche val
                    End If

                    'calcul des valeurs diam bou passe 1
                Case "PREDIM_DIABOU"
                    If Get_Val() Then     'sauvegarde val
                        Call BL07_Predim_DiaBou()
                        ' The computed diameter is selected in the combo by its formatted text,
                        ' and the up-down control then follows the combo's index so the two stay
                        ' in step.
                        BouDia_ini = .BouDia.diabou
                        ListIndexCombo(cmbBouDia, VB6.Format(BouDia_ini), 0)
                        upDown_BoltsDiameter.Value = cmbBouDia.SelectedIndex
                    End If

                    'boulons: suivant/precedent
                Case "BOU_SUIV"
                    ' When automatic verification is off, the group being edited is committed with
                    ' BOU_Valider before another group is loaded, so moving between groups keeps
                    ' its changes.
                    If Not OptAffAtt(E_OPTAFF_ATT.BOU).AutoVerif Then
                        Call BOU_Valider()
                    End If
                    If nuGRPBOUselec < NbGrpBou Then
                        nuGRPBOUselec = nuGRPBOUselec + 1
                        Aff_BouSelec()
                    End If
                Case "BOU_PREC"
                    If Not OptAffAtt(E_OPTAFF_ATT.BOU).AutoVerif Then
                        Call BOU_Valider()
                    End If
                    If nuGRPBOUselec > 1 Then
                        nuGRPBOUselec = nuGRPBOUselec - 1
                        Aff_BouSelec()
                    End If

                    'boulons : valider
                Case "BOU_VALIDER"
                    ' Committing leaves edit mode and clears the highlight (allum_nuGRPBOU = 0).
                    ' BOU_QUITTER does the same without BOU_Valider, so unvalidated edits are not
                    ' committed.
                    Call BOU_Valider()
                    ModifBOU = False
                    allum_nuGRPBOU = 0
                    redess()
                    Aff_TabBou()

                    'boulons: quitter
                Case "BOU_QUITTER"
                    ModifBOU = False
                    allum_nuGRPBOU = 0
                    redess()
                    Aff_TabBou()

                    'boulons: modifier
                Case "BOU_MODIFIER"
                    ' Edit mode is entered only when a group is selected; with nuGRPBOUselec = 0
                    ' it stays off.
                    If nuGRPBOUselec > 0 Then
                        ModifBOU = True
                        Aff_BouSelec()
                    Else
                        ModifBOU = False
                    End If


                    'boulons: ajouter
                Case "BOU_AJOUTER"

                    'copller ligne du dessus
                    NbGrpBou = NbGrpBou + 1
                    ' The new group is a copy of the last existing group, not of the selected one:
                    ' with 3 groups, group 4 starts as a copy of group 3.
                    GrpBou(NbGrpBou).setFrom(GrpBou(NbGrpBou - 1))

                    ' aficher la nouvelle ligne
                    nuGRPBOUselec = NbGrpBou
                    Aff_TabBou()
                    ModifBOU = True
                    Aff_BouSelec()

                    'boulons: supprimer
                Case "BOU_SUPPRIMER"

                    ' At least one group is always kept. This exit also skips the button refresh
                    ' at the end.
                    If NbGrpBou = 1 Then Exit Sub

                    'suppression de nuGRPBou ramene toutes les lignes suivantes d 1 cran en arriere
                    For i = nuGRPBOUselec + 1 To NbGrpBou
                        ' Later groups move up one place: deleting group 2 of 4 copies 3 into 2
                        ' and 4 into 3, and the count drops to 3. Deleting the last group runs no
                        ' copies.
                        GrpBou(i - 1).setFrom(GrpBou(i))
                    Next

                    NbGrpBou = NbGrpBou - 1
                    If nuGRPBOUselec > NbGrpBou Then nuGRPBOUselec = NbGrpBou
                    allum_nuGRPBOU = nuGRPBOUselec
                    redess()
                    VerifAuto()
                    Aff_TabBou()

                Case "EXPORT_VISION"
                    If Get_Val() Then
                        Call Export_Vision()
                    End If

                Case "TRACER"
                    ' The second argument of the change calls below picks the side: 0 for the
                    ' right-hand item and 1 for the left. A step of -1 or +1 moves by one section,
                    ' and -999 or 999 are used for the first and last commands.
                    Call MLgraph(e_Periph_graph.impr, "")
                    'navigation secondaire
                Case "POUDSEC_PREM"
                    Call chgPOUSEC(-999, 0)
                Case "POUDSEC_PREC"
                    Call chgPOUSEC(-1, 0)
                Case "POUDSEC_SUIV"
                    Call chgPOUSEC(+1, 0)
                Case "POUDSEC_DERN"
                    Call chgPOUSEC(999, 0)

                Case "POUGSEC_PREM"
                    Call chgPOUSEC(-999, 1)
                Case "POUGSEC_PREC"
                    Call chgPOUSEC(-1, 1)
                Case "POUGSEC_SUIV"
                    Call chgPOUSEC(+1, 1)
                Case "POUGSEC_DERN"
                    Call chgPOUSEC(999, 1)

                Case "JARSUPDSEC_PREM"
                    Call chgSEC_JARSUP(-999, 0)
                Case "JARSUPDSEC_PREC"
                    Call chgSEC_JARSUP(-1, 0)
                Case "JARSUPDSEC_SUIV"
                    Call chgSEC_JARSUP(+1, 0)
                Case "JARSUPDSEC_DERN"
                    Call chgSEC_JARSUP(999, 0)

                Case "JARSUPGSEC_PREM"
                    Call chgSEC_JARSUP(-999, 1)
                Case "JARSUPGSEC_PREC"
                    Call chgSEC_JARSUP(-1, 1)
                Case "JARSUPGSEC_SUIV"
                    Call chgSEC_JARSUP(+1, 1)
                Case "JARSUPGSEC_DERN"
                    Call chgSEC_JARSUP(999, 1)

                Case "JARINFDSEC_PREM"
                    Call chgSEC_JARINF(-999, 0)
                Case "JARINFDSEC_PREC"
                    Call chgSEC_JARINF(-1, 0)
                Case "JARINFDSEC_SUIV"
                    Call chgSEC_JARINF(+1, 0)
                Case "JARINFDSEC_DERN"
                    Call chgSEC_JARINF(999, 0)

                Case "JARINFGSEC_PREM"
                    Call chgSEC_JARINF(-999, 1)
                Case "JARINFGSEC_PREC"
                    Call chgSEC_JARINF(-1, 1)
                Case "JARINFGSEC_SUIV"
                    Call chgSEC_JARINF(+1, 1)
                Case "JARINFGSEC_DERN"
                    Call chgSEC_JARINF(999, 1)


                Case "TAB_ATT"
                    BL_Tab_Att.ShowDialog()

                Case "EFFORTS"
                    ' With no load cases, the case editor opens first; if the user still adds
                    ' none, the forces dialog is not opened.
                    If nbcas = 0 Then
                        XX_AJ_XCAS.ShowDialog()
                        If nbcas = 0 Then Exit Sub
                    End If

                    BL_CHA2.ShowDialog()
                    VerifAuto()

                Case "POUD_SEC", "POUG_SEC"
                    ' Index 0 is the right beam and 1 the left; ML_str(1) carries the heading
                    ' passed to the SECTION dialog.
                    If c = "POUD_SEC" Then
                        i = 0
                        ML_str(1) = "Poutre droite"
                    Else
                        i = 1
                        ML_str(1) = "Poutre gauche"
                    End If

                    Call ini_val10_gosub()
                    ML_val(11) = -1     'IniStr
                    ' The dialog edits section_tmp, a working copy, so the beam's section changes
                    ' only when the dialog returns ML_retour = -1.
                    section_tmp = POU_sec(i)
                    SECTION.ShowDialog()
                    If ML_retour = -1 Then      'si la section n a pas ete saisie on ne la valide pas
                        POU_sec(i) = section_tmp     'affectation section
                        cmdPOUsec(i).Text = LibelléSection(POU_sec(i), True, 1, 1000, False, -1)    'affichage du libele de la section
                        Call OnChgSEC_POU(i)
                        ' A new right section is also copied to the left side, except when cmbPouG
                        ' has index 2 selected.
                        If i = 0 And cmbPouG.SelectedIndex <> 2 Then    'on recopie poudsec sur la poug
                            POU_sec(1) = POU_sec(0)   'affectation section
                            cmdPOUsec(1).Text = LibelléSection(POU_sec(0), True, 1, 1000, False, -1)    'affichage du libele de la section
                            Call OnChgSEC_POU(1)
                        End If
                        VerifAuto()
                    End If

                Case "JARSUPD_SEC"
                    ML_str(1) = "Jarret Sup de Poutre à droite"
                    i = 0
' JARSUPG_SEC sets i = 1 and jumps to this label, so the right and left cases share the same
' picker code.
Jar_sup:
                    Call ini_val10_gosub()
                    ML_val(11) = -1     'IniStr
                    section_tmp = JarSup_Sec(i)
                    SECTION.ShowDialog()
                    If ML_retour = -1 Then      'si la section n a pas ete saisie on ne la valide pas
                        JarSup_Sec(i) = section_tmp     'affectation section
                        SEC_JarSup(i).Text = LibelléSection(JarSup_Sec(i), True, 1, 1, False, -1)
                        Call OnChgSEC_JARSUP(i)
                        If i = 0 And cmbPouG.SelectedIndex <> 2 Then    'on recopie poudsec sur la poug
                            JarSup_Sec(1) = JarSup_Sec(0)   'affectation section
                            SEC_JarSup(1).Text = LibelléSection(JarSup_Sec(0), True, 1, 1, False, -1)
                            Call OnChgSEC_JARSUP(1)
                        End If
                        VerifAuto()
                    End If

                Case "JARSUPG_SEC"
                    ML_str(1) = "Jarret Sup de Poutre à gauche"
                    i = 1
                    GoTo Jar_sup

                Case "JARINFD_SEC"
                    ML_str(1) = "Jarret INF de Poutre à droite"
                    i = 0
' JARINFG_SEC jumps here with i = 1. The right-to-left copy below applies only when i = 0, under
' the same cmbPouG rule as the beams.
Jar_inf:
                    Call ini_val10_gosub()
                    ML_val(11) = -1     'IniStr
                    section_tmp = JarInf_Sec(i)
                    SECTION.ShowDialog()
                    If ML_retour = -1 Then      'si la section n a pas ete saisie on ne la valide pas
                        JarInf_Sec(i) = section_tmp     'affectation section

                        SEC_JarINF(i).Text = LibelléSection(JarInf_Sec(i), True, 1, 1, False, -1)
                        Call OnChgSEC_JARINF(i)
                        If i = 0 And cmbPouG.SelectedIndex <> 2 Then    'on recopie poudsec sur la poug
                            JarInf_Sec(1) = JarInf_Sec(0)   'affectation section
                            SEC_JarINF(1).Text = LibelléSection(JarInf_Sec(0), True, 1, 1, False, -1)
                            Call OnChgSEC_JARINF(1)
                        End If

                        VerifAuto()
                    End If

                Case "JARINFG_SEC"
                    ML_str(1) = "Jarret INF de Poutre à gauche"
                    i = 1
                    GoTo Jar_inf

                Case "APPLIQUER"
                    If Get_Val() Then
                        Call BL_GRAPH.redess()
                    End If

                Case "VALIDER"
                    If Get_Val() Then
                        Me.Close()
                        Exit Sub
                    End If

                Case "INIT"

                Case Else
                    ' Every save command reads and checks the form with Get_Val first; if that
                    ' fails, nothing is saved.
                    If StrLeft(c, "ENREG", False) Then
                        If Get_Val() Then
                            Select Case c
                                Case "ENREG"
                                    Call AutoSaveBLF()
                                Case "ENREG_SOUS"
                                    Call BL_SaveATTas("", False)
                                Case "ENREG_QUITTER"
                                    AutoSaveBLF()
                                    Me.Close()
                                    Exit Sub

                                Case "ENREG_FIN"
                                    Call BOLERO1.AutoSaveBLF()
                                    End

                                Case "ENREG_UTI"
                                    BL_Liaison_UTI.BL_SaveUTI()
                                    BOLERO1.retourUTI = 3
                                    Me.Close()
                                    Exit Sub

                                Case "ENREG_UTI_QUITTER"
                                    BL_Liaison_UTI.BL_SaveUTI()
                                    End

                                Case "ENREG_STD_BLF"
                                    Call BL_SaveATTas(dSTANDARD, False)

                                Case "ENREG_STD_BLS"
                                    Call BL_SaveATTas(dSTANDARD, True)
                                    ' After saving a standard file, the file combo is refilled so
                                    ' the new file appears in it.
                                    ini_cmbFicBLS(Me.cmbFicBLS, e_JType.Enc_PouPou)
                                Case "ENREG_XST"
                                    Call ATT_SaveXST()

                                Case "ENREG_SENDTO"
                                    Call PRG_SendAnEmail()
                            End Select
                        End If

                    ElseIf wStrLeft(c, "EDITER_") Then
                        If Get_Val() Then
                            Call xcmd_NOTE(c, e_JType.Enc_PouPou)
                        End If

                    ElseIf StrLeft(c, "QUITTER", False) Then
                        ' The quit branches set ML_retour to 0 and always leave before the shared
                        ' refresh, including QUITTER_UTI, which also sets retourUTI to 3.
                        ML_retour = 0
                        Select Case c
                            Case "QUITTER"
                                Me.Close()
                            Case "QUITTER_FIN"
                                End
                            Case "QUITTER_UTI"
                                BOLERO1.retourUTI = 3
                                Me.Close()
                        End Select
                        Exit Sub
                    ElseIf wStrLeft(c, "AFFICHER_") Then
                        If Get_Val() Then
                            Call xcmd_PROPDISP(c, e_JType.Enc_PouPou)
                        End If
                    End If
            End Select
        End With

        ' Shared refresh: a selection of 0 forces edit mode off, so only the group-table buttons
        ' can show.
        Call Bou_IniSaisie()

        If nuGRPBOUselec = 0 Then ModifBOU = False
        Me.imgBOU_Modifier.Visible = (nuGRPBOUselec > 0) And ModifBOU = False
        Me.imgBOU_Supprimer.Visible = (nuGRPBOUselec > 0) And (NbGrpBou > 1) And ModifBOU = False
        ' Adding is limited to 9 groups. Example: with 9 groups, group 2 selected and not editing,
        ' Modify and Delete show but Add is hidden.
        Me.imgBOU_Ajouter.Visible = (NbGrpBou < 9) And (nuGRPBOUselec > 0) And ModifBOU = False
        ' Validate is hidden when automatic verification is on, matching the navigation cases,
        ' which then skip BOU_Valider.
        Me.imgBOU_Valider.Visible = ModifBOU And OptAffAtt(E_OPTAFF_ATT.BOU).AutoVerif = False
        Me.imgBOU_Quitter.Visible = ModifBOU
        Me.lblNUBOU.Visible = ModifBOU
        If ModifBOU Then Me.lblNUBOU.Text = "Groupe " & nuGRPBOUselec
        Me.imgBOU_PREC.Visible = ModifBOU And (nuGRPBOUselec > 1)
        Me.imgBOU_SUIV.Visible = ModifBOU And (nuGRPBOUselec < NbGrpBou)

        ' The table row is selected again only for an index from 1 up to the last row; 0 and
        ' out-of-range values leave the selection as it is.
        If (nulinTABBOU > 0 And nulinTABBOU <= Me.lvwBOU.Items.Count - 1) Then
            lvwBOU.Items.Item(nulinTABBOU).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Prepares ML_val before each SECTION dialog: fixed values go into slots 1 to 5 and slots 10
    ''' to 19 are cleared. Callers then set ML_val(11) themselves, so this must be called first or
    ''' their value would be overwritten.
    ''' </summary>
    Private Sub ini_val10_gosub()
        Dim i As Short
        ML_val(1) = 998     'IniVal
        ML_val(2) = 999     'IniStr
        ML_val(3) = 0   'cmb
        ML_val(4) = 0
        ML_val(5) = 0
        For i = 0 To 9
            ML_val(10 + i) = 0
        Next
    End Sub
End Class
