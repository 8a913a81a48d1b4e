' Moves the elevation display options for the tube-gusset joint, kept in slot 10 of
' CMN_PTQ_ATT.OptAffAtt and in the A10_ fields, between those settings and this form's check boxes
' and combo boxes. BL10_Affi fills the controls with COMMUN.iniLoadForm forced True, so ValideAuto
' does nothing while values are being set, and then restores the flag. valide reads the controls
' back, writes several values to configuration through COMMUN, and leaves the shared options to
' BL_GRAPH. Handlers that reset dimension combos follow the same pattern: suppress, reset,
' restore, then call ValideAuto, which validates and redraws only when not loading and AutoAff is
' on.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL10_OptAff
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Index 10 is the OptAffAtt slot every method here uses for this form.
	''' </summary>
	Sub BL10_Affi_Elev()
        Dim i As Integer
		i = 10
		' CInt of a Boolean gives -1 for True and 0 for False, so Abs maps True to 1 (Checked) and
		' False to 0 (Unchecked).
		chkElev_AffSec_P.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_AffSec_P))
		chkElev_AffSec_S.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_AffSec_S))
		chkElev_mskPLA_P.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_P))
		chkElev_mskPLA_S.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_S))
		chkElev_MskTX_S.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_MskTX_S))
		chkElev_MskTX_P.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_MskTX_P))
		chkElev_NuDiag.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_nudiag))
		chkElev_WELD_P.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_WldP))
		chkElev_WELD_S.CheckState = System.Math.Abs(CInt(CMN_PTQ_ATT.OptAffAtt(i).Elev_WldS))
        chk_PGOU_ini.CheckState = System.Math.Abs(CInt(A10_Elev_PGOU_ini))
        ' Display of the A10_ElevPGOU settings is handed to BL_GRAPH for the tube-gusset joint
        ' type, between the gusset and bolt groups.
        BL_GRAPH.ElevGOU_affi(Me, COMMUN.e_JType.TubeGusset, A10_ElevPGOU)
		chkElevSBou_Axes.CheckState = System.Math.Abs(CInt(A10_Elev_SBOU_axe))
		chkElevSBou_Trous.CheckState = System.Math.Abs(CInt(A10_Elev_SBOU_trou))
		chkELEV_SBOU_cotX.CheckState = System.Math.Abs(CInt(A10_Elev_SBOU_cotX))
		chkELEV_SGOU_cotX.CheckState = System.Math.Abs(CInt(A10_Elev_SGOU_cotX))
		chkELEV_SBOU_cotY.CheckState = System.Math.Abs(CInt(A10_Elev_SBOU_cotY))
		chkELEV_SGOU_cotY.CheckState = System.Math.Abs(CInt(A10_Elev_SGOU_cotY))
	End Sub
    Sub BL10_Affi()
        Dim SaveiniLoadForm As Boolean
        ' The caller's flag is saved rather than reset to False, so a call made while already
        ' loading stays in loading mode afterwards.
        SaveiniLoadForm = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        BL10_Affi_Elev()
        BL_GRAPH.OptAffAtt_Affi(Me, COMMUN.e_JType.TubeGusset)
        COMMUN.iniLoadForm = SaveiniLoadForm
    End Sub
    Sub BL10_Recup_Elev()
        Dim i As Integer
        i = 10
        ' The comparison yields a Boolean, so an Indeterminate box is stored as False.
        CMN_PTQ_ATT.OptAffAtt(i).Elev_AffSec_P = chkElev_AffSec_P.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_AffSec_S = chkElev_AffSec_S.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_P = chkElev_mskPLA_P.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_mskPLA_S = chkElev_mskPLA_S.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_MskTX_P = chkElev_MskTX_P.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_MskTX_S = chkElev_MskTX_S.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_nudiag = chkElev_NuDiag.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_WldP = chkElev_WELD_P.CheckState = System.Windows.Forms.CheckState.Checked
        CMN_PTQ_ATT.OptAffAtt(i).Elev_WldS = chkElev_WELD_S.CheckState = System.Windows.Forms.CheckState.Checked

        A10_txt_PWLD = cmbTXT_PWLD.Text
        ' The combo text is persisted immediately under ELEV.TXT_WLD, not only held in
        ' A10_txt_PWLD.
        COMMUN.WCfgStr(nprg, "ELEV.TXT_WLD", A10_txt_PWLD, False)

        A10_Elev_PGOU_ini = chk_PGOU_ini.CheckState = System.Windows.Forms.CheckState.Checked
        ' CShort of True is -1, so this key is stored as -1 or 0.
        COMMUN.wcfgInt(nprg, "PGOU.INI", CShort(A10_Elev_PGOU_ini))
        BL_GRAPH.ElevGOU_recu(Me, COMMUN.e_JType.TubeGusset, A10_ElevPGOU)
        A10_Elev_SBOU_axe = chkElevSBou_Axes.CheckState = System.Windows.Forms.CheckState.Checked
        A10_Elev_SBOU_trou = chkElevSBou_Trous.CheckState = System.Windows.Forms.CheckState.Checked
        ' Concatenating Booleans writes their text, so this value reads as two words such as "True
        ' False", axes first, then holes.
        COMMUN.WCfgStr(nprg, "ELEV.SBOU", A10_Elev_SBOU_axe & " " & A10_Elev_SBOU_trou, False)
        A10_Elev_SBOU_cotX = chkELEV_SBOU_cotX.CheckState = System.Windows.Forms.CheckState.Checked
        A10_Elev_SGOU_cotX = chkELEV_SGOU_cotX.CheckState = System.Windows.Forms.CheckState.Checked
        A10_Elev_SBOU_cotY = chkELEV_SBOU_cotY.CheckState = System.Windows.Forms.CheckState.Checked
        A10_Elev_SGOU_cotY = chkELEV_SGOU_cotY.CheckState = System.Windows.Forms.CheckState.Checked
        ' Four words in the fixed order bolt X, gusset X, bolt Y, gusset Y; readers must split in
        ' the same order.
        COMMUN.WCfgStr(nprg, "ELEV.SCOT", A10_Elev_SBOU_cotX & " " & A10_Elev_SGOU_cotX & " " & A10_Elev_SBOU_cotY & " " & A10_Elev_SGOU_cotY, False)

    End Sub
	''' <summary>
	''' Form-specific values are gathered before BL_GRAPH collects the shared options for the
	''' tube-gusset type.
	''' </summary>
	Sub valide()
        BL10_Recup_Elev()
        BL_GRAPH.OptAffAtt_Recup(Me, COMMUN.e_JType.TubeGusset)
	End Sub
	
    ''' <summary>
    ''' A zero value resets both bolt and gusset dimension combos; any other value skips the reset
    ''' but still re-validates.
    ''' </summary>
    Private Sub chkTOUT(ByRef valeur As Short)
        Dim Saveini As Boolean
        Saveini = COMMUN.iniLoadForm

        COMMUN.iniLoadForm = True
        If valeur = 0 Then
            Annuler_Elev_PCotaBOU()
            Annuler_Elev_PCotaGOU()
        End If
        COMMUN.iniLoadForm = Saveini
        ValideAuto()
    End Sub
    Sub ValideAuto()
        ' Both conditions block validation: during loading, or when automatic display is off for
        ' slot 10.
        If COMMUN.iniLoadForm Or Not CMN_PTQ_ATT.OptAffAtt(10).AutoAff Then Exit Sub
        valide()
        BL_GRAPH.redess()
    End Sub
    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' The flag is changed before chkAutoValide_Click runs, so that routine sees the new state.
        CMN_PTQ_ATT.OptAffAtt(10).AutoAff = False
        chkAutoValide_Click()
    End Sub
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        CMN_PTQ_ATT.OptAffAtt(10).AutoAff = True
        chkAutoValide_Click()
    End Sub
    Private Sub lblElev_PCotaBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_PCotaBOU.Click
        Dim Saveini As Boolean
        Saveini = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True

        Annuler_Elev_PCotaBOU()
        COMMUN.iniLoadForm = Saveini
        ValideAuto()
    End Sub
    Private Sub lblElev_PCotaGOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_PCotaGOU.Click
        Dim Saveini As Boolean
        Saveini = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True

        Annuler_Elev_PCotaGOU()

        COMMUN.iniLoadForm = Saveini
        ValideAuto()
    End Sub
    Sub Annuler_Elev_PCotaBOU()

        ' Index 3 is applied to every reset combo here and in Annuler_Elev_PCotaGOU; each combo
        ' needs at least four items or setting SelectedIndex throws.
        cmbELEV_PBOU_cotX.SelectedIndex = (3)
        cmbELEV_PBOU_cotY.SelectedIndex = (3)

    End Sub
    Sub Annuler_Elev_PCotaGOU()

        cmbELEV_PGOU_CotX_Maxi.SelectedIndex = (3)
        cmbELEV_PGOU_CotY_Maxi.SelectedIndex = (3)
        cmbELEV_PGOU_CotX_Points.SelectedIndex = (3)
        cmbELEV_PGOU_CotY_Points.SelectedIndex = (3)
        cmbELEV_PGOU_CotAv.SelectedIndex = (3)
        cmbELEV_PGOU_CotAr.SelectedIndex = (3)

    End Sub
	
End Class
