' Loads configuration defaults and saved data for the column-foot module, with all results kept in
' module-wide globals such as pied, don2, qval and ATT_info. BL02_Load_Cfg calls DecompCfgStr for
' each space-separated setting; each call refills the shared xai/xad arrays, so every block copies
' them out before the next call. BL02_Load opens a data file and reads either the flat format
' through LecRCF_dos or, from revision 97, a sectioned format whose keywords dispatch to readers
' such as LectGenRC and LectTIG. Each of those readers consumes lines until its "FIN" marker.
Option Strict Off
Option Explicit On
Partial Module BL02_module_PIEDS
	
	'Etat des imprimés
	
	'Options d'affichage
	
	
	Public Sub BL02_Load_Cfg()
		Dim i As Short
		Dim Fis1 As String
		BL_GRAPH.OptAffAtt_Gcfg(COMMUN.e_JType.Base_Isection)
		
		' The default string gives all four minimum lengths a value of 300 when the setting is
		' absent.
		DecompCfgStr("LONGTIGE.MINI", "300 300 300 300", 0, nprg) : For i = 1 To 4
			lonMINI(i) = xai(i)
		Next i
		
		Fis1 = "Pieds_Articulés"
		' The standard file name is offered as the default only if that file exists in dSTANDARD;
		' otherwise the default is empty.
		If My.Computer.FileSystem.FileExists(dSTANDARD & Fis1 & ".BLF02") = False Then
			Fis1 = ""
		End If
		UTI2_A02_Fic_PiedsART = GCfgStr(Prog, "UTI2_A02_FIC.ART", Fis1, False)
		
		Fis1 = "Pieds_Encastrés"
		If My.Computer.FileSystem.FileExists(dSTANDARD & Fis1 & ".BLF02") = False Then
			Fis1 = ""
		End If
		UTI2_A02_Fic_PiedsENC = GCfgStr(Prog, "UTI2_A02_FIC.ENC", Fis1, False)
		
		
		Load_DefaultFile_Names("MELODY_ATTACHES_PIEDS", O2_UseDefaultFile, O2_DefaultFileName)
		
		CMN_PTQ_ATT.OptAffAtt(2).TitreDessin = GCfgStr(Prog, "BL2_TITRE.DESSIN", "", False)
        
		gamBECHE = "HEA"
		refBECHE = 100
		' Fixes the bêche section as HEA 100 and lets prof_dim fill pBECHE from the profile
		' tables.
		prof_dim(gamBECHE, refBECHE, pBECHE, 0)
		
		
		' OPTIONS DE VERIFICATION
		
		
		DecompCfgStr("ED.RES", "-1 -1 0 0", 0, nprg)
		' Only the positions copied below are used from this setting; the -1 defaults follow the
		' VB convention where -1 means True.
		ED02_ResSoud = xai(2)
		ED02_TigeAdd80 = xai(4)
		ED02_PotoArt_AmeTraction = xai(5)
		ED02_PotoArt_PlaTraction = xai(6)
		
		DecompCfgStr("OPT_AFF", "-1 -1 -1 2 200 200", 0, nprg)
		BL2_VueElev = xai(1)
		BL2_VueCote = xai(2)
		BL2_VueDessus = xai(3)
		BL2_AffTige = xai(4)
		' Read as a double through xad, unlike the integer flags above, so the 200 spacing between
		' views keeps any fraction.
		DxEntreVue = xad(5)
		BL2_CotPot = xad(7)
		
		DecompCfgStr("OPT_VUE_ELEV", "0 -1 0 0 0 -1", 0, nprg)
		BL2_Elev_AffCot_Niveau = xai(3)
		BL2_Elev_AffCot_LongBeche = xai(4)
		BL2_Elev_AffCot_BarAncr = xai(5)
		BL2_Elev_AffPlaquettes = xai(6)
		
		DecompCfgStr("OPT_VUE_DESSUS", "-1 0 -1 0 0", 0, nprg)
		BL2_Dessus_DessinPoteau = xai(1)
		BL2_Dessus_AffCot_DimPlatine = xai(2)
		BL2_Dessus_Beche = xai(3)
		BL2_Dessus_Tiges = xai(4)
		BL2_Dessus_Plaquettes = xai(5)
		
		DecompCfgStr("OPT_VUE_ELEV2", "-1 0", 0, nprg)
		BL2_Côté_AffLignesCachées = xai(1)
		BL2_Coté_AffPlaquettes = xai(2)
		
		DecompCfgStr("BETON", "200 120000", 0, nprg)
		sigbet = xad(1)
		Ebeton = xad(2)
		
		DecompCfgStr("OPTCAL", "30 -1 -1", 0, nprg)
		BL2_EpMaxPlaEncNoRaid = xad(1)
		' Abs turns a negative stored value into a positive mode, so the default -1 gives mode 1.
		pied.TIG.FlexionMode = System.Math.Abs(xai(2))
		pied.Verif_PLA_soudable = (xai(3) <> 0)
		pied.TIG.PRE_NoShear = (xai(4) <> 0)
		
		
		DecompCfgStr("OPTIONS", "0 0 0 0 -1", 0, nprg)
		' CShort of a Boolean gives -1 for True and 0 for False, so these options hold only -1 or
		' 0.
		BL2_ToujoursTiges = CShort(xad(1) <> 0)
		BL2_ToujoursBeche = CShort(xad(2) <> 0)
		BL2_NoEffHoriz = CShort(xad(3) <> 0)
		BL2_ENC_Beche_Pos = xai(4)
		Beche_NoVerif_DIM = (xai(5) <> 0)
		
		DecompCfgStr("PLATINE_TROU", "3 1.8", 0, nprg)
		pied.Platine_DiaTrou_Mode = xai(1)
		pied.Platine_DiaTrou_ModeVal = xad(2)
		
		DecompCfgStr("PLAQUETTE_DIM", ".01 " & 0 & " 3", 0, nprg)
		pied.Plaquette_Ep = xad(1)
		pied.Plaquette_Dim_Mode = xai(2)
		pied.Plaquette_Dim_ModeVal = xad(3)
		
		' The RAID_ART setting is optional. Width and height are reset, and .pos falls back to
		' MILIEU unless the setting overrides it.
		With don2.R_Art
			.larg = 0
			.haut = 0
			.pos = e_alignt_vertical.MILIEU
			
			Fis1 = GCfgStr(nprg, "RAID_ART", "", False)
			' String comparison against "" is true for any non-empty value.
			If Fis1 > "" Then
				DecompLineInput(Fis1, " ")
				.ang = xad(1)
				.d_ext_raid = xad(2)
				.ep_horiz = xad(3)
				.ep_obliq = xad(4)
				.pos = xai(5)
			End If
			' Non-positive values are replaced: a missing setting yields d_ext_raid 300, ang 60
			' and ep_obliq 10, while ep_horiz keeps whatever was read.
			If .d_ext_raid <= 0 Then
				.d_ext_raid = 300
			End If
			If .ang <= 0 Then
				.ang = 60
			End If
			If .ep_obliq <= 0 Then
				.ep_obliq = 10
			End If
		End With
	End Sub
	
	Public Sub BL02_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoadAll As Boolean = False, Optional ByRef Merge As Boolean = False)
		Dim ty As String
		Dim pr As String
		Dim g As METAL.Tcar
		Dim boul As String
		Dim nupot As Short
		Dim cmt As String
		Dim fac1 As String
        Dim fac2 As String
		Dim revu As Single
		Dim famille As String
		Dim aux As Single
		Dim ll As String
		Dim l As String
		Dim gam As String
		Dim npr As Short
		Dim ref As Single
		Dim nucas As Short
		Dim nufic As Short
		Dim nuatt As Short
		
		gam = ""
		pr = ""
		l = ""
		boul = ""
		If Not FichierExiste(f, True) Then
			Exit Sub
			
		End If
		
		' Merge keeps the current data. Otherwise program data and the option flags are reset, and
		' d_ext_raid is set to 1000 rather than the configuration default of 300.
		If Not Merge Then
			init_données_prog(True, False)
			BL2_ToujoursTiges = 0
			BL2_ToujoursBeche = 0
			BL2_NoEffHoriz = 0
			BL2_ENC_Beche_Pos = 0
			
			With don2.R_Art
				.d_ext_raid = 1000.0#
				.pos = e_alignt_vertical.MILIEU
			End With
			pied.Calage_Ep = 0
			
		End If
		
		' Applies even when merging, so a zero hook direction always becomes 1.
		If pied.TIG.SensCrosses = 0 Then
			pied.TIG.SensCrosses = 1
		End If
		
		ATT_typ = e_JType.Base_Isection
        ATT_nbbar = 1
		
		SetCurrentCursor(Cursors.WaitCursor)
		nufic = FreeFile
		' The Finally block closes the file and restores the cursor even if a reader throws.
		FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		Try
		
		InputLine1(nufic, ty, cmt, ref)
		revu = Val(cmt)
		' The revision number comes from the comment field of the first line. For example, "96"
		' selects the flat reader, while "97" or higher selects the sectioned format.
		If revu < 97 Then
			LecRCF_dos(nufic, nucas, ll, famille, npr, nupot, g)
		Else
			
			Input(nufic, TitreAttache)
			While Not EOF(nufic)
				LectDecode(nufic, True, False)
				
				' The first three letters of the keyword pick the reader, so "GENERAL" maps to
				' "GEN". Unmatched lines are skipped and reading continues with the next line.
				Select Case Left(xac(1), 3)
					
					Case "GEN"
						LectGenRC(NoLoadAll, nufic, famille, nuatt)
						
					Case "POT"
						LectPotRC(NoLoadAll, nufic, npr, nupot, g, nuatt)
						
					Case "APP"
						LectApp(nufic)
						
					Case "TIG"
						LectTIG(nufic)
						
					Case "CBA"
						CmbAuto_InputFile(nufic)
						
						
					Case "CMB"
						CBU_InputFile(nufic, nucas)
				End Select
			End While
			FileClose(nufic)
			' A positive nucas after reading the combination section triggers message -300 with
			' that count.
			If nucas > 0 Then
				affmsg(-300, CStr(nucas), "", "", "")
			End If
		End If
		FileClose(nufic)
		' Ensures at least one attachment exists after loading.
		If nbAtt = 0 Then
			nbAtt = 1
		End If
		' Only .BLF02 files become the current file. Drive A:, drive B: and files under dSTANDARD
		' are not stored as the working directory.
		If StrRight(f, ".BLF02") Then
			fic = f
			DecompNomFic(f, pr, gam, ficref, boul)
			If SaveName_LastNames Then
				saveder(f)
				maincaption(f)
				If pr <> "A:" And pr <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
                    disc = pr & gam
					savDisc("")
				End If
			End If
		End If
		Finally
			FileClose(nufic)
			SetCurrentCursor(Cursors.Default)
		End Try
		
	End Sub
	
	''' <summary>
	''' Lines starting with an apostrophe are skipped. Keys prefixed "TIG." are handed to TIG_Load
	''' for pied.TIG, and reading stops at "FIN" or end of file.
	''' </summary>
	Private Sub LectTIG(ByRef nufic As Short)
		
		While Not EOF(nufic)
			LectDecode(nufic, True, False)
			If Not StrLeft(xac(1), "'") Then
				If wStrLeft(xac(1), "TIG.") Then
					TIG_Load(pied.TIG)
				Else
					Select Case xac(1)
						Case "L1MIN" : qval(2, 24) = xad(2)
						Case ""
						Case "FIN" : Exit Sub
					End Select
				End If
			End If
		End While
	End Sub
	
	''' <summary>
	''' Reads the flat format line by line. Each line is split into xac/xad and matched on its
	''' uppercased first word; unknown words are ignored.
	''' </summary>
	Private Sub LecRCF_dos(ByRef nufic As Short, ByRef nucas As Short, ByRef l As String, ByRef w As String, ByRef npr As Short, ByRef erro As Short, ByRef car As METAL.Tcar)
		Dim ligne As String
		
		Etude = LineInput(nufic)
		
		If StrLeft(Etude, "TITRE ") Then
			' "TITRE " is six characters, so Mid from 6 keeps the space and Trim removes it:
			' "TITRE Hall" becomes "Hall".
			Etude = Trim(Mid(Etude, 6))
		End If
		sys(19) = 0
		xaX = 10
		
		nucas = 0
		NbPosD = 0
		While Not (EOF(nufic))
			
			l = LineInput(nufic)
			
			
			DecompLineInput(Trim(l), " ")
			ligne = Trim(l)
			
			
			l = UCase(Trim(xac(1)))
			Select Case l
				Case "ALIAS"
					
					
				Case "PERM", "NEIGE", "VENT", "PONT", "EXPL", "POND", "TEMP"
					' At most 80 load cases are kept; any further case lines are ignored. nbcas
					' keeps the largest count seen.
					If nucas < 80 Then
						nucas = nucas + 1
						nbcas = maxi(nucas, nbcas)
						ATT_nbbar = 1
						With ATT_info(1)
							' File fields 3, 2 and 4 fill effect slots 1, 2 and 3, so the first
							' two fields are swapped.
							.eff(1, nucas, 1) = xad(3)
							.eff(1, nucas, 2) = xad(2)
							.eff(1, nucas, 3) = xad(4)
						End With
						ncas(nucas) = xac(5)
						w = xac(6)
						' Underscores in the case title become spaces, for example "Vent_Nord"
						' becomes "Vent Nord".
						remplace(w, "_", " ", 999)
						tcas(nucas) = w
                        Select Case l
                            Case "PERM" : nat(nucas) = e_CaseType.PERM
                            Case "NEIGE" : nat(nucas) = e_CaseType.SNOW
                            Case "VENT" : nat(nucas) = e_CaseType.WIND
                            Case "TEMP" : nat(nucas) = e_CaseType.TEMP
                            Case "PONT" : nat(nucas) = e_CaseType.PR
                            Case "EXPL" : nat(nucas) = e_CaseType.EX2
                            Case "POND" : nat(nucas) = e_CaseType.ELU
                        End Select
                    End If
					
					
				Case "TITRE"
					Etude = Trim(Mid(ligne, 6))
				Case "ACIER"
					If xad(3) > 0 Then
						' The stored value is divided by 100, so 23500 becomes 235.
						sigmae = xad(3) / 100
					End If
					
				Case "BETON"
					If xad(2) > 0 Then
						Ebeton = xad(2)
					End If
					If xad(3) > 0 Then
						sigbet = xad(3)
					End If
				Case "MASSIF"
					
					Select Case xac(2)
						Case "MINI"
							hmas = xad(3)
							lmas = xad(4)
						Case "ALT"
							With ATT_info(1)
								' The ALT form reads node coordinates in Y, X, Z order.
								.noe_Y = xad(3)
								.noe_X = xad(4)
								.noe_Z = xad(5)
							End With
						Case Else
							hmas = xad(2)
							lmas = xad(3)
					End Select
				Case "ROTMAX"
					rotmax = xad(2)
				Case "POTEAU"
					
					Select Case xac(2)
						Case "PROF"
							pgam = xac(3)
							pref = xad(4)
							pref = System.Math.Abs(pref)
							Call profcar(pgam, pref, npr, car, poto, erro)
						Case "I"
							pgam = ""
							pref = 0
							' Explicit I-section dimensions are multiplied by 10, so 20 becomes
							' 200. The profile name and reference are cleared.
							poto.h = xad(3) * 10
							poto.tw = xad(4) * 10
							poto.b = xad(5) * 10
							poto.tf = xad(6) * 10
							poto.r = xad(7) * 10
							poto.typ = METAL.e_SectionForm.I
						Case "REF"
							gpoto = xai(3)
							If xac(4) > "" Then
								ficlia = xac(4)
							End If
					End Select
				Case "LIA"
					Noe = xai(2)
					ficlia = xac(3)
					
				Case "PLATINE"
					LoadQval(1, 3)
					
				Case "PRESCELL", "PRESCEL", "PRE"
					pied.PRE_e = xad(2)
					
				Case "CALAGE"
					pied.Calage_Ep = xad(2)
					
				Case "BOULON"
					LoadQval(5, 6)
					
				Case "BECHE"
					LoadQval(34, 35)
					
				Case "ADHER"
					If xad(2) > 0 Then
						qval(2, 22) = xad(2)
					End If
				Case "RAIDL"
					' Each optional item first sets its presence flag in qval(2, n) and then loads
					' its value range through LoadQval.
					qval(2, 41) = 1
					LoadQval(43, 44)
					
				Case "RAIDT"
					qval(2, 47) = 1
					LoadQval(49, 50)
					
				Case "FILE.EXT"
					qval(2, 8) = 1
					LoadQval(9, 12)
					
				Case "FILE.INT"
					qval(2, 13) = 1
					LoadQval(15, 16)
					
				Case "FILE.CEN"
					qval(2, 18) = 1
					LoadQval(21, 21)
					
				Case "TIGE"
					pied.TIG.typ = xad(2)
					' A non-zero numeric diameter is marked as imposed through Vimpose(23).
					' Otherwise the number after the first character is used, so "D20" gives 20
					' without the imposed flag.
					If xad(3) <> 0 Then
						Vimpose(23) = -1
						qval(2, 23) = xad(3)
					Else
						qval(2, 23) = Val(Mid(xac(3), 2))
					End If
				Case "FIN"
					Exit Sub
					
			End Select
			
		End While
		
	End Sub
	
	''' <summary>
	''' Reads general settings until "FIN" or end of file. Exit While, unlike Exit Sub, still lets
	''' CmbAuto_Charger run afterwards.
	''' </summary>
	Private Sub LectGenRC(ByRef NoLoadAll As Boolean, ByRef nufic As Short, ByRef w As String, ByRef nuatt As Short)
		
		While Not EOF(nufic)
			
			LectDecode(nufic, True, False)
			
			
			Select Case xac(1)
				
				Case "VERIF.TIGE.ADD80"
					pied.TIG.FlexionMode = System.Math.Abs(xai(2))
				Case "VERIF.TP.T1T2MIN"
					pied.Verif_PLA_soudable = (xai(2) <> 0)
				Case "EPMAX_ENC_NORAID"
					' Stored through xai, so only the integer part of the thickness is kept here.
					BL2_EpMaxPlaEncNoRaid = xai(2)
				Case "BETON"
					If xad(2) > 0 Then
						Ebeton = xad(2)
					End If
					If xad(3) > 0 Then
						sigbet = xad(3)
					End If
				Case "MASSIF"
					hmas = xad(2)
					lmas = xad(3)
				Case "NOEUD_NUM"
					With ATT_info(1)
						.noe_num = xai(2)
						.noe_sup = xai(3)
					End With
				Case "NOEUD_XYZ", "XY"
					With ATT_info(1)
						.noe_X = xad(2)
						.noe_Y = xad(3)
						.noe_Z = xad(4)
					End With
				Case ""
				Case "FIN" : Exit While
				Case Else
					w = xac(1)
					' Unlisted keys go to ATT_Load_INFO if prefixed "ATT.", using the current
					' attachment number; all other keys go to the common loader for Base_Isection.
					If wStrLeft(w, "ATT.") Then
						ATT_Load_INFO(w, nuatt)
					Else
						BL_LoadGen_Cmn(NoLoadAll, e_JType.Base_Isection)
					End If
			End Select
		End While
		CmbAuto_Charger()
	End Sub
	
End Module
