' Groups the Eclisse plate sections by profile and prices and weighs each plate kind. It folds a
' column of Eclisse.MaxEff into one extreme value and turns template codes into formatted
' bolt-group results. It also moves per-view display options between the stored configuration, a
' t6_OptAff_Vue record and the BL06_OptAff dialog. The usual order is that
' BL06_Load_Cfg_OptAff_Vue fills the record, BL06_Affi_OptAff_Vue shows it in the dialog, and
' BL06_Recup_OptAff_Vue reads the dialog back and saves it. The config helpers share state through
' COMMUN.xai and nprg.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module BL06_module_Eclissage
	
	''' <summary>
	''' Merges a section into the 1-based list sec/secN. If one of the first NbSec entries has a
	''' profile equal to sectmp.pro, isecN is added to that entry's count. Otherwise sectmp is
	''' appended with count isecN and NbSec grows by one. For example, with A(2) and B(1), adding A
	''' with 3 gives A(5), and adding C with 1 gives NbSec = 3. The arrays must have room for NbSec
	''' + 1 entries.
	''' </summary>
	Private Sub ajsec(ByRef isecN As Short, ByRef NbSec As Short, ByRef sec() As Metal.t_section, ByRef secN() As Short, ByRef sectmp As Metal.t_section)
		Dim j As Short
		'UPGRADE_WARNING: La limite inférieure du tableau sec correspond désormais à 1. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE7-A68E-41B2-9A42-03EF9A39710A"'
		For j = 1 To NbSec
			
			' Only the profile is compared, so when two sections match, the first stored entry's
			' other fields are kept and sectmp's are dropped.
			If Metal.Prf_Compare(sec(j).pro, sectmp.pro) = True Then
				secN(j) = secN(j) + isecN
				Exit Sub
			End If
		Next j
		' This point is reached only when no existing profile matched, so each profile appears
		' once in the list.
		NbSec = NbSec + 1
		sec(NbSec) = sectmp
		secN(NbSec) = isecN
	End Sub
	
	''' <summary>
	''' Rebuilds the list from scratch: PLa always takes slot 1, and PLi and PLe are merged in only
	''' when their flags are set, so NbSec ends between 1 and 3. For example, if PLi has the same
	''' profile as PLa, npla = 2 and nPLI = 2 give a single entry with count 4.
	''' </summary>
	Private Sub empile_sec(ByRef npla As Short, ByRef nPLI As Short, ByRef nPLE As Short, ByRef NbSec As Short, ByRef sec() As Metal.t_section, ByRef secN() As Short) 'compte le nbre de ame différentes
		NbSec = 1
		sec(1) = Eclisse.PLa_sec
		secN(1) = npla
		If Eclisse.PLi = True Then
			ajsec(nPLI, NbSec, sec, secN, Eclisse.PLi_sec)
		End If
		If Eclisse.PLe = True Then
			ajsec(nPLE, NbSec, sec, secN, Eclisse.PLe_sec)
		End If
	End Sub
	
	''' <summary>
	''' Returns the PLa material number and coating price through the ByRef arguments as well as the
	''' total price. The price is the per-length price from Metal.prfPrixML plus the coating price
	''' times car.sp, and that sum is multiplied by the calculated length. For example, 12 + 3 × 0.5
	''' = 13.5, and a length of 2 gives 27.
	''' </summary>
	Private Sub PLA_prix_gosub(ByRef numat As Byte, ByRef prixrev As Single, ByRef PLA_prix As Single)
		numat = Eclisse.PLA_numat
		' A coating number of 0 means no coating, which gives a price of 0. IIf evaluates both
		' branches, so Metal.rev(0) is still read; only its result is discarded.
		prixrev = IIf(Eclisse.PLA_nurev <> 0, Metal.rev(Eclisse.PLA_nurev).prix, 0)
		PLA_prix = Metal.prfPrixML(Eclisse.PLa_sec.nuprf, Eclisse.PLa_sec.pro, Eclisse.PLa_sec.car, numat) + prixrev * Eclisse.PLa_sec.car.sp
		PLA_prix = PLA_prix * Eclisse.PLa_long_cal
	End Sub
	
	''' <summary>
	''' Same calculation as PLA_prix_gosub, applied to the PLe plate fields.
	''' </summary>
	Private Sub PLE_prix_gosub(ByRef numat As Byte, ByRef prixrev As Single, ByRef PLE_prix As Single)
		numat = Eclisse.PLe_numat 'precautions !!!
		prixrev = IIf(Eclisse.PLe_nurev <> 0, Metal.rev(Eclisse.PLe_nurev).prix, 0)
		PLE_prix = Metal.prfPrixML(Eclisse.PLe_sec.nuprf, Eclisse.PLe_sec.pro, Eclisse.PLe_sec.car, numat) + prixrev * Eclisse.PLe_sec.car.sp
		PLE_prix = PLE_prix * Eclisse.PLe_long_cal
	End Sub
	
	''' <summary>
	''' Same calculation as PLA_prix_gosub, applied to the PLi plate fields.
	''' </summary>
	Private Sub PLI_prix_gosub(ByRef numat As Byte, ByRef prixrev As Single, ByRef PLI_prix As Single)
		
		numat = Eclisse.PLi_numat
		prixrev = IIf(Eclisse.PLi_nurev <> 0, Metal.rev(Eclisse.PLi_nurev).prix, 0)
		PLI_prix = Metal.prfPrixML(Eclisse.PLi_sec.nuprf, Eclisse.PLi_sec.pro, Eclisse.PLi_sec.car, numat) + prixrev * Eclisse.PLi_sec.car.sp
		PLI_prix = PLI_prix * Eclisse.PLi_long_cal
	End Sub
	
	''' <summary>
	''' The weight is the calculated length times the section area car.a times the material density.
	''' For example, 2 × 0.001 × 7850 gives 15.7. The density is also returned through den.
	''' </summary>
	Private Sub PLE_poids_gosub(ByRef den As Single, ByRef PLE_poids As Single)
		den = Commun.Materiau(Eclisse.PLe_numat).d
		PLE_poids = Eclisse.PLe_long_cal * Eclisse.PLe_sec.car.a * den
	End Sub
	
	''' <summary>
	''' Same weight formula, applied to the PLi plate's material, area and length.
	''' </summary>
	Private Sub pli_poids_gosub(ByRef den As Single, ByRef pli_poids As Single)
		den = Commun.Materiau(Eclisse.PLi_numat).d
		pli_poids = Eclisse.PLi_long_cal * Eclisse.PLi_sec.car.a * den
	End Sub
	
	''' <summary>
	''' Same weight formula, applied to the PLa plate's material, area and length.
	''' </summary>
	Private Sub PLA_poids_gosub(ByRef den As Single, ByRef PLA_poids As Single)
		den = Commun.Materiau(Eclisse.PLA_numat).d
		PLA_poids = Eclisse.PLa_long_cal * Eclisse.PLa_sec.car.a * den
	End Sub
	
	''' <summary>
	''' Folds rows 1 to MaxNb of column nucol into max through Math2d.MaxiAbs. The caller's starting
	''' value of max takes part in the fold, and when MaxNb is 0, max is returned unchanged.
	''' </summary>
	Private Sub EffMax_MaxAbs_gosub(ByRef max As Single, ByRef nucol As Short)
		Dim i As Short
		'UPGRADE_WARNING: La limite inférieure du tableau MaxEff correspond désormais à 1. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE7-A68E-41B2-9A42-03EF9A39710A"'
		For i = 1 To Eclisse.MaxNb
			max = Math2d.MaxiAbs(max, Eclisse.MaxEff(i, nucol))
		Next i
	End Sub
	
	''' <summary>
	''' Same fold over column nucol, combining values with Math2d.maxi instead.
	''' </summary>
	Private Sub EffMax_Max_gosub(ByRef max As Single, ByRef nucol As Short)
		Dim i As Short
		'UPGRADE_WARNING: La limite inférieure du tableau MaxEff correspond désormais à 1. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE7-A68E-41B2-9A42-03EF9A39710A"'
		For i = 1 To Eclisse.MaxNb
			max = Math2d.maxi(max, Eclisse.MaxEff(i, nucol))
		Next i
	End Sub
	
	''' <summary>
	''' Same fold, combining values with Math2d.MiniNonNul and two extra zero arguments; the result
	''' still comes back in max.
	''' </summary>
	Private Sub EffMax_Min_gosub(ByRef max As Single, ByRef nucol As Short)
		Dim i As Short
		'UPGRADE_WARNING: La limite inférieure du tableau MaxEff correspond désormais à 1. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE7-A68E-41B2-9A42-03EF9A39710A"'
		For i = 1 To Eclisse.MaxNb
			max = Math2d.MiniNonNul(max, Eclisse.MaxEff(i, nucol), 0, 0)
		Next i
	End Sub
	
	'**** COMPAT "TplCodes" PAR BL06
	Public Function BL06_TplCodes_Bou(ByRef c As String, ByRef NbGrp As Byte, ByRef BOU_Dia As Short, ByRef Bou_Jeu As Single, ByRef bou() As t6_GrpBou, ByRef NbBou As Short, ByRef res As t6_ResGrpBou, ByRef don As Metal.Tbou) As String
		Dim s As String = ""
		
		' Maps a template code to text. Dimensions, forces and rates go through the RTF_module
		' formatters, while counts and bolt numbers use CStr. Codes listed together, such as
		' "TOL"/"JEU" or "DIA.TROU"/"DTR", are aliases for the same value. An unknown code returns
		' the empty string.
		Select Case c
			Case "NPLN_CIS" : s = CStr(res.Nplan_cis)
			Case "V.ADM" : s = RTF_module.valEFP(res.Vadm, False)
			Case "V.MAX" : s = RTF_module.valEFP(res.VMax, False)
			Case "TX.MAX" : s = RTF_module.valTX(res.txMAX)
			Case "EP" : s = RTF_module.valDIM(res.ep, False, False)
			Case "TOL", "JEU" : s = RTF_module.valDIM(Bou_Jeu, False, False)
			Case "DIA.BOU", "DIA" : s = CStr(BOU_Dia)
			Case "DIA.TROU", "DTR" : s = CStr(don.DiaTrou)
			Case "DIA.CLE" : s = CStr(don.DiaCle)
			Case "DIA.RONDELLE" : s = CStr(don.DiaRond)
			Case "SEC_CIS" : s = RTF_module.valSEC(res.Sec_cis)
			Case "NBBOU" : s = CStr(NbBou)
			Case "NBGRP" : s = CStr(NbGrp)
			Case "CDG_X" : s = RTF_module.valDIM(res.cdg_x, False, False)
			Case "CDG_Y" : s = RTF_module.valDIM(res.cdg_y, False, False)
			Case "D.MAX_ADM" : s = RTF_module.valDIM(res.dmax_adm, False, False)
			Case "D.MAX" : s = RTF_module.valDIM(res.Dmax, False, False)
			Case "D.MAX_NU.BOU1" : s = CStr(res.dmax_nubou1)
			Case "D.MAX_NU.BOU2" : s = CStr(res.dmax_nubou2)
			Case "D.MIN" : s = RTF_module.valDIM(res.dMIN, False, False)
			Case "D.MIN_NU.BOU1" : s = CStr(res.dmin_nubou1)
			Case "D.MIN_NU.BOU2" : s = CStr(res.dmin_nubou2)
			Case "PINCE.Y_ADM" : s = RTF_module.valDIM(res.Pmin_y, False, False)
			Case "PINCE.X_ADM" : s = RTF_module.valDIM(res.Pmin_x, False, False)
		End Select
		
		BL06_TplCodes_Bou = s
		
	End Function
	
	'*** UTILITAIRE GENERAL POUR LA BOITE DE DIALOGUE OPTIONS D'AFFICHAGE
	
	Private Sub BL06_inicmb_bou_axe(ByRef c As System.Windows.Forms.ComboBox, ByVal v As e6_typAXEbou)
		' Clearing the list first lets the combo be refilled without duplicating items. The five
		' entries are in a fixed order, so each e6_typAXEbou value must equal the position 0 to 4
		' of its entry for SelectedIndex to pick it.
		With c
			With .Items
				.Clear()
				.Add("Non")
				.Add("--")
				.Add("--+")
				.Add("--x")
				.Add("--+x")
			End With
			.SelectedIndex = v
		End With
	End Sub
	
	Private Sub BL06_inicmb_bou_tx(ByRef c As System.Windows.Forms.ComboBox, ByVal v As Short)
		' Three entries at positions 0 to 2. The stored rate option is used directly as the index,
		' so it must stay within that range.
		With c
			With .Items
				.Clear()
				.Add("Jamais")
				.Add("Toujours")
				.Add("Taux>0")
			End With
			.SelectedIndex = v
		End With
	End Sub
	
	Public Sub BL06_Affi_OptAff_Vue(ByRef frm As BL06_OptAff, ByRef Opt As t6_OptAff_Vue, ByRef nuvue As Short)
		' Every control is an array indexed by nuvue, so each view has its own set. The flags pass
		' through CInt and Abs, so True stored as -1 and a numeric 1 both check the box, and only
		' 0 leaves it unchecked.
		With Opt
			frm.chk6_CotY_BouAME_pou(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotY_bouAME_Pou)))
			frm.chk6_CotX_BouAME_pou(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotX_bouAME_Pou)))
			frm.chk6_CotY_BouAIL_pou(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotY_bouAIL_Pou)))
			frm.chk6_CotX_BouAIL_pou(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotX_bouAIL_Pou)))
			frm.chk6_CotY_BouAME_PLa(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotY_bouAME_PLa)))
			frm.chk6_CotX_BouAME_PLa(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotX_bouAME_PLa)))
			frm.chk6_CotY_BouAIL_PLe(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotY_bouAIL_PLe)))
			frm.chk6_CotX_BouAIL_PLe(nuvue).Checked = CBool(System.Math.Abs(CInt(.cotX_bouAIL_PLe)))
			frm.chk6_Msk_PouG(nuvue).Checked = CBool(System.Math.Abs(CInt(.msk_PouG)))
			frm.chk6_Msk_PouD(nuvue).Checked = CBool(System.Math.Abs(CInt(.msk_PouD)))
			frm.chk6_Msk_PLa(nuvue).Checked = CBool(System.Math.Abs(CInt(.msk_PLa)))
			frm.chk6_Msk_PLe(nuvue).Checked = CBool(System.Math.Abs(CInt(.msk_PLe)))
			frm.chk6_Msk_trouAIL(nuvue).Checked = CBool(System.Math.Abs(CInt(.msk_trouAIL)))
			frm.chk6_Msk_trouAME(nuvue).Checked = CBool(System.Math.Abs(CInt(.msk_trouAME)))
			BL06_inicmb_bou_axe(frm.cmbBL06_BouAME_Axe(nuvue), .BouAME_Axe)
			frm.chkBL06_BouAME_Num(nuvue).Checked = CBool(System.Math.Abs(CInt(.BouAME_Num)))
			BL06_inicmb_bou_tx(frm.cmbBL06_BouAME_Tx(nuvue), .BouAME_Tx)
			frm.chkBL06_BouAME_CDG(nuvue).Checked = CBool(System.Math.Abs(CInt(.BouAME_cdg)))
			BL06_inicmb_bou_axe(frm.cmbBL06_BouAIL_Axe(nuvue), .BouAIL_Axe)
			frm.chkBL06_BouAIL_Num(nuvue).Checked = CBool(System.Math.Abs(CInt(.BouAIL_Num)))
			BL06_inicmb_bou_tx(frm.cmbBL06_BouAIL_Tx(nuvue), .BouAIL_Tx)
			frm.chkBL06_BouAIL_CDG(nuvue).Checked = CBool(System.Math.Abs(CInt(.BouAIL_cdg)))
			frm.chkBL06_TraitCoupe(nuvue).Checked = CBool(System.Math.Abs(CInt(.TraitCoupe)))
		End With
	End Sub
	
	Public Sub BL06_Recup_OptAff_Vue(ByRef frm As BL06_OptAff, ByRef Opt As t6_OptAff_Vue, ByRef nuvue As Short)
		Dim a As String
		' Key prefix shared with BL06_Load_Cfg_OptAff_Vue. For example, nuvue 2 gives keys such as
		' "OptAff_VUE(2).COT_BOU.AME".
		a = "OptAff_VUE(" & nuvue & ")."
		With Opt
			.cotY_bouAME_Pou = frm.chk6_CotY_BouAME_pou(nuvue).Checked
			.cotX_bouAME_Pou = frm.chk6_CotX_BouAME_pou(nuvue).Checked
			.cotY_bouAME_PLa = frm.chk6_CotY_BouAME_PLa(nuvue).Checked
			.cotX_bouAME_PLa = frm.chk6_CotX_BouAME_PLa(nuvue).Checked
			' Each group is saved as one space-separated string in a fixed order that the loader
			' reads back by position. CShort(True) is -1, so Y on with the rest off saves "-1 0 0
			' 0".
			COMMUN.WCfgStr(nprg, a & "COT_BOU.AME", CStr(CShort(.cotY_bouAME_Pou)) & " " & CStr(CShort(.cotX_bouAME_Pou)) & " " & CStr(CShort(.cotY_bouAME_PLa)) & " " & CStr(CShort(.cotX_bouAME_PLa)), False)
			.cotY_bouAIL_Pou = frm.chk6_CotY_BouAIL_pou(nuvue).Checked
			.cotX_bouAIL_Pou = frm.chk6_CotX_BouAIL_pou(nuvue).Checked
			.cotY_bouAIL_PLe = frm.chk6_CotY_BouAIL_PLe(nuvue).Checked
			.cotX_bouAIL_PLe = frm.chk6_CotX_BouAIL_PLe(nuvue).Checked
			COMMUN.WCfgStr(nprg, a & "COT_BOU.AIL", CStr(CShort(.cotY_bouAIL_Pou)) & " " & CStr(CShort(.cotX_bouAIL_Pou)) & " " & CStr(CShort(.cotY_bouAIL_PLe)) & " " & CStr(CShort(.cotX_bouAIL_PLe)), False)
			.msk_PouG = frm.chk6_Msk_PouG(nuvue).Checked
			.msk_PouD = frm.chk6_Msk_PouD(nuvue).Checked
			.msk_PLa = frm.chk6_Msk_PLa(nuvue).Checked
			.msk_PLe = frm.chk6_Msk_PLe(nuvue).Checked
			COMMUN.WCfgStr(nprg, a & "MSQ_ELT", CStr(CShort(.msk_PouG)) & " " & CStr(CShort(.msk_PouD)) & " " & CStr(CShort(.msk_PLa)) & " " & CStr(CShort(.msk_PLe)), False)
			.msk_trouAIL = frm.chk6_Msk_trouAIL(nuvue).Checked
			.msk_trouAME = frm.chk6_Msk_trouAME(nuvue).Checked
			COMMUN.WCfgStr(nprg, a & "MSQ_TROU", CStr(CShort(.msk_trouAIL)) & " " & CStr(CShort(.msk_trouAME)), False)
			' The combo indexes are stored directly as option values, which matches the positions
			' filled by BL06_inicmb_bou_axe and BL06_inicmb_bou_tx.
			.BouAME_Axe = frm.cmbBL06_BouAME_Axe(nuvue).SelectedIndex
			.BouAME_Num = frm.chkBL06_BouAME_Num(nuvue).Checked
			.BouAME_Tx = frm.cmbBL06_BouAME_Tx(nuvue).SelectedIndex
			.BouAME_cdg = frm.chkBL06_BouAME_CDG(nuvue).Checked
			COMMUN.WCfgStr(nprg, a & "BOU_AME", CStr(.BouAME_Axe) & " " & CStr(CShort(.BouAME_Num)) & " " & CStr(.BouAME_Tx) & " " & CStr(CShort(.BouAME_cdg)), False)
			.BouAIL_Axe = frm.cmbBL06_BouAIL_Axe(nuvue).SelectedIndex
			.BouAIL_Num = frm.chkBL06_BouAIL_Num(nuvue).Checked
			.BouAIL_Tx = frm.cmbBL06_BouAIL_Tx(nuvue).SelectedIndex
			.BouAIL_cdg = frm.chkBL06_BouAIL_CDG(nuvue).Checked
			COMMUN.WCfgStr(nprg, a & "BOU_AIL", CStr(.BouAIL_Axe) & " " & CStr(CShort(.BouAIL_Num)) & " " & CStr(.BouAIL_Tx) & " " & CStr(CShort(.BouAIL_cdg)), False)
			.TraitCoupe = frm.chkBL06_TraitCoupe(nuvue).Checked
			' The leading 0 fills the first position, so TraitCoupe sits in the second slot, which
			' is the one the loader reads.
			COMMUN.WCfgStr(nprg, a & "POU", "0 " & CStr(.TraitCoupe), False)
		End With
	End Sub
	
	Private Sub BL06_Load_Cfg_OptAff_Vue(ByRef optaff As t6_OptAff_Vue, ByRef nuvue As Short, Optional ByRef defo_BouAME As String = "", Optional ByRef defo_BouAIL As String = "")
		Dim a As String
		a = "OptAff_VUE(" & nuvue & ")."
		With optaff
			' Each DecompCfgStr call splits the stored string, or the given default, into
			' COMMUN.xai. The values are read by position and must be copied out before the next
			' call overwrites xai. By default only the two PLa dimension flags of the AME group
			' are set, to -1.
			COMMUN.DecompCfgStr(a & "COT_BOU.AME", "0  0  -1  -1", False, nprg)
			.cotY_bouAME_Pou = COMMUN.xai(1)
			.cotX_bouAME_Pou = COMMUN.xai(2)
			.cotY_bouAME_PLa = COMMUN.xai(3)
			.cotX_bouAME_PLa = COMMUN.xai(4)
			COMMUN.DecompCfgStr(a & "COT_BOU.AIL", "0 0 0 0", False, nprg)
			.cotY_bouAIL_Pou = COMMUN.xai(1)
			.cotX_bouAIL_Pou = COMMUN.xai(2)
			.cotY_bouAIL_PLe = COMMUN.xai(3)
			.cotX_bouAIL_PLe = COMMUN.xai(4)
			COMMUN.DecompCfgStr(a & "MSQ_ELT", "", False, nprg)
			.msk_PouG = COMMUN.xai(1)
			.msk_PouD = COMMUN.xai(2)
			.msk_PLa = COMMUN.xai(3)
			.msk_PLe = COMMUN.xai(4)
			COMMUN.DecompCfgStr(a & "MSQ_TROU", "", False, nprg)
			.msk_trouAIL = COMMUN.xai(1)
			.msk_trouAME = COMMUN.xai(2)
			' The defaults for the bolt groups come from the caller, so each view can start with
			' different bolt display settings.
			COMMUN.DecompCfgStr(a & "BOU_AME", defo_BouAME, False, nprg)
			.BouAME_Axe = COMMUN.xai(1)
			.BouAME_Num = COMMUN.xai(2)
			.BouAME_Tx = COMMUN.xai(3)
			.BouAME_cdg = COMMUN.xai(4)
			COMMUN.DecompCfgStr(a & "BOU_AIL", defo_BouAIL, False, nprg)
			.BouAIL_Axe = COMMUN.xai(1)
			.BouAIL_Num = COMMUN.xai(2)
			.BouAIL_Tx = COMMUN.xai(3)
			.BouAIL_cdg = COMMUN.xai(4)
			COMMUN.DecompCfgStr(a & "POU", "", False, nprg)
			' Only the second value of the POU entry is used, which matches the "0 " prefix
			' written by BL06_Recup_OptAff_Vue.
			.TraitCoupe = COMMUN.xai(2)
		End With
	End Sub
	
	Public Sub BL06_OptAffVue_Tout(ByRef Vue As t6_OptAff_Vue)
		' Clears all six mask flags of the view and leaves its dimension and bolt display options
		' unchanged.
		With Vue
			.msk_PouG = False
			.msk_PouD = False
			.msk_PLa = False
			.msk_PLe = False
			.msk_trouAME = False
			.msk_trouAIL = False
		End With
	End Sub
	
End Module
