' Edits the data of a plate attachment held in don5 (plate, bolts, stiffeners and gusset) and
' recalculates it. Load copies don5 into the controls while iniLoadForm is set, so no change
' handler recalculates during the fill, then clears the flag and runs one VerifAuto. After that,
' nearly every combo change calls VerifAuto. When auto-verification (OptAffAtt(5).AutoVerif) is
' on, VerifAuto runs LireValeurs to validate the controls and copy them back into don5, then
' BL05_calcul and redess. Toolbar commands go through xcmd, which runs the same read, calculate
' and redraw sequence and sets ML_retour and ExitSub before closing.
Option Strict Off
Option Explicit On

Partial Friend Class BL5_att
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' This method has no Handles clause, so it runs only when called explicitly, and it only
    ''' triggers an automatic recalculation.
    ''' </summary>
    Private Sub chkBR_NBBOU_PAIR_Click()

        VerifAuto()

    End Sub

    ''' <summary>
    ''' Turns automatic recalculation off. chkAutoVerif_Click then swaps the toolbar icons and
    ''' records the setting, without calculating because the flag is now False.
    ''' </summary>
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        OptAffAtt(5).AutoVerif = False
        chkAutoVerif_Click()
    End Sub

    ''' <summary>
    ''' Turns automatic recalculation on. chkAutoVerif_Click then recalculates at once, unless the
    ''' form is still loading, so the display catches up with edits made while auto mode was off.
    ''' </summary>
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(5).AutoVerif = True
        chkAutoVerif_Click()
    End Sub

    Private Sub cmbAligntBouV_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAligntBouV.TextChanged
        ' Changes raised while the form is still being constructed are ignored. VerifAuto
        ' separately ignores the ones raised while Load fills the controls.
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbAligntBouV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAligntBouV.SelectedIndexChanged

        If IsInitializing Then Exit Sub
        ' Relabels the distance field to match the alignment mode of the central bolts: index 0
        ' gives an offset from the plate axis, 1 a distance from the top of the plate, and 2 a
        ' distance from the bottom. Any other index, such as -1, leaves the label as it was.
        Select Case cmbAligntBouV.SelectedIndex
            Case 0
                lblBOUCEN_DX.Text = "Décalage/Axe Platine"
            Case 1
                lblBOUCEN_DX.Text = "Pince/Dessus Platine"
            Case 2
                lblBOUCEN_DX.Text = "Pince/Dessous Platine"
        End Select

        ' Recalculates after relabelling, because LireValeurs stores this index in
        ' don5.bou_centraux_ajust.
        VerifAuto()

    End Sub

    ''' <summary>
    ''' Applies the auto flag of the bolt entry (index 5 of OptAffAtt) to the toolbar and passes it
    ''' on for saving.
    ''' </summary>
    Private Sub chkAutoVerif_Click()

        Dim a As Integer = 5 'pour les boulons


        ' No calculation happens while iniLoadForm is True. Load calls this method before clearing
        ' the flag and runs VerifAuto itself afterwards.
        If OptAffAtt(a).AutoVerif And iniLoadForm = False Then
            VerifAuto()
        End If

        ' In auto mode every change already recalculates, so the manual Validate and Apply buttons
        ' are hidden. They reappear as soon as auto mode is off.
        imgVALIDER.Visible = Not OptAffAtt(a).AutoVerif
        imgAPPLIQUER.Visible = Not OptAffAtt(a).AutoVerif

        ' Only the icon for switching to the other state is visible: ON shows while auto is off,
        ' OFF shows while it is on, so one click always toggles.
        imgAUTOCALCUL_ON.Visible = Not OptAffAtt(a).AutoVerif
        imgAUTOCALCUL_OFF.Visible = OptAffAtt(a).AutoVerif

        ' Hands the flag to wcfgInt under the "AutoVerif" key for program nprg.
        wcfgInt(nprg, "AutoVerif", OptAffAtt(a).AutoVerif)

    End Sub

    ''' <summary>
    ''' This is the recalculation entry used by the change handlers. It does nothing during load or
    ''' with auto mode off. It also stops without calculating when LireValeurs rejects the input,
    ''' after LireValeurs has reported the error through affmsg.
    ''' </summary>
    Public Sub VerifAuto()

        Dim i As Integer = 5 'pour les boulons
        If iniLoadForm = True Or (OptAffAtt(i).AutoVerif = False) Then
            Exit Sub
        End If

        If LireValeurs() = False Then Exit Sub

        ' Clearing the flag while BL05_calcul and redess run makes any VerifAuto reached from an
        ' event during that time return at once, which prevents recursive recalculation. Setting
        ' it back to True afterwards restores the earlier state, since execution only gets here
        ' when the flag was True.
        OptAffAtt(i).AutoVerif = False

        BL05_calcul()
        redess()

        OptAffAtt(i).AutoVerif = True

    End Sub

    ''' <summary>
    ''' Like chkBR_NBBOU_PAIR_Click, this has no Handles clause and only recalculates when called.
    ''' </summary>
    Private Sub cmbBridR_Bou_Pos_Click()
        VerifAuto()
    End Sub


    ''' <summary>
    ''' Both typed text and list selection route to VerifAuto, so a value typed into a combo
    ''' recalculates as well as one picked from its list.
    ''' </summary>
    Private Sub cmbClasseBou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbClasseBou.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub
    Private Sub cmbClasseBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbClasseBou.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub


    Private Sub cmbDiaBou_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDiaBou.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub


    Private Sub cmbDiaBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDiaBou.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub


    Private Sub cmbEG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEG.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbEG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEG.SelectedIndexChanged

        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbEPL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPL.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbEPL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPL.SelectedIndexChanged

        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub


    Private Sub cmbMAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMAT.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbMAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMAT.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub


    ''' <summary>
    ''' Only TextChanged is handled here. LireValeurs reads this combo's SelectedIndex as the
    ''' central bolt count.
    ''' </summary>
    Private Sub cmbNB_BOU_CEN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNB_BOU_CEN.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    ''' <summary>
    ''' LireValeurs stores this combo's SelectedIndex plus one as the number of post stiffeners.
    ''' </summary>
    Private Sub cmbNraidPot_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNraidPot.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbNraidPot_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNraidPot.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRAID_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRAID_E.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRAID_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRAID_E.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRaidPlaBouCentr_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPlaBouCentr_E.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRaidPlaBouCentr_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPlaBouCentr_E.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRaidPlaInf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPlaInf.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRaidPlaInf_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPlaInf.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRaidPlaSup_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPlaSup.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRaidPlaSup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPlaSup.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRaidPotBouCentr_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPotBouCentr_E.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRaidPotBouCentr_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPotBouCentr_E.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRaidPotInf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPotInf.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRaidPotInf_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPotInf.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRaidPotSup_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPotSup.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRaidPotSup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidPotSup.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRD_PL_INF_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRD_PL_INF_E.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRD_PL_INF_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRD_PL_INF_E.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()

    End Sub

    Private Sub cmbRD_PL_SUP_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRD_PL_SUP_E.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub cmbRD_PL_SUP_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRD_PL_SUP_E.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    ''' <summary>
    ''' Runs on the first activation only. iniSS latches, so SSTab_LastTab is applied to SSTab1 once
    ''' and not every time the form regains focus.
    ''' </summary>
    Private Sub BL5_att_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        If Not iniSS Then
            SSTab_LastTab(Me, Me.SSTab1)
            iniSS = True
        End If

    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub


    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd("EDITER")
    End Sub

    ''' <summary>
    ''' Dispatches toolbar commands by name, logging the active control and the command first.
    ''' ExitSub is reset so that only the closing commands (VALIDER_UTI, QUITTER, VALIDER) leave it
    ''' True. ML_retour tells the caller how the form closed: -1 for validate, 0 for quit,
    ''' BOLERO1.retourUTI for the return button. An unknown name does nothing beyond logging.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)

        hisActivControl(Me)
        his("CMD " & c)


        ExitSub = False

        Select Case c


            Case "VALIDER_UTI"
                ' Invalid input aborts before Me.Close, so the form stays open for correction and
                ' ExitSub stays False.
                If LireValeurs() = False Then
                    Exit Sub
                End If
                BL05_calcul()

                redess()
                ML_retour = BOLERO1.retourUTI
                ExitSub = True
                Me.Close()

            ' Printing uses the last calculated state and does not re-read the controls.
            Case "TRACER"
                MLgraph(GRAPH.e_Periph_graph.impr)

            Case "EDIT_MAT"
                consultfic(ficMATERIO)

            Case "QUITTER"
                Me.Close()
                ML_retour = 0
                ExitSub = True

            ' The note is generated only after re-reading and recalculating, so it reflects the
            ' current control values. Invalid input produces no note.
            Case "EDITER"

                If LireValeurs() = False Then
                    Exit Sub
                End If
                BL05_calcul()
                redess()

                generNdcAss(e_periphRTF.editor)

            ' Apply recalculates but keeps the form open and leaves ML_retour untouched.
            Case "APPLIQUER"
                If LireValeurs() Then
                    BL05_calcul()
                    redess()
                End If


            Case "VALIDER"
                If LireValeurs() = False Then
                    Exit Sub
                End If
                BL05_calcul()
                redess()
                ML_retour = -1
                ExitSub = True

                Me.Close()

        End Select


    End Sub

    ''' <summary>
    ''' Validates the controls and copies them into don5. It returns False at the first failed
    ''' check, with a message through affmsg. Every check runs before any don5 field is written, so
    ''' rejected input leaves don5 unchanged.
    ''' </summary>
    Public Function LireValeurs() As Boolean

        Dim PlaEpe As Single
        Dim i As Short
        Dim bouNBvert As Short

        PlaEpe = DBLval(cmbEPL.Text)

        ' The number of vertical bolt rows comes from a text box. A value that converts to 0 is
        ' replaced by the default of 2.
        bouNBvert = CShort(DBLval(txtBRIDE_NBBOU.Text))

        If bouNBvert = 0 Then
            bouNBvert = 2
        End If

        ' The checks below apply only to a rectangular plate; other plate types skip them
        ' entirely.
        If don5.TypPla = e5_typpla.PlatRect Then

            If PlaEpe <= 0 Then
                affmsg(-48, CStr(PlaEpe))
                Return False
            End If

            ' A post attachment accepts exactly 2 or 4 rows, so 3 fails with message -46. Other
            ' attachment types accept 3, because the next check only rejects counts below 2, such
            ' as -1.
            If (bouNBvert <> 2) And (bouNBvert <> 4) And don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
                affmsg(-46, CStr(bouNBvert))
                Return False

            End If

            If bouNBvert < 2 Then
                affmsg(-46, CStr(bouNBvert))
                Return False

            End If

        End If

        ' Load fills this combo with the range 1 to 2, so index 0 maps to 1 stiffener and index 1
        ' maps to 2.
        don5.NRaidPot = CShort(cmbNraidPot.SelectedIndex + 1)

        don5.Plat_numat = CMB_ItemData(cmbMAT)
        don5.Plat_E_ini = PlaEpe
        don5.Plat_B_ini = DBLval(txtPLA_B.Text)
        don5.Plat_débord_sup = DBLval(txtDEBORD_SUP.Text)
        don5.Plat_H_ini = DBLval(txtPLA_H.Text)
        don5.Plat_débord_inf = DBLval(txtDEBORD_INF.Text)

        don5.Bou_dy_ini = DBLval(txtBOU_DY.Text)
        don5.bou_cls = cmb_val(cmbClasseBou)
        don5.BOU_Dia = cmb_val(cmbDiaBou)
        don5.bou_psup_ini = DBLval(txtPINCE_SUP.Text)
        don5.bou_pinf_ini = DBLval(txtPINCE_INF.Text)
        don5.BridR_Bou_NbIni = bouNBvert
        ' Stored as raw indexes. cmbNB_BOU_CEN was filled from 0, so its index equals the central
        ' bolt count, for example index 2 means 2 bolts.
        don5.bou_centraux_ajust = cmbAligntBouV.SelectedIndex
        don5.bou_centraux_nb = cmbNB_BOU_CEN.SelectedIndex

        don5.bou_centraux_dx = DBLval(txtBOUCEN_DX.Text)
        ' Entries 1 to UBound are zeroed first, so a distance missing from the text does not
        ' survive from a previous read. str_2_ListDist then fills the list from txtBOU_DIST.
        For i = 1 To UBound(don5.bou_centraux_dist)
            don5.bou_centraux_dist(i) = 0
        Next i
        str_2_ListDist(txtBOU_DIST.Text, don5.bou_centraux_dist)

        ' Stiffener values are read for every attachment type, including controls that Load hid or
        ' left unfilled.
        don5.RaidPot.e = DBLval(cmbRAID_E.Text)
        don5.RaidPot.b_ini = DBLval(txtRAID_B.Text)
        don5.RaidPot.H_ini = DBLval(txtRAID_H.Text)
        don5.RaidPot.asoud_ini = DBLval(txtRAID_ASOUD.Text)

        don5.RaidPlaSup.e = DBLval(cmbRD_PL_SUP_E.Text)
        don5.RaidPlaSup.b_ini = DBLval(txtRD_PL_SUP_B.Text)
        don5.RaidPlaSup.H_ini = DBLval(txtRD_PL_SUP_H.Text)
        don5.RaidPlaSup.asoud_ini = DBLval(txtRD_PL_SUP_Asoud.Text)
        don5.RaidPlaInf.e = DBLval(cmbRD_PL_INF_E.Text)

        don5.RaidPlaInf.b_ini = DBLval(txtRD_PL_INF_B.Text)
        don5.RaidPlaInf.H_ini = DBLval(txtRD_PL_INF_H.Text)
        don5.RaidPlaInf.asoud_ini = DBLval(txtRD_PL_INF_Asoud.Text)

        don5.RaidPlaBouCent.e = DBLval(cmbRaidPlaBouCentr_E.Text)
        don5.RaidPlaBouCent.b_ini = DBLval(txtRaidPlaBouCentr_B.Text)
        don5.RaidPlaBouCent.H_ini = DBLval(txtRaidPlaBouCentr_H.Text)
        don5.RaidPlaBouCent.asoud_ini = DBLval(txtRaidPlaBouCentr_Asoud.Text)

        don5.RaidPotBouCent.e = DBLval(cmbRaidPotBouCentr_E.Text)
        don5.RaidPotBouCent.b_ini = DBLval(txtRaidPotBouCentr_B.Text)
        don5.RaidPotBouCent.H_ini = DBLval(txtRaidPotBouCentr_H.Text)
        don5.RaidPotBouCent.asoud_ini = DBLval(txtRaidPotBouCentr_Asoud.Text)

        don5.gous_e = DBLval(cmbEG.Text)
        don5.gous_b_ini = DBLval(txtGOUS_B.Text)
        don5.gous_asoud_ini = DBLval(txtGOUS_ASOUD.Text)

        don5.G_Coin_inf_x = DBLval(txtG_COIN_INF_X.Text)
        don5.G_Coin_inf_y = DBLval(txtG_COIN_INF_Y.Text)
        don5.G_Coin_sup_x = DBLval(txtG_COIN_SUP_X.Text)
        don5.G_Coin_sup_y = DBLval(txtG_COIN_SUP_Y.Text)

        don5.PosRaidPotSup = cmbRaidPotSup.SelectedIndex
        don5.PosRaidPotInf = cmbRaidPotInf.SelectedIndex
        don5.PosRaidPlaSup = cmbRaidPlaSup.SelectedIndex
        don5.PosRaidPlaInf = cmbRaidPlaInf.SelectedIndex

        ' Reached only when every check above has passed.
        LireValeurs = True

    End Function

    ''' <summary>
    ''' Escape acts as the Quit command, closing with ML_retour 0. The key character is written back
    ''' unchanged, and only a null character is marked as handled.
    ''' </summary>
    Private Sub BL5_att_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            xcmd("QUITTER")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the toolbar, fills every control from don5 with calculation suppressed, then enables
    ''' auto-verification and runs one calculation.
    ''' </summary>
    Private Sub BL5_att_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        With ICO

            barOutilsInit(imgQUITTER, .ImgQUITTER)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False, "")

            barOutilsAjout_AutoVerif(Me)

            ' The return button is added only when assUTI compares greater than ""; otherwise it
            ' is hidden.
            If assUTI > "" Then

                barOutilsAjout(imgUTI, .imgNEWCM, True, "Retour Portique")

            Else

                imgUTI.Visible = False

            End If


            barOutilsAjout(imgNOTE, .imgNOTE)

            barOutilsAjout(imgTRACER, .imgTRACER, False, "")

            barOutilsAjout(imgoption_aff, .imgoption_aff)

            barOutilsAjout(imgAIDE, .imgAIDE)
        End With


        ' Defaults the result to 0, so a form closed without a command reads as quit.
        ML_retour = 0

        SetupFormRead(Me)
        ' iniLoadForm stays True until the end of Load. Setting Text and SelectedIndex below fires
        ' change handlers, and VerifAuto must ignore them, or LireValeurs would read half-filled
        ' controls back into don5.
        iniLoadForm = True
        Call inicmbClaBou(cmbClasseBou, 0)
        Call Calcul_Attaches_Planchers.inicmbDiaBou(cmbDiaBou)

        ' The range 1 to 2 matches the plus-one mapping in LireValeurs.
        Call iniCmbPlageNum(cmbNraidPot, 1, 2, CShort(don5.NRaidPot), "", False)

        Text = BL5_Titre_AttTube()

        ' ADAPTER LES LABELS EN FONCTION DE L'APPLICATION (TYPE D'ATTACHE)


        txtDEBORD_INF.Text = CStr(don5.Plat_débord_inf)


        lblBRIDE_NBBOU.Text = "Nombre de files verticales"

        txtBRIDE_NBBOU.Text = CStr(don5.BridR_Bou_NbIni)

        Call CmbMat_InitTyp(cmbMAT, don5.Plat_numat, e_MaterialType.steel, "=Mat Tube")
        IniLstEp(cmbEPL, don5.Plat_E_ini, 0, 0, True)

        txtPLA_B.Text = CStr(don5.Plat_B_ini)
        txtDEBORD_SUP.Text = CStr(don5.Plat_débord_sup)
        txtPLA_H.Text = CStr(don5.Plat_H_ini)

        ' The ridge type hides the post stiffener controls, and the post type fills both post
        ' stiffener sets from don5. Both call RaidPla. Any other attachment type disables tab page
        ' 2.
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_faitage
                cmbRAID_E.Visible = False
                txtRAID_B.Visible = False
                txtRAID_H.Visible = False
                txtRAID_ASOUD.Visible = False
                lblRaidPot.Visible = False
                RaidPla()
                lblRaidPotBouCentr.Visible = False
                cmbRaidPotBouCentr_E.Visible = False
                txtRaidPotBouCentr_B.Visible = False
                txtRaidPotBouCentr_H.Visible = False

            Case e5_typatt.e5_att_plat_poteau
                IniLstEp(cmbRAID_E, don5.RaidPot.e, 0, 0, False)
                txtRAID_B.Text = CStr(don5.RaidPot.b_ini)
                txtRAID_H.Text = CStr(don5.RaidPot.H_ini)
                txtRAID_ASOUD.Text = CStr(don5.RaidPot.asoud_ini)

                IniLstEp(cmbRaidPotBouCentr_E, don5.RaidPotBouCent.e, 0, 0, False)
                txtRaidPotBouCentr_B.Text = CStr(don5.RaidPotBouCent.b_ini)
                txtRaidPotBouCentr_H.Text = CStr(don5.RaidPotBouCent.H_ini)
                txtRaidPotBouCentr_Asoud.Text = CStr(don5.RaidPotBouCent.asoud_ini)

                RaidPla()
            Case Else
                Me.SSTab1.TabPages(2).Enabled = False

        End Select


        txtBOU_DY.Text = CStr(don5.Bou_dy_ini)

        Call iniIndexCmbVal(cmbClasseBou, don5.bou_cls)

        Call iniIndexCmbVal(cmbDiaBou, don5.BOU_Dia)

        txtPINCE_SUP.Text = CStr(don5.bou_psup_ini)
        txtPINCE_INF.Text = CStr(don5.bou_pinf_ini)

        Call CmbLoadList(cmbAligntBouV, -155, CShort(don5.bou_centraux_ajust))

        ' The range starts at 0, so the selected index equals the central bolt count.
        Call iniCmbPlageNum(cmbNB_BOU_CEN, 0, 2, CShort(don5.bou_centraux_nb), "", False)

        txtBOUCEN_DX.Text = CStr(don5.bou_centraux_dx)

        ' The distance list is formatted with the central bolt count minus one, so 2 central bolts
        ' pass 1.
        txtBOU_DIST.Text = ListDist_2_str((don5.bou_centraux_nb - 1), don5.bou_centraux_dist)


        ' Gusset and corner fields are filled only for a rectangular plate. Other plate types
        ' disable tab page 3.
        If don5.TypPla = e5_typpla.PlatRect Then

            IniLstEp(cmbEG, don5.gous_e, 0, 0, False)
            txtGOUS_B.Text = CStr(don5.gous_b_ini)
            txtGOUS_ASOUD.Text = CStr(don5.gous_asoud_ini)

            txtG_COIN_INF_X.Text = CStr(don5.G_Coin_inf_x)
            txtG_COIN_INF_Y.Text = CStr(don5.G_Coin_inf_y)
            txtG_COIN_SUP_X.Text = CStr(don5.G_Coin_sup_x)
            txtG_COIN_SUP_Y.Text = CStr(don5.G_Coin_sup_y)

        Else
            Me.SSTab1.TabPages(3).Enabled = False

        End If

        ' Aligns the toolbar icons with the current auto flag. It does not calculate yet, because
        ' iniLoadForm is still True.
        chkAutoVerif_Click()

        iniLoadForm = False

        ' Now that every control holds don5's values, one calculation runs, unless auto mode is
        ' off.
        VerifAuto()

    End Sub

End Class
