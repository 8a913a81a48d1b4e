' Checks a rectangular bolted end plate. A calculation call places the bolts and turns the
' diagonal member forces into plate actions for each load case. It then picks the governing
' combinations and derives bolt tension and shear, the plate and column-flange capacities per
' bolt, the plate moments and the stresses. Results are kept in the module fields and in don5. A
' later call with fedition True only prints them, as an RTF table when uRTF is set or as text
' lines through Nued, and returns, so it must follow a calculation call. Per-combination data
' passes through effg, exc, lstcmb, ef5 and R5max, with BL05_calcul_PlatRect_equilibre called
' between filling ef5 and reading R5max.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module BL05_module

	' Results of the rectangular plate with bolts, kept between the calculation and the note.
	Private cl, EpMin, eu, T1s, MApl, Mpl1Max As Single
	''' <summary>
	''' DistUtile is overwritten on each side and branch, so it only holds the last value computed.
	''' EntraxeFiles is always Bou_dy divided by 3.
	''' </summary>
	Private DistUtile, EntraxeFiles As Single
	Private BrasSup, BrasInf, PressSup, PressInf, SigNTsup, SigNTinf As Single
	''' <summary>
	''' Sup values come from the bolt at bou_x(1) and Inf values from bou_x(bou_nb). N1totSup and
	''' N1totInf become row totals once multiplied by divmax.
	''' </summary>
	Private NbouSup, NbouInf, N1totSup, N1totInf, N1admSup, N1admInf As Single
	Private N1platSup, N1platInf, N1platSup2, N1platInf2 As Single
	Private N1potSup, N1potInf, N1potSup2, N1potInf2 As Single
	''' <summary>
	''' N1reste values are capacities capped at cl. The variants ending in 2 are outer-row values,
	''' filled only when divmax is 4 and otherwise left at the 0 set at the start of their section.
	''' </summary>
	Private N1restePlatSup, N1restePlatInf, N1restePlatSup2, N1restePlatInf2 As Single
	Private N1restePotSup, N1restePotInf, N1restePotSup2, N1restePotInf2 As Single
	Private Mpl1Sup, Mpl1Inf, Mpl2Sup, Mpl2Inf As Single
	
	''' <summary>
	''' With fedition False this computes and stores every result. With fedition True it prints the
	''' stored values and leaves before any calculation, so the two calls are needed in that order.
	''' </summary>
	Private Sub BL05_calcul_PlatRect_Bou(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByRef fedition As Boolean = False)
		Dim t As METAL.Tcar
		Dim d As Single
		Dim CmbInf, CmbSup As CmbAuto_Module.t_NewNuCmb
		Dim dg, do_Renamed, dv As Short
		Dim e As Single
		Dim yp As Single
		Dim aGous, bPot, cPot, eGous, ePot, fPot, gPot, hPot As Single
		Dim xi, xiInf, xiSup As Single
		' lva and LY only hold indices up to 2, so every loop over don5.nbre_diag relies on there
		' being at most two diagonals.
		Dim lva(2) As Single
		Dim b0 As Single
		Dim LargeurUtile As Single
		Dim yboux1, yboux2 As Single
		' CoefsFinal is indexed 1 to 80 like effg, so CMN_CM.nbcas must not exceed 80.
		Dim CoefsFinal(80) As Single
		Dim chusl As Single
		Dim LY(2) As Single
		Dim x As Single
		Dim tfPot As Single
		Dim taux As Single
		Dim tanangle As Single
		Dim yio As Single
		Dim Ibou As Short
		Dim Indice_array As Short
		Dim ModuleRequis, ModulePlat As Single
		Dim ib, nu As Short
		Dim sgn2 As Short
		Dim cdiagadm As Single
		Dim theta1, theta2 As Single
		Dim cdis As Single
		Dim x0 As Single
		Dim divmax As Short
		Dim nu2 As Short
		Dim Cmb As CmbAuto_Module.t_NewNuCmb
		Dim nd As Short
		Dim il As Short
		Dim yi, yis As Single
		Dim sgnY As Short
		Dim l3 As Single
		Dim LargDiagMin, LargDiagMax As Single
		Dim yiMin, yiMax As Single
		Dim tana As Single
		Dim N1bou As Single
		Dim ss As String
		Dim yCentre As Single
		' Bou gathers the bolt ordinates in the order SavBou receives them, before they are copied
		' into don5.bou_x.
		Dim Bou(100) As Single
		Dim Basserg4, Basserg3, Cmb2 As CmbAuto_Module.t_NewNuCmb
		
		' cl is the per-bolt ceiling 0.8 * SigAdm * Ar. It is computed on both passes because the
		' printed "maximum" row reads it.
		cl = 0.8 * don5.bou_SigmaAdm * don5.Bou_surf
		divmax = don5.BridR_Bou_Nb
		
		If fedition Then
			RTF_module.rtfSTL(rtf, 1)
			Verif5_pla(rtf, True)
			RTF_module.rtfSTL(rtf, 1)
			
			ss = ""
			If don5.BridR_Bou_Nb = 4 Then ss = don5.BridR_Bou_Nb & " files verticales"
			If uRTF Then rtf.SetBold(True)
			RTF_module.rtfPRINT(rtf, "Boulons " & don5.BOU_Dia & METAL.libbou & ChgComma(don5.bou_cls), False)
			If uRTF Then rtf.SetBold(False)
			RTF_module.rtfPRINT(rtf, " (Ar=" & don5.Bou_surf & "mm2" & ", SigAdm=" & RTF_module.Format_PRS(don5.bou_SigmaAdm * 1000) & ")" & ss, True)
			RTF_module.rtfSTL(rtf, 1)
			
			If uRTF Then
				
				Call RTFtab_Raz()
				Call RTFtab_inicol(1, "", 4, "", "", 1, "G")
				Call RTFtab_inicol(2, "Inf", 2, "", "", 1, "D")
				Call RTFtab_inicol(3, "Sup", 2, "", "", 1, "D")
				' dg, dv and do_Renamed are still 0 here when passed to RTFtab_inicol. They are
				' later used as column indices, and they are set back to 0 before the second table
				' is laid out.
				Call RTFtab_inicol(dg, "Adm", 2, "", "", 1, "D")
				Call RTFtab_inicol(dv, "Unités", 2, "", "", 1, "G")
				Call RTFtab_inicol(do_Renamed, "Taux - Commentaires", 6, "", "", 1, "G")
				
				RTF_module.RTFtab_Start(rtf, "", False, True, False, 0)
			Else
				
				' The text branch fills the shared s and v arrays just before each usin call that
				' prints them.
				COMMUN.PrintLine(Nued, "")
				COMMUN.PrintLine(Nued, "                    Inférieur Supérieur Admissible")
			End If
			If uRTF Then
				
				RTFtab_text(1) = "N1 par boulon"
				RTF_module.RTFtab_WriteLine(rtf)
				RTFtab_text(1) = "- platine" & IIf(divmax = 4, " (file int)", "")
				RTFtab_text(2) = RTF_module.FormatEFP(N1platInf / 1000)
				RTFtab_text(3) = RTF_module.FormatEFP(N1platSup / 1000)
				RTFtab_text(dv) = RTF_module.Unit_EFP()
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				
				COMMUN.PrintLine(Nued, "   N1 par boulon (kg)")
				s(1) = "platine"
				s(2) = IIf(divmax = 4, "-file int", "")
				v(3) = N1platInf
				v(4) = N1platSup
				' This template is reused for the outer-row and column lines below, so ss must not
				' change before those lines are printed.
				ss = "      \     \\       \######0  #######0"
				COMMUN.PrintLine(Nued, usin(ss))
			End If
			If divmax = 4 Then
				If uRTF Then
					
					RTFtab_text(1) = "- platine (file ext)"
					RTFtab_text(2) = RTF_module.FormatEFP(N1platInf2 / 1000)
					RTFtab_text(3) = RTF_module.FormatEFP(N1platSup2 / 1000)
					RTFtab_text(dv) = RTF_module.Unit_EFP()
					RTF_module.RTFtab_WriteLine(rtf)
					
				Else
					s(1) = ""
					s(2) = "-file ext"
					v(3) = N1platInf2
					v(4) = N1platSup2
					COMMUN.PrintLine(Nued, usin(ss))
				End If
			End If
			
			If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
				If uRTF Then
					
					RTFtab_text(1) = "- poteau" & IIf(divmax = 4, " (file int)", "")
					RTFtab_text(2) = RTF_module.FormatEFP(N1potInf / 1000)
					RTFtab_text(3) = RTF_module.FormatEFP(N1potSup / 1000)
					RTFtab_text(dv) = RTF_module.Unit_EFP()
					RTF_module.RTFtab_WriteLine(rtf)
					
				Else
					s(1) = "poteau"
					s(2) = IIf(divmax = 4, "-file int", "")
					v(3) = N1potInf
					v(4) = N1potSup
					COMMUN.PrintLine(Nued, usin(ss))
				End If
				If divmax = 4 Then
					If uRTF Then
						
						RTFtab_text(1) = "- poteau (file ext)"
						RTFtab_text(2) = RTF_module.FormatEFP(N1potInf2 / 1000)
						RTFtab_text(3) = RTF_module.FormatEFP(N1potSup2 / 1000)
						RTFtab_text(dv) = RTF_module.Unit_EFP()
						RTF_module.RTFtab_WriteLine(rtf)
						
					Else
						s(1) = ""
						s(2) = "-file ext"
						v(3) = N1potInf2
						v(4) = N1potSup2
						COMMUN.PrintLine(Nued, usin(ss))
					End If
				End If
			End If
			
			ss = IIf(uRTF, RTF_module.FormatPRS(don5.bou_SigmaAdm * 1000), don5.bou_SigmaAdm)
			s(3) = "=0.8*SigAdm*Ar"
			If uRTF Then
				
				RTFtab_text(1) = "- maximum"
				RTFtab_text(dv) = RTF_module.Unit_EFP()
				RTFtab_text(dg) = RTF_module.FormatEFP(cl / 1000)
				RTFtab_text(do_Renamed) = s(3)
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				v(1) = cl
				COMMUN.PrintLine(Nued, usin("      maximum                          ##########0 ") & s(3))
			End If
			
			s(1) = "N1 " & divmax & " boulons"
			ss = "   \               \#########  ########  ########0 ##0% &"
			' When both sides have the same admissible value, one line shows both totals.
			' Otherwise two lines are printed, each with the other side's total set to 0.
			If N1admInf = N1admSup Then
				v(2) = N1totInf
				v(3) = N1totSup
				v(4) = N1admInf
				print_N1total(rtf, ss, dv, dg, do_Renamed)
			Else
				s(1) = "N1 " & divmax & " boulons inf"
				v(2) = N1totInf
				v(3) = 0
				v(4) = N1admInf
				print_N1total(rtf, ss, dv, dg, do_Renamed)
				s(1) = "N1 " & divmax & " boulons sup"
				v(2) = 0
				v(3) = N1totSup
				v(4) = N1admSup
				print_N1total(rtf, ss, dv, dg, do_Renamed)
			End If
			
			v(1) = SigNTinf
			v(2) = SigNTsup
			v(3) = don5.bou_SigmaAdm
			' This is the ratio of the larger combined stress to the bolt admissible stress, in
			' percent. s(5) adds the warning marks only when that stress exceeds the admissible
			' value.
			v(4) = maxi(SigNTinf, SigNTsup) / don5.bou_SigmaAdm * 100
			s(5) = IIf(maxi(v(1), v(2)) > v(3), "!!!!!!!", "")
			If uRTF Then
				
				RTFtab_text(1) = "Contraintes N+T"
				RTFtab_text(2) = RTF_module.FormatPRS(SigNTinf * 1000)
				RTFtab_set_bold(SigNTinf > don5.bou_SigmaAdm, 2, 2)
				RTFtab_text(3) = RTF_module.FormatPRS(SigNTsup * 1000)
				RTFtab_set_bold(SigNTsup > don5.bou_SigmaAdm, 3, 3)
				RTFtab_text(dv) = RTF_module.Unit_PRS()
				RTFtab_text(dg) = RTF_module.FormatPRS(don5.bou_SigmaAdm * 1000)
				RTFtab_set_bold(s(5) > "", do_Renamed, 0)
				RTFtab_text(do_Renamed) = System.Math.Round(v(4)) & "% T1max=" & RTF_module.Format_EFP(T1s / 1000) & s(5)
				RTF_module.RTFtab_WriteLine(rtf, False, False, True)
				
			Else
				COMMUN.PrintLine(Nued, usin("   Contraintes N+T     ##0.00    ##0.00     ##0.00 ##0% &") & " T1max=" & VB6.Format(T1s, "0") & "kg")
			End If
			
			If uRTF Then
				
				RTFtab_text(1) = "Bras de levier"
				RTFtab_text(2) = RTF_module.FormatDIM(BrasInf / 1000)
				RTFtab_text(3) = RTF_module.FormatDIM(BrasSup / 1000)
				RTFtab_text(dv) = RTF_module.Unit_DIM()
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				v(1) = BrasInf
				v(2) = BrasSup
				COMMUN.PrintLine(Nued, usin("   Bras de levier      ##0.00    ##0.00"))
			End If
			v(1) = N1totInf * BrasInf / 1000
			v(2) = N1totSup * BrasSup / 1000
			If uRTF Then
				
				RTFtab_text(1) = "-> Moment platine"
				RTFtab_text(2) = RTF_module.FormatMOM(v(1) / 1000)
				RTFtab_text(3) = RTF_module.FormatMOM(v(2) / 1000)
				RTFtab_text(dv) = RTF_module.Unit_MOM()
				RTFtab_text(do_Renamed) = "(Mpl1)"
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				COMMUN.PrintLine(Nued, usin("   Moment dans platine ##0.00    ##0.00      m.kg"))
			End If
			
			If uRTF Then
				
				RTFtab_text(1) = "Débords"
				RTFtab_text(2) = RTF_module.FormatDIM(don5.Plat_débord_inf / 1000)
				RTFtab_text(3) = RTF_module.FormatDIM(don5.Plat_débord_sup / 1000)
				RTFtab_text(dv) = RTF_module.Unit_DIM()
				RTFtab_text(do_Renamed) = "Epaisseur Platine =" & RTF_module.Format_DIM(don5.Plat_E / 1000)
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				COMMUN.PrintLine(Nued, "Platine épaisseur" & don5.Plat_E & "mm")
				v(1) = don5.Plat_débord_inf
				v(2) = don5.Plat_débord_sup
				COMMUN.PrintLine(Nued, usin("   Débords             ##0.00    ##0.00"))
			End If
			
			If uRTF Then
				
				RTFtab_text(1) = "Pression max"
				RTFtab_text(2) = RTF_module.FormatPRS(PressInf * 1000)
				RTFtab_text(3) = RTF_module.FormatPRS(PressSup * 1000)
				RTFtab_text(dv) = RTF_module.Unit_PRS()
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				v(1) = PressInf
				v(2) = PressSup
				COMMUN.PrintLine(Nued, usin("   Pression maximum    ##0.00    ##0.00      kg/mm2"))
			End If
			
			If uRTF Then
				
				RTFtab_text(1) = "-> Moment platine"
				RTFtab_text(2) = RTF_module.FormatMOM(Mpl2Inf / 1000 / 1000)
				RTFtab_text(3) = RTF_module.FormatMOM(Mpl2Sup / 1000 / 1000)
				RTFtab_text(dv) = RTF_module.Unit_MOM()
				RTFtab_text(do_Renamed) = "(Mpl2)"
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				v(1) = Mpl2Inf / 1000
				v(2) = Mpl2Sup / 1000
				COMMUN.PrintLine(Nued, usin("   Moment dans platine ##0.00    ##0.00      m.kg"))
			End If
			
			RTF_module.RTFtab_end(rtf)
			
			' The second table has no header row. Its column variables are reset to 0 as they were
			' before the first table.
			If uRTF Then
				
				Call RTFtab_Raz()
				Call RTFtab_inicol(1, "", 4, "", "", 1, "G")
				Call RTFtab_inicol(2, "", 4, "", "", 1, "C")
				dg = 0
				Call RTFtab_inicol(dg, "", 2, "", "", 1, "D")
				dv = 0
				Call RTFtab_inicol(dv, "", 2, "", "", 1, "G")
				do_Renamed = 0
				Call RTFtab_inicol(do_Renamed, "", 6, "", "", 1, "G")
				
				RTF_module.RTFtab_Start(rtf, "", False, False, False, 0)
				
			Else
				
				COMMUN.stl()
			End If
			
			If uRTF Then
				
				RTFtab_text(1) = "Moment max"
				RTFtab_text(2) = RTF_module.FormatMOM(MApl / 1000 / 1000)
				RTFtab_text(dv) = RTF_module.Unit_MOM()
				RTFtab_text(do_Renamed) = "=max(Mpl1,Mpl2)"
				RTF_module.RTFtab_WriteLine(rtf)
				
			Else
				v(1) = MApl / 1000
				COMMUN.PrintLine(Nued, usin("   Moment maximum   =###0.0 m.kg"))
			End If
			
			' The minimum thickness is printed only without a gusset, because EpMin is only
			' computed in that case.
			If don5.gous_e = 0 Then
				
				If uRTF Then
					
					RTFtab_text(1) = "Epaisseur minimum"
					RTFtab_text(2) = RTF_module.FormatDIM(EpMin / 1000)
					RTFtab_text(dv) = RTF_module.Unit_DIM()
					RTF_module.RTFtab_WriteLine(rtf)
					
				Else
					
					v(1) = EpMin
					COMMUN.PrintLine(Nued, usin("   Epaisseur minimum=###0.0mm"))
				End If
			End If
			
			' The plate stress ratio is again given in percent, and s(4) flags values above 100.
			v(1) = don5.Bride_Sigma
			v(2) = don5.Plat_SigmaAdm
			v(3) = v(1) / v(2) * 100
			s(4) = IIf(v(3) > 100, "!!!!!!!", "")
			If uRTF Then
				
				RTFtab_text(1) = "Contrainte max"
				RTFtab_text(2) = RTF_module.FormatPRS(don5.Bride_Sigma * 1000)
				RTFtab_set_bold(don5.Bride_Sigma > don5.Plat_SigmaAdm, 2, 2)
				RTFtab_text(dv) = RTF_module.Unit_PRS()
				RTFtab_text(dg) = RTF_module.FormatPRS(don5.Plat_SigmaAdm * 1000)
				RTFtab_text(do_Renamed) = System.Math.Round(v(3)) & "%" & s(4)
				RTF_module.RTFtab_WriteLine(rtf, False, False, True)
				
			Else
				COMMUN.PrintLine(Nued, usin("   Contrainte maximum  ##0.00               ##0.00  ##0% &"))
			End If
			
			If don5.gous_e > 0 Then
				If uRTF Then
					
					RTFtab_text(1) = "Gousset épaisseur"
					RTFtab_text(2) = RTF_module.FormatDIM(don5.gous_e / 1000)
					RTFtab_text(dv) = RTF_module.Unit_DIM()
					RTF_module.RTFtab_WriteLine(rtf)
					
					RTFtab_text(1) = "- Moment max"
					RTFtab_text(2) = RTF_module.FormatMOM(MApl / 1000 / 1000)
					RTFtab_text(dv) = RTF_module.Unit_MOM()
					RTF_module.RTFtab_WriteLine(rtf)
					
					RTFtab_text(1) = "Contrainte max"
					RTFtab_text(2) = RTF_module.FormatPRS(don5.gous_sigma * 1000)
					RTFtab_set_bold(don5.gous_sigma > don5.Plat_SigmaAdm, 2, 2)
					RTFtab_text(dv) = RTF_module.Unit_PRS()
					RTFtab_text(dg) = RTF_module.FormatPRS(don5.Plat_SigmaAdm * 1000)
					RTFtab_text(do_Renamed) = System.Math.Round(don5.gous_sigma / don5.Plat_SigmaAdm * 100) & "% " & IIf(don5.gous_sigma > don5.Plat_SigmaAdm, "!!!!!!!", "")
					RTF_module.RTFtab_WriteLine(rtf, False, False, True)
					
				Else
					
					COMMUN.PrintLine(Nued, "Gousset épaisseur" & don5.gous_e & "mm")
					v(1) = MApl / 1000
					COMMUN.PrintLine(Nued, usin("   Moment maximum   =###0.0 m.kg"))
					v(1) = don5.gous_sigma
					v(2) = don5.Plat_SigmaAdm
					v(3) = v(1) / v(2) * 100
					s(4) = IIf(v(3) > 100, "!!!!!!!", "")
					COMMUN.PrintLine(Nued, usin("   Contrainte maximum  ##0.00               ##0.00  ##0% &"))
				End If
			End If
			
			RTF_module.RTFtab_end(rtf)
			' The printing pass stops here, so none of the calculation below runs when fedition is
			' True.
			Exit Sub
		End If
		
		' The bolt count is rebuilt on every calculation, and the copy loop below reads
		' don5.bou_nb as the number of positions stored in Bou.
		don5.bou_nb = 0
		If don5.bou_pince_sup > 0 Then
			' The upper edge distance is measured down from the top of the plate, the lower one up
			' from y = 0.
			yp = don5.Plat_H - don5.bou_pince_sup
			Call SavBou(Bou, yp)
		End If
		If don5.bou_pince_inf > 0 Then
			yp = don5.bou_pince_inf
			Call SavBou(Bou, yp)
		End If
		
		If don5.bou_centraux_nb > 0 Then
			' les boulons doivent être repérés suivant Y du bas vers le haut
			sgnY = IIf(don5.bou_centraux_ajust = e_alignt_vertical.DESSUS, -1, 1)
			Select Case don5.bou_centraux_ajust
				' Centred groups first add up the nb-1 spacings returned by set_d, then start half
				' that length below mid-height. For example, H = 400 and three 100 gaps give yp =
				' 200 - 150 = 50.
				Case e_alignt_vertical.MILIEU
					e = 0
					x = 0
					For Ibou = 1 To don5.bou_centraux_nb - 1
						Call set_d(d, x, Ibou)
						e = e + d
					Next Ibou
					yp = don5.Plat_H / 2 - e / 2
				Case e_alignt_vertical.DESSUS
					yp = don5.Plat_H
				Case e_alignt_vertical.DESSOUS
					yp = 0
			End Select
			
			d = don5.bou_centraux_dx
			' A negative dx is read as a multiple of Bou_dtr when the group is not centred: dx =
			' -2 with Bou_dtr = 20 gives d = 40.
			If Not (don5.bou_centraux_ajust = e_alignt_vertical.MILIEU) And d < 0 Then d = -d * don5.Bou_dtr
			Ybou_centraux = don5.Pla_XLmin - don5.Plat_débord_inf + yp + e / 2 + don5.bou_centraux_dx
			yp = yp + sgnY * d
			x = 0
			For Ibou = 1 To don5.bou_centraux_nb
				' The loop stops once don5.bou_x is full, so extra central bolts are dropped
				' rather than written past the array.
				If don5.bou_nb >= UBound(don5.bou_x) Then Exit For
				Call SavBou(Bou, yp)
				Call set_d(d, x, Ibou)
				yp = yp + sgnY * d
			Next Ibou
		End If
		
		' The copy reverses Bou, putting Bou(bou_nb) first. The lever arms below treat bou_x(1) as
		' the top bolt and bou_x(bou_nb) as the bottom one.
		For ib = 1 To don5.bou_nb
			don5.bou_x(don5.bou_nb - ib + 1) = Bou(ib)
		Next ib
		
		eu = 0
		' Angles given in the global frame are made relative to the primary member before
		' conversion to radians. eu keeps the thickest diagonal web.
		For nd = 1 To don5.nbre_diag
			lva(nd) = don5.diag(nd).angle
			If don5.mode_angle_diag = e_mode_angle._global Then
				lva(nd) = lva(nd) - don5.prim_angle
			End If
			lva(nd) = Math2d.D2R(lva(nd))
			eu = maxi(don5.diag(nd).section.pro.tw, eu)
		Next nd
		
		' yio is the height at which the diagonal axes are taken: the plate thickness, plus half
		' the primary section depth unless the attachment type is e5_att_plat_faitage.
		If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
			yio = 0
		Else
			yio = don5.prim_section.pro.h / 2
		End If
		yio = yio + don5.Plat_E
		
		yCentre = (-don5.Plat_H / 2) + don5.Pla_XLmax + don5.Plat_débord_sup
		yiMax = 0
		yiMin = 0
		LargDiagMax = 0
		LargDiagMin = 0
		For nd = 1 To don5.nbre_diag
			b0 = lva(nd)
			' The sign depends only on |b0|. Both b0 = 2.0 and b0 = -2.0 give tana = -2.185, and
			' both ±1.0 give +1.557.
			tana = System.Math.Abs(System.Math.Tan(b0))
			If System.Math.Abs(b0) > 1.570796326794895 Then tana = -tana
			yi = (yio / tana) - yCentre
			l3 = res5.barre(nd).LARGEUR
			' yiMax and yiMin start at 0. If no diagonal lies on one side, that extreme stays 0
			' and its diagonal width also stays 0.
			If yi > yiMax Then
				yiMax = yi
				LargDiagMax = l3
			End If
			If yi < yiMin Then
				yiMin = yi
				LargDiagMin = l3
			End If
			LY(nd) = yi
		Next nd
		
		' For each of the 80 load cases, the diagonal forces are projected into a sine component
		' (effg 1) and a cosine component (effg 2). A moment about the plate centre, summed from
		' the sine parts times their offsets LY, is stored divided by 1000 in effg 3.
		sgn2 = -sgn_yl(1)
		For nu2 = 1 To 80
			yi = 0
			tana = 0
			x0 = 0
			For nd = 1 To don5.nbre_diag
				tanangle = effd(nu2, nd) * sgn2
				b0 = System.Math.Abs(lva(nd))
				yis = tanangle * System.Math.Sin(b0)
				yi = yi + yis
				tana = tana + tanangle * System.Math.Cos(b0)
				x0 = x0 - yis * LY(nd)
			Next nd
			effg(nu2, 1) = yi
			effg(nu2, 2) = tana
			effg(nu2, 3) = x0 / 1000
			exc(nu2, 1) = 0
			' The eccentricity is moment over force, left at 0 when |force| is at most 0.001 to
			' avoid dividing by a near-zero value.
			If System.Math.Abs(effg(nu2, 1)) > 0.001 Then exc(nu2, 1) = effg(nu2, 3) / effg(nu2, 1)
			exc(nu2, 2) = effg(nu2, 1)
			exc(nu2, 3) = effg(nu2, 3)
		Next nu2
		
		' The extreme-search state is cleared before each run, so no combination index from an
		' earlier plate is kept.
		For Ibou = 1 To 5
			For nu = 1 To 3
				effCM(Ibou, nu) = 0
			Next nu
		Next Ibou
		nuposMinF1 = -1
		nuposMaxF1 = -1
		nuposMaxAbsF2 = -1
		nuposMinMz = -1
		nuposMaxMz = -1
		iCmbMaxF1.base = 0
		iCmbMinF1.base = 0
		iCmbMaxAbsF2.base = 0
		iCmbMaxMz.base = 0
		iCmbMinMz.base = 0
		iCmbMaxExc.base = 0
		iCmbMinExc.base = 0
		' The first search finds the extreme combinations for the sine force, the cosine force and
		' the moment. The second uses exc to find the eccentricity extremes.
		Call calculCMB(effg, effCM, iCmbMaxF1, iCmbMinF1, iCmbMaxAbsF2, iCmbMaxMz, iCmbMinMz)
		
		Call calculCMB(exc, excMAX, iCmbMaxExc, iCmbMinExc, Basserg4, Basserg3, Cmb2)
		
		' R5_NbMax is reset so that lstcmb is rebuilt from the seven extremes stored by stockcmb.
		R5_NbMax = 0
		Call stockcmb(iCmbMaxF1)
		Call stockcmb(iCmbMinF1)
		Call stockcmb(iCmbMaxAbsF2)
		Call stockcmb(iCmbMaxMz)
		Call stockcmb(iCmbMinMz)
		Call stockcmb(iCmbMaxExc)
		Call stockcmb(iCmbMinExc)
		For il = 1 To R5_NbMax
			Cmb = lstcmb(il)
			taux = 0
			tana = 0
			x0 = 0
			' The cases are tested in order, so a base of -1003 takes the < -1000 branch and reads
			' matrix 3. A base of -7 takes load case 7 directly from effg, and a base of 0 leaves
			' all three actions at 0.
			Select Case Cmb.base
				Case Is > 0
					Call Cmb.GetCoef(CoefsFinal)
				Case Is < -1000
					Indice_array = (-Cmb.base) - 1000
					Call CBU_Module.CBU_Get_CoefsMat(Indice_array, CoefsFinal)
				Case Is < 0
					nu2 = (-Cmb.base)
					taux = effg(nu2, 1)
					tana = effg(nu2, 2)
					x0 = effg(nu2, 3)
					GoTo Suite
				Case Else
					GoTo Suite
			End Select
			' A coefficient combination is the weighted sum of the load-case rows over
			' CMN_CM.nbcas cases.
			For nu2 = 1 To CMN_CM.nbcas
				taux = taux + effg(nu2, 1) * CoefsFinal(nu2)
				tana = tana + effg(nu2, 2) * CoefsFinal(nu2)
				x0 = x0 + effg(nu2, 3) * CoefsFinal(nu2)
			Next nu2
