' Fills and reacts to the controls of the BL5_att form. RaidPla copies stored stiffener values
' from don5 into three thickness lists, their B, H and Asoud text boxes, and four inside/outside
' position lists. Most button images pass a command keyword to xcmd, and the close handler saves
' the form setup and the SSTab1 state before disposing the form. Nearly every text or list change
' calls VerifAuto, and each such handler returns at once while IsInitializing is set, so filling
' the controls does not trigger it. cmbNB_BOU_CEN and txtPLA_H also enable or disable dependent
' fields, some of them only for the PlatRect plate type.
Imports VB = Microsoft.VisualBasic

Partial Class BL5_att
    Inherits System.Windows.Forms.Form

#Region "Déclarations des variables propres à la feuille"
#End Region 'Déclarations des variables propres à la feuille

#Region "Procédures de la feuille"
    ''' <summary>
    ''' Items.Add appends, so a second call would list each position twice in all four lists. Each
    ''' stored Pos value must be 0, 1 or -1 (no selection), because any other index makes
    ''' SelectedIndex throw ArgumentOutOfRangeException.
    ''' </summary>
    Sub RaidPla()
        'Raidisseurs de plat de rive

        Call IniLstEp(cmbRD_PL_SUP_E, don5.RaidPlaSup.e, 0, 0, False, False)
        txtRD_PL_SUP_B.Text = don5.RaidPlaSup.b_ini
        txtRD_PL_SUP_H.Text = don5.RaidPlaSup.H_ini
        txtRD_PL_SUP_Asoud.Text = don5.RaidPlaSup.asoud_ini

        Call IniLstEp(cmbRD_PL_INF_E, don5.RaidPlaInf.e, 0, 0, False, False)
        txtRD_PL_INF_B.Text = don5.RaidPlaInf.b_ini
        txtRD_PL_INF_H.Text = don5.RaidPlaInf.H_ini
        txtRD_PL_INF_Asoud.Text = don5.RaidPlaInf.asoud_ini

        Call IniLstEp(cmbRaidPlaBouCentr_E, don5.RaidPlaBouCent.e, 0, 0, False, False)
        txtRaidPlaBouCentr_B.Text = don5.RaidPlaBouCent.b_ini
        txtRaidPlaBouCentr_H.Text = don5.RaidPlaBouCent.H_ini
        txtRaidPlaBouCentr_Asoud.Text = don5.RaidPlaBouCent.asoud_ini

        'liste OC des raidisseurs
        With Me.cmbRaidPotSup
            .Items.Add("à l'intérieur")
            .Items.Add("à l'extérieur")
            ' Index 0 is the first item added and 1 the second, so the meaning of the stored value
            ' depends on this add order; the other three lists use the same order.
            .SelectedIndex = don5.PosRaidPotSup
        End With
        With Me.cmbRaidPlaSup
            .Items.Add("à l'intérieur")
            .Items.Add("à l'extérieur")
            .SelectedIndex = don5.PosRaidPlaSup
        End With
        With Me.cmbRaidPotInf
            .Items.Add("à l'intérieur")
            .Items.Add("à l'extérieur")
            .SelectedIndex = don5.PosRaidPotInf
        End With
        With Me.cmbRaidPlaInf
            .Items.Add("à l'intérieur")
            .Items.Add("à l'extérieur")
            .SelectedIndex = don5.PosRaidPlaInf
        End With
    End Sub

#End Region 'Procédures de la feuille

#Region "Evènements propres à la feuille"
    ''' <summary>
    ''' SetupFormSave and SSTab_SaveDer are given the form and its tab control, so they run before
    ''' Dispose releases them; iniSS is reset to False on every close.
    ''' </summary>
    Private Sub BL5_att_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SetupFormSave(Me, "")
        'lecture des valeurs d'option
        Call SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False

        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Call AppelAide("Fen_AttTube_PlatRect", "")
    End Sub

    ''' <summary>
    ''' Forwards the command returned by cmd_icoPROPDISP to xcmd; it has no Handles clause, so it
    ''' runs only when called explicitly.
    ''' </summary>
    Private Sub imgDISP_Click()
        Call xcmd(cmd_icoPROPDISP())
    End Sub

    ''' <summary>
    ''' Stores the pressed button in DerButtonMouse, state that outlives this handler and can be
    ''' read after the click.
    ''' </summary>
    Private Sub imgDISP_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        DerButtonMouse = Button
    End Sub

    ''' <summary>
    ''' The four image handlers down to imgVALIDER differ only in the fixed keyword they hand to
    ''' xcmd, so the exact text of each keyword decides what the click does.
    ''' </summary>
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        Call xcmd("QUITTER")
    End Sub

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        Call xcmd("TRACER")
    End Sub

    Private Sub imgUTI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUTI.Click
        Call xcmd("VALIDER_UTI")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub

    ''' <summary>
    ''' Enabling depends on the selected index. For example, index 0 disables everything below;
    ''' index 1 enables only the alignment list and the DX box; index 2 or more also enables the
    ''' distance box, plus the central stiffener fields when TypPla is PlatRect.
    ''' </summary>
    Private Sub cmbNB_BOU_CEN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNB_BOU_CEN.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If

        Dim r As Single

        Dim auto As Boolean

        ' With no selection SelectedIndex is -1, which fails both comparisons, so the result is
        ' the same as index 0.
        r = Me.cmbNB_BOU_CEN.SelectedIndex
        auto = (r > 0)
        lblALIGNT_BOU_CEN.Enabled = auto
        cmbAligntBouV.Enabled = auto
        lblBOUCEN_DX.Enabled = auto
        txtBOUCEN_DX.Enabled = auto
        auto = (r > 1)
        txtBOU_DIST.Enabled = auto
        lblBOU_DIST.Enabled = auto


        ' Reuses auto from the r > 1 test, so the central stiffener controls need both two or more
        ' entries and a PlatRect plate. The two central Asoud boxes are not toggled here.
        auto = (auto And don5.TypPla = e5_typpla.PlatRect)
        lblRaidPotBouCentr.Enabled = auto
        cmbRaidPotBouCentr_E.Enabled = auto
        txtRaidPotBouCentr_B.Enabled = auto
        txtRaidPotBouCentr_H.Enabled = auto
        lblRaidPlaBouCentr.Enabled = auto
        cmbRaidPlaBouCentr_E.Enabled = auto
        txtRaidPlaBouCentr_B.Enabled = auto
        txtRaidPlaBouCentr_H.Enabled = auto

        'mise à jour volet auto
        Call VerifAuto()

    End Sub

    ''' <summary>
    ''' The early exit keeps VerifAuto from running while the form is still filling its controls;
    ''' the handlers below follow the same pattern.
    ''' </summary>
    Private Sub txtBOU_DIST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DIST.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtBOU_DY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOU_DY.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtBOUCEN_DX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBOUCEN_DX.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    ''' <summary>
    ''' Calls VerifAuto with no IsInitializing check, unlike the guarded handlers around it.
    ''' </summary>
    Private Sub txtBRIDE_E1_Change()
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtBRIDE_NBBOU_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRIDE_NBBOU.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtDEBORD_INF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDEBORD_INF.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtDEBORD_SUP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDEBORD_SUP.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtG_COIN_INF_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtG_COIN_INF_X.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtG_COIN_INF_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtG_COIN_INF_Y.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtG_COIN_SUP_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtG_COIN_SUP_X.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtG_COIN_SUP_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtG_COIN_SUP_Y.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtGOUS_ASOUD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOUS_ASOUD.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtGOUS_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGOUS_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtPINCE_INF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPINCE_INF.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtPINCE_SUP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPINCE_SUP.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    ''' <summary>
    ''' Unlike txtPLA_H, a width change only refreshes through VerifAuto and enables nothing.
    ''' </summary>
    Private Sub txtPLA_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPLA_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtPLA_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPLA_H.TextChanged
        If IsInitializing Then Exit Sub

        Dim auto As Boolean

        ' The comparison binds tighter than And, so this is (Val = 0) And (TypPla = PlatRect). Val
        ' returns 0 for empty or non-numeric text and reads only the leading number, so "" or "0"
        ' enables the lower overhang field on a PlatRect plate, while "120" or "12abc" disables
        ' it.
        auto = Val(Me.txtPLA_H.Text) = 0 And don5.TypPla = e5_typpla.PlatRect
        Me.txtDEBORD_INF.Enabled = auto
        Me.lblDEBORD_INF.Enabled = auto

        'volet auto
        Call VerifAuto()
    End Sub

    ''' <summary>
    ''' The stiffener and central-group handlers from here to the end all use the same
    ''' guard-then-VerifAuto pattern; a new field on this form needs a matching handler to keep
    ''' VerifAuto current.
    ''' </summary>
    Private Sub txtRAID_ASOUD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRAID_ASOUD.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRAID_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRAID_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRAID_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRAID_H.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRaidPlaBouCentr_Asoud_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidPlaBouCentr_Asoud.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRaidPlaBouCentr_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidPlaBouCentr_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRaidPlaBouCentr_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidPlaBouCentr_H.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRaidPotBouCentr_Asoud_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidPotBouCentr_Asoud.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRaidPotBouCentr_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidPotBouCentr_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRaidPotBouCentr_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRaidPotBouCentr_H.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRD_PL_INF_Asoud_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRD_PL_INF_Asoud.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRD_PL_INF_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRD_PL_INF_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRD_PL_INF_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRD_PL_INF_H.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRD_PL_SUP_Asoud_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRD_PL_SUP_Asoud.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    Private Sub txtRD_PL_SUP_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRD_PL_SUP_B.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub

    ''' <summary>
    ''' Last of the guarded handlers; the combo boxes filled in RaidPla have no handlers in this
    ''' part of the class.
    ''' </summary>
    Private Sub txtRD_PL_SUP_H_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRD_PL_SUP_H.TextChanged
        If IsInitializing Then Exit Sub
        'volet auto
        Call VerifAuto()
    End Sub


#End Region 'Evènements propres à la feuille


    ' The display options of the tube joints (their tab of the options dialog).
    Private Sub imgoption_aff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgoption_aff.Click
        ' The Tube value of COMMUN.e_JType is passed to BOLERO1.OptAff_Show to choose which joint
        ' type's settings are shown.
        BOLERO1.OptAff_Show(COMMUN.e_JType.Tube)
    End Sub

End Class
