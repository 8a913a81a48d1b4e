' Handles checkboxes on a display options form. Checkbox states are copied into module-level flags
' and saved as config strings, and whole groups of boxes can be toggled at once. After a change,
' ValideAuto revalidates and redraws, but only when AutoAff for slot 7 is set and iniLoadForm is
' False. Handlers set iniLoadForm or clear AutoAff while they change boxes, then restore the saved
' value and call ValideAuto once.
Option Strict Off
Option Explicit On

Partial Friend Class BL07_OptAff
	Inherits System.Windows.Forms.Form

	Private Const nprg As String = "ML_ATT07"

	Public Sub BL07_Recup_Divers()
        BL07_Module_EncPouPou.BL07_NotasBOU_D_MzSup = chk_NotasBOU_D_MzSup.CheckState = System.Windows.Forms.CheckState.Checked
        BL07_Module_EncPouPou.BL07_NotasBOU_D_Mzinf = chk_NotasBOU_D_MzInf.CheckState = System.Windows.Forms.CheckState.Checked
        BL07_Module_EncPouPou.BL07_NotasBOU_D_nx = chk_NotasBOU_D_Nx.CheckState = System.Windows.Forms.CheckState.Checked
        ' CStr of a Boolean gives "True" or "False", so the saved value looks like "True False
        ' True" in the order MzSup, Mzinf, nx.
        COMMUN.WCfgStr(nprg, "OptAff_Nota.D_BOU", CStr(BL07_Module_EncPouPou.BL07_NotasBOU_D_MzSup) & " " & CStr(BL07_Module_EncPouPou.BL07_NotasBOU_D_Mzinf) & " " & CStr(BL07_Module_EncPouPou.BL07_NotasBOU_D_nx), False)


        BL07_Module_EncPouPou.BL07_NotasBOU_G_MzSup = chk_NotasBOU_G_MzSup.CheckState = System.Windows.Forms.CheckState.Checked
        BL07_Module_EncPouPou.BL07_NotasBOU_G_Mzinf = chk_NotasBOU_G_MzInf.CheckState = System.Windows.Forms.CheckState.Checked
        BL07_Module_EncPouPou.BL07_NotasBOU_G_nx = chk_NotasBOU_G_Nx.CheckState = System.Windows.Forms.CheckState.Checked
        COMMUN.WCfgStr(nprg, "OptAff_Nota.G_BOU", CStr(BL07_Module_EncPouPou.BL07_NotasBOU_G_MzSup) & " " & CStr(BL07_Module_EncPouPou.BL07_NotasBOU_G_Mzinf) & " " & CStr(BL07_Module_EncPouPou.BL07_NotasBOU_G_nx), False)
	End Sub


	Private Sub chkTOUT(ByRef va As Short)
		Dim b_iniLoadForm As Boolean = COMMUN.iniLoadForm
		' ValideAuto exits while this is True, so a call reached during the changes does nothing;
		' the saved value is restored before the single final call.
		COMMUN.iniLoadForm = True


        Check_All(Me, va)
        ' This box gets the opposite of va: va = 1 gives 0.
        chk_NoErrPouG.CheckState = 1 - va

        COMMUN.iniLoadForm = b_iniLoadForm
        ValideAuto()
	End Sub
	Public Sub ValideAuto()
		' Or evaluates both operands.
		If COMMUN.iniLoadForm Or Not (CMN_PTQ_ATT.OptAffAtt(7).AutoAff) Then Exit Sub
        valide()
        BL_GRAPH.redess()

	End Sub
    
   Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        CMN_PTQ_ATT.OptAffAtt(7).AutoAff = False
        chkAutoValide_Click()
    End Sub

    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        CMN_PTQ_ATT.OptAffAtt(7).AutoAff = True
        chkAutoValide_Click()
    End Sub

    Private Sub lblPlaCot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblPlaCot.Click
        Dim cpb As Short
        Dim i As Integer
        Dim AutoAff As Short
        i = 7
        AutoAff = CMN_PTQ_ATT.OptAffAtt(i).AutoAff
        CMN_PTQ_ATT.OptAffAtt(i).AutoAff = 0
        ' The product is 1 only when both boxes are checked. Both checked: 1 - 1 = 0 clears both.
        ' Otherwise cpb = 1 checks both.
        cpb = 1 - chk_Pla_DebordSup_Cot.CheckState * chk_Pla_DebordInf_Cot.CheckState
        chk_Pla_DebordSup_Cot.CheckState = CInt(cpb)
        chk_Pla_DebordInf_Cot.CheckState = CInt(cpb)
        CMN_PTQ_ATT.OptAffAtt(i).AutoAff = AutoAff
        ValideAuto()
    End Sub

    Private Sub lblALL_frm_Elev_Masquer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblALL_frm_Elev_Masquer.Click
        Dim iniLoadForm As Boolean = COMMUN.iniLoadForm
        Dim cpb As Short
        COMMUN.iniLoadForm = True
        ' This applies the same toggle to six boxes: it clears all six only when every one is
        ' checked, and otherwise checks all six.
        cpb = 1 - chkElev_mskPOUg.CheckState * chkElev_mskPOUd.CheckState * chkElev_mskPLAg.CheckState * chkElev_mskPLAd.CheckState * chkElev_mskWLDg.CheckState * chkElev_mskWLDd.CheckState
        chkElev_mskPOUg.CheckState = cpb
        chkElev_mskPOUd.CheckState = cpb
        chkElev_mskPLAg.CheckState = cpb
        chkElev_mskPLAd.CheckState = cpb
        chkElev_mskWLDg.CheckState = cpb
        chkElev_mskWLDd.CheckState = cpb
        COMMUN.iniLoadForm = iniLoadForm
        ValideAuto()
    End Sub

End Class
