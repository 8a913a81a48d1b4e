' Writes and reads the keyword text files for the Enc_PouPou joint type. BL07_Save writes a
' sequence of blocks, each closed by FIN, from the module-wide a07_BAR, a07_VAL and A07_*
' settings. It relies on ATT_Save_Deb to supply the open unit and the Optim and InputDATA flags,
' which then decide which blocks appear. BL07_OPTGRA_save opens its own unit for the display
' options. The loaders read from the xac, xai and xad buffers that test_xac2 or LectDecode fill
' before each Select.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL07_Module_EncPouPou
	
	''' <summary>
	''' Writes the whole joint file to fx and closes it; fx is also passed on to affmsg and, in
	''' Optim mode, to OnSaveBLF.
	''' </summary>
	Public Sub BL07_Save(ByRef fx As String)
		
		Dim InputDATA As Boolean
		Dim Optim As Boolean
		Dim nu As Short
		
		Dim Wantpou_jarrets As Boolean
		Dim i As Short
		
		' ATT_Save_Deb fills nu, Optim and InputDATA by reference; every later write and the final
		' FileClose use this nu, so it must run first.
		ATT_Save_Deb(fx, COMMUN.e_JType.Enc_PouPou, Optim, nu, InputDATA, False)
		
		PrintLine(nu, "  DIR_PLA " & CStr(a07_BAR.dirPLA) & " " & CStr(a07_BAR.angPLA))
		
		PrintLine(nu, "  OPT_CAL " & CStr(CShort(a07_VAL.AtmosProtégée)) & " " & CStr(0) & " " & SDec(a07_VAL.coef_frot) & " " & CStr(a07_VAL.ClasseAttHR) & " " & CStr(a07_VAL.LimGdHaut))
		PrintLine(nu, "  OPT_CAL.WLD " & CStr(CShort(a07_VAL.Calcul_Wld)))
		' Only the first two values vary; the nine trailing arguments are fixed at 32767, the
		' largest Short value.
		PrintLstInt(nu, "  OPT_CAL.SEC_RDM ", CShort(a07_VAL.VerifSecRDM), CShort(a07_VAL.VerifSecRDM_WithExtStiffeners), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
		PrintLine(nu, "  OPT_CAL.ART91   " & a07_VAL.art91)
		PrintLine(nu, "  VERIF.PLA_SOUDABLE " & CStr(CShort(a07_VAL.Verif_PLA_soudable)))
		
		PrintLine(nu, "  REN_BOU_EXT " & ChgComma(CStr(a07_VAL.RenBouExt_chanfrein), "", "", "", "", "", ""))
		PrintLine(nu, "  OPT_SYM.REN_BOU_EXT " & CStr(CShort(a07_VAL.Sym_RenBouExt)))
		PrintLine(nu, "  OPT_SYM.REN_AIL     " & CStr(CShort(a07_VAL.Sym_RenAile)))
		PrintLine(nu, "  OPT_SYM.PLA         " & CStr(CShort(a07_VAL.Sym_Pla)))
		PrintLine(nu, "  OPT_SYM.JAR         " & CStr(CShort(a07_VAL.Sym_Jar)))
		
		PrintLine(nu, "  OPT.GENBOU " & CStr(A07_OptGenBou_tri) & " " & CStr(CShort(A07_SupprBouCollision)) & " " & SDec(A07_EpsBouCollision))
		PrintLstInt(nu, "  OPT.MSG    ", CShort(A07_MsgDétailCollision), CShort(A07_MsgRappelsConstructifs), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
		
		' The rate and error summary is written only for an Optim save that is not InputDATA.
		If Optim And Not InputDATA Then
			
			' Spaces inside the objective and value text become underscores so each stays a single
			' whitespace-separated token on the line.
			BL_Save_taux(nu, a07_VAL.txtrv, " " & Replace(a07_VAL.txtrv_obj, " ", "_", 1, -1, CompareMethod.Binary) & " " & Replace(CStr(a07_VAL.txtrv_pou), " ", "_", 1, -1, CompareMethod.Binary))
			
			PrintLine(nu, "   'NBERR " & CStr(a07_VAL.nberr))
			PrintLine(nu, "   'REGLE CM66")
			
			If a07_VAL.nberr > 0 Then
				BL_SavBlkERR(nu, a07_VAL.nberr, a07_VAL.lsterr)
			End If
		End If
		
		PrintLine(nu, "FIN")
		PrintLine(nu)
		
		
		PrintLine(nu, "POU_D")
		BL07_Save_Pou(nu, a07_BAR.PouD, Optim)
		PrintLine(nu, "FIN")
		
		' The right-side haunch blocks are always written in Optim mode; otherwise
		' A07_Haunch_in_StandardFiles decides. The left-side haunches below depend on Optim alone.
		If Optim Then
			Wantpou_jarrets = True
		Else
			Wantpou_jarrets = A07_Haunch_in_StandardFiles
		End If
		
		If Wantpou_jarrets Then
			
			PrintLine(nu)
			PrintLine(nu, "JARSUP_D")
			BL07_Save_Jar(nu, a07_BAR.PouD.JarretSup)
			PrintLine(nu, "FIN")
			
			PrintLine(nu)
			PrintLine(nu, "JARINF_D")
			BL07_Save_Jar(nu, a07_BAR.PouD.JarretInf)
			PrintLine(nu, "FIN")
		End If
		
		
		PrintLine(nu)
		PrintLine(nu, "POU_G")
		' The mode keyword is written only in Optim mode, ahead of the left data; a ModePouG
		' outside the three listed values writes no keyword.
		If Optim Then
			Select Case a07_BAR.ModePouG
				Case ModePou.Symetrique
					PrintLine(nu, "  SYMV")
				Case ModePou.Colineaire
					PrintLine(nu, "  COLIN")
				Case ModePou.NonSymetrique
					PrintLine(nu, "  NO_SYMV")
				Case Else
			End Select
		End If
		BL07_Save_Pou(nu, a07_BAR.PouG, Optim)
		PrintLine(nu, "FIN")
		
		
		If Optim Then
			PrintLine(nu)
			PrintLine(nu, "JARSUP_G")
			BL07_Save_Jar(nu, a07_BAR.PouG.JarretSup)
			PrintLine(nu, "FIN")
			
			PrintLine(nu)
			PrintLine(nu, "JARINF_G")
			BL07_Save_Jar(nu, a07_BAR.PouG.JarretInf)
			PrintLine(nu, "FIN")
		End If
		
		
		If Optim Then
			' One ATT.NUM section per entry from 1 to nbAtt, each carrying both ATT_Save_eff calls
			' (second argument 1, then 2). If nbAtt is below 1, nothing is written.
			For i = 1 To nbAtt
				PrintLine(nu, "")
				PrintLine(nu, "  ATT.NUM " & CStr(i))
				ATT_Save_eff(nu, i, 1)
				ATT_Save_eff(nu, i, 2)
				PrintLine(nu, "")
			Next 
		End If
		
		PrintLine(nu, "PLA_D")
		BL07_Save_Platine(nu, a07_VAL.PLaD)
		PrintLine(nu, "FIN")
		PrintLine(nu, "")
		PrintLine(nu, "PLA_G")
		BL07_Save_Platine(nu, a07_VAL.PLaG)
		PrintLine(nu, "FIN")
		PrintLine(nu, "")
		
		
		' GRPBOU_RAZ is emitted only for non-Optim saves, ahead of the BOU block and the group
		' blocks.
		If Not Optim Then
			PrintLine(nu, "GRPBOU_RAZ")
			PrintLine(nu, "")
		End If
		
		
		PrintLine(nu, "BOU")
		PrintLine(nu, "  DIA    " & CStr(a07_VAL.BouDia.diabou))
		' The apostrophe prefix on these keys matches the test BL07_Load_jar uses to skip a line.
		PrintLine(nu, "  'DTR   " & SDec(a07_VAL.BouDia.DiaTrou))
		PrintLine(nu, "  'NFO1   " & ChgComma(CStr(a07_VAL.BouDia.DiaCle), CStr(a07_VAL.BouDia.DiaRond), CStr(a07_VAL.BouDia.EpRond), CStr(a07_VAL.BouDia.Hcle), "", "", ""))
		PrintLine(nu, "  'NFO2   " & ChgComma(CStr(a07_VAL.BouDia.surf), "", "", "", "", "", ""))
		PrintLine(nu, "  SYM    " & CStr(CShort(a07_VAL.BouSym)))
		PrintLine(nu, "  FILE_V " & ChgComma(CStr(a07_VAL.NbFileV), CStr(a07_VAL.FileV_DistInt_ini), CStr(a07_VAL.FileV_dIntExt), CStr(a07_VAL.FileV_DistInt), CStr(a07_VAL.FileV_DistExt), "", ""))
		' The TOL line is left out entirely when BouJeu equals -2147484.0F.
		If a07_VAL.BouJeu <> -2147484.0F Then PrintLine(nu, "  TOL    " & SDec(a07_VAL.BouJeu))
		PrintLine(nu, "  FICBOU " & a07_VAL.BouFic)
		PrintLine(nu, "  CLSBOU " & ChgComma(CStr(a07_VAL.BouClasse.ClasBou), "", "", "", "", "", ""))
		If Optim Then
			PrintLine(nu, "  'BOU_FY " & Format_PRS(a07_VAL.BouClasse.sig, False) & " " & SDec(a07_VAL.BouClasse.sig))
		End If
		PrintLine(nu, "FIN")
		
		' One GRPBOU block per group from 1 to NbGrpBou. The repartition mode also selects which
		' list, if any, follows P0 and P1.
		For i = 1 To a07_VAL.NbGrpBou
			PrintLine(nu, "")
			PrintLine(nu, "GRPBOU")
			With a07_VAL.GrpBou(i)
				PrintLine(nu, "  REPART  " & CStr(.RepartMode) & " " & CStr(.Origine))
				PrintLine(nu, "  DISTMAX " & SDec(.DistMax))
				PrintLine(nu, "  DIST    " & SDec(.dist))
				PrintLine(nu, "  NBBOU   " & CStr(.NbBou))
				BL07_Save_PA(nu, "P0", .p0, .P0_dx)
				BL07_Save_PA(nu, "P1", .p1, .P1_dx)
				Select Case .RepartMode
					Case e07_Bou_RepartMode.a07_BouRepartMode_LstX
						Dim lstx As String
						lstx = ""
						For j As Short = 1 To .nLstE
							' Each entry appends a space and then a value, so two entries 10 and
							' 20 build " 10 20".
							lstx = lstx & " " & CStr(a07_VAL.GrpBou(i).LstE_D(j))
						Next 
						PrintLine(nu, "  LSTX   " & ChgComma(lstx, "", "", "", "", "", ""))
					Case e07_Bou_RepartMode.a07_BouRepartMode_LstDist
						Dim lstDist As String
						lstDist = ""
						For j As Short = 1 To .nLstE
							' Each entry adds a pair: the LstE_N count and then the LstE_D
							' distance.
							lstDist = lstDist & " " & CStr(a07_VAL.GrpBou(i).LstE_N(j)) & " " & SDec(.LstE_D(j))
						Next 
						PrintLine(nu, "  LSTDIS   " & lstDist)
					Case Else
				End Select
				PrintLine(nu, "FIN")
			End With
		Next 
		
		If Optim And a07_VAL.nberr > 0 Then
			BL_SavBlkERR(nu, a07_VAL.nberr, a07_VAL.lsterr)
		End If
		
		If Optim Then
			CBU_PrintFile(nu, True)
			CmbAuto_PrintFile(nu)
		End If
		' The bolt and section quantity lists are rebuilt and appended only when the save is not
		' InputDATA.
		If Not InputDATA Then
			A07_Métré_LstBou()
			ATT_Métré_LstBou_SaveBLF(nu)
			A07_Métré_LstSec()
			ATT_Métré_LstSec_SaveBLF(nu)
		End If
		
		' The unit is closed before OnSaveBLF is called, so that call receives the path of a fully
		' written file.
		FileClose(nu)
		affmsg(CShort(-17), fx, "", "", "")
		
		If Optim Then
			OnSaveBLF(fx)
		End If
		
	End Sub
	
	
	
	
	''' <summary>
	''' Writes three lines prefixed by key. Each Boolean goes through CShort, so True is written as
	''' -1 and False as 0.
	''' </summary>
	Private Sub BL07_OPTGRA_save_AffPA(ByRef nu As Short, ByRef key As String, ByRef affPA As t07_AffPA)
		
		PrintLine(nu, key & " PA PLANS  " & CStr(CShort(affPA.PlanJ)) & " " & CStr(CShort(affPA.PlanG)) & " " & CStr(CShort(affPA.PlanD)) & " " & CStr(CShort(affPA.Used)))
		PrintLine(nu, key & " PA LIGNES " & CStr(CShort(affPA.Aile)) & " " & CStr(CShort(affPA.AxeAile)) & " " & CStr(CShort(affPA.AxePou)) & " " & CStr(CShort(affPA.pla)) & " " & CStr(CShort(affPA.pou)) & " " & CStr(CShort(affPA.bou)) & " " & CStr(CShort(affPA.Epure)))
		PrintLine(nu, key & " PA TXT    " & CStr(CShort(affPA.nu)) & " " & CStr(CShort(affPA.xg)) & " " & CStr(CShort(affPA.yg)) & " " & CStr(CShort(affPA.xl)) & " " & CStr(CShort(affPA.nuAILE)) & " " & CStr(CShort(affPA.dimAILE)))
		
	End Sub
	
	Public Sub BL07_OPTGRA_save(ByRef f As String)
		Dim nu As Short
		' FreeFile returns an unused unit number, and OpenMode.Output replaces any existing
		' content of f.
		nu = FreeFile
		FileOpen(nu, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		
		OPTGRA_Save_Cmn(nu, COMMUN.e_JType.Enc_PouPou, "")
		
		PrintLine(nu, "NOTA.D_BOU " & CStr(CShort(BL07_NotasBOU_D_MzSup)) & " " & CStr(CShort(BL07_NotasBOU_D_Mzinf)) & " " & CStr(CShort(BL07_NotasBOU_D_nx)))
		PrintLine(nu, "NOTA.G_BOU " & CStr(CShort(BL07_NotasBOU_G_MzSup)) & " " & CStr(CShort(BL07_NotasBOU_G_Mzinf)) & " " & CStr(CShort(BL07_NotasBOU_G_nx)))
		
		PrintLine(nu, "GEN AFFPA " & CStr(A07_AffPointAccroch))
		PrintLine(nu, "NOERR_POUG " & CStr(CShort(A07_NoErrPouG)))
		
		' Index 0 is written under ELEV, 1 under PLAT and 2 under PERS.
		BL07_OPTGRA_save_AffPA(nu, "ELEV", A07_AffPA(0))
		BL07_OPTGRA_save_AffPA(nu, "PLAT", A07_AffPA(1))
		BL07_OPTGRA_save_AffPA(nu, "PERS", A07_AffPA(2))
		
		PrintLine(nu, "ELEV BOU     " & CStr(A07_ElevBou_axes) & " " & CStr(A07_ElevBou_trous) & " " & CStr(A07_ElevBou_Cotations))
		PrintLine(nu, "PLAT COT_DEBORDS " & CStr(A07_Pla_Debordsup_Cot) & " " & CStr(A07_Pla_Debordinf_Cot))
		
		FileClose(nu)
		
	End Sub
	
	
	
	
	''' <summary>
	''' Because the Select has only Case Else, every value of xac(2) goes to OPTGRA_Load_Cmn.
	''' </summary>
	Public Sub BL07_OPTGRA_LoadLine()
		test_xac2()
		Select Case xac(2)
			Case Else
				OPTGRA_Load_Cmn(COMMUN.e_JType.Enc_PouPou)
				
		End Select
	End Sub
	
	
	''' <summary>
	''' Reads lines until FIN or end of file. The nlf line counter is passed by reference, so the
	''' caller's count keeps advancing.
	''' </summary>
	Private Sub BL07_Load_jar(ByRef nufic As Short, ByRef nlf As Short, ByRef Jar As t07_Jarret)
		
		Do While Not EOF(nufic)
			
			LectDecode(nufic, True, False)
			nlf = nlf + 1
			' Lines whose first token starts with an apostrophe are counted but otherwise ignored.
			If Not StrLeft(xac(1), "'", False) Then
				Select Case xac(1)
					Case "TYP" : Jar.typ = CType(xai(2), e07_TypJarret)
					Case "LNG" : Jar.lng = xad(2)
					' A single H line carries both the start and end heights, in that order.
					Case "H" : Jar.hdeb_ini = xad(2) : Jar.hfin_ini = xad(3)
					Case "SEC" : LoadSec_m(Jar.sec, "", 0, 2, 1)
					Case ""
					Case "FIN" : Exit Do
					Case Else
						' An unknown key does not stop the loop; affmsg is given the line number
						' and the key.
						affmsg(CShort(-62), "", CStr(nlf), xac(1), "")
				End Select
			End If
			
		Loop 
	End Sub
	
End Module
