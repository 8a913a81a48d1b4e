' Dispatches the text commands of the BL03 connection form, whose joint type is Clip_AngleSimple.
' Each command string is logged through his, then matched exactly or, under Case Else, by prefix
' family. Calculation, export, save, print and display commands first call LireValeurs and stop
' when it returns False; optimisation results are read back from At3_don into the controls.
' Section choices go through the shared SECTION dialog via ML_str, ML_val and section_tmp, and are
' adopted only when ML_retour comes back as -1. Closing commands leave ML_retour at -1 (VALIDER)
' or 0 (QUITTER), set retourUTI to 3 for the utility return, and the _FIN variants end the program
' with End.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL03
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Step passed to BL03_Optim_Corn_Lng by the C_OPTIM.LNG command; nothing else in this method
	''' uses it.
	''' </summary>
	Private Const Incrément As Single = 0.05

	' The joint type whose icon sets this form's icon bar uses.
	Private Const Bloc_3 As COMMUN.e_JType = COMMUN.e_JType.Clip_AngleSimple

    ''' <summary>
    ''' Single entry point for the form's commands; c holds the command name, or a prefix such as
    ''' BOLTS= or ENREG_ followed by the rest of the command.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim ic As Short
        Dim dsig As Single
        Dim eTypElt As METAL.e_typ_elt_connec
        Dim titre As String
		'
		Dim Sauv As String
		'
        Sauv = c

        ' Every command, including ones no case matches, goes to his first, passed as the copy
        ' Sauv rather than c itself.
        Call his(Sauv, False)

        With Me
            ' Exact command names are tested first; prefix families are only reached through Case
            ' Else, so an exact label always takes priority over a prefix.
            Select Case c

                '
                ' comandes de calcul et particularités de calcul
                '
                Case "C_OPTIM.LNG" ' aide optimisation longueur de corniere
                    '--------------
                    If Not LireValeurs() Then Exit Sub
                    ' The optimiser writes its result into At3_don, which the next line reads back
                    ' into the length text box through valDIM.
                    Call BL03_Optim_Corn_Lng(Incrément)
                    .txt_C_lng.Text = valDIM(At3_don.C_lng_ini)
                Case "OPTIM_DIA1" ' calcule le diametre de boulon mini primaire
                    '------------
                    If Not LireValeurs() Then Exit Sub
                    Call BL03_Optim_Dia1()
                    ' Diameter combo 0 belongs to the primary bolts and combo 1 to the secondary,
                    ' matching OPTIM_DIA1 and OPTIM_DIA2.
                    Call iniIndexCmbVal(.cmbDiaBou.Item(0), At3_don.P_BOU.dia)
                Case "OPTIM_DIA2" ' calcule le diametre de boulon mini secondaire
                    '------------
                    If Not LireValeurs() Then Exit Sub
                    Call BL03_Optim_Dia2()
                    Call iniIndexCmbVal(.cmbDiaBou.Item(1), At3_don.S_bou.dia)
                Case "C_OPTIM.SEC" ' aide optimisation section
                    '--------------
                    If Not LireValeurs() Then Exit Sub
                    Call BL03_Optim_Corn_Sec()
                    ' The optimised angle section is copied from At3_don into C_Sec, relabelled,
                    ' and then OnChgCSec runs so the form follows the new section.
                    C_Sec = At3_don.C_Sec
                    .cmdC_SECTION.Text = LibelléSection(C_Sec)
                    Call OnChgCSec()

                Case "EXPORT_VISION"
                    If Not LireValeurs() Then Exit Sub
                    Call Export_Vision()

                Case "TRACER" ' impression graphique
                    '---------
                    Call MLgraph(GRAPH.e_Periph_graph.impr)

                    '
                    ' TABLEAUX
                    '
                Case "TAB_ATT"
                    BL_Tab_Att.ShowDialog()
                Case "TAB_CMB" ' combinaisons
                    '---------
                    ML_Tab_cmb.ShowDialog()
                    ' After the combinations or loads dialog closes, VerifAuto reruns; TAB_ATT
                    ' does not call it.
                    Call VerifAuto()

                Case "EFFORTS" ' efforts
                    '-----------
                    BL_CHA2.ShowDialog()
                    Call VerifAuto()
                    '
                    '
                    ' CHANGEMENT DE SECTIONS
                    '

                Case "PRIM_SECTION_PREM"
                    ' The four PRIM_SECTION_ commands differ only in the offset given to
                    ' Offset_Section: -999 for PREM, -1 for PREC, 1 for SUIV and 999 for DERN; the
                    ' label and VerifAuto follow each change.
                    P_SEC = Offset_Section(P_SEC, -999)
                    .cmdPRIM_SEC.Text = LibelléSection(P_SEC)
                    Call VerifAuto()
                Case "PRIM_SECTION_PREC"
                    P_SEC = Offset_Section(P_SEC, -1)
                    .cmdPRIM_SEC.Text = LibelléSection(P_SEC)
                    Call VerifAuto()
                Case "PRIM_SECTION_SUIV"
                    P_SEC = Offset_Section(P_SEC, 1)
                    .cmdPRIM_SEC.Text = LibelléSection(P_SEC)
                    Call VerifAuto()
                Case "PRIM_SECTION_DERN"
                    P_SEC = Offset_Section(P_SEC, 999)
                    .cmdPRIM_SEC.Text = LibelléSection(P_SEC)
                    Call VerifAuto()

                ' Same four offsets as the primary commands, applied to S_sec and its button
                ' label.
                Case "SEC_SECTION_PREM"
                    S_sec = Offset_Section(S_sec, -999)
                    .cmdSOLIVE_SECTION.Text = LibelléSection(S_sec)
                    Call VerifAuto()
                Case "SEC_SECTION_PREC"
                    S_sec = Offset_Section(S_sec, -1)
                    .cmdSOLIVE_SECTION.Text = LibelléSection(S_sec)
                    Call VerifAuto()
                Case "SEC_SECTION_SUIV"
                    S_sec = Offset_Section(S_sec, 1)
                    .cmdSOLIVE_SECTION.Text = LibelléSection(S_sec)
                    Call VerifAuto()
                Case "SEC_SECTION_DERN"
                    S_sec = Offset_Section(S_sec, 999)
                    .cmdSOLIVE_SECTION.Text = LibelléSection(S_sec)
                    Call VerifAuto()

                    '
                Case "SEC_SECTION"
                    ' The dialog label depends on the carrier type: with index 0 the secondary
                    ' member is a Solive, otherwise a Poutre.
                    ML_str(1) = VB.IIf(.cmb_TypePorteur.SelectedIndex = 0, "Solive", "Poutre")
                    ML_val(1) = 1
                    ML_val(2) = 999
                    ML_val(3) = 0 ' optimisation des sections
                    ' SECTION works on section_tmp; S_sec changes only when the dialog sets
                    ' ML_retour to -1, so a cancelled dialog leaves the section and label
                    ' untouched.
                    section_tmp = S_sec
                    SECTION.ShowDialog()
                    If ML_retour = -1 Then
                        S_sec = section_tmp
                        .cmdSOLIVE_SECTION.Text = LibelléSection(S_sec)
                        Call VerifAuto() : Exit Sub
                    End If
                Case "PRIM_SECTION"
                    ' With carrier index 0 the primary member is a Poutre, otherwise a Poteau; the
                    ' rest of the dialog protocol matches SEC_SECTION.
                    ML_str(1) = VB.IIf(.cmb_TypePorteur.SelectedIndex = 0, "Poutre", "Poteau")
                    ML_val(1) = 1
                    ML_val(2) = 999
                    ML_val(3) = 0 ' optimisation des sections
                    section_tmp = P_SEC
                    SECTION.ShowDialog()
                    If ML_retour = -1 Then
                        P_SEC = section_tmp
                        .cmdPRIM_SEC.Text = LibelléSection(P_SEC)
                        Call VerifAuto() : Exit Sub
                    End If

                Case "C_SEC_PREM"
                    ChgCSec(-999)
                Case "C_SEC_PREC"
                    ChgCSec(-1)
                Case "C_SEC_SUIV"
                    ChgCSec(1)
                Case "C_SEC_DERN"
                    ChgCSec(999)

                Case "EDIT_MAT"
                    '-----------
                    Call consultfic(ficMATERIO)
                    '
                Case "C_SECTION"
                    ' The combo index is used directly as the enum value, so the combo's item
                    ' order must follow e_typ_elt_connec.
                    eTypElt = .cmb_ConnecTyp.SelectedIndex
                    titre = titre_prog & " / Attaches"
                    ' Example: for corniere the title becomes titre_prog & " / Attaches par
                    ' cornières"; an index outside the four cases leaves only " / Attaches".
                    Select Case eTypElt
                        Case METAL.e_typ_elt_connec.platine_about : titre = titre & " par platine"
                        Case METAL.e_typ_elt_connec.plat_plié : titre = titre & " par plat plié"
                        Case METAL.e_typ_elt_connec.corniere : titre = titre & " par cornières"
                        Case METAL.e_typ_elt_connec.Raidisseur : titre = titre & " par raidisseur"
                    End Select
                    ML_str(1) = titre

                    ' Plat_plié gets ML_val(2) = 1 where the other types get 999; if no case
                    ' matches, ML_val(1) and ML_val(2) keep whatever the last dialog call left in
                    ' them.
                    Select Case eTypElt
                        Case METAL.e_typ_elt_connec.platine_about, METAL.e_typ_elt_connec.Raidisseur
                            ML_val(1) = 5 '  cat de soudure
                            ML_val(2) = 999
                        Case METAL.e_typ_elt_connec.plat_plié
                            ML_val(1) = 7 '  cat de soudure
                            ML_val(2) = 1
                        Case METAL.e_typ_elt_connec.corniere
                            ML_val(1) = 7 '  cat de soudure
                            ML_val(2) = 999
                    End Select
                    ' ML_val(3) is -1 here, where the primary and secondary section dialogs pass
                    ' 0.
                    ML_val(3) = -1
                    ' When the gap text is empty or not numeric, a gap of 0 is passed to SECTION.
                    ML_val(4) = DBLval(.txtJEU_POU_AME.Text)
                    ML_val(5) = eTypElt
                    ' ML_val(5) and ML_val(6) pass the connection type and the position of element
                    ' 2 to SECTION.
                    ML_val(6) = .cmb_Connec_PosElt2.SelectedIndex

                    section_tmp = C_Sec
                    SECTION.ShowDialog()

                    If ML_retour = -1 Then
                        C_Sec = section_tmp
                        .cmdC_SECTION.Text = LibelléSection(C_Sec)
                        ' After a new angle section is accepted, the connection type click handler
                        ' reruns so that the dependent controls are rebuilt.
                        cmb_ConnecTyp_ClickEvent(.cmb_ConnecTyp, New System.EventArgs())
                    End If
                Case "APPLIQUER" ' assemblage,
                    '------------
                    If Not LireValeurs() Then Exit Sub
                    ' APPLIQUER computes and redraws but keeps the form open; VALIDER does the
                    ' same, then sets ML_retour to -1 before closing so the caller sees it as
                    ' accepted.
                    Call BL03_calcul()
                    Call redess()
                Case "VALIDER" ' assemblage, et fermeture de la fenetre
                    '------------------------------------
                    If Not LireValeurs() Then Exit Sub
                    Call BL03_calcul()
                    Call redess()
                    ML_retour = -1
                    .Close()

                Case Else
                    ' Every ENREG command needs LireValeurs to succeed; otherwise nothing is saved
                    ' and the form stays open.
                    If StrLeft(c, "ENREG") Then
                        If LireValeurs() Then
                            Select Case c
                                Case "ENREG" ' sauvegarde
                                    '-----------------------
                                    Call AutoSaveBLF()
                                Case "ENREG_SOUS" ' sauvegarde sous un autre nom
                                    '----------------
                                    Call BL_SaveATTas()
                                Case "ENREG_QUITTER" ' sauvegarde et retour a l'Interface
                                    '-------------------
                                    Call AutoSaveBLF()
                                    .Close()
                                Case "ENREG_FIN" ' sauvegarde et fin du programme
                                    '---------------
                                    Call AutoSaveBLF()
                                    End
                                Case "ENREG_UTI" ' sauvegarde Interface et retour a l'UTILITAIRE
                                    '---------------
                                    Call BL_SaveUTI()
                                    ' retourUTI = 3 is set before Close so that whoever handles
                                    ' the closed form sees the utility return.
                                    retourUTI = 3 ' retour a l'UTILITAIRE
                                    .Close()
                                Case "ENREG_UTI_QUITTER" ' sauvegarde Interface et fin du programme
                                    '---------------
                                    Call BL_SaveUTI()
                                    End
                                Case "ENREG_STD_BLF"
                                    Call BL_SaveATTas(dSTANDARD)
                                Case "ENREG_STD_BLS"
                                    ' The True argument separates the BLS standard save from the
                                    ' BLF one; afterwards the BLS file combo is refilled for
                                    ' Clip_AngleSimple so the new file appears.
                                    Call BL_SaveATTas(dSTANDARD, True)
                                    Call ini_cmbFicBLS(.cmbFicBLS, e_JType.Clip_AngleSimple)
                                Case "ENREG_XST"
                                    '-------------------------
                                    Call ATT_SaveXST()
                                Case "ENREG_SENDTO"
                                    Call PRG_SendAnEmail()
                            End Select
                        End If
                    ElseIf wStrLeft(c, "EDITER_") Then
                        ' impression d'un état
                        '---------------------
                        If LireValeurs() Then xcmd_NOTE(c, e_JType.Clip_AngleSimple)
                    ElseIf wStrLeft(c, "BOLTS=") Then
                        dsig = CSng(Val(c))
                        ' iniLoadForm stays True only while both fields are written; VerifAuto
                        ' then runs once after the flag is cleared.
                        iniLoadForm = True
                        ' Both diameter combos, primary (0) and secondary (1), get the same value.
                        For ic = 0 To 1
                            Call iniIndexCmbVal(.cmbDiaBou.Item(ic), dsig)
                        Next
                        iniLoadForm = False
                        Call VerifAuto()
                    ElseIf wStrLeft(c, "NBOU=") Then
                        iniLoadForm = True
                        ' The bolt count fields of both groups get the same text, so the two
                        ' groups stay matched; the PINCES=, TRUSQ= and DIST_H= branches below
                        ' follow the same pattern on their paired fields.
                        ._txtNbrBou_0.Text = c
                        ._txtNbrBou_1.Text = c
                        iniLoadForm = False
                        Call VerifAuto()
                    ElseIf wStrLeft(c, "PINCES=") Then
                        iniLoadForm = True
                        .txtPINCE.Item(0).Text = c
                        .txtPINCE.Item(1).Text = c
                        iniLoadForm = False
                        Call VerifAuto()
                    ElseIf wStrLeft(c, "TRUSQ=") Then
                        iniLoadForm = True
                        .txtTRUSQ.Item(0).Text = c
                        .txtTRUSQ.Item(1).Text = c
                        iniLoadForm = False
                        Call VerifAuto()
                    ElseIf wStrLeft(c, "DIST_H=") Then
                        iniLoadForm = True
                        .txtDistH.Item(0).Text = c
                        .txtDistH.Item(1).Text = c
                        iniLoadForm = False
                        Call VerifAuto()

                    ElseIf StrLeft(c, "QUITTER") Then
                        ' retour
                        '-------
                        ML_retour = 0
                        Select Case c
                            Case "QUITTER"
                                .Close()
                            Case "QUITTER_FIN"
                                End
                            Case "QUITTER_UTI" ' retour a l'UTILITAIRE
                                '---------------
                                retourUTI = 3 ' retour a l'UTILITAIRE
                                .Close()
                        End Select

                    ElseIf wStrLeft(c, "AFFICHER_") Then
                        If LireValeurs() Then
                            ' Display commands read the form values first so the properties shown
                            ' reflect the current input.
                            Call xcmd_PROPDISP(c, e_JType.Clip_AngleSimple)
                        End If
                    End If
            End Select
        End With

    End Sub

End Class
