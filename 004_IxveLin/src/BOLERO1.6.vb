' Translates one template macro code into its display text and hands it back through the ByRef
' string. An optional "#default" suffix is stripped first, and the rest is split on ";" so that
' the first field is the code and the later fields drive the final formatting in ProgCodes_format.
' Codes starting with T01_ to T14_ (there is no T05_) go to the per-joint modules. All other codes
' are resolved here from shared module state such as qval, pied, plx, poto, trax and ATT_typ,
' first through an exact-name Select and then through a chain of prefix tests. A code that nothing
' recognises is returned exactly as received, and a result equal to the default text is blanked.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module BOLERO1

#Region "MISE EN FORME DES PROGRAMMES LANGAGE"
	''' <summary>
	''' w is both the input code and the output text, and NoUse_XstDef is only forwarded to
	''' ValPropXXX in the TAB branch. In the prefix chain below, a longer prefix that starts with a
	''' shorter one, such as "BECHE.SECTION." and "BECHE.", must stay ahead of it, or the shorter
	''' test would capture its codes.
	''' </summary>
	Public Sub ProgCodes(ByRef w As String, Optional ByRef NoUse_XstDef As Boolean = False)
		'=================================
		' Traitement des macros programmées
		'=================================
		'w = code à traduire
		
		Dim amw As Short
		Dim ei As Short
		Dim a As Single
		Dim v As Single
		Dim ii As Short
		Dim j As Short
		Dim l As Short
		' Receives the ";"-separated fields, read from index 1. cPar(1) is the code, and cPar(2)
		' equal to "&" turns off the numeric fallback in the TAB branch. The whole array goes to
		' ProgCodes_format at the end.
		Dim cPar(5) As String
		Dim b As Short
		' Text after "#" that means "show nothing": a result equal to it, ignoring case, is
		' emptied at the end.
		Dim def As String
		Dim w_1 As String
		
		def = ""
		
		' Only the POTEAU.MAXABS_MZ branch sets this, to the combination that goes with the chosen
		' effCM row.
		Dim NuCmbX As CmbAuto_Module.t_NewNuCmb
		
		Dim w_Init As String
		
		Dim chx As String
		
		Dim TYPCAS As COMMUN.e_CaseType
		Dim kj As String
		Dim an As String
		NuCmbX = Nothing
		
		' Keeps the untouched input, including any ";" fields and "#" suffix, so an unrecognised
		' code can be returned exactly as it came in.
		w_Init = w
		
		'2008-01-8 #
		Dim PosDiez As Short
		' The "#" split runs before the ";" split, so everything after the first "#" belongs to
		' the default. For example, "NBCAS;fmt#0" gives def "0" and w "NBCAS;fmt".
		PosDiez = VB.InStr(w, "#")
		If PosDiez > 0 Then
			def = VB.Mid(w, PosDiez + 1)
			w = VB.Left(w, PosDiez - 1)
		End If
		' amw is not read again in this method.
		COMMUN.DecompString(w, ";", 5, cPar, amw, False)
		w = cPar(1)
		' All matching uses this upper-cased copy, so codes are case-insensitive. w keeps the
		' original case, and the LICENSE_ and TAB tests read it.
		w_1 = UCase(w)
		
		' Each T-prefixed family goes to its own module's TplCodes function with the upper-cased
		' code, and the returned text becomes the result.
		If wStrLeft(w_1, "T01_") Then
			w = BL01_module.BL01_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T02_") Then
			w = BL02_module_PIEDS.BL02_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T03_") Then
			w = BL03_module_ArtPou_corn.BL03_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T04_") Then
			w = BL04_module_AttCORN_Gousset.BL04_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T06_") Then
			'==== Programmes ECLISSAGE
			w = BL06_module_Eclissage.BL06_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T07_") Then
			w = BL07_Module_EncPouPou.BL07_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T08_") Then
			w = BL08_Module_EncPotPou.BL08_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T09_") Then
			w = BL09_Module_AttTUBE_Brides.BL09_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T10_") Then
			w = BL10_Module_AttTUBE_Gousset.BL10_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T11_") Then
			w = BL11_Module_AttTUBE_Soudés.BL11_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T12_") Then
			w = BL12_PiedRect.BL12_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T13_") Then
			w = BL13_PiedCirc_PLA.BL13_TplCodes(w_1)
			
		ElseIf wStrLeft(w_1, "T14_") Then
			w = BL14_PiedCirc_BRD.BL14_TplCodes(w_1)
			
		Else
			
			' The code with its first four characters removed.
			chx = UCase(Mid(w_1, 5))
			
			' This T06_ case passes only the text after the prefix, while the T06_ branch above
			' passes the whole code.
			Select Case Left(UCase(w_1), 4)
				Case "T06_"
					'==== Programmes ECLISSAGE (Appel depuis BOLRO5 START)
					w = BL06_module_Eclissage.BL06_TplCodes(chx)
					
				Case Else
					Select Case w_1
						' The numeric value of the Called enum, not its name.
						Case "APPEL.NUM" : w = CStr(HASP_Module.Called)
						' For CalledBy_None or any unlisted value no case assigns, so w keeps the
						' code text itself. The same holds for APPEL.TITRE.
						Case "APPEL.NOM"
							Select Case HASP_Module.Called
								Case HASP_Module.e_Called.CalledBy_None
								Case HASP_Module.e_Called.CalledBy_MP : w = "MP"
								Case HASP_Module.e_Called.CalledBy_MB : w = "MB"
								Case HASP_Module.e_Called.CalledBy_AS : w = "AS"
								Case HASP_Module.e_Called.CalledBy_AD : w = "AD"
							End Select
						Case "APPEL.TITRE"
							Select Case HASP_Module.Called
								Case HASP_Module.e_Called.CalledBy_None
								Case HASP_Module.e_Called.CalledBy_MP : w = "MELODY Portique"
								Case HASP_Module.e_Called.CalledBy_MB : w = "MELODY Batiment"
								Case HASP_Module.e_Called.CalledBy_AS : w = "ADVANCE Métal"
								Case HASP_Module.e_Called.CalledBy_AD : w = "ADVANCE Structure"
							End Select
						Case "RECOMM.CTICM97" : w = CStr(BL01_module.CTICM97)
						' The "$" variant turns the same value into a Boolean and formats it
						' through b2s.
						Case "RECOMM.CTICM97$" : w = COMMUN.b2s(CBool(BL01_module.CTICM97), "")
						Case "ENC_ECRETAGE_MODE"
							' The result is empty for POUPOU joints. IIf evaluates both arguments,
							' so wOptionStatus runs in every case.
							w = IIf(BL01_module.typ_enc1 <> BL01_module.e_typ_enc1.POUPOU, wOptionStatus(BL01_module.ecretage, 1), "")
						' A string range: any upper-cased code that sorts between the two bounds
						' matches. The result is the index of the first load case whose nat equals
						' the type named by the second sub-key, or 0 when none does. For example,
						' nat values (2, 1, 1) with requested type 1 give 2.
						Case "NUCAS_AAAAAAAA" To "NUCAS_ZZZZZZZZZ"
							chx = COMMUN.ExtracSousClé(w_1, 2)
							TYPCAS = str2nature(chx)
							ii = 0
							For ei = 1 To nbcas
								If nat(ei) = TYPCAS Then ii = ei : Exit For
							Next
							w = CStr(ii)
						Case "NBCAS" : w = CStr(nbcas)
						' Same lookup as NUCAS, but it counts the matches. With nat values (2, 1,
						' 1) and type 1 the result is 2, and with no match it is 0.
						Case "NBCAS_AAAAA" To "NBCAS_ZZZZZZ"
							chx = COMMUN.ExtracSousClé(w_1, 2)
							TYPCAS = str2nature(chx)
							ii = 0
							For ei = 1 To nbcas
								If nat(ei) = TYPCAS Then ii = ii + 1
							Next
							w = CStr(ii)
						Case "NBCMB" : w = CStr(CBU_Module.nbcmb)
						Case "COEF_FROTT" : w = CStr(nuf)
						Case "PENTE"
							' ang goes through D2R. With BL1_AffPente = 2 the converted angle is
							' shown through valROT; with any other setting its tangent is shown
							' through valPNT.
							If BL01_module.BL1_AffPente = 2 Then
								w = valROT(D2R(ang))
							Else
								w = valPNT(Math.Tan(D2R(ang)))
							End If
						' renx dimensions are divided by 1000 before valDIM, the same scale used
						' for the other renx and plx values.
						Case "RENFORT.H" : w = valDIM(renx.sec.h / 1000, False, False)
						Case "RENFORT.L" : w = valDIM(renx.lng / 1000, False, False)
							
						Case "POUTRE.RAID.E"
							w = ""
							' POTPOU joints take the upper stiffener thickness from Pld. Otherwise
							' the stiffener thickness of renx is used only when the reinforcement
							' has a positive height, and the result stays blank when it does not.
							If BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then
								w = valDIM(BL01_module.Pld.rdsup.ep / 1000, False, False)
							Else
								If renx.sec.h > 0 Then w = valDIM(renx.rdt.ep / 1000, False, False)
							End If
							
						Case "POUTRE.RAID.W"
							w = ""
							' Weld size from EpSou1p applied to the stiffener thickness and ew. It
							' stays blank when there is no reinforcement height.
							If renx.sec.h > 0 Then w = valDIM(EpSou1p(renx.rdt.ep, renx.rdt.ew) / 1000, False, False)
							
						Case "POUTRE.SECTION"
							' For an enc joint of type POTPOU the roles swap: the "beam" is the
							' column record poto with pgam/pref, and POTEAU.SECTION below uses the
							' right beam. Otherwise tra = "D" picks the right beam and any other
							' value picks the left beam.
							If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then
								If pgam > "" Then
									w = pgam & pref
								Else
									' Without a catalogue name the section is written as web
									' height h - 2*tf, web thickness, flange width and flange
									' thickness. For example, h 300, tf 10, tw 7 and b 150 give
									' "280x7+150x10".
									w = poto.h - 2 * poto.tf & "x" & poto.tw & "+" & poto.b & "x" & poto.tf
								End If
							Else
								If tra = "D" Then
									w = tdgam
								Else
									w = tggam
								End If
								' Trimming makes a name made only of spaces count as empty, so the
								' built-up form is used instead.
								w = Trim(w)
								If w > "" Then
									w = w & IIf(tra = "D", tdref, tgref)
								ElseIf poto.h > 0 Then
									w = VB6.Format(trax.h - 2 * trax.tf) & "x" & VB6.Format(trax.tw) & "+" & VB6.Format(trax.b) & "x" & VB6.Format(trax.tf)
								Else
									w = ""
								End If
							End If
							
						Case "NEIGE_COEF_E" : w = CStr(CMN_CM.NeigeCoefExtrem)
							
						Case "NOM.ATT" : w = assUTI
							
						Case "PREPLAT.E"
							' Only Base_Isection assigns. Other joint types leave w as the code
							' text. PRE_e is divided by 100, while CALAGE.E passes Calage_Ep
							' unscaled.
							Select Case ATT_typ
								Case COMMUN.e_JType.Base_Isection
									w = valDIM(pied.PRE_e / 100, False, False)
								Case Else
							End Select
						Case "CALAGE.E"
							Select Case ATT_typ
								Case COMMUN.e_JType.Base_Isection
									w = valDIM(pied.Calage_Ep, False, False)
								Case Else
							End Select
						Case "POTEAU.NU_GRP"
							' Group and bar numbers print blank unless they are positive.
							w = ""
							If gpoto > 0 Then w = CStr(gpoto)
						Case "POTEAU.NU_BAR"
							w = ""
							If bpoto > 0 Then w = CStr(bpoto)
						Case "POTEAU.SECTION"
							' Mirrors POUTRE.SECTION: in a POTPOU enc joint the column role is
							' taken by the right beam trad with tdgam/tdref.
							If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then
								If tdgam > "" Then
									w = tdgam & tdref
								Else
									w = trad.h - 2 * trad.tf & "x" & trad.tw & "+" & trad.b & "x" & trad.tf
								End If
							Else
								If pgam > "" Then
									w = pgam & pref
								ElseIf poto.h > 0 Then
									w = VB6.Format(poto.h - 2 * poto.tf) & "x" & VB6.Format(poto.tw) & "+" & VB6.Format(poto.b) & "x" & VB6.Format(poto.tf)
								Else
									w = ""
								End If
							End If
							
						Case "POTEAU.MAT"
							ii = poto_numat
							' Same swap as the section: a POTPOU enc joint reports the right
							' beam's material as the column material.
							If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then ii = td_numat
							w = NomMateriau(ii)
						Case "POTEAU.MAT.FY"
							ii = poto_numat
							If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then ii = td_numat
							w = valPRS(Materiau(ii).fy)
						Case "MAX_TXTRV"
							' MAX_TXTRV, MAX_SIGMA_ACIER and COEF_ADAPT exist only for
							' Base_Isection, and other types leave the code text.
							Select Case ATT_typ
								Case COMMUN.e_JType.Base_Isection
									w = FormatTX(txtrvACIER)
								Case Else
							End Select
						Case "MAX_SIGMA_ACIER"
							Select Case ATT_typ
								Case COMMUN.e_JType.Base_Isection
									w = valPRS(sigACIER * 1000)
								Case Else
							End Select
						Case "COEF_ADAPT"
							Select Case ATT_typ
								Case COMMUN.e_JType.Base_Isection
									' Math.Round rounds halves to even, so psiac 1.5 gives "2" and
									' 2.5 also gives "2".
									w = CStr(System.Math.Round(CDbl(psiac)))
								Case Else
							End Select
							
						Case Else
							' Start of the prefix chain: each step puts a prefix in chx and tests
							' w_1 against it. The inner Select statements compare w_1 with bare
							' suffix names such as "NT_MAX", so they depend on w_1 no longer
							' carrying the prefix when they run.
							chx = "AME_POTEAU."
							If wStrLeft(w_1, chx) Then
								Select Case ATT_typ
									Case COMMUN.e_JType.Base_Isection
										w = ""
										' Results are blank unless the maximum web tension is
										' positive. That check also keeps the TX ratio Nt / Ntmax
										' from dividing by zero; for example, 40 over 80 gives
										' 0.5.
										If pied.PotoArt_ame_Ntmax > 0 Then
											Select Case w_1
												Case "NT_MAX" : w = valEFP(pied.PotoArt_ame_Ntmax, False)
												Case "NT" : w = valEFP(pied.PotoArt_Nt, False)
												Case "TX" : w = valtxt(pied.PotoArt_Nt / pied.PotoArt_ame_Ntmax)
												Case "S_LIMIT" : w = valDIM(pied.PotoArt_ame_slimit, False, False)
											End Select
										End If
									Case Else
								End Select
							Else
								chx = "PLAQUETTE."
								If wStrLeft(w_1, chx) Then
									Select Case ATT_typ
										Case COMMUN.e_JType.Base_Isection
											' Plate values are given only when the plate thickness
											' is positive. Joint types other than Base_Isection
											' print blank.
											If pied.Plaquette_Ep > 0 Then
												Select Case w_1
													Case "B" : w = valDIM(pied.Plaquette_Dim_ValCal, False, False)
													Case "E" : w = valDIM(pied.Plaquette_Ep, False, False)
													Case "TROU" : w = valDIM(pied.Plaquette_Trou, False, False)
												End Select
											End If
										Case Else : w = ""
									End Select
								Else
									chx = "PLATINE."
									If wStrLeft(w_1, chx) Then
										Select Case w_1
											Case "T1MIN"
												Select Case ATT_typ
													Case COMMUN.e_JType.Base_Isection : w = CStr(pied.tp_t1min)
													Case Else : w = ""
												End Select
											Case "T2MIN"
												Select Case ATT_typ
													Case COMMUN.e_JType.Base_Isection : w = CStr(pied.tp_t2min)
													Case Else : w = ""
												End Select
												
											Case "E"
												Select Case ATT_typ
													' Base_Isection reads plate sizes from qval row 2
													' (entry 3 thickness, 1 length, 2 width) divided by
													' 100. enc joints read plx divided by 1000. Other
													' types assign nothing.
													Case COMMUN.e_JType.Base_Isection : w = valDIM(qval(2, 3) / 100, False, False)
													Case COMMUN.e_JType.enc : w = valDIM(plx.e / 1000, False, False)
													Case Else
												End Select
											Case "L"
												Select Case ATT_typ
													Case COMMUN.e_JType.Base_Isection : w = valDIM(qval(2, 1) / 100, False, False)
													Case COMMUN.e_JType.enc : w = valDIM(plx.h / 1000, False, False)
													Case Else
												End Select
											Case "B"
												Select Case ATT_typ
													Case COMMUN.e_JType.Base_Isection : w = valDIM(qval(2, 2) / 100, False, False)
													Case COMMUN.e_JType.enc : w = valDIM(plx.b / 1000, False, False)
													Case Else
												End Select
											Case "MAT"
												' ii is passed to PLA_numat before it is used as the
												' Materiau index. In MAT.FY, "x" and psiac are
												' appended when psiac is neither 0 nor 1; for
												' example, psiac 1.2 adds "x1.2".
												PLA_numat(ii)
												w = NomMateriau(ii)
											Case "MAT.FY" : PLA_numat(ii) : w = valPRS(Materiau(ii).fy) & IIf(psiac <> 1 And psiac <> 0, "x" & CStr(psiac), "")
												
											Case "TROU" : w = valDIM(pied.Platine_DiaTrou_ValCal, False, False)
										End Select
									Else
										chx = "BOU."
										If wStrLeft(w_1, chx) Then
											' Bolt data exist only for enc joints. NB is the
											' product of the two counts, so 2 and 4 give 8. SURF
											' is divided by 1,000,000. NOM joins the diameter, the
											' type label (or a space) and the class. PV is blank
											' when kPVs is not positive.
											Select Case ATT_typ
												Case COMMUN.e_JType.enc
													Select Case w_1
														Case "NB" : w = CStr(plx.nr * plx.Nf)
														Case "DIA" : w = valDIM(plx.bou.diabou / 1000, False, False)
														Case "DIA_TR" : w = valDIM(plx.bou.DiaTrou / 1000, False, False)
														Case "DIA_CLE" : w = valDIM(plx.bou.DiaCle / 1000, False, False)
														Case "DIA_ROND" : w = valDIM(plx.bou.DiaRond / 1000, False, False)
														Case "SURF" : w = valSEC(plx.bou.surf / 1000000)
														Case "CLASS" : w = ChgComma(CStr(plx.cla.ClasBou), "", "", "", "", "", "")
														Case "SIG_ADM" : w = valPRS(plx.cla.sig * 1000)
														Case "TYP" : w = libbou
														Case "NOM" : w = plx.bou.diabou & IIf(libbou > "", libbou, " ") & ChgComma(CStr(plx.cla.ClasBou), "", "", "", "", "", "")
														Case "PV" : w = IIf(kPVs > 0, valEFP(plx.PRECONT / 1000, False), "")
														Case "COEF_PV" : w = CStr(kPVs)
													End Select
												Case Else
											End Select
										Else
											chx = "NOEUD."
											' Both spellings of the prefix are accepted. The
											' values come from the first ATT_info entry, and NUM
											' is blank when the node number is not positive.
											If wStrLeft(w_1, chx) Or wStrLeft(w_1, "NŒUD.") Then
												Select Case w_1
													Case "X" : w = valDIS(ATT_info(1).noe_X, False)
													Case "Y" : w = valDIS(ATT_info(1).noe_Y, False)
													Case "Z" : w = valDIS(ATT_info(1).noe_Z, False)
													Case "NUM" : w = "" : If ATT_info(1).noe_num > 0 Then w = CStr(ATT_info(1).noe_num)
												End Select
											Else
												chx = "POTEAU.MAXABS_RX."
												' The POTEAU extreme-force prefixes share one
												' pattern. The result is preset to "0" and filled
												' only for Base_Isection. EffMax_gosub is called
												' only when the governing effCM component has a
												' magnitude of at least 0.001. Row 3 column 2 serves
												' max |Rx|, rows 2 and 1 column 1 serve max and min
												' Ry, and rows 4 and 5 column 3 serve max and min
												' Mz.
												If wStrLeft(w_1, chx) Then
													w = "0"
													Select Case ATT_typ
														Case COMMUN.e_JType.Base_Isection
															If Math.Abs(effCM(3, 2)) >= 0.001 Then EffMax_gosub(w_1, w, 3, iCmbMaxAbsF2)
														Case Else
													End Select
												Else
													chx = "POTEAU.MAX_RY."
													If wStrLeft(w_1, chx) Then
														w = "0"
														Select Case ATT_typ
															Case COMMUN.e_JType.Base_Isection
																If Math.Abs(effCM(2, 1)) >= 0.001 Then EffMax_gosub(w_1, w, 2, iCmbMaxF1)
															Case Else
														End Select
													Else
														chx = "POTEAU.MIN_RY."
														If wStrLeft(w_1, chx) Then
															w = "0"
															Select Case ATT_typ
																Case COMMUN.e_JType.Base_Isection
																	If Math.Abs(effCM(1, 1)) >= 0.001 Then EffMax_gosub(w_1, w, 1, iCmbMinF1)
																Case Else
															End Select
														Else
															chx = "POTEAU.MAX_MZ."
															If wStrLeft(w_1, chx) Then
																w = "0"
																Select Case ATT_typ
																	Case COMMUN.e_JType.Base_Isection
																		If Math.Abs(effCM(4, 3)) >= 0.001 Then EffMax_gosub(w_1, w, 4, iCmbMaxMz)
																	Case Else
																End Select
															Else
																chx = "POTEAU.MIN_MZ."
																If wStrLeft(w_1, chx) Then
																	w = "0"
																	Select Case ATT_typ
																		Case COMMUN.e_JType.Base_Isection
																			If Math.Abs(effCM(5, 3)) >= 0.001 Then EffMax_gosub(w_1, w, 5, iCmbMinMz)
																		Case Else
																	End Select
																Else
																	chx = "POTEAU.MAXABS_MZ."
																	If wStrLeft(w_1, chx) Then
																		w = "0"
																		Select Case ATT_typ
																			Case COMMUN.e_JType.Base_Isection
																				' Uses whichever of the max-Mz and min-Mz rows has
																				' the larger moment magnitude (column 3). A tie goes to
																				' the max row (4).
																				If Math.Abs(effCM(4, 3)) >= Math.Abs(effCM(5, 3)) Then
																					b = 4 : NuCmbX = iCmbMaxMz
																				Else
																					b = 5 : NuCmbX = iCmbMinMz
																				End If
																				' The threshold applies to the chosen row. For
																				' example, effCM(4,3) = -0.0005 and effCM(5,3) =
																				' 0.0002 select row 4 but still print "0".
																				If Math.Abs(effCM(b, 3)) >= 0.001 Then EffMax_gosub(w_1, w, b, NuCmbX)
																				
																			Case Else
																		End Select
																	Else
																		chx = "RAID1."
																		If wStrLeft(w_1, chx) Then
																			' For a fixed base, stiffener 1 is read from
																			' qval(2,41..46). qval(2,41) = 0 means there is no
																			' stiffener: sizes and stresses go blank and the
																			' count becomes "0". A present stiffener always
																			' counts 2. Stresses are scaled by 1000, and the von
																			' Mises value by 10.
																			If BL02_module_PIEDS.BL2_encas Then
																				Select Case w_1
																					Case "E" : w = valDIM(qval(2, 44) / 100, False, False)
																						If qval(2, 41) = 0 Then w = ""
																					Case "H" : w = valDIM(qval(2, 43) / 100, False, False)
																						If qval(2, 41) = 0 Then w = ""
																					Case "L" : w = valDIM(qval(2, 42) / 100, False, False)
																						If qval(2, 41) = 0 Then w = ""
																					Case "N" : w = CStr(2) : If qval(2, 41) = 0 Then w = "0"
																					Case "S_MZ" : w = valPRS(qval(2, 45) * 1000) : If qval(2, 41) = 0 Then w = ""
																					Case "S_TY" : w = valPRS(qval(2, 46) * 1000) : If qval(2, 41) = 0 Then w = ""
																					Case "S_VM" : w = valPRS(BL2_Enc_RaidL_SigmaVonMises * 10) : If qval(2, 41) = 0 Then w = ""
																				End Select
																			Else
																				' For a pinned base the result is preset to "0" and
																				' filled only when the computed outer stiffener
																				' distance is less than the column depth. N is 4
																				' when the stiffeners are centred (MILIEU) and 2
																				' otherwise.
																				w = "0"
																				If don2.R_Art.d_ext_raid_cal < poto.h Then
																					Select Case w_1
																						Case "E" : w = valDIM(don2.R_Art.ep_obliq / 1000, False, False)
																						Case "H" : w = valDIM(don2.R_Art.haut_cal / 1000, False, False)
																						Case "L" : w = valDIM(don2.R_Art.larg_cal / 1000, False, False)
																						Case "N" : w = IIf(don2.R_Art.pos = CONSTANT.e_alignt_vertical.MILIEU, 4, 2)
																						Case "S_VM" : w = valPRS(don2.R_Art.sig_Robliq * 1000)
																					End Select
																				End If
																			End If
																		Else
																			chx = "RAID2."
																			If wStrLeft(w_1, chx) Then
																				' Same layout as RAID1 but read from qval(2,47..52),
																				' with a count of 4 when the stiffener is present.
																				If BL02_module_PIEDS.BL2_encas Then
																					Select Case w_1
																						Case "E" : w = valDIM(qval(2, 50) / 100, False, False)
																							If qval(2, 47) = 0 Then w = ""
																						Case "H" : w = valDIM(qval(2, 49) / 100, False, False)
																							If qval(2, 47) = 0 Then w = ""
																						Case "L" : w = valDIM(qval(2, 48) / 100, False, False)
																							If qval(2, 47) = 0 Then w = ""
																						Case "N" : w = CStr(4) : If qval(2, 47) = 0 Then w = "0"
																						Case "S_MZ" : w = valPRS(qval(2, 51) * 1000) : If qval(2, 47) = 0 Then w = ""
																						Case "S_TY" : w = valPRS(qval(2, 52) * 1000) : If qval(2, 47) = 0 Then w = ""
																						Case "S_VM" : w = valPRS(BL2_Enc_RaidT_SigmaVonMises * 10) : If qval(2, 47) = 0 Then w = ""
																					End Select
																				Else
																					w = "0"
																					' The pinned horizontal stiffener also needs an
																					' angle below 90 and a positive horizontal
																					' thickness. Its height is the clear web h - 2*tf;
																					' for example, h 400 and tf 13.5 give 373, divided
																					' by 1000.
																					If don2.R_Art.d_ext_raid_cal < poto.h And don2.R_Art.ang < 90 And don2.R_Art.ep_horiz > 0 Then
																						Select Case w_1
																							Case "E" : w = valDIM(don2.R_Art.ep_horiz / 1000, False, False)
																							Case "H" : w = valDIM((poto.h - 2 * poto.tf) / 1000, False, False)
																							Case "L" : w = valDIM(don2.R_Art.larg_cal / 1000, False, False)
																							Case "N" : w = "2"
																							Case "S_VM" : w = valPRS(don2.R_Art.sig_Rhoriz * 1000)
																						End Select
																					End If
																				End If
																			Else
																				' This test uses the original-case w rather than
																				' w_1, and License_ProgCodes receives w to produce
																				' the result.
																				If wStrLeft(w, "LICENSE_") Then
																					License_ProgCodes(w)
																				Else
																					chx = "FIC.UTI_"
																					If wStrLeft(w_1, chx) Then
																						' With no file name in ficlia, the short-name and
																						' folder codes give blank. NOM_LONG returns ficlia
																						' as it is.
																						Select Case w_1
																							Case "NOM_COURT" : w = ""
																								If ficlia > "" Then w = ExtractNameFile(ficlia)
																							Case "NOM_LONG" : w = ficlia
																							Case "DOSSIER_LONG" : w = ""
																								If ficlia > "" Then w = ExtractPath(ficlia)
																							Case "DOSSIER_COURT" : w = ""
																								If ficlia > "" Then w = ExtractFolder(ficlia)
																						End Select
																					Else
																						chx = "NBCMB_"
																						If wStrLeft(w_1, chx) Then
																							Select Case w_1
																								Case "BARCM" : w = CStr(nbcmb_BarCM)
																								Case "BARCB" : w = CStr(nbcmb_BarCB)
																								Case "BARBA" : w = CStr(nbcmb_BarBA)
																								Case "DEPT" : w = CStr(nbcmb_DepT)
																								Case "DEPV" : w = CStr(nbcmb_DepV)
																							End Select
																						ElseIf w_1 = "FC28" Then
																							' The concrete strength is scaled by 10 before
																							' valPRSba.
																							w = valPRSba(sigbet * 10)
																						Else
																							chx = "MASSIF."
																							If wStrLeft(w_1, chx) Then
																								Select Case w_1
																									Case "MAT.E" : w = valPRSba(Ebeton * 10)
																									Case "MAT.ADM" : w = valPRSba(BETON_SigmaAdm * 1000)
																									Case "MAT.ADM_PLATINE" : w = valPRSba(BETON_Platine_SigmaAdm * 1000)
																									' The block length and width fall back to the plate
																									' length and width in qval(2,1) and qval(2,2) when
																									' hmas or lmas is not positive. For example, hmas 0
																									' and qval(2,1) = 60 give valDIM(0.6). TXTRV is a
																									' percentage rounded to two places, so 0.1234 gives
																									' 12.34.
																									Case "LONG_U" : w = valDIM(IIf(hmas > 0, hmas, qval(2, 1)) / 100, False, False)
																									Case "LARG_U" : w = valDIM(IIf(lmas > 0, lmas, qval(2, 2)) / 100, False, False)
																									Case "MAX_SIGMA" : w = valPRSba(sigBETON * 1000)
																									Case "TXTRV" : w = CStr(System.Math.Round(txTrvBeton * 100, 2))
																								End Select
																							Else
																								chx = "ANCRAGE."
																								If wStrLeft(w_1, chx) Then
																									' The preset values make a base without rods print
																									' "" for NOM_TYP and "0" for everything else.
																									Select Case w_1
																										Case "NOM_TYP" : w = ""
																										Case Else : w = "0"
																									End Select
																									Select Case ATT_typ
																										Case COMMUN.e_JType.Base_Isection
																											' Rod count: for example, qval(2,9) = 2, qval(2,14)
																											' = 1 and qval(2,19) = 0 give (2 + 1) * 2 + 0 = 6. v
																											' is the rod diameter on the same scale as
																											' TIGE.DIAM.
																											b = CShort((qval(2, 9) + qval(2, 14)) * 2 + qval(2, 19))
																											If b > 0 Then
																												v = qval(2, 5) / 1000
																												Select Case w_1
																													Case "NUM_TYP" : w = CStr(pied.TIG.typ)
																													Case "NOM_TYP" : w = imagex(287, CShort(pied.TIG.typ))
																													Case "LNG_DROITE" : w = valDIM(qval(2, 23) / 100, False, False)
																													Case "LNG_DROITE_MINI" : w = valDIM(qval(2, 24) / 100, False, False)
																													Case "RAYON_CINTR"
																														' With v = 0.024, crosse2D gives radius 0.048 and
																														' return 0.04. crosse3D gives radius 0.072 and
																														' return 0.048. A Plaque rod gives plate diameter
																														' 0.096 and thickness 0.0144. Rod types that no case
																														' handles keep "0".
																														Select Case pied.TIG.typ
																															Case mdl_pieds.e_TypeTige.crosse2D : w = valDIM(2 * v, False, False)
																															Case mdl_pieds.e_TypeTige.crosse3D : w = valDIM(3 * v, False, False)
																														End Select
																													Case "RETOUR"
																														Select Case pied.TIG.typ
																															Case mdl_pieds.e_TypeTige.crosse2D : w = valDIM(5 * v / 3, False, False)
																															Case mdl_pieds.e_TypeTige.crosse3D : w = valDIM(2 * v, False, False)
																														End Select
																													Case "PLAQUE_DIA" : If pied.TIG.typ = mdl_pieds.e_TypeTige.Plaque Then w = valDIM(4 * v, False, False)
																													Case "PLAQUE_E" : If pied.TIG.typ = mdl_pieds.e_TypeTige.Plaque Then w = valDIM(1.2 * v / 2, False, False)
																												End Select
																											End If
																									End Select
																								Else
																									chx = "SOUD."
																									If wStrLeft(w_1, chx) Then
																										' Weld sizes are divided by 1000. The shear-key weld
																										' is shown only when horizontal forces are not
																										' ignored and qval(2,33) is positive. Each stiffener
																										' weld is shown only when that stiffener's flag,
																										' qval(2,41) or qval(2,47), is positive.
																										Select Case ATT_typ
																											Case COMMUN.e_JType.Base_Isection
																												Select Case w_1
																													Case "POTEAU_TW" : w = valDIM(qval(2, 53) / 1000, False, False)
																													Case "POTEAU_TF" : w = valDIM(qval(2, 54) / 1000, False, False)
																													Case "BECHE" : w = "0" : If (Not BL2_NoEffHoriz) And qval(2, 33) > 0 Then w = valDIM(qval(2, 55) / 1000, False, False)
																													Case "RAID1" : w = "0" : If qval(2, 41) > 0 Then w = valDIM(qval(2, 56) / 1000, False, False)
																													Case "RAID2" : w = "0" : If qval(2, 47) > 0 Then w = valDIM(qval(2, 57) / 1000, False, False)
																												End Select
																											Case Else
																										End Select
																									Else
																										chx = "POUTRE.MAT."
																										If wStrLeft(w_1, chx) Then
																											' j selects the left beam's material when tra = "G"
																											' and the right beam's otherwise. A POTPOU enc joint
																											' switches to poto_numat. A j that is not positive
																											' gives blank.
																											j = CShort(IIf(tra = "G", tg_numat, td_numat))
																											If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then j = poto_numat
																											w = ""
																											If j > 0 Then w = TplCode_Mat(w_1, j)
																										Else
																											If w_1 = "POUTRE.MAT" Then
																												j = CShort(IIf(tra = "G", tg_numat, td_numat))
																												If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then j = poto_numat
																												w = ""
																												If j > 0 Then w = NomMateriau(j)
																											Else
																												chx = "POUTRE.SECTION."
																												If wStrLeft(w_1, chx) Then
																													If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then
																														' wSECTION fills w with the named sub-value of the
																														' given section record at scale 1000. The record
																														' choice follows the same POTPOU role swap as the
																														' exact section codes.
																														wSECTION(w_1, w, poto, 1000)
																													Else
																														wSECTION(w_1, w, trax, 1000)
																													End If
																												Else
																													chx = "POTEAU.SECTION."
																													If wStrLeft(w_1, chx) Then
																														If ATT_typ = COMMUN.e_JType.enc And BL01_module.typ_enc1 = BL01_module.e_typ_enc1.POTPOU Then
																															wSECTION(w_1, w, trad, 1000)
																														Else
																															wSECTION(w_1, w, poto, 1000)
																														End If
																													Else
																														chx = "BECHE.SECTION."
																														' This test must stay ahead of the "BECHE." test
																														' below.
																														If wStrLeft(w_1, chx) Then
																															wSECTION(w_1, w, pBECHE, 1000)
																														Else
																															chx = "BECHE."
																															If wStrLeft(w_1, chx) Then
																																Select Case w_1
																																	Case "LONG" : w = valDIM(qval(2, 34) / 100, False, False)
																																	Case "SECTION"
																																		If gamBECHE > "" Then
																																			' Str puts a leading space before a non-negative
																																			' reference, unlike the & joins used for the beam
																																			' and column sections.
																																			w = gamBECHE & Str(refBECHE)
																																		ElseIf pBECHE.h > 0 Then
																																			w = VB6.Format(pBECHE.h - 2 * pBECHE.tf) & "x" & VB6.Format(pBECHE.tw) & "+" & VB6.Format(pBECHE.b) & "x" & VB6.Format(pBECHE.tf)
																																		Else
																																			w = ""
																																		End If
																																	Case "MAT" : w = NomMateriau(BL02_module_PIEDS.Beche_numat)
																																	Case "MAT.FY" : w = valPRS(Materiau(BL02_module_PIEDS.Beche_numat).fy)
																																	Case "SIGMA_BETON" : w = valPRSba(BECHE_SigmaB * 1000)
																																	' A True Boolean converts to -1 in Visual Basic, so
																																	' Abs turns the flags into "1" or "0".
																																	Case "TOUJOURS" : w = CStr(System.Math.Abs(BL2_ToujoursBeche))
																																	Case "NO_EFF" : w = CStr(System.Math.Abs(BL2_NoEffHoriz))
																																	Case "AV" : w = valSEC(beche_Av)
																																	Case "V_ADM" : w = valEFP(beche_Vadm_mini, False)
																																End Select
																															Else
																																chx = "TIGE."
																																If wStrLeft(w_1, chx) Then
																																	Select Case w_1
																																		Case "TOUJOURS" : w = CStr(System.Math.Abs(BL2_ToujoursTiges))
																																		Case "DIAM" : w = valDIM(qval(2, 5) / 1000, False, False)
																																		Case "TROU" : w = valDIM(qval(2, 26) / 1000, False, False)
																																		Case "CLASSE" : w = ChgComma(CStr(qval(2, 6)), "", "", "", "", "", "")
																																		Case "CLASSE.FY" : w = valPRS(sigmTigeAdm * 1000)
																																		Case "MAX_TRACTION" : w = valEFP(qval(2, 7) / 1000, False)
																																		Case "MAX_SIGMA" : w = valPRS(sigmTigeMax * 1000)
																																		Case "ADHERENCE" : w = ChgComma(CStr(qval(2, 22)), "", "", "", "", "", "")
																																		' Same rod count as ANCRAGE, but forced to "0" when
																																		' the straight length qval(2,23) is zero.
																																		Case "NBRE" : w = CStr((qval(2, 9) + qval(2, 14)) * 2 + qval(2, 19)) : If qval(2, 23) = 0 Then w = "0"
																																		Case "A" : w = valSEC(ArTige / 1000 / 1000)
																																		Case "TXTRV" : w = valTX(pied.Tige_TxMax)
																																		Case "ADD80" : w = CStr(System.Math.Abs(CInt(pied.Tige_Add80)))
																																		Case "ADD80_TXTRV" : w = valTX(CInt(pied.Tige_TxMaxAdd80))
																																		Case "ADD80_AP" : w = valSEC(pied.Tige_Add80_Ap)
																																		Case "ADD80_VP" : w = valEFP(pied.TIG.VP, False)
																																		Case "ADD80_NP" : w = valEFP(pied.TIG.Np, False)
																																		Case "ADD80_MP" : w = valMOM(pied.TIG.MP, False)
																																		Case "ADD80_WPL" : w = valDIM3(pied.TIG.Wpl)
																																		Case "ADD80_EX" : w = valDIM(pied.TIG.exc, False, False)
																																		Case "ADD80_DIACIS" : w = valDIM(pied.TIG.DiaCis, False, False)
																																		Case "ADD80_MAXADD80" : w = CStr(System.Math.Abs(CInt(pied.Tige_TxMaxAdd80)))
																																		Case "ADD80_MU" : w = valMOM(pied.Tige_Add80_Mu, False)
																																		Case "ADD80_MUV" : w = valMOM(pied.Tige_Add80_Muv, False)
																																		Case "ADD80_NUCMBMAX" : w = pied.Tige_Add80_nucmbmax.Name
																																		Case "ADD80_NUCMBMAX_NUPOS" : w = CStr(pied.Tige_Add80_nucmbmax_nupos)
																																		Case "ADD80_NUCMBMAX_NOMPOS"
																																			' Position -1 gives blank, 0 gives the joint's own
																																			' name assUTI, and any other value gives the trimmed
																																			' name of that autreposd entry.
																																			ii = pied.Tige_Add80_nucmbmax_nupos
																																			Select Case ii
																																				Case -1 : w = ""
																																				Case 0 : w = assUTI
																																				Case Else : w = RTrimX(autreposd(ii).nom)
																																			End Select
																																		Case "ADD80_NUCMBMAX_RY" : w = valEFP(pied.Tige_Add80_nucmbmax_Ry, False)
																																		Case "ADD80_NUCMBMAX_RX" : w = valEFP(pied.Tige_Add80_nucmbmax_Rx, False)
																																		Case "ADD80_NUCMBMAX_MZ" : w = valMOM(pied.Tige_Add80_nucmbmax_Mz, False)
																																		Case "ADD80_VY" : w = valEFP(pied.Tige_Add80_Vy, False)
																																		Case "ADD80_NX" : w = valEFP(pied.Tige_Add80_Nx, False)
																																		Case "ADD80_MZ" : w = valMOM(pied.Tige_Add80_Mz, False)
																																			
																																	End Select
																																	
																																Else
																																	chx = "ATT."
																																	' ATT. codes are delegated whole to ATT_ProgCodes.
																																	' Anything that fails every test reaches the final
																																	' Else, which restores w_Init.
																																	If wStrLeft(w_1, chx) Then
																																		w = ATT_ProgCodes(w_1)
																																	ElseIf StrLeft(w, "TAB", False) Then
																																		' Layout: "TAB", a three-character key, a
																																		' three-character index, then a name. For example,
																																		' "TABabc012xyz" gives kj "ABC", l 12 and an "xyz".
																																		kj = UCase(Mid(w, 4, 3))
																																		l = CShort(Val(Mid(w, 7, 3)))
																																		an = Mid(w, 10)
																																		' When nbXXX returns -1, ValPropXXX is not called
																																		' and w takes whatever COMMUN.t already holds. An
																																		' empty lookup falls back to the numeric a unless
																																		' the second field is "&".
																																		If nbXXX(kj) <> -1 Then
																																			COMMUN.t = ValPropXXX(l, 0, a, an, kj, NoUse_XstDef)
																																			If COMMUN.t = "" And Not (cPar(2) = "&") Then COMMUN.t = a
																																		End If
																																		w = COMMUN.t
																																	Else : w = w_Init
																																	End If
																																End If
																															End If
																														End If
																													End If
																												End If
																											End If
																										End If
																									End If
																								End If
																							End If
																						End If
																					End If
																				End If
																			End If
																		End If
																	End If
																End If
															End If
														End If
													End If
												End If
											End If
										End If
									End If
								End If
							End If
					End Select
			End Select
		End If
		
		' For example, "NBCAS#0" with no load cases prints blank instead of "0".
		If def > "" And UCase(def) = UCase(w) Then w = ""
		
		' The parsed fields are applied to the final text here, including an empty result or text
		' returned unchanged.
		ProgCodes_format(w, cPar, 0)
		
	End Sub
#End Region
End Module
