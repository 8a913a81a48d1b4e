' Part of the BL09 form: it copies the input fields into the shared Att09 record of
' BL09_Module_AttTUBE_Brides and wires the toolbar images and editing events. Most toolbar clicks
' just pass a command string to xcmd. The section arrows and some icons first store the pressed
' mouse button in DerButtonMouse, because the Click event that follows does not say which button
' was used. Edits to inputs call VerifAuto, which runs LireValeurs, then BL09_calcul, then
' BL_GRAPH.redess, so the drawing uses freshly computed results. Closing the form saves its layout
' and last tab before disposing it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ML_PSections.METAL

Partial Friend Class BL09
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Copies every control on the form into the title globals and the Att09 record. It does no
    ''' validation and always returns True, so the early exit in VerifAuto is never taken with this
    ''' code. It must run before BL09_calcul, which reads Att09.
    ''' </summary>
    Private Function LireValeurs() As Boolean

        Etude = txtTitre_Etude.Text
        BOLERO1.TitreStructure = txtTitre_Structure.Text
        BOLERO1.TitreAttache = txtTitre_Attache.Text
        Recup_RepPage(Me)

        BL09_Module_AttTUBE_Brides.Att09.sec = POU_sec
        BL09_Module_AttTUBE_Brides.Att09.TUB_numat = CmbMat_numat(cmbPOUmat)
        BL09_Module_AttTUBE_Brides.Att09.TUB_nurev = CMB_ItemData(cmbPOUrev)

        ' Checkbox states become Booleans. Only Checked gives True, so an indeterminate box counts
        ' as False, here and on the other checkbox lines below.
        BL09_Module_AttTUBE_Brides.Att09.tourne = (chk_tourne.CheckState = System.Windows.Forms.CheckState.Checked)

        BL09_Module_AttTUBE_Brides.Att09.BouFic = cmbBouFic.Text
        BL09_Module_AttTUBE_Brides.Att09.BouClasse.ClasBou = cmb_val(cmbBouCls)
        ' Reading the values also saves settings: the bolt file name and bolt class, joined by one
        ' space, are written to the program configuration under the key "BOU".
        WCfgStr(nprg, "BOU", BL09_Module_AttTUBE_Brides.Att09.BouFic & " " & BL09_Module_AttTUBE_Brides.Att09.BouClasse.ClasBou, False)

        BL09_Module_AttTUBE_Brides.Att09.BouDia.diabou = cmb_val(cmbBouDia)
        Recu_DIMdef(txtBouJeu, BL09_Module_AttTUBE_Brides.Att09.BouJeu, False, False)
        BL09_Module_AttTUBE_Brides.Att09.BOU_e1_ini = Get_DIM(txtBRIDE_E1.Text, False, False)
        BL09_Module_AttTUBE_Brides.Att09.BRD_e_ini = Get_DIM(txtEPL.Text, False, False)
        BL09_Module_AttTUBE_Brides.Att09.BRD_numat_ini = CmbMat_numat(cmbBrdMat)
        ' The position is stored as a list index, which is -1 when nothing is selected in the
        ' combo.
        BL09_Module_AttTUBE_Brides.Att09.BrdR_Bou_PosIni = cmbBrdR_Bou_Pos.SelectedIndex
        BL09_Module_AttTUBE_Brides.Att09.BrdR_Bou_NbIni = txtBrdR_NBBOU.Value
        BL09_Module_AttTUBE_Brides.Att09.BrdR_B_ini = Get_DIM(txtBrdR_B.Text, False, False)
        BL09_Module_AttTUBE_Brides.Att09.BrdR_H_ini = Get_DIM(txtBrdR_H.Text, False, False)
        BL09_Module_AttTUBE_Brides.Att09.BrdR_Bou_dist_ini = Get_DIM(txtBrdR_Bou_dist.Text, True, False)
        BL09_Module_AttTUBE_Brides.Att09.BrdC_NbBou_Pair = (chkBrdC_NBBOU_PAIR.CheckState = System.Windows.Forms.CheckState.Checked)
        BL09_Module_AttTUBE_Brides.Att09.BrdC_Bou_NbIni = txtBrdC_NBBOU.Value
        BL09_Module_AttTUBE_Brides.Att09.BrdC_Dia_ini = Get_DIM(txtBrdC_DIA.Text, False, False)
        BL09_Module_AttTUBE_Brides.Att09.WLD_a_ini = Get_DIM(txtAsoud.Text, True, False)
        BL09_Module_AttTUBE_Brides.Att09.WLD_numat_ini = CmbMat_numat(cmbQsoud)
        BL09_Module_AttTUBE_Brides.Att09.BrdR_EpLimit = (chkBrdR_EpLimites.CheckState = System.Windows.Forms.CheckState.Checked)

        Return True
    End Function

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' The flag for attachment index 9 is set before chkAutoVerif_Click runs, so that handler
        ' sees the new value. The ON handler below follows the same order.
        OptAffAtt(9).AutoVerif = False
        chkAutoVerif_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(9).AutoVerif = True
        chkAutoVerif_Click()
    End Sub

    Private Sub imgCOLORS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOLORS.Click
        Cfg_Couleurs.ShowDialog()
    End Sub

	Private Sub imgDISP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgDISP.MouseDown
		' MouseButtons values are multiples of &H100000, so integer division maps Left (&H100000)
		' to 1, Right (&H200000) to 2 and Middle (&H400000) to 4. MouseDown fires before Click,
		' which lets the Click handlers read this value.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

    Private Sub imgDISP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgDISP.Click
        xcmd(cmd_icoPROPDISP)
    End Sub

    Private Sub imgpSEC_Moins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_Moins.Click
        Dim stCMD As String = ""
        ' The right button sends POUSEC_PREM and the left button sends POUSEC_PREC. Any other
        ' recorded button leaves stCMD empty, so the bare command "POUSEC_" is sent.
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                stCMD = "PREM"
            Case e_MouseButton.LEFT
                stCMD = "PREC"
        End Select
        xcmd("POUSEC_" & stCMD)
    End Sub

    Private Sub imgPSEC_Moins_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_Moins.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgpSEC_PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPSEC_PLUS.Click
        Dim stCMD As String = ""
        ' Same scheme as the minus arrow: the right button sends POUSEC_DERN, the left sends
        ' POUSEC_SUIV, and any other button sends "POUSEC_".
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                stCMD = "DERN"
            Case e_MouseButton.LEFT
                stCMD = "SUIV"
        End Select
        xcmd("POUSEC_" & stCMD)
    End Sub

    Private Sub imgPSEC_PLUS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgPSEC_PLUS.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub BL09_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Layout and the last active tab are saved before Dispose, while the controls still exist.
        ' iniSS is then cleared.
        SetupFormSave(Me, nprg)
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(e_JType.TubeBride, "att09_saisie")
    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub

    Private Sub imgEFFORTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFFORTS.Click
        xcmd("EFFORTS")
    End Sub

    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        xcmd(cmd_icoPROPNOTE)
    End Sub

	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd(cmd_icoPROPQUIT)
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd(cmd_icoPROPSAVE)
    End Sub

	Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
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

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        ' OuvreOnglet is set before the modal dialog opens. Ini_lblOptEd runs only after the
        ' dialog closes, so it refreshes this label from whatever options were chosen.
        OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        Ini_lblOptEd(Me, True)
    End Sub

    Private Sub lblPOUSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPOUSEC.Click
        ' A click on the label is passed to the button handler with new empty event args, so both
        ' controls behave the same.
        cmdPouSEC_Click(cmdPOUsec, New System.EventArgs())
    End Sub

    Public Sub VerifAuto()
        ' Exits while the form is loading (iniLoadForm) or when automatic checking for attachment
        ' 9 is off. Handlers that have no IsInitializing guard of their own rely on this check.
        If iniLoadForm Or Not OptAffAtt(9).AutoVerif Then Exit Sub
        'S'il y a une erreur lors du calcul de la section , ->PAS DE CALCUL
        If Not LireValeurs() Then Exit Sub

        BL09_Module_AttTUBE_Brides.BL09_calcul()    'lancement des calculs
        BL_GRAPH.redess()   'Lancement du tracé
    End Sub

    Private Sub txtBouJeu_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBouJeu.TextChanged
        ' TextChanged also fires when code sets the text, so this guard keeps form setup from
        ' starting calculations. The next two handlers use the same guard.
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBrdC_DIA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBrdC_DIA.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtBrdR_B_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBrdR_B.TextChanged
        If IsInitializing Then Exit Sub
        VerifAuto()
    End Sub

    Private Sub txtRepChapitr2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitr2.Leave

        ' The Leave handlers recompute when focus leaves a title or chapter field, not on every
        ' keystroke.
        VerifAuto()
    End Sub

    Private Sub txtRepChapitre_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRepChapitre.Leave
        VerifAuto()
    End Sub

    Private Sub txtTitre_Etude_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Etude.Leave
        VerifAuto()
    End Sub

    Private Sub txtTitre_Structure_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitre_Structure.Leave
        VerifAuto()
    End Sub
    Private Sub txtBrdR_NBBOU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrdR_NBBOU.ValueChanged
        ' A change in a bolt count recomputes at once. There is no IsInitializing guard here, so
        ' during loading only the iniLoadForm check in VerifAuto applies.
        VerifAuto()
    End Sub
    Private Sub txtBrdC_NBBOU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrdC_NBBOU.ValueChanged
        VerifAuto()
    End Sub
End Class
