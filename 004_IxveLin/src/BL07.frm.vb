' Runs the editing form for a beam-to-beam end connection. affi_val copies the stored data
' (a07_BAR, a07_VAL and several A07_ option values) into the controls, and affi_val_POU and
' affi_val_PLA fill each of the two beams and plates. Index 0 receives PouD and PLaD, and index 1
' receives PouG and PLaG. The change handlers keep the controls consistent: the second beam is
' enabled only when cmbPouG is at index 2, symmetry boxes hide the second-side frames, and a
' first-side choice is copied to the second side. Each handler returns at once while
' IsInitializing is set, and most call VerifAuto. End reinforcements pass through the shared
' RenBouExt object, which RenBouExt_affi writes to the controls at a given index and
' RenBouExt_recu reads back.
Partial Friend Class BL07
	Inherits System.Windows.Forms.Form
	
	Private Sub chk_sym_pla_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Sym_Pla.CheckStateChanged
		If IsInitializing Then Exit Sub

		Dim ll As Boolean

		VerifAuto()

		' ll is True when plate symmetry is off. The second plate and weld frames then become
		' visible, and the first frames get the wPouD caption. When symmetry is on, the second
		' frames are hidden and the first captions are cleared.
		ll = chk_Sym_Pla.CheckState = System.Windows.Forms.CheckState.Unchecked

		frmPla(1).Visible = ll
		frmPla(0).Text = IIf(ll, wPouD, "")

		frmWLD(1).Visible = ll
		frmWLD(0).Text = IIf(ll, wPouD, "")

		' Indices 0 and 2 are the ones affi_val_PLA passes to BL07_PA_Set for plate 0's p0 and p1.
		' Both position combos are hidden only when symmetry is checked and both sit at index 2.
		' Any other state keeps them shown.
		ll = chk_Sym_Pla.CheckState = System.Windows.Forms.CheckState.Checked And cmbPA_PosH(0).SelectedIndex = 2 And cmbPA_PosH(2).SelectedIndex = 2

		cmbPA_PosH(0).Visible = Not ll
		cmbPA_PosH(2).Visible = Not ll
	End Sub

	Private Sub cmbPouG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPouG.SelectedIndexChanged
		If IsInitializing Then Exit Sub

		Dim ll As Boolean
		VerifAuto()

		' Only index 2 of cmbPouG enables every control of the second beam (index 1), including
		' the plate direction pair.
		ll = cmbPouG.SelectedIndex = 2

		cmbPouTyp(1).Enabled = ll
		cmdPOUsec(1).Enabled = ll
		imgPouSec_Moins(1).Enabled = ll
		imgPouSec_PLUS(1).Enabled = ll
		cmbPOUmat(1).Enabled = ll
		cmbPOUrev(1).Enabled = ll

		lblDirPla.Enabled = ll
		cmbDirPla.Enabled = ll

		cmbSecPos(1).Enabled = ll
		txtSecDy(1).Enabled = ll
		urtf_dim(1).Enabled = ll

		'Calcule automatiquement la direction du plat pour alléger la saisie
		Select Case cmbPouG.SelectedIndex
			Case 0 : cmbDirPla.SelectedIndex = 0
			Case 1 : cmbDirPla.SelectedIndex = 1
		End Select

		frmPOU(1).Visible = ll
		frmPOU(0).Text = IIf(ll, wPouD, "")

		' The end-mode frames of the second beam depend on cmbPouG, so the end-mode handler is
		' rerun to refresh them after this change.
		cmbFinMode_SelectedIndexChanged(cmbFinMode, New System.EventArgs())
	End Sub


	Private Sub cmbPOUmat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOUmat.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbPOUmat.GetIndex(eventSender)

		' A choice made for the first beam is passed on to the second beam's list. The Items.Count
		' check skips the call while the second list is still empty.
		If Index = 0 And cmbPOUmat(1).Items.Count > 0 Then
			POUCopieCmb01(cmbPOUmat(0), cmbPOUmat(1))
		End If

		VerifAuto()
	End Sub

	Private Sub cmbPOUrev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPOUrev.SelectedIndexChanged
		If IsInitializing Then Exit Sub

		Dim Index As Short = cmbPOUrev.GetIndex(eventSender)

		If Index = 0 And cmbPOUrev(1).Items.Count > 0 Then
			POUCopieCmb01(cmbPOUrev(0), cmbPOUrev(1))
		End If

		VerifAuto()
	End Sub


	Private Sub cmbPouTyp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPouTyp.SelectedIndexChanged
		If IsInitializing Then Exit Sub

		Dim Index As Short = cmbPouTyp.GetIndex(eventSender)
		Dim ll As Boolean

		If Index = 0 And cmbPouTyp(1).Items.Count > 0 Then
			POUCopieCmb01(cmbPouTyp(0), cmbPouTyp(1))
		End If

		' List index 1 of the beam type shows the variable-height label and box for the same beam.
		' urtf_dim(22) belongs to beam 0 and urtf_dim(23) to beam 1.
		ll = cmbPouTyp(Index).SelectedIndex = 1

		lblPOUVAR_HA(Index).Visible = ll
		txtPOUVAR_HA(Index).Visible = ll

		If Index = 0 Then
			urtf_dim(22).Visible = ll
		Else
			urtf_dim(23).Visible = ll
		End If
		VerifAuto()
	End Sub


	Private Sub cmbRBE_e_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRBE_e.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbRBE_e.GetIndex(eventSender)

		Dim CMB As System.Windows.Forms.ComboBox = cmbRBE_e(Index)

		' The combo acts as a picker for the text box. The text box holds the value that is read
		' back, so the selected item's text is copied into it.
		txtRBE_e(Index).Text = cmbRBE_e(Index).Items(CMB.SelectedIndex).ToString
	End Sub


	Private Sub cmbRenAileInf_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRenAileInf.SelectedIndexChanged
		If IsInitializing Then Exit Sub

		Dim Index As Short = cmbRenAileInf.GetIndex(eventSender)

		' Only a change on the first wing reinforcement (index 0) calls RenAileCopieCmb01 toward
		' index 1. Unlike the beam combos, no item count is checked first.
		If Index = 0 Then RenAileCopieCmb01(cmbRenAileInf(0), cmbRenAileInf(1))
		VerifAuto()
	End Sub

	Private Sub cmbRenAileSup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRenAileSup.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbRenAileSup.GetIndex(eventSender)

		If Index = 0 Then RenAileCopieCmb01(cmbRenAileSup(0), cmbRenAileSup(1))
		VerifAuto()
	End Sub

	Private Sub cmbRBE_mat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRBE_mat.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbRBE_mat.GetIndex(eventSender)

		' Indices pair up as 0 with 1 and 2 with 3, matching RenBouExt_affi, which uses nupou for
		' the upper reinforcement and nupou + 2 for the lower one. A change on beam 0's upper (0)
		' or lower (2) material is therefore passed to beam 1's entry of the same kind.
		If Index = 0 Or Index = 2 Then
			RBECopieCmb01(cmbRBE_mat(Index), cmbRBE_mat(Index + 1))
		End If
		VerifAuto()
	End Sub


	Private Sub cmbRenAileSup_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRenAileSup_E.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbRenAileSup_E.GetIndex(eventSender)

		Dim CMB As System.Windows.Forms.ComboBox

		CMB = cmbRenAileSup_E(Index)
		txtRenAileSup_E(Index).Text = cmbRenAileSup_E(Index).Items(CMB.SelectedIndex).ToString

	End Sub

	Private Sub cmbRenAileinf_E_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRenAileInf_E.SelectedIndexChanged
		If IsInitializing Then Exit Sub

		Dim Index As Short = cmbRenAileInf_E.GetIndex(eventSender)

		Dim CMB As System.Windows.Forms.ComboBox

		CMB = cmbRenAileInf_E(Index)
		txtRenAileInf_E(Index).Text = cmbRenAileInf_E(Index).Items(CMB.SelectedIndex).ToString
	End Sub

	Private Sub cmbSecPos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSecPos.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		Dim Index As Short = cmbSecPos.GetIndex(eventSender)

		If Index = 0 And cmbSecPos(1).Items.Count > 0 Then POUCopieCmb01(cmbSecPos(0), cmbSecPos(1))
		VerifAuto()
	End Sub

	Private Sub cmbFinMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFinMode.SelectedIndexChanged
		If IsInitializing Then Exit Sub

		Dim i As Short
		Dim ll As Boolean
		Dim FinMode As e07_FinPouMode

		' The list index is taken directly as an e07_FinPouMode value, so the list order must
		' follow the enum order.
		FinMode = cmbFinMode.SelectedIndex

		For i = 0 To 1

			' For the second beam, when cmbPouG is not at 2, the mode is replaced by 999 so its
			' frames and fields follow that value instead of the list. This works because i = 1 is
			' the last pass, so the overwrite never reaches beam 0.
			If i = 1 And cmbPouG.SelectedIndex <> 2 Then FinMode = 999
			' Angle-length and slope-length share one frame. Below, only the matching text box and
			' unit label are shown, and lblFinAng is relabelled "Angle" or "Pente".
			frmFinMode0(i).Visible = FinMode = e07_FinPouMode.FinPouMode_AngLng Or FinMode = e07_FinPouMode.FinPouMode_PenteLng
			frmFinMode1(i).Visible = FinMode = e07_FinPouMode.FinPouMode_DxDy
			frmFinMode2(i).Visible = FinMode = e07_FinPouMode.FinPouMode_XY
			If i = 1 Then lblPouG_Extrémité.Visible = cmbPouG.SelectedIndex = 2

			ll = FinMode = e07_FinPouMode.FinPouMode_AngLng
			lblUnitAng(i).Visible = ll
			txtPouAng(i).Visible = ll
			If ll Then lblFinAng(i).Text = "Angle"

			ll = FinMode = e07_FinPouMode.FinPouMode_PenteLng
			lblUnitPente(i).Visible = ll
			txtPouPente(i).Visible = ll
			If ll Then lblFinAng(i).Text = "Pente"
		Next
		VerifAuto()

	End Sub

	Private Sub cmdPouSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPOUsec.Click
		Dim Index As Short = cmdPOUsec.GetIndex(eventSender)

		' Index 0 is beam D and index 1 is beam G, so the command sent is "POUD_SEC" or
		' "POUG_SEC".
		xcmd("POU" & IIf(Index = 0, "D", "G") & "_SEC")
	End Sub

	Private Sub cmdTAB_ATT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTAB_ATT.Click
		xcmd("TAB_ATT")
	End Sub


	'=========================================================
	'= ENCASTREMENT POUTRES - POUTRES
	'=========================================================

	Private Sub BL07_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

		' iniSS limits the tab restoration to the first activation. Without it, the form would
		' jump back to the saved tabs every time it regains focus.
		If iniSS = False Then
			Call SSTab_LastTab(Me, SSTab_Renforts, False, -1)
			' The main tab control opens on OuvreOnglet, while the reinforcement tabs use -1.
			SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)

			iniSS = True
		End If

	End Sub


	Private Sub BL07_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The character's code is compared with Keys.Escape (27). Escape closes the form through
		' xcmd, sending "BOU_QUITTER" when ModifBOU is set and "QUITTER" otherwise.
		If KeyAscii = System.Windows.Forms.Keys.Escape Then
			KeyAscii = 0
			If ModifBOU Then
				xcmd("BOU_QUITTER")
			Else
				xcmd("QUITTER")
			End If
		End If

		' Setting KeyAscii to 0 turns the key into Chr(0) and marks it handled, so the Escape
		' keystroke is not passed on to the control.
		eventArgs.KeyChar = Chr(KeyAscii)

		If KeyAscii = 0 Then eventArgs.Handled = True
		
	End Sub

	
	'======================================================================================
	Public Sub affi_val()

		'=== INITIALISE LA CLASSE DE CONSTRUCTION
		cmbPouG.SelectedIndex = a07_BAR.ModePouG
		cmbFinMode.SelectedIndex = a07_BAR.FinMode
		cmbDirPla.SelectedIndex = a07_BAR.dirPLA


		' The G beam is loaded into index 1 and the D beam into index 0, the same convention every
		' indexed control on the form uses.
		affi_val_POU(a07_BAR.PouG, 1)
		affi_val_POU(a07_BAR.PouD, 0)
		'=== Générale
		cmbART91.SelectedIndex = a07_VAL.art91
		iniCHK(chk_Calcul_Wld, a07_VAL.Calcul_Wld)
		iniCHK(chk_VerifSecRDM, a07_VAL.VerifSecRDM)
		iniCHK(chk_VerifSecRDM_WithExtStiffeners, a07_VAL.VerifSecRDM_WithExtStiffeners)
		iniCHK(chk_Verif_PLA_soudable, a07_VAL.Verif_PLA_soudable)

		txtRBE_chan.Text = RTF_module.valDIM(a07_VAL.RenBouExt_chanfrein, True, False)
		iniCHK(chk_Sym_RBE, a07_VAL.Sym_RenBouExt)
		iniCHK(chk_Sym_RenAile, a07_VAL.Sym_RenAile)
		iniCHK(chk_Sym_Pla, a07_VAL.Sym_Pla)

		iniCHK(chk_sym_jar, a07_VAL.Sym_Jar)
		iniCHK(chk_BouSym, a07_VAL.BouSym)

		affi_val_PLA(a07_VAL.PLaG, 1)
		affi_val_PLA(a07_VAL.PLaD, 0)

		iniCHK(chk_AtmosAgressiv, a07_VAL.AtmosProtégée)
		iniCHK(chk_Filetage_NoCis, a07_VAL.Filetage_NoCis)
		txtFROT.Text = a07_VAL.coef_frot

		' A class of 0 is replaced by Courante and written back into a07_VAL. The list is offset
		' by one, so a stored 1 selects index 0.
		If a07_VAL.ClasseAttHR = 0 Then a07_VAL.ClasseAttHR = e_ClasseAtt.Courante

		cmbClasseAttHR.SelectedIndex = a07_VAL.ClasseAttHR - 1

		BouCls_ini = a07_VAL.BouClasse.ClasBou
		BouDia_ini = a07_VAL.BouDia.diabou


		iniCmbFICBOU(cmbBouFic, a07_VAL.BouFic)
		Affi_DIMdef(txtBouJeu, a07_VAL.BouJeu, False)
		Affi_DIMdef(txtFileV_DistInt, a07_VAL.FileV_DistInt_ini, False)
		Affi_DIMdef(txtFileV_dIntExt, a07_VAL.FileV_dIntExt, False)

		Cmb_ListIndex_ItemData(cmbNbFilesV, a07_VAL.NbFileV, -2)

		'=== Limite strict Gd Haut
		cmbLIM_GdHaut.SelectedIndex = a07_VAL.LimGdHaut

		'== OPTION Bouton
		cmbOptGenBou_tri.SelectedIndex = A07_OptGenBou_tri + 1
		' The bolt option values come from the A07_ variables rather than from a07_VAL.
		iniCHK(chk_SupprBouCollision, A07_SupprBouCollision)
		txt_EpsBouCollision.Text = RTF_module.valDIM(A07_EpsBouCollision, True, False)

		iniCHK(chk_MsgDétailCollision, A07_MsgDétailCollision)
		iniCHK(chk_MsgRappelDispoConstr, A07_MsgRappelsConstructifs)

		Aff_TabBou()

		
		' Setting SelectedIndex above does not refresh the dependent frames, so the handlers are
		' called directly once every value is loaded. The cmbPouG handler runs the end-mode
		' handler a second time, after the second beam's state is known.
		cmbFinMode_SelectedIndexChanged(cmbFinMode, New System.EventArgs())
		cmbPouG_SelectedIndexChanged(cmbPouG, New System.EventArgs())

		
	End Sub

	'======================================================================================
	' INFO: Affiche l'encastrement des 2 Poutres
	'======================================================================================
	Private Sub affi_val_POU(ByRef pou As t07_Poutre, ByVal nupou As Short)

		txtPOUVAR_HA(nupou).Text = RTF_module.valDIM(pou.Ha_fin, False, False)
		cmbPouTyp(nupou).SelectedIndex = pou.TypPou

		' The section is stored in POU_sec before its caption is built and before OnChgSEC_POU
		' runs.
		POU_sec(nupou) = pou.sec
		cmdPOUsec(nupou).Text = LibelléSection(POU_sec(nupou), True, 1, 1000, False, -1)

		BL_CmbMat_Init(cmbPOUmat(nupou), pou.numat, "")

		CmbMat_InitTyp(cmb_RenAileInf_mat(nupou), pou.RenAileInf.numat_ini, e_MaterialType.steel, "=#-644#''pou", -1, "=#-656#''pla", 0)
		CmbMat_InitTyp(cmb_RenAileSup_mat(nupou), pou.RenAileSup.numat_ini, e_MaterialType.steel, "=#-644#''pou", -1, "=#-656#''pla", 0)

		REV_IniCmb(cmbPOUrev(nupou), pou.nurev, True, True, "Aucun", False, False)

		OnChgSEC_POU(nupou)

		' The slope is shown multiplied by 100, so a stored 0.05 displays as 5.
		txtPouPente(nupou).Text = CStr(pou.PENTE * 100)
		txtPouAng(nupou).Text = CStr(pou.ang)
		txtPouLng(nupou).Text = RTF_module.valDIM(pou.lng_Ini, False, False)

		txtFinDx(nupou).Text = RTF_module.valDIM(pou.FinDx, False, False)
		txtFinDy(nupou).Text = RTF_module.valDIM(pou.FinDy, False, False)
		txtFinX(nupou).Text = RTF_module.valDIS(pou.FinX, False)
		txtFinY(nupou).Text = RTF_module.valDIS(pou.FinY, False)

		' Décentrement de la POU
		txtSecDy(nupou).Text = RTF_module.valDIM(pou.SecDy, False, False)
		' SecPosY is offset by one to give the list index, so a stored -1 selects the first item.
		cmb_ListIndex((cmbSecPos(nupou)), CShort((pou.SecPosY + 1)))
		cmbRenAileSup(nupou).SelectedIndex = pou.RenAileSup.typ
		txtRenAileSup_E(nupou).Text = RTF_module.valDIM(pou.RenAileSup.e_ini, False, False)
		txtRenAileSup_B(nupou).Text = RTF_module.valDIM(pou.RenAileSup.b_ini, False, False)
		txtRenAileSup_L(nupou).Text = RTF_module.valDIM(pou.RenAileSup.L_ini, True, False)

		cmbRenAileInf(nupou).SelectedIndex = pou.RenAileInf.typ
		txtRenAileInf_E(nupou).Text = RTF_module.valDIM(pou.RenAileInf.e_ini, False, False)
		txtRenAileInf_B(nupou).Text = RTF_module.valDIM(pou.RenAileInf.b_ini, False, False)
		txtRenAileInf_L(nupou).Text = RTF_module.valDIM(pou.RenAileInf.L_ini, True, False)


		'=== Jarret Sup-Inf
		cmbJarretSup_TYP(nupou).SelectedIndex = pou.JarretSup.typ
		txtJarretSup_Lng(nupou).Text = RTF_module.valDIM(pou.JarretSup.lng, False, False)
		' As with the beam section, the haunch section is stored in the per-beam array before its
		' caption and before OnChgSEC_JARSUP, and likewise for the lower haunch below.
		JarSup_Sec(nupou) = pou.JarretSup.sec
		SEC_JarSup(nupou).Text = LibelléSection(JarSup_Sec(nupou), True, 1, 1000, False, -1)

		OnChgSEC_JARSUP(nupou)

		txtJARSUP_hDEB(nupou).Text = RTF_module.valDIM(pou.JarretSup.hdeb_ini, True, False)
		txtJARSUP_hFIN(nupou).Text = RTF_module.valDIM(pou.JarretSup.hfin_ini, True, False)

		cmbJarretInf_TYP(nupou).SelectedIndex = pou.JarretInf.typ

		txtJarretInf_Lng(nupou).Text = RTF_module.valDIM(pou.JarretInf.lng, False, False)
		JarInf_Sec(nupou) = pou.JarretInf.sec
		SEC_JarINF(nupou).Text = LibelléSection(JarInf_Sec(nupou), True, 1, 1000, False, -1)

		OnChgSEC_JARINF(nupou)

		txtJARINF_hDEB(nupou).Text = RTF_module.valDIM(pou.JarretInf.hdeb_ini, True, False)
		txtJARINF_hFIN(nupou).Text = RTF_module.valDIM(pou.JarretInf.hfin_ini, True, False)


		'=== RENFORT BOUT EXTERIEUR
		RenBouExt.setFrom(pou.RenBouExtSup)
		RenBouExt_affi((CShort(nupou + 0)))


		RenBouExt.setFrom(pou.RenBouExtInf)
		RenBouExt_affi((CShort(nupou + 2)))

		JAR_Visible()

	End Sub

	'===========================================================================================
	' INFO: Affiche les données FIXES non modifiables du renfort
	'===========================================================================================
	Private Sub affi_val_PLA(ByRef pla As t07_Platine, ByVal nupla As Short)

		'=== PLATINE EXTERIEURE
		CmbMat_InitTyp(cmbPlaMat(nupla), pla.numat_ini, e_MaterialType.steel, "=#-644#", 0, "", 0)

		txtPla_P0dx(nupla).Text = RTF_module.valDIM(pla.P0_dx, False, False)
		txtPla_P1dx(nupla).Text = RTF_module.valDIM(pla.P1_dx, False, False)

		cmbPLA_E(nupla).Text = RTF_module.valDIM(pla.e_ini, False, False)
		txtPLA_B(nupla).Text = RTF_module.valDIM(pla.b_ini, False, False)

		' Plate points interleave in the position controls: p0 uses the plate number and p1 uses
		' the plate number plus 2. Plate 0 therefore fills 0 and 2, and plate 1 fills 1 and 3.
		If nupla = 0 Then
			BL07_PA_Set(Me, pla.p0, 0, True)
			BL07_PA_Set(Me, pla.p1, 2, True)
		Else
			BL07_PA_Set(Me, pla.p0, 1, True)
			BL07_PA_Set(Me, pla.p1, 3, True)
		End If

		'=== WLD
		txtWLDf_a(nupla).Text = RTF_module.valDIM(pla.WLDf_a, True, False)

		' A weld material of 0 defaults to S235.nu. Because pla is ByRef, the caller's plate data
		' receives the default as well.
		If pla.WLD_numat = 0 Then pla.WLD_numat = S235.nu
		CmbMat_InitTyp(cmbWLDmat(nupla), pla.WLD_numat, e_MaterialType.steel, "", 0, "", 0)
		txtWLDw_a(nupla).Text = RTF_module.valDIM(pla.WLDw_a, True, False)

	End Sub
	'=======================================================================================
	' INFO: Affiche les renforts de bout
	'=======================================================================================
	Public Sub RenBouExt_affi(ByRef nuren As Short)

		'=== RBE
		CmbMat_InitTyp(cmbRBE_mat(nuren), RenBouExt.numat_ini, e_MaterialType.steel, "=#-644#''pou", -1, "=#-656#''pla", 0)
		' Each value is formatted with valDIM and the same flags that RenBouExt_recu passes to
		' Get_DIM, so showing and reading back use one format.
		txtRBE_e(nuren).Text = RTF_module.valDIM(RenBouExt.e_ini, True, False)
		txtRBE_h(nuren).Text = RTF_module.valDIM(RenBouExt.H_ini, True, False)
		txtRBE_lng(nuren).Text = RTF_module.valDIM(RenBouExt.lng_Ini, True, False)

	End Sub

	'=======================================================================================
	' INFO: Recupere les renforts de bout
	'=======================================================================================
	Public Sub RenBouExt_recu(ByRef nuren As Short)

		'=== RBE
		RenBouExt.numat_ini = CmbMat_numat(cmbRBE_mat(nuren))
		' This reverses RenBouExt_affi. It fills the shared RenBouExt from the controls at nuren,
		' so a caller must read RenBouExt before the next setFrom or RenBouExt_recu call replaces
		' it.
		RenBouExt.e_ini = RTF_module.Get_DIM(txtRBE_e(nuren).Text, True, False)
		RenBouExt.H_ini = RTF_module.Get_DIM(txtRBE_h(nuren).Text, True, False)
		RenBouExt.lng_Ini = RTF_module.Get_DIM(txtRBE_lng(nuren).Text, True, False)
	End Sub


End Class
