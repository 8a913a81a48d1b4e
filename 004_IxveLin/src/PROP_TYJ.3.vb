' Loads the options dialog for the selected joint types. Each existing and selected entry of
' OptAffAtt is visited in enum order. The first one fills the text boxes, combos and check boxes.
' Every later one is compared with the first one's values, and each check box whose setting
' differs is set to Indeterminate. The count of selected types then decides what is shown: exactly
' one type shows the template and drawing-title controls, several types show a list in the label,
' and none hides the title controls. The iniLoadForm flag stays True while the controls are filled
' and is cleared just before chkAutoVerif_Click runs at the end.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class PROP_TYJ
	Inherits System.Windows.Forms.Form

#Region "PROP_TYJ_Load"
	Private Sub PROP_TYJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim t As e_JType
		Dim drw_tit As String
		Dim defdash As Byte
		Dim i As Short
		' The Def_ variables, drwScale and drwSize keep the first selected type's values. Later
		' types are compared against these only, so a third type that differs from the first marks
		' its box even if it matches the second.
		Dim DefAffCota, DefAffNota, DefAffAxe, Defgen_wld As Boolean
		Dim Def_AutoSave, Def_AutoLoad, Def_AutoAFF As Boolean
		Dim drwScale As Single
		Dim drwSize As Single
		Dim Def_NbErr As Short
		Dim Def_Notas_Interligne As Single
		Dim Def_Bar_P, Def_Bar_S As Boolean
		Dim Def_Lcach_P, Def_Lcach_S As Boolean
		Dim Def_Nom_Sec_P, Def_Nom_Sec_S As Boolean
		Dim Def_Axe_P, Def_Axe_S As Boolean
		Dim Def_Pers_Lcach, Def_Pers_RepXYZ, Def_Pers_PouAxe As Boolean
		Dim Def_Pers_Csize As Single
		Dim Def_Pers_rotH, Def_Pers_RotV As Single
		Dim Def_VPLA_plaCotH, Def_VPLA_plaCotV As Boolean
		Dim Def_VPLA_bouCotH, Def_VPLA_bouCotV As Boolean
		Dim Def_Cota_LngCourt As Single
		Dim Def_Dis_Plat As Single
		Dim Def_BarP_Amorce, Def_BarS_Amorce As Single
		Dim Def_margeG, Def_margeD, Def_margeS, Def_margeI As Single
		Dim Def_Eclatee As Boolean
		Dim Def_Dist_P, Def_Dist_S As Single
		Dim Def_Cota_Csize As Single
		Dim Def_AutoVerif As Boolean
		Dim Def_VPLA_Pos As Short
		' nbTYJ_SELEC starts at zero and counts the selected existing types. lblTYJ_SELEC ends up
		' holding the name of the last type counted, and it is shown only when the count is one.
		Dim nbTYJ_SELEC As Short
		Dim lblTYJ_SELEC As String
		lblTYJ_SELEC = ""

		drw_tit = ""
		Dim ML_params As Short


		' When a current joint type is set, the live 3D view rotation is written into its options
		' before the loop reads them. The rotation fields then show the view as it stands rather
		' than the stored angles.
		If CMN_PTQ_ATT.ATT_typ > 0 Then
			With CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ)
				.Pers_RotV = g3d.G3D_rot_v
				.Pers_RotH = g3d.G3D_rot_h
			End With
		End If

		'bars d'outils pour imprimer ou quitter
		With ICO
			COMMUN.barOutilsInit(imgQUITTER, .ImgQUITTER)
			COMMUN.barOutilsAjout(imgVALIDER, .imgVALIDER, True)
			COMMUN.barOutilsAjout(imgAPPLIQUER, .imgAPPLIQUER, False)
			COMMUN.barOutilsAjout_AutoVerif((Me))
			COMMUN.barOutilsAjout(imgMINI, .imgMINI, True)
			COMMUN.barOutilsAjout(imgMAXI, .imgMAXI, False)
			COMMUN.barOutilsAjout(imgOptAff2, .img2, True, "#-907#")
			COMMUN.barOutilsAjout(imgCOULEURS, .imgCOLORS)
			COMMUN.barOutilsAjout(imgTABPEN, .imgTABPEN, False, "Table Traits")
			COMMUN.barOutilsAjout(imgTABFNT, .imgTABFNT, False, "Table #-1023#")
			COMMUN.barOutilsAjout(imgTPL, .imgTPL, False)
			COMMUN.barOutilsAjout(imgRECADRE, .imgRECADRE)
			COMMUN.barOutilsAjout(imgAIDE, .imgAIDE)
			' The three font buttons share one image and the three pen buttons share another.
			imgFNTNOTA.Image = .imgPROFNT.Image
			imgFNTCOT.Image = .imgPROFNT.Image
			imgFNTWLD.Image = .imgPROFNT.Image
			imgPENCOT.Image = .imgPROPEN.Image
			imgPENAXE.Image = .imgPROPEN.Image
			imgPENWLD.Image = .imgPROPEN.Image
		End With

		ML_retour = 0
		SetupFormRead((Me))

		Cmb_AddLstItem(cmb_ModeDessin, -723, -724)

		cmbPosPla.Items.Clear()
		' Items are added in data order -2, -1, 0, 1, 2, so the item at index n carries the value
		' n - 2. The load step relies on this order when it sets SelectedIndex = VPLA_Pos + 2.
		cmbAddItemData(cmbPosPla, -664, -2)
		cmbAddItemData(cmbPosPla, -675, -1)
		cmbAddItemData(cmbPosPla, -673, 0)
		cmbAddItemData(cmbPosPla, -676, 1)
		cmbAddItemData(cmbPosPla, -663, 2)

		'charge les combos
		cmb_ini_NONOUI(cmbElevP_axe)
		cmb_ini_NONOUI(cmbElevS_axe)
		cmb_ini_NONOUI(cmbElevP_NomSec)
		cmb_ini_NONOUI(cmbElevS_NomSec)
		cmb_ini_NONOUI(cmbElevP_Bar)
		cmb_ini_NONOUI(cmbElevS_Bar)
		cmb_ini_NONOUI(cmbElevP_Lcach)
		cmb_ini_NONOUI(cmbElevS_Lcach)
		cmb_ini_NONOUI(cmbPers_Lcach)
		cmb_ini_NONOUI(cmbPers_PouAxe)
		cmb_ini_NONOUI(cmbPers_RepereXYZ)
		cmb_ini_NONOUI(cmbVPLA_plaCOTh)
		cmb_ini_NONOUI(cmbVPLA_plaCOTv)
		cmb_ini_NONOUI(cmbVPLA_bouCOTh)
		cmb_ini_NONOUI(cmbVPLA_bouCOTv)

		cmb_ini_NONOUI(cmb_AFF_AutoLoad)
		cmb_ini_NONOUI(cmb_AFF_AutoSave)
		cmb_ini_NONOUI(cmb_AFF_AutoVal)
		cmb_ini_NONOUI(cmb_PRO_AutoVal)
		cmb_ini_NONOUI(cmb_VueEclatée)

		iniLoadForm = True
		' i serves as a first-pass flag. It stays 0 until the first selected type has filled the
		' controls, then becomes -1, which If i treats as True under Option Strict Off.
		i = 0
		typ1 = e_JType.Aucun
		' Only entries that both exist and are selected are counted. TYP1 is the same variable as
		' typ1, since VB names ignore case.
		For t = e_JType.enc To 30
			If OptAffAtt(t).exist And Selec(t) Then
				nbTYJ_SELEC = nbTYJ_SELEC + 1
				lblTYJ_SELEC = CMN_PTQ_ATT.JType2Name(t)
				TYP1 = t
				'si nbTYP >1 il y a risque que typ1 soit inexacte
				If nbTYJ_SELEC > 1 Then TYP1 = e_JType.Aucun

				'seul la première variable, trouvée (nbTYJ_SELEC=1), est chargée
				With OptAffAtt(t)
					' In this branch a later type is checked field by field against the first
					' type's values. No field is written to the controls here.
					If i Then
						' Nothing later in the loop resets a box once it is Indeterminate, so a
						' single difference is enough to mark a setting as mixed.
						If DefAffCota <> .AffCota Then chg_AffCota.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If DefAffNota <> .notas Then chg_AffNota.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Notas_Interligne <> .Notas_Interligne Then chg_Notas_LinesDist.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If DefAffAxe <> .Axe Then chg_AffAxe.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Defgen_wld <> .Gen_Wld Then chg_AffSoud.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If defdash <> .ModeDessin Then chg_ModeDessin.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_AutoAFF <> .AutoAff Then chg_AFF_AutoVal.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_AutoSave <> .AutoSave Then chg_AFF_AutoSave.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_AutoLoad <> .AutoLoad Then chg_AFF_AutoLoad.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_AutoVerif <> .AutoVerif Then chg_PRO_AutoVal.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_VPLA_Pos <> .VPLA_Pos Then chg_PosPla.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Dis_Plat <> .VPLA_Dis_ini Then chg_DisPla.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_margeG <> .MargeG_ini Then chg_MargeG.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_margeD <> .MargeD_ini Then chg_MargeD.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_margeS <> .MargeS_ini Then chg_MargeS.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_margeI <> .MargeI_ini Then chg_MargeI.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_BarP_Amorce <> .BarP_amorceINI Then chg_BarP_amorce.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_BarS_Amorce <> .BarS_amorceINI Then chg_BarS_amorce.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Cota_LngCourt <> .LngCotaCourt Then chg_LngCotaCourt.CheckState = System.Windows.Forms.CheckState.Indeterminate

						If Def_Axe_P <> .Elev_Axe_P Then chg_ElevP_axe.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Axe_S <> .Elev_Axe_S Then chg_ElevS_axe.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Nom_Sec_P <> .Elev_NomSec_P Then chg_ElevP_NomSec.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Nom_Sec_S <> .Elev_NomSec_S Then chg_ElevS_NomSec.CheckState = System.Windows.Forms.CheckState.Indeterminate

						If Def_Eclatee <> .Elev_Eclatée Then chg_VueEclatée.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Dist_P <> .Elev_Eclatée_DistP Then chg_VueEclatée_distP.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Dist_S <> .Elev_Eclatée_DistS Then chg_VueEclatée_distS.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Bar_P <> .Elev_mskBAR_P Then chg_ElevP_Bar.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Bar_S <> .Elev_mskBAR_S Then chg_ElevS_Bar.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Lcach_P <> .ElevP_LigneCaché Then chg_ElevP_Lcach.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Lcach_S <> .ElevS_LigneCaché Then chg_ElevS_Lcach.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Pers_Lcach <> .Pers_LigneCaché Then chg_Pers_Lcach.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Pers_RepXYZ <> .Pers_RepereXYZ Then chg_Pers_RepereXYZ.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Pers_PouAxe <> .Pers_PouAxe Then chg_Pers_PouAxe.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Pers_Csize <> .Pers_CSize Then chg_Pers_Csize.CheckState = System.Windows.Forms.CheckState.Indeterminate

						If Def_Pers_RotV <> .Pers_RotV Then chg_PersRotV.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Pers_rotH <> .Pers_RotH Then chg_PersRotH.CheckState = System.Windows.Forms.CheckState.Indeterminate

						If Def_VPLA_plaCotH <> .VPLA_pla_CotH Then chg_VPLA_plaCotH.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_VPLA_plaCotV <> .VPLA_pla_CotV Then chg_VPLA_plaCotV.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_VPLA_bouCotH <> .VPLA_bou_CotH Then chg_VPLA_bouCotH.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_VPLA_bouCotV <> .VPLA_bou_cotV Then chg_VPLA_bouCotV.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_Cota_Csize <> .Cota_Csize Then chg_COTA_size.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If Def_NbErr <> .Aff_NbErr Then chg_NbErr.CheckState = System.Windows.Forms.CheckState.Indeterminate
						' DXF scale and size count as different only when the later type holds a
						' positive value. For example, a first scale of 50 and a later scale of 0
						' leaves the box untouched.
						If drwScale <> .DXF_Scale And .DXF_Scale > 0 Then chg_DXF_Scale.CheckState = System.Windows.Forms.CheckState.Indeterminate
						If drwSize <> .DXF_CSize And .DXF_CSize > 0 Then chg_DXF_Csize.CheckState = System.Windows.Forms.CheckState.Indeterminate
					Else
						'récupère les options d'affichage
						drw_tit = .TitreDessin

						'affichage des cotations
						DefAffCota = .AffCota
						iniCHK(chg_AffCota, DefAffCota)
						Def_Cota_Csize = .Cota_Csize
						txt_COTA_size.Text = CStr(Def_Cota_Csize)
						iniCHK(chg_COTA_size)
						'affichage des notes
						DefAffNota = .notas
						iniCHK(chg_AffNota, DefAffNota)
						Def_Notas_Interligne = .Notas_Interligne
						txt_Notas_Interligne.Text = ChgComma(Def_Notas_Interligne)
						iniCHK(chg_Notas_LinesDist)
						'affichage de l'axe
						DefAffAxe = .Axe
						iniCHK(chg_AffAxe, DefAffAxe)
						'affichage du fond de plan
						Defgen_wld = .Gen_Wld
						iniCHK(chg_AffSoud, Defgen_wld)

						defdash = .ModeDessin
						iniCHK(chg_ModeDessin)
						' The absolute value of the draw mode becomes the list index, so mode 0
						' selects index 0.
						cmb_ModeDessin.SelectedIndex = Math.Abs(CShort(.ModeDessin))

						Def_AutoAFF = .AutoAff
						iniCHK(chg_AFF_AutoVal)
						' VB converts True to -1 and False to 0, so Math.Abs gives index 1 for
						' True and index 0 for False. The same pattern drives every yes/no combo
						' below.
						cmb_AFF_AutoVal.SelectedIndex = Math.Abs(CInt(Def_AutoAFF))

						Def_AutoSave = .AutoSave
						iniCHK(chg_AFF_AutoSave)
						cmb_AFF_AutoSave.SelectedIndex = Math.Abs(CInt(Def_AutoSave))

						Def_AutoLoad = .AutoLoad
						iniCHK(chg_AFF_AutoLoad)
						cmb_AFF_AutoLoad.SelectedIndex = Math.Abs(CInt(Def_AutoLoad))

						Def_AutoVerif = .AutoVerif
						iniCHK(chg_PRO_AutoVal)
						cmb_PRO_AutoVal.SelectedIndex = Math.Abs(CInt(Def_AutoVerif))

						Def_VPLA_Pos = .VPLA_Pos
						' VPLA_Pos must lie in -2..2 for this index to exist. For example, -1
						' gives index 1, which is the item added with data -1.
						cmbPosPla.SelectedIndex = .VPLA_Pos + 2
						iniCHK(chg_PosPla)

						Def_Dis_Plat = .VPLA_Dis_ini
						Affi_DIMdef(txtDisPla, Def_Dis_Plat)
						iniCHK(chg_DisPla)

						Def_margeG = .MargeG_ini
						Affi_DIMdef(txtMargeG, Def_margeG)
						iniCHK(chg_MargeG)

						Def_margeD = .MargeD_ini
						Affi_DIMdef(txtMargeD, Def_margeD)
						iniCHK(chg_MargeD)

						Def_margeS = .MargeS_ini
						Affi_DIMdef(txtMargeS, Def_margeS)
						iniCHK(chg_MargeS)

						Def_margeI = .MargeI_ini
						Affi_DIMdef(txtMargeI, Def_margeI)
						iniCHK(chg_MargeI)

						Def_Cota_LngCourt = .LngCotaCourt
						txt_LngCotaCourt.Text = valDIM(Def_Cota_LngCourt, False)
						iniCHK(chg_LngCotaCourt)

						Def_BarP_Amorce = .BarP_amorceINI
						txt_BarP_amorce.Text = valDIM(Def_BarP_Amorce, True)
						iniCHK(chg_BarP_amorce)

						Def_BarS_Amorce = .BarS_amorceINI
						txt_BarS_amorce.Text = valDIM(Def_BarS_Amorce, True)
						iniCHK(chg_BarS_amorce)

						Def_Eclatee = .Elev_Eclatée
						cmb_VueEclatée.SelectedIndex = Math.Abs(CInt(Def_Eclatee))
						iniCHK(chg_VueEclatée)
						Def_Dist_P = .Elev_Eclatée_DistP

						txt_VueEclatée_distP.Text = valDIM(Def_Dist_P)
						iniCHK(chg_VueEclatée_distP)
						Def_Dist_S = .Elev_Eclatée_DistS
						txt_VueEclatée_distS.Text = valDIM(Def_Dist_S)
						iniCHK(chg_VueEclatée_distS)

						Def_Axe_P = .Elev_Axe_P
						cmbElevP_axe.SelectedIndex = Math.Abs(CInt(Def_Axe_P))
						iniCHK(chg_ElevP_axe)
						Def_Axe_S = .Elev_Axe_S
						cmbElevS_axe.SelectedIndex = Math.Abs(CInt(Def_Axe_S))
						iniCHK(chg_ElevS_axe)
						Def_Nom_Sec_P = .Elev_NomSec_P
						cmbElevP_NomSec.SelectedIndex = Math.Abs(CInt(Def_Nom_Sec_P))
						iniCHK(chg_ElevP_NomSec)
						Def_Nom_Sec_S = .Elev_NomSec_S
						cmbElevS_NomSec.SelectedIndex = Math.Abs(CInt(Def_Nom_Sec_S))
						iniCHK(chg_ElevS_NomSec)

						Def_Bar_P = .Elev_mskBAR_P
						' The bar masks are shown inverted: Not turns a True mask into index 0 and
						' a False mask into index 1, unlike the other yes/no combos.
						cmbElevP_Bar.SelectedIndex = Math.Abs(CInt(Not Def_Bar_P))
						iniCHK(chg_ElevP_Bar)
						Def_Bar_S = .Elev_mskBAR_S
						cmbElevS_Bar.SelectedIndex = Math.Abs(CInt(Not Def_Bar_S))
						iniCHK(chg_ElevS_Bar)
						Def_Lcach_P = .ElevP_LigneCaché
						cmbElevP_Lcach.SelectedIndex = Math.Abs(CInt(Def_Lcach_P))
						iniCHK(chg_ElevP_Lcach)
						Def_Lcach_S = .ElevS_LigneCaché
						cmbElevS_Lcach.SelectedIndex = Math.Abs(CInt(Def_Lcach_S))
						iniCHK(chg_ElevS_Lcach)

						Def_Pers_Lcach = .Pers_LigneCaché
						cmbPers_Lcach.SelectedIndex = Math.Abs(CInt(Def_Pers_Lcach))
						iniCHK(chg_Pers_Lcach)
						Def_Pers_RepXYZ = .Pers_RepereXYZ
						cmbPers_RepereXYZ.SelectedIndex = Math.Abs(CInt(Def_Pers_RepXYZ))
						iniCHK(chg_Pers_RepereXYZ)
						Def_Pers_PouAxe = .Pers_PouAxe
						cmbPers_PouAxe.SelectedIndex = Math.Abs(CInt(Def_Pers_PouAxe))
						iniCHK(chg_Pers_PouAxe)
						Def_Pers_CSize = .Pers_CSize
						txt_Pers_Csize.Text = CStr(Def_Pers_CSize)
						iniCHK(chg_Pers_Csize)

						' The rotation angles passed here may be the ones just copied from g3d at
						' the start of the method, when this type is the current one.
						OptAff_Affi_Pers_ini(.Pers_RotV, .Pers_RotH)

						Def_Pers_RotV = .Pers_RotV
						iniCHK(chg_PersRotV)
						Def_Pers_rotH = .Pers_RotH
						iniCHK(chg_PersRotH)
						Def_VPLA_plaCotH = .VPLA_pla_CotH
						cmbVPLA_plaCOTh.SelectedIndex = Math.Abs(CInt(Def_VPLA_plaCotH))
						iniCHK(chg_VPLA_plaCotH)
						Def_VPLA_plaCotV = .VPLA_pla_CotV
						cmbVPLA_plaCOTv.SelectedIndex = Math.Abs(CInt(Def_VPLA_plaCotV))
						iniCHK(chg_VPLA_plaCotV)
						Def_VPLA_bouCotH = .VPLA_bou_CotH
						cmbVPLA_bouCOTh.SelectedIndex = Math.Abs(CInt(Def_VPLA_bouCotH))
						iniCHK(chg_VPLA_bouCotH)
						Def_VPLA_bouCotV = .VPLA_bou_cotV
						cmbVPLA_bouCOTv.SelectedIndex = Math.Abs(CInt(Def_VPLA_bouCotV))
						iniCHK(chg_VPLA_bouCotV)
						Def_NbErr = .Aff_NbErr
						txtNbErr.Text = CStr(Def_NbErr)
						iniCHK(chg_NbErr)

						drwScale = .DXF_Scale
						txt_DXF_Scale.Text = CStr(drwScale)
						iniCHK(chg_DXF_Scale)
						drwSize = .DXF_CSize
						txt_DXF_Csize.Text = CStr(drwSize)
						iniCHK(chg_DXF_Csize)
						' Setting i marks the first load as done, so every later selected type
						' goes through the comparison branch instead.
						i = -1
					End If
				End With
			End If
		Next t

		'affiche ou pas le titre ?
		Dim nbTYJ As Boolean
		' The title and template controls appear only when exactly one type was selected. typ1 is
		' reset to Aucun as soon as a second type is found, so it is meaningful only in that case.
		nbTYJ = (nbTYJ_SELEC = 1)
		imgOptAff2.Visible = nbTYJ
		imgTPL.Visible = nbTYJ
		lbl_DrawTitle.Visible = nbTYJ
		cmb_DrawTitle.Visible = nbTYJ

		Select Case nbTYJ_SELEC
			Case 1
				' The single type's two template slots are copied into the template object, and
				' the tooltip of imgTPL is refreshed. The slots are then copied back, so BL_Tpl
				' and BL_TPL_FileName hold whatever the template object holds after that call.
				For ML_params = 0 To 1
					template.Aff_Tpl(ML_params) = BL_Tpl(typ1, ML_params)
					template.TPL_FileName(ML_params) = BL_TPL_FileName(typ1, ML_params)
				Next
				template.imgTPL_ToolTipText(imgTPL)
				For ML_params = 0 To 1
					BL_Tpl(typ1, ML_params) = template.Aff_Tpl(ML_params)
					BL_TPL_FileName(typ1, ML_params) = template.TPL_FileName(ML_params)
				Next
				lblLstTYJ_SELEC.Text = lblTYJ_SELEC
				With cmb_DrawTitle
					With .Items
						' The list is rebuilt on each load. Every type gets two general lines, and
						' only Base_Isection gets the extra lines; the %...% tokens are stored as
						' plain text.
						.Clear()

						.Add("Fichier de résultats : %FIC.UTI_NOM_COURT%")
						.Add("Attache : %NOM.ATT%")
						Select Case typ1
							Case e_JType.Base_Isection
								.Add("Platine : %PLATINE.L%x%PLATINE.B%x%PLATINE.E% materiau %PLATINE.MAT.FY%%U_PRS%")
								.Add("%TIGE.NBRE% Tiges   : diam %TIGE.DIAM% classe %TIGE.CLASSE% trou %TIGE.TROU% Adherence %TIGE.ADHERENCE%")
								.Add("Max Contrainte dans tiges : adm=%TIGE.CLASSE.FY% max=%TIGE.MAX_SIGMA%%U_PRS%")
								.Add("Poteau : %POTEAU.SECTION% %POTEAU.MAT%")
								.Add("Bêche  : %BECHE.SECTION% %BECHE.MAT% Longueur=%BECHE.LONG%")
								.Add("Massif : %MASSIF.LARG_U%x%MASSIF.LONG_U%%u_dim% fc28=%MASSIF.MAT.ADM%%u_prs%")
								.Add("Réaction Horizontale maxi : %POTEAU.MAXABS_RX.RX%")
								.Add("Réaction Verticale maxi   : %POTEAU.MAX_RY.RY%")
								.Add("Réaction Soulévement maxi : %POTEAU.MIN_RY.RY%")
								.Add("Moment maximum            : %POTEAU.MAXABS_MZ.MZ%")

						End Select
					End With
					' The text is set after the list is filled, and it can be any string rather
					' than one of the items. It comes from the title of the single selected type.
					.Text = drw_tit
				End With

			Case Is > 1
				' With several types, the label shows the list that cvLstInt builds from the Selec
				' flags up to 30, instead of a single name.
				lblLstTYJ_SELEC.Text = cvLstInt(30, Selec, -1, " ", "A")
		End Select

		' Reframing is offered only when a current joint type is set. This is the same condition
		' used for the rotation copy at the start.
		imgRECADRE.Visible = (CMN_PTQ_ATT.ATT_typ > 0)
		' Any non-zero PropTYJ_AutoVerif value in the configuration turns auto-verification on,
		' which hides the validate and apply buttons.
		AutoVerif = (GCfgInt(Prog, "PropTYJ_AutoVerif") <> 0)

		imgVALIDER.Visible = Not AutoVerif
		imgAPPLIQUER.Visible = Not AutoVerif
		' iniLoadForm is cleared before chkAutoVerif_Click so that the call runs outside the
		' loading state.
		iniLoadForm = False
		chkAutoVerif_Click()
	End Sub

#End Region
End Class
