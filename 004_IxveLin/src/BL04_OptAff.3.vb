' Display-options form code for the angle-gusset joint type, keeping checkboxes and combos in step
' with global option values. BL04_Affi copies the globals and the OptAffAtt(AngleGusset) record
' into the controls, and valide copies them back, saving several of them through wcfgInt and
' WCfgStr. Every routine that changes controls in code first sets iniLoadForm to True and then
' restores the saved value, so that change events stay quiet meanwhile. The routines then call
' ValideAuto, which applies and redraws only when no load is in progress and AutoAff is on.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL04_OptAff
    Inherits System.Windows.Forms.Form
	
	
	Sub BL04_Affi()
        Dim ibak As Boolean
		
		'désactivation des evenements
		ibak = iniLoadForm
		' The previous flag is saved and restored rather than reset to False, so a call made
		' inside another guarded block does not re-enable events too early.
		iniLoadForm = True
				
		iniCHK(chk_PGOU_ini, A04_Elev_PGOU_ini)
		
		iniCHK(chkBOU_Dist, A04_BOU_Dist)
		iniCHK(chkBAR_TxTrv, A04_Diag_TxTrv)
		iniCHK(chkBOU_lib, A04_BOU_Lib)
		
		With OptAffAtt(e_JType.AngleGusset)
			iniCHK(chkElev_AffSec_P, .Elev_AffSec_P)
			iniCHK(chkElev_AffSec_S, .Elev_AffSec_S)
			iniCHK(chkElev_mskPLA_P, .Elev_mskPLA_P)
			iniCHK(chkElev_mskPLA_S, .Elev_mskPLA_S)
			iniCHK(chkElev_NuDiag, .Elev_nudiag)
			iniCHK(chkElev_Soud, .Elev_WldP)
		End With
		' ElevGOU_affi fills the controls from A04_ElevPGOU, and ElevGOU_recu in valide reads them
		' back; the two calls must stay paired.
		ElevGOU_affi(Me, e_JType.AngleGusset, A04_ElevPGOU)
		
		cmbTXT_PWLD.Text = A04_txt_PWLD
		
		iniCHK(chkElevSBou_Axes, A04_Elev_SBOU_axe)
		iniCHK(chkElevSBou_Trous, A04_Elev_SBOU_trou)
		
		iniCHK(chkELEV_SBOU_cotX, A04_Elev_SBOU_cotX)
		iniCHK(chkELEV_SGOU_cotX, A04_Elev_SGOU_cotX)
		iniCHK(chkELEV_SBOU_cotY, A04_Elev_SBOU_cotY)
		iniCHK(chkELEV_SGOU_cotY, A04_Elev_SGOU_cotY)
		
		iniCHK(chk_ElevS_axeNE, A04_ElevS_axeNE)
		iniCHK(chk_ElevS_axeTQ, A04_ElevS_axeTq)
		
		iniCHK(chk_GOU_LinBloc, A04_GOU_LinBloc)
		
		' OptAffAtt_Affi is the display counterpart of OptAffAtt_Recup, which is called at the end
		' of valide.
		OptAffAtt_Affi(Me, e_JType.AngleGusset)

		'activation des evenements
		iniLoadForm = ibak
		
	End Sub
	Sub valide()
		
		With OptAffAtt(e_JType.AngleGusset)
			' Each option is True only for CheckState.Checked, so an Indeterminate box is stored
			' as False.
			.Elev_AffSec_P = chkElev_AffSec_P.CheckState = System.Windows.Forms.CheckState.Checked
			.Elev_AffSec_S = chkElev_AffSec_S.CheckState = System.Windows.Forms.CheckState.Checked
			.Elev_mskPLA_P = chkElev_mskPLA_P.CheckState = System.Windows.Forms.CheckState.Checked
			.Elev_mskPLA_S = chkElev_mskPLA_S.CheckState = System.Windows.Forms.CheckState.Checked
			.Elev_nudiag = chkElev_NuDiag.CheckState = System.Windows.Forms.CheckState.Checked
			.Elev_WldP = chkElev_Soud.CheckState = System.Windows.Forms.CheckState.Checked
		End With
		
		A04_Elev_PGOU_ini = chk_PGOU_ini.CheckState = System.Windows.Forms.CheckState.Checked
		wcfgInt(nprg, "PGOU.INI", A04_Elev_PGOU_ini)
		
		A04_BOU_Dist = chkBOU_Dist.CheckState = System.Windows.Forms.CheckState.Checked
		A04_Diag_TxTrv = chkBAR_TxTrv.CheckState = System.Windows.Forms.CheckState.Checked
		A04_BOU_Lib = chkBOU_lib.CheckState = System.Windows.Forms.CheckState.Checked
		' The three Booleans are concatenated as text, giving for example "True False True", and
		' saved under the single key OPT_OLD; any reader must split on spaces in this same order.
		WCfgStr(nprg, "OPT_OLD", A04_BOU_Dist & " " & A04_Diag_TxTrv & " " & A04_BOU_Lib, False)

		ElevGOU_recu(Me, e_JType.AngleGusset, A04_ElevPGOU)
		
		' The weld text is copied into the global but is not written to the configuration here.
		A04_txt_PWLD = cmbTXT_PWLD.Text
		
		A04_Elev_SBOU_axe = chkElevSBou_Axes.CheckState = System.Windows.Forms.CheckState.Checked
		A04_Elev_SBOU_trou = chkElevSBou_Trous.CheckState = System.Windows.Forms.CheckState.Checked
		WCfgStr(nprg, "ELEV.SBOU", A04_Elev_SBOU_axe & " " & A04_Elev_SBOU_trou, False)
		
		A04_Elev_SBOU_cotX = chkELEV_SBOU_cotX.CheckState = System.Windows.Forms.CheckState.Checked
		A04_Elev_SGOU_cotX = chkELEV_SGOU_cotX.CheckState = System.Windows.Forms.CheckState.Checked
		A04_Elev_SBOU_cotY = chkELEV_SBOU_cotY.CheckState = System.Windows.Forms.CheckState.Checked
		A04_Elev_SGOU_cotY = chkELEV_SGOU_cotY.CheckState = System.Windows.Forms.CheckState.Checked
		WCfgStr(nprg, "ELEV.SCOT", A04_Elev_SBOU_cotX & " " & A04_Elev_SGOU_cotX & " " & A04_Elev_SBOU_cotY & " " & A04_Elev_SGOU_cotY, False)
		
		A04_ElevS_axeNE = chk_ElevS_axeNE.CheckState = System.Windows.Forms.CheckState.Checked
		wcfgInt(nprg, "ELEV_S.AXE_NE", A04_ElevS_axeNE)
		A04_ElevS_axeTq = chk_ElevS_axeTQ.CheckState = System.Windows.Forms.CheckState.Checked
		wcfgInt(nprg, "ELEV_S.AXE_TQ", A04_ElevS_axeTq)
		
		A04_GOU_LinBloc = chk_GOU_LinBloc.CheckState = System.Windows.Forms.CheckState.Checked
		wcfgInt(nprg, "ELEVGOU_BLOC", A04_GOU_LinBloc)
		
		OptAffAtt_Recup(Me, e_JType.AngleGusset)
		
	End Sub
	''' <summary>
	''' valeur is used directly as a CheckState, so it is expected to be 0 or 1; the mask boxes get
	''' 1 - valeur, which means 1 checks every display box and unchecks both masks.
	''' </summary>
	Sub chkTOUT(ByRef valeur As Short)
        Dim ibak As Boolean
		
		'désactivation des evenements
		ibak = iniLoadForm
		iniLoadForm = True

		' With 0, the text combos are also blanked and the dimension combos are reset; with 1, the
		' primary bolt-axes box is checked in addition.
		If valeur = 0 Then
			cmbTXTGOU_COIN.Text = ""
			cmbTXTGOU_BORD.Text = ""
			cmbTXTGOU_BOU.Text = ""
			
			Annuler_Elev_PCotaBOU()
			Annuler_Elev_PCotaGOU()
		Else
			chkElevPBou_Axes.CheckState = System.Windows.Forms.CheckState.Checked
		End If
		chkElev_mskPLA_P.CheckState = 1 - valeur
		chkElev_mskPLA_S.CheckState = 1 - valeur
		chkElev_AffSec_P.CheckState = valeur
		chkElev_AffSec_S.CheckState = valeur
		chkElev_NuDiag.CheckState = valeur
		chkElevPBou_Trous.CheckState = valeur
		chkElev_Soud.CheckState = valeur
		
		chkBOU_Dist.CheckState = valeur
		chkBOU_lib.CheckState = valeur
		chkBAR_TxTrv.CheckState = valeur
		
		'activation des evenements
		iniLoadForm = ibak
		' This call comes after the flag is restored; otherwise ValideAuto would return at once
		' and the bulk change would not be applied.
		ValideAuto()
	End Sub
	
	
	Sub ValideAuto()
		
		'teste si la modif doit etre memorisée et affichée (True) sinon on sort
		If iniLoadForm Or Not OptAffAtt(e_JType.AngleGusset).AutoAff Then
			Exit Sub
		End If
		valide()
		redess()  'redessin de la figure
	End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        ' Only the flag is changed here; chkAutoValide_Click then handles the follow-up.
        OptAffAtt(e_JType.AngleGusset).AutoAff = False
        chkAutoValide_Click()
    End Sub
	
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        OptAffAtt(e_JType.AngleGusset).AutoAff = True
        chkAutoValide_Click()
    End Sub
	
    Private Sub lblElev_PCotaBOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_PCotaBOU.Click
        Dim iniLoadForm0 As Boolean

        'blocage des evenements
        iniLoadForm0 = iniLoadForm
        iniLoadForm = True

        ' Changing SelectedIndex raises change events; the guard makes handlers that test
        ' iniLoadForm wait until the one ValideAuto call below.
        Annuler_Elev_PCotaBOU()

        'deblocage des evenements
        iniLoadForm = iniLoadForm0

        ValideAuto()
    End Sub

    Private Sub lblElev_PCotaGOU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblElev_PCotaGOU.Click
        Dim iniLoadForm0 As Boolean

        'blocage des evenements
        iniLoadForm0 = iniLoadForm
        iniLoadForm = True

        Annuler_Elev_PCotaGOU()

        'deblocage des evenements
        iniLoadForm = iniLoadForm0

        ValideAuto()
    End Sub

    Public Sub Annuler_Elev_PCotaBOU()

        ' Both combos are reset to index 3; setting an index beyond a combo's item count raises
        ' ArgumentOutOfRangeException.
        cmbELEV_PBOU_cotX.SelectedIndex = 3
        cmbELEV_PBOU_cotY.SelectedIndex = 3

    End Sub

    Public Sub Annuler_Elev_PCotaGOU()

        cmbELEV_PGOU_CotX_Maxi.SelectedIndex = 3
        cmbELEV_PGOU_CotY_Maxi.SelectedIndex = 3
        cmbELEV_PGOU_CotX_Points.SelectedIndex = 3
        cmbELEV_PGOU_CotY_Points.SelectedIndex = 3
        cmbELEV_PGOU_CotAv.SelectedIndex = 3
        cmbELEV_PGOU_CotAr.SelectedIndex = 3

    End Sub

    Private Sub lblALL_frmELEV_aff_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblALL_frmELEV_aff.DoubleClick

        Dim iniLoadForm0 As Boolean
        Dim ival As Short

        'blocage des evenements
        iniLoadForm0 = iniLoadForm
        iniLoadForm = True

        ' Both checked gives 1 - 1*1 = 0, which unchecks both; if either is unchecked the product
        ' is 0, giving 1, which checks both. A double-click therefore toggles the pair as a unit.
        ival = 1 - chkElev_AffSec_P.CheckState * chkElev_AffSec_S.CheckState

        chkElev_AffSec_P.CheckState = ival
        chkElev_AffSec_S.CheckState = ival

        'deblocage des evenements
        iniLoadForm = iniLoadForm0

        ValideAuto()
    End Sub


    Private Sub lblALL_frmELEV_MSK_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblALL_frmELEV_MSK.DoubleClick
        Dim iniLoadForm0 As Boolean
        Dim ival As Short

        'blocage des evenements
        iniLoadForm0 = iniLoadForm
        iniLoadForm = True

        ' The same product toggle as the section pair is applied to the two mask boxes.
        ival = 1 - chkElev_mskPLA_P.CheckState * chkElev_mskPLA_S.CheckState

        chkElev_mskPLA_P.CheckState = ival
        chkElev_mskPLA_S.CheckState = ival

        'deblocage des evenements
        iniLoadForm = iniLoadForm0

        ValideAuto()
    End Sub

End Class
