' Reads the sections of a .UTI data file into global connection records, and can rewrite the
' file's title line. BLUTI_Load07 and BLUTI_Load05 expect channel 27 to be already open and
' positioned at a section body, with its line count in nlin. Each of them reads that many lines
' through UTILectLig(27), which fills xac, xad and xai, and then dispatches on the uppercased
' first field. UTI_Lect_PosL opens the file itself and fills the per-bar BL4_EpG table that
' UTI_BL4_Prim reads later. UTI_BL4_Prim relies on testSEC0_Gusset or UTI_BL4_SEC to fill
' section_tmp before copying it into Att04.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form
	
	
	
	'===============================================================================
	Sub BLUTI_Load07()
		'===============================================================================
		
		Dim i As Short
		' Loop counter only: each pass consumes one file line through UTILectLig(27).
		Dim il As Short
		
		Dim t As String
		Dim iGrp As Short ' indice groupe de boulons
		
		' Reset here, then raised to the highest group index met, so group lines may come in any
		' order; a group 3 line followed by a group 1 line leaves NbGrpBou = 3.
		a07_VAL.NbGrpBou = 0
		
		For il = 1 To nlin
			UTILectLig(27)
			
			t = UCase(xac(1))
			
			If wStrLeft(t, "GRPBOU") Then
				
				iGrp = Val(t)
				
				' Any index outside 1 to 9 is dropped silently, including 0, which Val returns
				' when it finds no leading number.
				If iGrp > 0 And iGrp <= 9 Then
					a07_VAL.NbGrpBou = maxi(iGrp, a07_VAL.NbGrpBou)
					
					With a07_VAL.GrpBou(iGrp)
						
						' The second field chooses which part of the group this line fills;
						' unknown subkeys are ignored.
						Select Case UCase(xac(2))
							Case "REPART"
								.RepartMode = xad(1)
								.Origine = xad(2)
								.DistMax = xad(3)
								.dist = xad(4)
								.NbBou = xad(5)
								.nLstE = xad(6)
							Case "P0"
								' P0 and P1 share one helper, which receives the point and its
								' matching offset field of the current group.
								Call BLUTI_Load07_PA(.p0, .P0_dx)
							Case "P1"
								Call BLUTI_Load07_PA(.p1, .P1_dx)
							Case "ECART_D"
								
								' Exactly ten gap values are copied whatever nLstE holds, so
								' LstE_D and LstE_N need indices 1 to 10.
								For i = 1 To 10
									.LstE_D(i) = xad(i)
								Next 
								
							Case "ECART_N"
								
								For i = 1 To 10
									.LstE_N(i) = xad(i)
								Next 
								
						End Select
						
					End With
				End If
				
			ElseIf wStrLeft(t, "PLAG_") Then 
				' The whole key is passed so the helper can pick the plate field; left and right
				' plates use the same helper.
				BLUTI_Load07_Platine(t, a07_VAL.PLaG)
			ElseIf wStrLeft(t, "PLAD_") Then 
				BLUTI_Load07_Platine(t, a07_VAL.PLaD)
				
				
			ElseIf wStrLeft(t, "REN.AILE_") Then 
				' Side (G or D) and face (SUP or INF) select one of four flange stiffener targets;
				' a key matching none of the four is dropped.
				If wStrLeft(t, "G.SUP_") Then 
					BLUTI_Load07_RenAile(t, a07_BAR.PouG.RenAileSup)
				ElseIf wStrLeft(t, "G.INF_") Then 
					BLUTI_Load07_RenAile(t, a07_BAR.PouG.RenAileInf)
				ElseIf wStrLeft(t, "D.SUP_") Then 
					BLUTI_Load07_RenAile(t, a07_BAR.PouD.RenAileSup)
				ElseIf wStrLeft(t, "D.INF_") Then 
					BLUTI_Load07_RenAile(t, a07_BAR.PouD.RenAileInf)
				End If
				
			ElseIf wStrLeft(t, "REN.BOU.EXT_") Then 
				If wStrLeft(t, "G.SUP") Then 
					BLUTI_Load07_RenBouExt(t, a07_BAR.PouG.RenBouExtSup)
				ElseIf wStrLeft(t, "G.INF") Then 
					BLUTI_Load07_RenBouExt(t, a07_BAR.PouG.RenBouExtInf)
				ElseIf wStrLeft(t, "D.SUP") Then 
					BLUTI_Load07_RenBouExt(t, a07_BAR.PouD.RenBouExtSup)
				ElseIf wStrLeft(t, "D.INF") Then 
					BLUTI_Load07_RenBouExt(t, a07_BAR.PouD.RenBouExtInf)
				End If
				
			Else
				' Any key not caught by the prefix tests must match exactly; others are skipped
				' without error.
				Select Case t
					Case "OPT_SYM"
						' A nonzero integer field means True.
						a07_VAL.Sym_RenBouExt = xai(1) <> 0
						a07_VAL.Sym_RenAile = xai(2) <> 0
						a07_VAL.Sym_Pla = xai(3) <> 0
						a07_VAL.Sym_Jar = xai(4) <> 0
						
					Case "OPT_CAL1"
						' Field 3 is not read; flags 1 and 2 come from xad, while fields 7 to 10
						' come from xai.
						a07_VAL.AtmosProtégée = xad(1) <> 0
						a07_VAL.Filetage_NoCis = xad(2) <> 0
						a07_VAL.ClasseAttHR = xad(4)
						a07_VAL.coef_frot = xad(5)
						a07_VAL.RenBouExt_chanfrein = xad(6)
						
						a07_VAL.Calcul_Wld = xai(7) <> 0
						a07_VAL.VerifSecRDM = xai(8) <> 0
						a07_VAL.LimGdHaut = xai(9)
						a07_VAL.art91 = xai(10)
						
					Case "OPT_CAL2" ' RENFORTS EXTERIEURS PLATINE
						a07_VAL.Verif_PLA_soudable = xai(1) <> 0
						a07_VAL.VerifSecRDM_WithExtStiffeners = xai(2) <> 0
						
					Case "PLA_OPT"
						' This option is stored on a07_BAR, not on a07_VAL like the other options.
						a07_BAR.dirPLA = xad(1)
						
					Case "BOU" ' DIAMETRE DES BOULONS
						' The bolt file name is text from xac(2), while class, strength and
						' clearance are numeric fields.
						a07_VAL.BouFic = xac(2)
						a07_VAL.BouClasse.ClasBou = xad(1)
						a07_VAL.BouClasse.sig = xad(2)
						a07_VAL.BouJeu = xad(3)
						
					Case "BOU_DIA"
						a07_VAL.BouDia.diabou = xad(1)
						a07_VAL.BouDia.DiaCle = xad(2)
						a07_VAL.BouDia.DiaRond = xad(3)
						a07_VAL.BouDia.DiaTrou = xad(4)
						a07_VAL.BouDia.EpRond = xad(5)
						a07_VAL.BouDia.Hcle = xad(6)
						a07_VAL.BouDia.surf = xad(7)
						
					Case "BOU_OPT"
						'----- Optimisation des caractéristiques des boulons
						A07_OptGenBou_tri = xad(1)
						'-----  Suppression des éventuelles collisions de boulons
						A07_SupprBouCollision = xad(2) <> 0
						'-----  Epaisseur minimale entre bord et Bou si collision
						A07_EpsBouCollision = xad(3)
						
					Case "BOU_HOR"
						
						a07_VAL.BouSym = xad(1) <> 0
						a07_VAL.NbFileV = xad(2)
						a07_VAL.FileV_DistInt_ini = xad(3)
						a07_VAL.FileV_dIntExt = xad(4)
						a07_VAL.FileV_DistExt = xad(5)
						a07_VAL.FileV_DistInt = xad(6)
						
					Case "MSG_OPT"
						' Message options set module-level flags rather than a07_VAL fields.
						A07_MsgDétailCollision = xai(1) <> 0
						A07_MsgRappelsConstructifs = xai(2) <> 0
				End Select
				
			End If
		Next il
		
	End Sub
	
	
	
	'===============================================================================
	Sub BLUTI_Load05()
		'===============================================================================
		'---------------- Lecture du fichier texte de chargement UTI
		' BL5 PLA DOS A DOS
		' LECTURE DES DEFINITIONS DES PLATINES
		
		Dim J As Short
		Dim il As Short
		Dim car As String
		' Receives up to 100 space-separated tokens from a BOU_CNTR_DIST line.
		Dim TabStr(100) As String
		
		For il = 1 To nlin
			UTILectLig(27)
			
			car = UCase(xac(1))
			
			' Unknown keys, and BOU_BRIDE, which has an empty branch, leave don5 unchanged.
			Select Case car
				'-------- positions des raidisseurs Coupes 1
				Case "POS_RAID"
					don5.PosRaidPlaInf = xad(1)
					don5.PosRaidPlaSup = xad(2)
					don5.PosRaidPotInf = xad(3)
					don5.PosRaidPotSup = xad(4)
					
					'------------ DIM
				Case "DIM"
					don5.Plat_E_ini = xad(1)
					don5.Plat_B_ini = xad(2)
					don5.Plat_H_ini = xad(3)
					
					'------- DEBORD"
				Case "DEBORD"
					don5.Plat_débord_sup = xad(1)
					don5.Plat_débord_inf = xad(2)
					don5.Plat_numat = xai(3)
					don5.excentr = xad(4)
					
					'-------BOU_BRIDE"
				Case "BOU_BRIDE"
					
					'----- BOU_1"
				Case "BOU_1"
					don5.bou_cls = xad(1)
					don5.BOU_Dia = xad(2)
					don5.Bou_dy_ini = xad(3)
					don5.NRaidPot = xai(4)
					' Clamped to 1 to 2: an input of 0 becomes 1 and 5 becomes 2.
					If don5.NRaidPot < 1 Then don5.NRaidPot = 1
					If don5.NRaidPot > 2 Then don5.NRaidPot = 2
					
					'---------- BOU_2"
				Case "BOU_2"
					don5.bou_pinf_ini = xad(1)
					don5.bou_psup_ini = xad(2)
					
				Case "RAID_POT"
					Call BLUTI_Load05_Raid(don5.RaidPot)
					
				Case "RAID_PLA_SUP"
					Call BLUTI_Load05_Raid(don5.RaidPlaSup)
				Case "RAID_PLA_INF"
					Call BLUTI_Load05_Raid(don5.RaidPlaInf)
					
				Case "RAID_PLA_BOU_CENTR"
					Call BLUTI_Load05_Raid(don5.RaidPlaBouCent)
					
				Case "RAID_POT_BOU_CENTR"
					Call BLUTI_Load05_Raid(don5.RaidPotBouCent)
					
					'--------- BOU_CNTR"
				Case "BOU_CNTR"
					don5.bou_centraux_ajust = xai(1)
					don5.bou_centraux_nb = xai(2)
					don5.bou_centraux_dx = xad(3)
					
					
				Case "BOU_CNTR_DIST"
					' J gets reused as the loop counter, so the copy count is bou_centraux_nb as
					' last set (normally by a BOU_CNTR line), not the number of tokens split; each
					' token string is converted implicitly under Option Strict Off.
					DecompString(xac(2), " ", 100, TabStr, J, False)
					For J = 1 To don5.bou_centraux_nb
						don5.bou_centraux_dist(J) = TabStr(J)
					Next 
					
					'--------- GOUSSET HOR"
				Case "GOUSSET"
					don5.gous_e = xad(1)
					don5.gous_b_ini = xad(2)
					
					'-----SOUD"
				Case "SOUDURE"
					' The weld material number is looked up by the name in text field 2; the
					' throat comes from the first numeric field.
					don5.Soud_numat = NuMaterio(xac(2), False, -2147484)
					don5.gous_asoud_ini = xad(1)
					
					'--------- GOUSSET coins"
				Case "G_COINS"
					don5.G_Coin_inf_x = xad(1)
					don5.G_Coin_inf_y = xad(2)
					don5.G_Coin_sup_x = xad(3)
					don5.G_Coin_sup_y = xad(4)
					
				Case Else
			End Select
		Next il
		
	End Sub
	
	'===============================================================================
	Sub UTI_BL4_Gen()
		'===============================================================================
		' APPELE au chargement des données du fichier .UTI
		' INITIALISATIONS
		
		'MODIF 12/01/2007 f-Ep_Gou
		'   Epaisseurs du gousset
		'   par defaut epaisseur mini
		Att04.PGOU_e = 0.01
		
		'   materiau par defaut S235
		Att04.PGOU_numat = numat_S235
		
		' deformation génante
		Att04.DeformationGenante = UTI_BL4_DeformationGenante
		' Nombre de boulons minimum consideres
		Att04.NbBouMini = UTI_BL4_NbBouMini
	End Sub
	
	'===============================================================================
	Sub UTI_BL4_Prim(ByVal numemb1 As Short, ByVal numemb2 As Short, ByVal sensB1 As Short)
		'===============================================================================
		'' Appelé depuis UTI_BL4_Att
		
		' INITIALISATIONS  dépendant de la primaire 'numemb1'
		
		Dim OkSEC0_primaire, avecEff As Boolean
		Dim occ1 As Short
		Dim i As Short
		Dim Typ As Short
		Dim effens2(80, 6) As Double
		
		'MODIF le 26/07/05 f_Ep_Gous
		'   epaisseur gousset imposée par l'utilisateur seulement si elle est defini postivitive
		If BL4_EpG(numemb1) > 0 Then
			' Only a positive thickness overrides; otherwise PGOU_e keeps its earlier value, such
			' as the 0.01 set in UTI_BL4_Gen.
			Att04.PGOU_e = BL4_EpG(numemb1)
		End If
		Att04.prim_numat = bar(numemb1).numat
		' A material number of 0 means unset and is replaced by the default steel.
		If Att04.prim_numat = 0 Then Att04.prim_numat = nuMatAcier
		
		' angle de la primaire
		Dim igeo As Short = bar(numemb1).igeo
		Dim Nar1 As Short = jzz(numemb1, 1)
		Dim NAR2 As Short = jzz(numemb1, 2)
		If Nar1 = Noe Then occ1 = 0 Else occ1 = 1
		Dim numeles As Short ' num element support
		' The support element is the bar's end that is not the current node Noe; occ1 is 0 when
		' Noe is the first end.
		If Nar1 = Noe Then numeles = NAR2 Else numeles = Nar1 ' element support
		
		' liaison primaire simple traitee ici
		Dim epa_sup As Short
		
		Att04.prim_angle = angle_degré(xzz(numeles) - xzz(Noe), yzz(numeles) - yzz(Noe))
		
		Dim rot_sec As Single
		
		' Folds the angle: 200 gives 20, 135 gives -45, and 90 is kept.
		If Att04.prim_angle >= 180 Then
			Att04.prim_angle = Att04.prim_angle - 180.0#
		ElseIf Att04.prim_angle > 90 Then 
			Att04.prim_angle = Att04.prim_angle - 180.0#
		End If
		
		'----- Remplit section_tmp et ajuste le point de calcul
		If testSEC0_Gusset(numemb1, rot_sec, sensB1) = False Then
			avecEff = (occ1 = 1)
			Call UTI_BL4_SEC(numemb1, rot_sec, OkSEC0_primaire, avecEff)
		End If
		
		
		Typ = section_tmp.pro.typ
		Att04.prim_section = section_tmp
		
		' prise en compte de la rotation
		Att04.PSEC_Tourne = Not rot_sec = 0
		
		' efforts
		avecEff = True
		' avecEff is set to True before the type query; efforts are read only for a membrure
		' primary.
		If BL04_TypePrim(avecEff) = e04_prim_type.membrure Then
			
			' The first effort column of numemb1 fills effg(i,1) and that of numemb2 fills
			' effg(i,2); occ1 is recomputed for the second bar's end at Noe.
			LectEff(ficlia, numemb1, occ1, effens2)
			
			For i = 1 To 80
				effg(i, 1) = effens2(i, 1)
			Next i
			occ1 = IIf(jzz(numemb2, 1) = Noe, 0, 1)
			LectEff(ficlia, numemb2, occ1, effens2)
			For i = 1 To 80
				effg(i, 2) = effens2(i, 1)
			Next i
		End If
	End Sub
	
	
	
	
	
	Function testSEC0_Gusset(ByVal nubar As Integer, Optional ByRef rot_sec As Single = 0, Optional ByVal sensB1 As Integer = -1) As Boolean
		'------------- Remplit section_tmp à partir d'un profil standard
		' Renvoie False si les dimensions de prof.w (cmb ou std) sont incorrectes ou section non sym
		' Rempli aussi le nuprf de la partie rainure exploitee dans testSem0
		Dim prof_w, w, carj As METAL.Tprof
		Dim par As METAL.Tcar
		Dim parr As METAL.Tcar
		
		Dim nom, nomj As String ' nom du profil
		Dim wnuprf As Short ' num profil
		Dim nujprf As Short ' num profil rainure
		Dim i As Integer
		Dim pwj As Single
		
		Dim igeo As Integer = bar(nubar).igeo
		Dim pw As Single
		
		' The profile text is split at the first space: "ABC 12.5" gives name "ABC" and pw 12.5;
		' with no space pw stays 0.
		If geoprof(igeo) > "" Then
			nom = geoprof(igeo)
			i = InStr(nom, " ")
			If i > 0 Then
				pw = Mid(nom, i)
				nom = VB.Left(nom, i - 1)
			End If
			If nom > "" Then
				profcar_metre(nom, pw, wnuprf, par, prof_w, 0)
			Else ' dimensions non entrees => on ne cree pas de Sec0@
				testSEC0_Gusset = False
				Exit Function
			End If
		End If
		
		nomj = ""
		' A jcod magnitude above 1000 marks a composed profile, whose second part is looked up
		' into carj.
		If Math.Abs(bar(nubar).jcod) > 1000 Then
			nujprf = bar(nubar).Jprf2_Num
			PROFlab(nujprf, nomj, pwj)
			profcar_metre("?", 0, nujprf, parr, carj, 0)
		End If
		
		testSEC0_Gusset = True
		rot_sec = 0
		section_tmp.nuprf = wnuprf
		section_tmp.car = par
		section_tmp.pro = prof_w
		
		Dim signe_nu As Integer = Math.Sign(bar(nubar).jcod)
		
		Select Case bar(nubar).jcod
			' Inclined-flange forms keep the main rolled profile unchanged.
			Case e_cmbprf.formHI, -1104, -1103, e_cmbprf.formIT90, -6104, -6103
				'Pour les semelles inclinées
			Case e_cmbprf.formI2H, e_cmbprf.formI2T
				' Prise en compte des nouveaux profilés composés
				section_tmp.nuprf = 0
				section_tmp.pro.typ = METAL.e_SectionForm.I
				' Composed height is twice the second part's height plus the main web: carj.h 0.2
				' and tw 0.01 give 0.41.
				section_tmp.pro.h = carj.h * 2# + prof_w.tw
				section_tmp.pro.b = carj.b
				section_tmp.pro.tw = carj.tw
				section_tmp.pro.tf = carj.tf
				section_tmp.pro.r = carj.r
			Case e_cmbprf.formit, -6101, e_cmbprf.formIH, -1101
				' Prise en compte des nouveaux profilés composés
				
				If sensB1 = signe_nu Then
					rot_sec = 90
					section_tmp.nuprf = wnuprf
					section_tmp.pro = prof_w
				Else
					section_tmp.nuprf = 0
					section_tmp.pro.typ = METAL.e_SectionForm.I
					section_tmp.pro.h = carj.h * 2# + prof_w.tw
					section_tmp.pro.b = carj.b
					section_tmp.pro.tw = carj.tw
					section_tmp.pro.tf = carj.tf
					section_tmp.pro.r = carj.r
				End If
				
			' section_tmp already holds the main profile here even though False is returned.
			Case Else
				' profil suivant
				testSEC0_Gusset = False
		End Select
	End Function
	
	
	'===============================================================================
	Sub UTI_Lect_PosL()
		'===============================================================================
		'' Appele par 'UTIEcrEtaB_lect' si (type_Att = c_BL4_corn_gous or cBL4_gous_semelle)
		
		
		' Lecture de la position des laisons (derriere ou devant)
		Dim il As String
		Dim numLig, i As Short
		
		' Bars 1 to 300 get defaults first, so bars absent from the file stay behind with zero
		' thickness, diameter and count.
		For i = 1 To 300
			BL4_PosL(i) = e_pos_l.derriere
			BL4_EpG(i) = 0
			BL4_DiaBou(i) = 0
			BL4_NbrBou(i) = 0
		Next 
		
		FileClose(27)
		' The two header lines are skipped before section headers are read.
		FileOpen(27, ficlia, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		il = [LineInput](27)
		il = [LineInput](27)
		
		Do While Not EOF(27)
			' Each section header gives its name, a number, its line count nlin and two column
			' counts; a numeric name ends the scan.
			Input(27, il)
			Input(27, numLig)
			Input(27, nlin)
			Input(27, ncola)
			Input(27, ncoln)
			If IsNumeric(il) Then Exit Do
			
			Select Case il
				Case "CAL_L"
					'-------------
					' ---  LIAISON ENTRE BARRES
					For i = 1 To nlin
						Call UTILectLig(27)
						' In CAL_L the bar number is the line's own number from UTILectLig.
						numLig = nulin
						If numLig > 0 And numLig <= 300 Then
							BL4_EpG(numLig) = xad(1)
							BL4_DiaBou(numLig) = xad(3)
							BL4_NbrBou(numLig) = xad(4)
						End If
					Next 
					
					
				Case "POS_L"
					'---- position des liaison (derriere ou devant latéral)
					
					For i = 1 To nlin
						Call UTILectLig(27)
						' Only the first POS_L line is used, and numLig there is still the section
						' header's number.
						Select Case i
							Case 1
								If numLig > 0 And numLig <= 300 Then
									BL4_PosL(numLig) = xai(1)
								End If
						End Select
					Next 
					
				Case Else
					' Other sections are skipped line by line; reaching end of file leaves the
					' outer loop.
					For i = 1 To nlin
						If EOF(27) Then Exit Do
						il = [LineInput](27)
					Next 
			End Select
		Loop 
		
		FileClose(27)
		Return
	End Sub
	
	'
	Sub ChgTitreUTI(ByRef NouveauTitre As String)
		'==========================================================================================
		Dim Tmpficlia As String = ficlia
		Dim lu, ecr As Short
		Dim ligne As String
		
		' The copy is written under the same name with .UTI swapped for .$$$.
		remplace(Tmpficlia, ".UTI", ".$$$", 999)
		lu = FreeFile()
		FileOpen(lu, ficlia, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		
		ecr = FreeFile()
		FileOpen(ecr, Tmpficlia, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		
		' The first line is copied as is, the second is replaced by NouveauTitre, and the rest is
		' copied unchanged.
		ligne = LineInput(lu)
		PrintLine(ecr, ligne)
		ligne = LineInput(lu)
		PrintLine(ecr, NouveauTitre)
		
		Do While EOF(lu) = False
			ligne = LineInput(lu)
			PrintLine(ecr, ligne)
		Loop 
		
		FileClose(lu, ecr)
		
		' The original is deleted only after both files are closed, then the copy takes its name.
		Kill(ficlia)
		Rename(Tmpficlia, ficlia)
	End Sub
	
End Class