Suite:
			ef5(il, 1) = taux
			ef5(il, 2) = tana
			ef5(il, 3) = x0
			' Each row starts as instable. Rows still marked so after
			' BL05_calcul_PlatRect_equilibre are skipped in the loop below.
			R5max(il).Etat = e_etat_section.instable
		Next il
		Call BL05_calcul_PlatRect_equilibre()
		'initialisations
		CmbInf.base = 0
		SigNTinf = 0
		N1totInf = 0
		CmbSup.base = 0
		SigNTsup = 0
		N1totSup = 0
		PressInf = 0
		PressSup = 0
		T1s = 0
		For il = 1 To R5_NbMax
			' Only rows found in equilibrium contribute to the bolt stresses, bolt tensions and
			' plate pressures.
			If R5max(il).Etat <> e_etat_section.instable Then
				N1bou = ef5(il, 2) * 1000
				' The cosine-force total is divided by the bolt count and by divmax to give a
				' shear per bolt. T1s keeps the largest absolute value.
				If don5.bou_nb > 0 Then N1bou = N1bou / don5.bou_nb / divmax
				T1s = maxi(T1s, System.Math.Abs(N1bou))
				If don5.bou_nb > 0 And don5.Bou_surf > 0 Then
					' Bolt tensions are the stresses of the top and bottom bolts times the bolt
					' area. The combination giving the largest tension on each side is kept.
					NbouSup = R5max(il).SigBou(1) * don5.Bou_surf
					NbouInf = R5max(il).SigBou(don5.bou_nb) * don5.Bou_surf
					SigNTinf = maxi(SigNTinf, METAL.SigMax_Bou(N1bou, NbouInf, don5.Bou_surf))
					SigNTsup = maxi(SigNTsup, METAL.SigMax_Bou(N1bou, NbouSup, don5.Bou_surf))
					If N1totInf < NbouInf Then
						N1totInf = NbouInf
						CmbInf = lstcmb(il)
					End If
					If N1totSup < NbouSup Then
						N1totSup = NbouSup
						CmbSup = lstcmb(il)
					End If
				Else
					NbouSup = 0
					NbouInf = 0
				End If
				' Compression is negative in SigInf and SigSup. Starting at 0 means only
				' compressive values raise PressInf and PressSup.
				PressInf = maxi(PressInf, -R5max(il).SigInf)
				PressSup = maxi(PressSup, -R5max(il).SigSup)
			End If
		Next il
		' The per-bolt tensions become row totals for divmax bolts.
		N1totSup = N1totSup * divmax
		N1totInf = N1totInf * divmax
		
		' bras de levier
		If don5.bou_nb > 0 Then
			' The lever arm is the overhang minus the bolt's distance to that edge. For example,
			' an overhang of 80 with the bottom bolt at 50 gives BrasInf = 30; a negative value
			' means the bolt lies beyond the overhang.
			BrasInf = don5.Plat_débord_inf - don5.bou_x(don5.bou_nb)
			BrasSup = don5.Plat_débord_sup - (don5.Plat_H - don5.bou_x(1))
		Else
			BrasInf = don5.Plat_débord_inf
			BrasSup = don5.Plat_débord_sup - don5.Plat_H
		End If
		
		' chusl is the spacing between bolt columns. For example, Bou_dy = 240 with four columns
		' gives chusl = 80, the same as EntraxeFiles.
		chusl = don5.Bou_dy / (don5.BridR_Bou_Nb - 1)
		N1platInf2 = 0
		N1restePlatInf2 = 0
		N1platSup2 = 0
		N1restePlatSup2 = 0
		EntraxeFiles = don5.Bou_dy / 3
		If don5.gous_e = 0 Then
			'F1
			If BrasInf < 0 Then
				' With a negative lever arm, the capacity uses the clear width between the column
				' spacing and the diagonal width found above. The added angle term is capped at
				' half of pi * yboux.
				yboux1 = (chusl - LargDiagMin) / 2
				theta1 = 3.14159265358979 * yboux1
				cdiagadm = theta1 / 2
				theta1 = cdiagadm + mini(cdiagadm, -BrasInf)
				N1platInf = don5.Plat_E ^ 2 * theta1 * don5.Plat_SigmaAdm / 1.52 / yboux1
			Else
				DistUtile = BrasInf - eu
				' For example, E = 15, Bras = 30, eu = 10 and chusl = 80 give 375 * 15 * (30/20 *
				' 80/110) ≈ 6136.
				N1platInf = 375 * don5.Plat_E * (BrasInf / DistUtile * chusl / (chusl + BrasInf))
			End If
			' A bolt cannot carry more than cl, whatever the plate would allow.
			N1restePlatInf = mini(N1platInf, cl)
			'F2
			If BrasSup < 0 Then
				yboux2 = (chusl - LargDiagMax) / 2
				theta2 = 3.14159265358979 * yboux2
				cdiagadm = theta2 / 2
				theta2 = cdiagadm + mini(cdiagadm, -BrasSup)
				N1platSup = don5.Plat_E ^ 2 * theta2 * don5.Plat_SigmaAdm / 1.52 / yboux2
			Else
				DistUtile = BrasSup - eu
				N1platSup = 375 * don5.Plat_E * (BrasSup / DistUtile * chusl / (chusl + BrasSup))
			End If
			N1restePlatSup = mini(N1platSup, cl)
		Else
			'gousset
			EntraxeFiles = don5.Bou_dy / 3
			'F1
			If don5.PosRaidPlaInf = 0 Then
				' Without a plate stiffener the lever arm is used; with one, the edge distance
				' less the stiffener thickness is used instead.
				xi = BrasInf
			Else
				xi = don5.bou_pince_inf - don5.RaidPlaInf.e
			End If
			DistUtile = xi - don5.RaidPlaInf.asoud / 0.7
			' eGous and aGous are computed once from the gusset and reused for the top side.
			eGous = (chusl - don5.gous_e) / 2
			aGous = eGous - don5.gous_asoud
			N1platInf = 375 * don5.Plat_E * (eGous / aGous + xi / DistUtile)
			N1restePlatInf = mini(N1platInf, cl)
			' Only four-column layouts have an outer row, whose capacity uses the factor 300 and
			' the column spacing EntraxeFiles.
			If divmax = 4 Then
				N1platInf2 = 300 * don5.Plat_E * (xi / DistUtile * EntraxeFiles / (EntraxeFiles + xi))
				N1restePlatInf2 = mini(N1platInf2, cl)
			End If
			'F2
			If don5.PosRaidPlaSup = 0 Then
				xi = BrasSup
			Else
				xi = don5.bou_pince_sup - don5.RaidPlaSup.e
			End If
			DistUtile = xi - don5.RaidPlaSup.asoud / 0.7
			N1platSup = 375 * don5.Plat_E * (eGous / aGous + xi / DistUtile)
			N1restePlatSup = mini(N1platSup, cl)
			If divmax = 4 Then
				N1platSup2 = 300 * don5.Plat_E * (xi / DistUtile * EntraxeFiles / (EntraxeFiles + xi))
				N1restePlatSup2 = mini(N1platSup2, cl)
			End If
		End If
		
		If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
			N1potInf2 = 0
			N1restePotInf2 = 0
			N1potSup2 = 0
			N1restePotSup2 = 0
			'liaison platine /poteau
			ePot = (chusl - don5.prim_section.pro.tw) / 2
			bPot = ePot - System.Math.Abs(don5.prim_section.pro.r)
			' bPot is forced to 1 when the root radius uses up the whole distance, so the ratio
			' below never divides by zero or goes negative.
			If bPot <= 0 Then bPot = 1
			fPot = ePot
			cPot = bPot
			' cdis is 0 with two column stiffeners; otherwise it is half the span between
			' Pla_XLmin and Pla_XLmax, added to the lever arm.
			If don5.NRaidPot = 2 Then
				cdis = 0
			Else
				cdis = (don5.Pla_XLmax - don5.Pla_XLmin) / 2
			End If
			If don5.PosRaidPotInf = 0 Then
				xiInf = cdis + BrasInf
			Else
				xiInf = don5.bou_pince_inf - don5.RaidPot.e
			End If
			gPot = xiInf - don5.RaidPot.asoud / 0.7
			tfPot = don5.prim_section.pro.tf
			'F1
			If bPot > 0 And gPot > 0 Then
				N1potInf = 375 * tfPot * (ePot / bPot + xiInf / gPot)
			Else
				' When either length is not positive, the capacity is set to 1, which makes the
				' check govern.
				N1potInf = 1
			End If
			N1restePotInf = mini(N1potInf, cl)
			If divmax = 4 Then
				N1potInf2 = 300 * tfPot * (xiInf / gPot * EntraxeFiles / (EntraxeFiles + xiInf))
				N1restePotInf2 = mini(N1potInf2, cl)
			End If
			'F2
			If don5.PosRaidPotSup = 0 Then
				xiSup = cdis + BrasSup
			Else
				xiSup = don5.bou_pince_sup - don5.RaidPot.e
			End If
			hPot = xiSup - don5.RaidPot.asoud / 0.7
			If cPot > 0 And hPot > 0 Then
				N1potSup = 375 * don5.prim_section.pro.tf * (fPot / cPot + xiSup / hPot)
			Else
				N1potSup = 1
			End If
			N1restePotSup = mini(N1potSup, cl)
			If divmax = 4 Then
				N1potSup2 = 300 * tfPot * (xiSup / hPot * EntraxeFiles / (EntraxeFiles + xiSup))
				N1restePotSup2 = mini(N1potSup2, cl)
			End If
			'plat et pot
			N1admSup = mini(N1restePlatSup + N1restePlatSup2, N1restePotSup + N1restePotSup2) * 2
			N1admInf = mini(N1restePlatInf + N1restePlatInf2, N1restePotInf + N1restePotInf2) * 2
		Else
			N1admInf = (N1restePlatInf + N1restePlatInf2) * 2
			N1admSup = (N1restePlatSup + N1restePlatSup2) * 2
		End If
		
		' Comparing the two utilisation ratios by cross-multiplying avoids dividing by a zero
		' admissible value. For example, 10/20 against 12/30 gives 300 > 240, so the bottom side
		' governs.
		If N1totInf * N1admSup > N1totSup * N1admInf Then
			don5.bou_fx_max = N1totInf
			don5.bou_fx_max_adm = N1admInf
		Else
			don5.bou_fx_max = N1totSup
			don5.bou_fx_max_adm = N1admSup
		End If
		
		' A negative lever arm gives no bending moment from bolt tension on that side.
		If BrasInf < 0 Then
			Mpl1Inf = 0
		Else
			Mpl1Inf = N1totInf * 2 * BrasInf
		End If
		If BrasSup < 0 Then
			Mpl1Sup = 0
		Else
			Mpl1Sup = N1totSup * 2 * BrasSup
		End If
		Mpl1Max = maxi(Mpl1Inf, Mpl1Sup)
		LargeurUtile = don5.Plat_B
		' A column connection limits the bearing width to the column flange width.
		If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then LargeurUtile = mini(LargeurUtile, don5.prim_section.pro.b)
		' The overhang is treated as a cantilever under uniform pressure: débord² / 2 * pressure *
		' width.
		Mpl2Inf = don5.Plat_débord_inf ^ 2 / 2 * PressInf * LargeurUtile
		Mpl2Sup = don5.Plat_débord_sup ^ 2 / 2 * PressSup * LargeurUtile
		MApl = maxi(Mpl2Inf, Mpl2Sup)
		MApl = maxi(MApl, Mpl1Inf)
		MApl = maxi(MApl, Mpl1Sup)
		' The minimum thickness comes from W = B·e²/6. For example, MApl = 480000, SigAdm = 16 and
		' B = 200 give W = 30000 and EpMin = 30.
		ModuleRequis = MApl / don5.Plat_SigmaAdm
		If don5.gous_e = 0 Then
			EpMin = System.Math.Sqrt(6 * ModuleRequis / don5.Plat_B)
			' A thickness of 0 means none was given, so the next available sheet thickness at or
			' above EpMin is chosen.
			If don5.Plat_E = 0 Then
				don5.Plat_E = METAL.Tole_EpSuivante(EpMin, 0)
			End If
			ModulePlat = don5.Plat_B * don5.Plat_E ^ 2 / 6
			don5.Bride_Sigma = MApl / ModulePlat
			don5.gous_sigma = 0
		Else
			' With a gusset, the plate and gusset form a T section, and the stresses are taken at
			' its two extreme fibres.
			Call METAL.CarGeoT(t, don5.Plat_E + don5.gous_b, don5.gous_e, don5.Plat_B, don5.Plat_E)
			don5.Bride_Sigma = MApl / t.WelYs
			don5.gous_sigma = MApl / t.WelYi
		End If
		
		don5.Bou_Sigma = maxi(SigNTinf, SigNTsup)
		' The utilisation ratios are updated only when an admissible bolt force exists; otherwise
		' the earlier values in don5 stay unchanged.
		If don5.bou_fx_max_adm > 0 Then
			don5.Bou_txtrv = maxi(don5.bou_fx_max / don5.bou_fx_max_adm, don5.Bou_Sigma / don5.bou_SigmaAdm)
			don5.txtrvmax = maxi(maxi(don5.Bride_Sigma, don5.gous_sigma) / don5.Plat_SigmaAdm, don5.bou_fx_max / don5.bou_fx_max_adm)
		End If
		
	End Sub
End Module
