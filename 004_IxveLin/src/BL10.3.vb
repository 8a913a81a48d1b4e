' Handles the events of a form that edits a tube-and-gusset joint with one to three diagonals,
' each diagonal shown on its own tab. Most control-change handlers return early while
' IsInitializing is set, and otherwise call VerifAuto. On load the form builds its toolbar and
' fills its combo lists with iniLoadForm set. It then copies the att10 record into the controls
' through affi_val, which calls aff_nudiag_j_gosub once per diagonal tab. Code that sets many
' controls at once saves COMMUN.iniLoadForm, forces it True and then restores it, so anything
' reading that flag during those updates treats them as loading.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL10
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shown only while the post-treatment combo is on index 1. Its initial state comes from
	''' A10_Elev_PGOU_ini in the form's Load handler.
	''' </summary>
	Public WithEvents chk_PGOU_ini As System.Windows.Forms.CheckBox
	
	Private Sub cmb_PGOU_PostTrait_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_PGOU_PostTrait.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
		Dim Lst_Visible As Boolean
		' Index 1 is "Suppression Bords", the second item added in the Load handler. Only that
		' treatment needs the edge list and the checkbox. Visibility is set after VerifAuto, so
		' the calculation runs whatever the index.
		Lst_Visible = cmb_PGOU_PostTrait.SelectedIndex = 1
		txt_PGOU_SupprBord_Lst.Visible = Lst_Visible
		chk_PGOU_ini.Visible = Lst_Visible
		
	End Sub
	
	Private Sub txt_PGOU_SupprBord_Lst_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_PGOU_SupprBord_Lst.TextChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chk_FiletageNoCis_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_FiletageNoCis.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chk_NoVerif_EpChp_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_NoVerif_EpChp.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chk_PGOU_NoPince_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_PGOU_NoPince.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chk_SBAR_NoVerif_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_SBAR_NoVerif.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chkD_TOURNE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkD_TOURNE.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		Dim Index As Short = chkD_TOURNE.GetIndex(eventSender)
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chkP_tourne_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkP_tourne.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmb_PWELD_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_PWELD_mat.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmbClasseBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbClasseBou.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmbD_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbD_MAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		Dim Index As Short = cmbD_MAT.GetIndex(eventSender)
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub chk_DeformationGenante_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_DeformationGenante.CheckStateChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmbFicBLS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFicBLS.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		' A combo change made while the form is loading values, or selecting the first entry,
		' loads nothing.
		If COMMUN.iniLoadForm Then Exit Sub
		If cmbFicBLS.SelectedIndex = 0 Then Exit Sub
		
		Dim nomFichier As String
		' The name is the standard folder, then the item text, then ".BLS", then the number 10
		' formatted as "00". For example, item "A1" gives dSTANDARD & "A1.BLS10".
		nomFichier = COMMUN.dSTANDARD & cmbFicBLS.Items.Item(cmbFicBLS.SelectedIndex).ToString & ".BLS" & VB6.Format(CShort(10), "00")
		'Application des caractéristiques avec copie
		
		'Attachage de la barre
		LireValeurs()
		' LireValeurs runs first, then the standard file is loaded through BL10_Load. affi_val
		' then shows the values that result.
		BL10_Module_AttTUBE_Gousset.BL10_Load(nomFichier, True, False, True)
		
		' The previous flag value is restored rather than set to False. A change made while the
		' form was already loading therefore leaves it loading.
		Dim A As Boolean
		A = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		affi_val()
		COMMUN.iniLoadForm = A
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmbMAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmbNbreDiag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNbreDiag.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		Dim NBRE_DIAG As Short
		Dim actifTAB As Boolean
		' SelectedIndex 0 to 2 maps to 1 to 3 diagonals. For example, index 1 gives 2 diagonals:
		' tab 3 and copy controls 1 are enabled, while tab 4 and copy controls 2 are disabled.
		' With no selection (-1) the count is 0, and both extra tabs are disabled.
		NBRE_DIAG = cmbNbreDiag.SelectedIndex + 1
		actifTAB = NBRE_DIAG > 1
		SSTab1.TabPages.Item(3).Enabled = actifTAB
		chk_CopieDiag1.Item(1).Visible = actifTAB
		cmdCopierToutDiag.Item(1).Visible = actifTAB
		actifTAB = NBRE_DIAG > 2
		SSTab1.TabPages.Item(4).Enabled = actifTAB
		chk_CopieDiag1.Item(2).Visible = actifTAB
		cmdCopierToutDiag.Item(2).Visible = actifTAB
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmbP_MAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbP_MAT.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmdCopierToutDiag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopierToutDiag.Click
		' Index is the diagonal tab that receives a copy of every bolt, gusset, clevis and weld
		' field of diagonal tab 0. Only buttons 1 and 2 are made visible by cmbNbreDiag.
		Dim Index As Short = cmdCopierToutDiag.GetIndex(eventSender)
		
		Dim A As Boolean
		
		A = COMMUN.iniLoadForm
		COMMUN.iniLoadForm = True
		' The target's "copy of diagonal 1" box is checked so the copied state is visible. Its
		' change event fires while iniLoadForm is True.
		chk_CopieDiag1.Item(Index).CheckState = System.Windows.Forms.CheckState.Checked
		cmbDiaBou.Item(Index).SelectedIndex = cmbDiaBou.Item(0).SelectedIndex
		cmbBOU_NX.Item(Index).SelectedIndex = cmbBOU_NX.Item(0).SelectedIndex
		cmbBOU_NY.Item(Index).SelectedIndex = cmbBOU_NY.Item(0).SelectedIndex
		txtBOU_DX.Item(Index).Text = txtBOU_DX.Item(0).Text
		txtBOU_DY.Item(Index).Text = txtBOU_DY.Item(0).Text
		txtBOU_P1.Item(Index).Text = txtBOU_P1.Item(0).Text
		txtBOU_P2.Item(Index).Text = txtBOU_P2.Item(0).Text
		txtGOU_E.Item(Index).Text = txtGOU_E.Item(0).Text
		txtGOU_H.Item(Index).Text = txtGOU_H.Item(0).Text
		txtGOU_B.Item(Index).Text = txtGOU_B.Item(0).Text
		txtJEU_POT.Item(Index).Text = txtJEU_POT.Item(0).Text
		txtGOU_COIN.Item(Index).Text = txtGOU_COIN.Item(0).Text
		cmbDGOU_MAT.Item(Index).SelectedIndex = cmbDGOU_MAT.Item(0).SelectedIndex
		cmbGOU_NB.Item(Index).SelectedIndex = cmbGOU_NB.Item(0).SelectedIndex
		cmbGOU_POS.Item(Index).SelectedIndex = cmbGOU_POS.Item(0).SelectedIndex
		chkGOU_PEN.Item(Index).CheckState = chkGOU_PEN.Item(0).CheckState
		LNG_PEN.Item(Index).Text = LNG_PEN.Item(0).Text
		txtCHP_E.Item(Index).Text = txtCHP_E.Item(0).Text
		txtCHP_B.Item(Index).Text = txtCHP_B.Item(0).Text
		txtCHP_H.Item(Index).Text = txtCHP_H.Item(0).Text
		txtJEU_CHP.Item(Index).Text = txtJEU_CHP.Item(0).Text
		txtSoud_Gou_Chp.Item(Index).Text = txtSoud_Gou_Chp.Item(0).Text
		txtSoud_Chp_Tub.Item(Index).Text = txtSoud_Chp_Tub.Item(0).Text
		COMMUN.iniLoadForm = A
		'Appel du calcul automatique
		VerifAuto()
		
	End Sub
	
	Private Sub cmdD_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdD_SEC.Click
		Dim Index As Short = cmdD_SEC.GetIndex(eventSender)
		' LockML is computed once in the Load handler. When set, section choice buttons do
		' nothing.
		If LockML Then Exit Sub
		
		' The tab index is 0-based and the command is 1-based: button 0 sends "DIAG_SEC_1", and
		' button 2 sends "DIAG_SEC_3".
		xcmd("DIAG_SEC_" & CStr(Index + 1))
		
	End Sub
	
	Private Sub cmdP_SEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdP_SEC.Click
		If LockML Then Exit Sub
		
		xcmd("PRIM_SEC")
		
	End Sub
	
	Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
		
		xcmd("TAB_ATT")
		
	End Sub
	
	
	Private Sub BL10_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' iniSS makes the last-tab restore happen only on the first activation, not every time the
		' form regains focus.
		If iniSS Then Exit Sub
		
		SSTab_LastTab(Me, SSTab1, False, -1)
		SSTab_LastTab(Me, SSTabPRIM, False, -1)
		SSTab_LastTab(Me, SSDiag.Item(0), True, -1)
		SSTab_LastTab(Me, SSDiag.Item(1), True, -1)
		SSTab_LastTab(Me, SSDiag.Item(2), True, -1)
		iniSS = True
	End Sub
	
	Private Sub BL10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape 'Touche d'échappement
				xcmd("QUITTER")
			' 115 is the value of Keys.F4.
			Case 115 'F4
				xcmd("ATTACHE")
		End Select
		
	End Sub
	
	Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
		'Passage en Calcul semi-automatique (initial)
		OptAffAtt(10).AutoVerif = False
		' chkAutoVerif_Click applies the new mode and writes it to the configuration.
		chkAutoVerif_Click()
	End Sub
	Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
		'Passage en Calcul Automatique
		OptAffAtt(10).AutoVerif = True
		chkAutoVerif_Click()
	End Sub
	
	''' <summary>
	''' Runs VerifAuto only when auto mode is on and the form is not loading. It then swaps the
	''' toolbar images: in auto mode, Validate, Apply and the ON image hide and the OFF image shows,
	''' so the visible image always toggles the mode. The mode is saved through CShort, which stores
	''' True as -1 and False as 0.
	''' </summary>
	Private Sub chkAutoVerif_Click()
		Dim Index As Integer = 10
		'Si la case est cochée, on vérifie et on met jour les sorties imprimées
		If OptAffAtt(Index).AutoVerif And Not COMMUN.iniLoadForm Then
			
			VerifAuto()
			
		End If
		imgVALIDER.Visible = Not OptAffAtt(Index).AutoVerif
		imgAPPLIQUER.Visible = Not OptAffAtt(Index).AutoVerif
		imgAUTOCALCUL_ON.Visible = Not OptAffAtt(Index).AutoVerif
		imgAUTOCALCUL_OFF.Visible = OptAffAtt(Index).AutoVerif
		
		'Mise à jour fichier.cfg
		wcfgInt(nprg, "AutoVerif", CShort(OptAffAtt(Index).AutoVerif))
		
		
	End Sub
	
	Private Sub BL10_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		SetupFormRead(Me, nprg)
		
		
		
		' The locked state combines BL_Lock_ValPTQ with a test on assUTI. Any nonzero result locks
		' the section buttons.
		LockML = (BL_Lock_ValPTQ And (assUTI > "")) <> 0
		
		Call barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
		
		Call barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
		Call barOutilsAjout(imgAPPLIQUER, ICO.imgAPPLIQUER, False, "")
		
		barOutilsAjout_AutoVerif(Me)
		
		Call barOutilsAjout(imgSAVE, ICO.imgSAUVE, True, "")
		Call barOutilsAjout(imgEFFORTS, ICO.imgEFFORTS, True, "")
		
		Call barOutilsAjout(imgNOTE, ICO.imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
		Call barOutilsAjout(imgTRACER, ICO.imgTRACER, False, "")
		Call barOutilsAjout(imgDISP, ICO.imgoption_aff, True, "")
		
		Call barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")
		
		Call ini_plus_moins(imgPSEC_PLUS, imgPSEC_Moins)
		Dim I As Short
		' Plus/minus buttons are set for diagonal section controls 0 to 2.
		For I = 1 To 3
			Call ini_plus_moins(imgDSEC_Plus.Item(I - 1), imgDSEC_Moins.Item(I - 1))
		Next I
		
		Call ini_icoPROP(Me, e_JType.TubeGusset, True, False)
		
		' Lists are filled while iniLoadForm is True. It is cleared before chkAutoVerif_Click, so
		' the first automatic calculation can run once all values are shown.
		iniLoadForm = True
		
		Call inicmbClaBou(cmbClasseBou, 0)
		For I = 1 To 3
			' Items "1", "2" and "3" match the SelectedIndex + 1 mapping in
			' cmbNbreDiag_SelectedIndexChanged.
			cmbNbreDiag.Items.Add(CStr(I))
		Next I
		
		Call LockMLvalues()
		
		'Type de traitement du profilé
		Call Cmb_AddLstItem(cmb_PGOU_PostTrait, "simple", "Suppression Bords", "Rectangulaire", "", "")
		'Case à cocher par défaut
		Call iniCHK(chk_PGOU_ini, A10_Elev_PGOU_ini)
		
		
		
		Call affi_val()
		iniLoadForm = False
		
		' Applies the stored AutoVerif mode to the toolbar and runs the first calculation if auto
		' mode is on.
		chkAutoVerif_Click()
		
	End Sub
	
	
	
	''' <summary>
	''' Copies att10 into the controls and into prim_sec and diag_sec. Boolean fields become check
	''' states through Abs(CInt(x)): True gives Abs(-1) = 1 (Checked), and False gives 0. It also
	''' writes back to att10 in two places: a zero weld material and a diagonal count above 3.
	''' </summary>
	Sub affi_val()
		
		chk_FiletageNoCis.CheckState = System.Math.Abs(CInt(att10.FiletageNoCis))
		prim_sec = att10.sec_ini
		cmdP_SEC.Text = LibelléSection(prim_sec, True, 1, 1000, False, -1)
		
		Call CmbMat_InitTyp(cmbMAT, att10.PGOU_numat_ini, _
		                    e_MaterialType.steel, "=Principal", 0, "", 0)
		
		Call iniIndexCmbVal(cmbClasseBou, att10.BouClasse.ClasBou, -1)
		
		txtGOU_POT_EP.Text = valDIM(att10.GOU_e, False, False)
		txtPGOU_dx_avant.Text = valDIM(att10.PGOU_dx_avant, False, False)
		txtPGOU_dx_arriere.Text = valDIM(att10.PGOU_dx_arriere, False, False)
		
		cmb_PGOU_PostTrait.SelectedIndex = att10.PGOU_PostTrait
		txt_PGOU_SupprBord_Lst.Text = Bit2Lst(att10.PGOU_PostTrait_LstBord)
		
		' A zero weld material number is replaced in the record itself, not just on screen.
		If att10.PWLD.matnu = 0 Then att10.PWLD.matnu = S235.nu
		
		Call CmbMat_InitTyp(cmb_PWELD_mat, att10.PWLD.matnu, e_MaterialType.steel, "", 0, "", 0)
		txt_PWELD_a.Text = valDIM(att10.PWLD.a_ini, True, False)
		
		Call CmbMat_InitTyp(cmbQsoud, att10.WLD_numat, e_MaterialType.steel, "", 0, "", 0)
		
		chkP_tourne.CheckState = System.Math.Abs(CInt(att10.prim_tourne))
		chk_SBAR_NoVerif.CheckState = System.Math.Abs(CInt(att10.SBAR_NoVerif))
		chk_PGOU_NoPince.CheckState = System.Math.Abs(CInt(att10.PGOU_NoVerifPince))
		chk_NoVerif_EpChp.CheckState = System.Math.Abs(CInt(att10.NoVerif_EpChp))
		
		Dim NUDIAG As Short
		' Only three diagonal tabs exist, so a larger stored count is clamped in att10.
		If att10.nbre_diag > 3 Then att10.nbre_diag = 3
		' Each stored diagonal NUDIAG fills tab NUDIAG - 1 and records its section in diag_sec.
		For NUDIAG = 1 To att10.nbre_diag
			diag_sec(NUDIAG) = att10.diag(NUDIAG).sec_ini
			Call aff_nudiag_j_gosub((NUDIAG - 1), NUDIAG)
		Next NUDIAG
		' Unused section slots inherit the last real diagonal's section. With nbre_diag = 1,
		' diag_sec(2) and diag_sec(3) both take diag(1).sec_ini.
		If att10.nbre_diag > 0 Then
			For NUDIAG = att10.nbre_diag + 1 To 3
				diag_sec(NUDIAG) = att10.diag(att10.nbre_diag).sec_ini
			Next NUDIAG
		End If
		' Tabs beyond the stored count are filled from diagonal 1. With nbre_diag = 1, tabs 1 and
		' 2 show diagonal 1. With nbre_diag = 0, all three tabs do. With nbre_diag = 3, this loop
		' does not run.
		For NUDIAG = att10.nbre_diag To 2
			Call aff_nudiag_j_gosub(NUDIAG, 1)
		Next NUDIAG
		
		For NUDIAG = 2 To 3
			' Copy boxes 1 and 2 belong to diagonals 2 and 3; diagonal 1 has no copy box.
			chk_CopieDiag1.Item(NUDIAG - 1).CheckState = System.Math.Abs(CInt(att10.diag(NUDIAG).CopieDiag1))
		Next NUDIAG
		
		OnChgPSec()
	End Sub
	
	''' <summary>
	''' j is the 0-based tab index and nudiag the 1-based record in att10.diag; they differ when
	''' unused tabs are filled from diagonal 1. The section button text comes from diag_sec(nudiag),
	''' and OnChgDSec is called with nudiag before the gusset fields are shown. Neither argument is
	''' changed here, although both are passed ByRef.
	''' </summary>
	Private Sub aff_nudiag_j_gosub(ByRef j As Short, ByRef nudiag As Short)
		
		
		Dim I As Integer
		I = nudiag
		
		Call BL_CmbMat_Init(cmbD_MAT.Item(j), att10.diag(I).numat, "")
		
		chkD_TOURNE.Item(j).CheckState = System.Math.Abs(CInt(att10.diag(I).tourne))
		
		txtDIAG_ANGLE.Item(j).Text = valROT(Math2d.D2R(att10.diag(I).angle))
		cmdD_SEC.Item(j).Text = LibelléSection(diag_sec(nudiag), True, 1, 1000, False, -1)
		
		OnChgDSec(nudiag)
		
		' All remaining fields come from the diagonal's gusset/clevis record.
		With att10.diag(nudiag).gchp
			txtPGOU_Débord.Item(j).Text = valDIM(.debord, False, False)
			
			
			Call inicmbDiaBou(cmbDiaBou.Item(j), False, "")
			Call iniIndexCmbVal(cmbDiaBou.Item(j), .BouDiaIni, -1)
			
			Call iniCmbPlageNum(cmbBOU_NX.Item(j), 1, 3, .Bou_NX, "", False)
			txtBOU_DX.Item(j).Text = valDIM(.Bou_dx_ini, True, False)
			
			Call iniCmbPlageNum(cmbBOU_NY.Item(j), 1, 2, .Bou_NY, "", False)
			txtBOU_DY.Item(j).Text = valDIM(.Bou_dy_ini, True, False)
			
			txtBOU_P1.Item(j).Text = valDIM(.Bou_Pince1_ini, True, False)
			txtBOU_P2.Item(j).Text = valDIM(.Bou_Pince2_ini, True, False)
			
			txtGOU_B.Item(j).Text = valDIM(.Gou_B_ini, False, False)
			txtGOU_H.Item(j).Text = valDIM(.Gou_H_ini, False, False)
			txtGOU_E.Item(j).Text = valDIM(.Gou_E_ini, False, False)
			
			Call iniCmbPlageNum(cmbGOU_NB.Item(j), 1, 2, .Gou_Nb, "", False)
			Call CmbLoadList(cmbGOU_POS.Item(j), -157, .Gou_Pos)
			txtGOU_COIN.Item(j).Text = valDIM(.Gou_Coin, False, False)
			
			txtCHP_B.Item(j).Text = valDIM(.Chp_B_ini, False, False)
			txtCHP_H.Item(j).Text = valDIM(.Chp_H_ini, False, False)
			txtCHP_E.Item(j).Text = valDIM(.Chp_E_ini, False, False)
			txtSoud_Gou_Chp.Item(j).Text = valDIM(.Gou_Asoud_ini, True, False)
			txtSoud_Chp_Tub.Item(j).Text = valDIM(.Chp_Asoud_ini, True, False)
			txtJEU_POT.Item(j).Text = valDIM(.jeu_prim, False, False)
			txtJEU_CHP.Item(j).Text = valDIM(.Jeu_Chape, False, False)
			
			Call CmbMat_InitTyp(cmbDGOU_MAT.Item(j), .GOU_numat, _
			                    e_MaterialType.steel, "=Diag", 0, "", 0)
			chkGOU_PEN.Item(j).CheckState = System.Math.Abs(CInt(.Gou_Pen))
			LNG_PEN.Item(j).Text = valDIM(.Pen_L_ini, True, False)
		End With
		' Called once chkGOU_PEN and LNG_PEN for tab j are filled, so it sees their loaded values.
		Call GOU_PEN_Click(j)
		
	End Sub
End Class
