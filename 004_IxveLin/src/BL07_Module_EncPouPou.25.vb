' Computes bolt-row tension forces and the resisting moment of a bolted end-plate joint, then
' turns the results into drawing labels and picks a bolt diameter. Module-level arrays NiEff,
' NiFormul1/2 and NiConseil, with counter nNi, hold candidate forces per bolt. Ni4Eff and its
' formulas, with counter nNi4, hold candidates for a fourth outer row. Slot 0 of NiEff holds the
' bolt's own maximum from BL07_Bou_MaxEff0, so it must run before NiEff_BouInt copies that slot
' and before BL07_Bou_MaxEff picks the governing value. BL07_Calcul_BOU_PIV sets PIV.hc and
' PIV.NcAdm, which BL07_Calcul_BOU_MOM then reads to cut bolt forces and sum the moment.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module BL07_Module_EncPouPou
	
	''' <summary>
	''' Adds candidates for a bolt at the flange, indexed from 1, with slot 0 left as set earlier.
	''' The force is computed from emm, but the printed formula shows e, so both must carry the same
	''' value. A nonzero nuBOUext uses a6/a5; otherwise a6/(2*a5) is used, halving the a6 term. Zero
	''' a1 or a5 adds nothing, which avoids dividing by zero.
	''' </summary>
	Private Sub NiEff_BouInt(ByRef nuBOUext As Short, ByRef a1 As Single, ByRef a2 As Single, ByRef a5 As Single, ByRef a6 As Single, ByRef emm As Single, ByRef nn11 As String, ByRef e As Single, ByRef bAILE As Single, ByRef sp As Single, ByRef wCOTE As String)
		
		nNi = 0
		If nuBOUext > 0 Then
			If a1 > 0 And a5 > 0 Then
				nNi = nNi + 1
				NiEff(nNi) = DaN2ton(375 * emm * (a2 / a1 + a6 / a5))
				NiFormul1(nNi) = "375*e*(a2/a1+a6/a5)"
				NiFormul2(nNi) = "375*" & valDIM((e)) & "*(" & valDIM((a2)) & "/" & valDIM((a1)) & "+" & valDIM((a6)) & "/" & valDIM((a5)) & ")"
				NiConseil(nNi) = nn11
			End If
		ElseIf a5 > 0 And a1 > 0 Then 
			nNi = nNi + 1
			NiEff(nNi) = DaN2ton(375 * emm * (a2 / a1 + a6 / (2 * a5)))
			NiFormul1(nNi) = "375*e*(a2/a1+a6/(2*a5))"
			NiFormul2(nNi) = "375*" & valDIM((e)) & "*(" & valDIM((a2)) & "/" & valDIM((a1)) & "+" & valDIM((a6)) & "/(2*" & valDIM((a5)) & "))"
			NiConseil(nNi) = nn11
		End If
		
		' Slot 0 of the four-row set is cleared on each call, so a stale value from the previous
		' bolt is never reused when no fourth row applies.
		Ni4Eff(0) = 0
		Ni4Formul1(0) = ""
		Ni4Formul2(0) = ""
		
		
		' A fourth row counts only when its distance from the outer row fits within the flange
		' width bAILE. sp is ByRef, so the caller also receives the row spacing written here.
		If a07_VAL.NbFileV = 4 Then
			If a07_VAL.FileV_DistExt <= bAILE Then
				Ni4Eff(0) = NiEff(0)
				Ni4Formul1(0) = NiFormul1(0)
				Ni4Formul2(0) = NiFormul2(0)
				
				sp = a07_VAL.FileV_dIntExt
				
				nNi4 = nNi4 + 1
				Ni4Eff(nNi4) = DaN2ton(375 * emm * (a6 / a5 * sp / (sp + a6)))
				Ni4Formul1(nNi4) = "375*e*(a6/a5*s'/(s'+a6))"
				Ni4Formul2(nNi4) = "375*" & valDIM((e)) & "*(" & valDIM((a6)) & "/" & valDIM((a5)) & "*" & valDIM((sp)) & "/(" & valDIM((sp)) & "+" & valDIM((a6)) & "))"
			Else
				' An outer row beyond the flange width adds no candidate and only raises a
				' reminder.
				msgFileExt_out(wCOTE, bAILE)
			End If
		End If
	End Sub
	
	Private Sub msgFileExt_out(ByRef wCOTE As String, ByRef bAILE As Single)
		
		' The message is recorded only when constructive reminders are switched on.
		If A07_MsgRappelsConstructifs Then
			Call BL07_AjErr(wCOTE, "Files Ext d=" & valDIM((a07_VAL.FileV_DistExt)) & ">b=" & valDIM((bAILE), False, True))
		End If
	End Sub
	
	''' <summary>
	''' Resets both counters and adds two candidates for a bolt near the web. One is a plate-bending
	''' term scaled by s2/(s2+a2). The other is a web-yield term 0.5*fy*ea*s2. The printed second
	''' formula shows tRAX.tw where the computation uses ea.
	''' </summary>
	Private Sub NiEff_BouCen(ByRef a1 As Single, ByRef a2 As Single, ByRef s2 As Single, ByRef fyAME As Single, ByRef emm As Single, ByRef e As Single, ByRef ea As Single)
		
		nNi = 0
		nNi4 = 0
		
		nNi = nNi + 1
		NiEff(nNi) = DaN2ton(375 * emm * (a2 / a1 * s2 / (s2 + a2)))
		NiConseil(nNi) = "evh"
		NiFormul1(nNi) = "375*e*(a2/a1*s2/(s2 + a2))"
		NiFormul2(nNi) = "375*" & valDIM((e)) & "*(" & valDIM((a2)) & "/" & valDIM((a1)) & "*" & valDIM((s2)) & "/(" & valDIM((s2)) & "+" & valDIM((a2)) & "))"
		
		nNi = nNi + 1
		NiEff(nNi) = 0.5 * fyAME * ea * s2
		NiConseil(nNi) = "v"
		NiFormul1(nNi) = "0.5*\symbol s\sub adm \nosupersub *ea*s2"
		NiFormul2(nNi) = "0.5*" & valPRS((fyAME)) & "*" & valDIM((tRAX.tw)) & "*" & valDIM((s2))
	End Sub
	
	'********************************************************************************************************
	'* BL07 Calculs globaux                                                                                  *
	'********************************************************************************************************
	
	Private Sub BL07_Calcul_BOU_PIV(ByRef pou As t07_Poutre, ByRef PIV As t07_pivot, ByRef nuAILE As Short, ByRef nuAME As Short)
		
		Dim fyAILE, fyAME As Single
		fyAILE = pou.AileCAL(nuAILE).fy
		fyAME = pou.Ame(nuAME).fy
		
		' Effective web height under the compressed flange: hc = es*sqrt(b/ea). With es=10, b=200
		' and ea=8, this gives hc = 10*sqrt(25) = 50.
		PIV.hc = PIV.es * System.Math.Sqrt(PIV.b / PIV.ea)
		PIV.hc_f1 = "tf*\symbol Ö(b/tw)"
		PIV.hc_f2 = valDIM((PIV.es)) & "*\symbol Ö(" & valDIM((PIV.b)) & "/" & valDIM((PIV.ea)) & ")"
		
		' Compression area is the flange plus the effective web strip. With the numbers above, ac
		' = 10*200 + 50*8 = 2400.
		PIV.ac = PIV.es * PIV.b + PIV.hc * PIV.ea
		
		PIV.NcAdm = PIV.es * PIV.b * fyAILE
		PIV.NcAdm = PIV.NcAdm + PIV.ea * PIV.hc * fyAME
		
		' Equal flange and web strengths give the factored form of the formula; otherwise each
		' part is printed with its own fy.
		If fyAILE = fyAME Then
			PIV.NcAdm_f1 = "(tf*b+tw*hwc)*fy"
			PIV.NcAdm_f2 = "(" & valDIM((PIV.es)) & "*" & valDIM((PIV.b)) & "+" & valDIM((PIV.ea)) & "*" & valDIM((PIV.hc)) & ")*" & valPRS(fyAILE)
			
		Else
			PIV.NcAdm_f1 = "tf*b*fyf+tw*hwc*fyw"
			PIV.NcAdm_f2 = valDIM((PIV.es)) & "*" & valDIM((PIV.b)) & "*" & valPRS((fyAILE))
			PIV.NcAdm_f2 = PIV.NcAdm_f2 & "+" & valDIM((PIV.ea)) & "*" & valDIM((PIV.hc)) & "*" & valPRS((fyAME))
		End If
		
		
		
	End Sub
	
	
	Private Sub BL07_Calcul_BOU_MOM(ByRef PIV As t07_pivot, ByRef bouCAL() As t07_bouCAL, ByRef Nb As Short, ByRef ind() As Short, ByRef hENCAS As Single)
		
		Dim N1tot As Single
		Dim N1 As Single
		Dim reduc(100) As Single
		Dim N1POS(100) As Single
		Dim i, nuPOINT As Short
		Dim X, alpha As Single
		Dim LimGdHaut_Href, LimGdHaut_Href_cen As Single
		Dim LimGdHaut_On As Boolean
		
		
		' Sets the height limit from the chosen design rule; 999 makes the limit practically
		' inactive.
		Select Case a07_VAL.LimGdHaut
			Case e07_LimGdHaut.e07_sans_limitation
				LimGdHaut_Href_cen = 999
				LimGdHaut_Href = 999
			Case e07_LimGdHaut.e07_Eurocode
				LimGdHaut_Href_cen = 1
				LimGdHaut_Href = 1.2 / 2
			Case e07_LimGdHaut.e07_CM66
				LimGdHaut_Href_cen = 1.2
				LimGdHaut_Href = 1
		End Select
		
		
		' The limit depends on the type of the first bolt in ind order. An exterior first bolt
		' uses the central value.
		If bouCAL(ind(1)).type = e07_BOU_type.e07_BOU_Extérieur Then
			LimGdHaut_Href = LimGdHaut_Href_cen
		Else
			LimGdHaut_Href = LimGdHaut_Href
		End If
		
		LimGdHaut_On = LimGdHaut_Href < hENCAS
		PIV.LimGdHaut_Href = LimGdHaut_Href
		PIV.LimGdHaut_On = LimGdHaut_On
		
		
		
		' reduc holds a per-bolt factor from 0 to 1, starting at no reduction.
		For i = 1 To Nb
			reduc(i) = 1
		Next i
		
		Dim nuBOuCEN As Short
		
		
		' Finds the first central bolt in ind order. Its force alpha and lever arm X become the
		' reference for the other central bolts.
		For i = 1 To Nb
			nuPOINT = ind(i)
			Select Case bouCAL(nuPOINT).type
				Case e07_BOU_type.e07_BOU_Central
					If nuBOuCEN = 0 Then
						nuBOuCEN = i
						alpha = bouCAL(nuPOINT).Ni
						X = bouCAL(nuPOINT).Y
						Exit For
					End If
			End Select
		Next i
		
		
		' Above the height limit, every central bolt after the reference one is dropped.
		If LimGdHaut_On Then
			'NUL + calcul des Mpot des pts
			For i = 1 To Nb
				nuPOINT = ind(i)
				Select Case bouCAL(nuPOINT).type
					Case e07_BOU_type.e07_BOU_Central
						If i <> nuBOuCEN Then
							reduc(nuPOINT) = 0
						End If
				End Select
			Next i
		Else
			' Without the kPVs factor, the other central bolts are capped in proportion to their
			' lever arm. With alpha=10, X=200, Y=100 and Ni=8, the cap is min(8, 5)/8 = 0.625.
			If METAL.kPVs = 0 Then
				'calcul des Mpot des pts + ratio Nu/Mcen * MuPiv
				For i = 1 To Nb
					nuPOINT = ind(i)
					With bouCAL(nuPOINT)
						If .type = e07_BOU_type.e07_BOU_Central And i <> nuBOuCEN And (.Ni > 0) Then
							reduc(nuPOINT) = mini((.Ni), (alpha / X * .Y)) / (.Ni)
						End If
					End With
				Next i
			End If
		End If
		
		
		
		' calcul des N1Pot
		For i = 1 To Nb
			nuPOINT = ind(i)
			With bouCAL(nuPOINT)
				' Bolts inside the compression height hc carry no tension.
				If .Y <= PIV.hc Then
					reduc(nuPOINT) = 0
				End If
				
				N1POS(nuPOINT) = ((.Ni) * reduc(nuPOINT))
			End With
		Next i
		
		
		N1 = 0
		For i = 1 To Nb
			nuPOINT = ind(i)
			With bouCAL(nuPOINT)
				' Each entry counts twice, so N1 is the total over both bolts of a row.
				N1 = N1 + N1POS(nuPOINT) * 2
			End With
		Next i
		PIV.somN1ini = N1
		
		
		
		'Réduction
		N1tot = (N1 - PIV.NcAdm) / 2
		
		' Removes the excess starting from the last entry of ind. Whole rows are zeroed until the
		' remainder fits in one row, which is then cut partly. With an excess of 8, a last row of
		' 6 and a previous row of 10, the last gets 0 and the previous gets 1 - 2/10 = 0.8.
		For i = Nb To 1 Step -1
			nuPOINT = ind(i)
			With bouCAL(nuPOINT)
				If .Y > PIV.hc Then
					If N1tot > 0 Then
						N1 = N1POS(nuPOINT)
						If N1 < N1tot Then
							N1tot = N1tot - N1
							bouCAL(nuPOINT).reduc = 0
						Else
							bouCAL(nuPOINT).reduc = 1 - N1tot / N1
							N1tot = 0
						End If
					Else
						bouCAL(nuPOINT).reduc = 1
					End If
				Else
					bouCAL(nuPOINT).reduc = 0
				End If
				
				' The balance factor applied to the already reduced force is multiplied by the
				' earlier reduc, giving Ni*reduc*factor overall.
				bouCAL(nuPOINT).reduc = (bouCAL(nuPOINT).reduc * reduc(nuPOINT))
			End With
		Next i
		
		
		Dim somY, somN1 As Single
		somN1 = 0
		N1 = 0
		somY = 0
		' Sums the final row forces and their moments Y*N1 about the pivot. MzRES is the resisting
		' moment.
		For i = 1 To Nb
			nuPOINT = ind(i)
			With bouCAL(nuPOINT)
				N1 = .Ni * 2 * bouCAL(nuPOINT).reduc 'N1POS(nuPOINT) * l'effort en traction +  compression
				somN1 = somN1 + N1
				somY = somY + .Y * N1
			End With
		Next i
		PIV.somN1cal = somN1
		PIV.MzRES = somY
		
	End Sub
	
	
	Public Sub BL07_ini_cmbTXTBOU(ByRef Cmb As System.Windows.Forms.ComboBox)
		
		With Cmb.Items
			
			
			' Entries are templates whose %CODE% tokens are resolved per bolt by the template
			' engine.
			.Add(" %NU% ")
			.Add(" %XL%%UDIM% ")
			.Add(" %NUGRP%.%INDEX% ")
			
			
			.Add(" %DINF.STATUS% %DINF.Y% %DINF.N1INI%%UEFP%")
			.Add(" %DINF.STATUS% %DINF.N1INI%%UEFP% %DINF.REDUC% %DINF.N1CAL%%UEFP%")
		End With
		
	End Sub
	
	Private Sub BL07_Graph_BouTXT(ByVal txt As String, ByVal nubou As Short, ByRef lorg As Short, ByRef p As Math2d.point2D, Optional ByRef TypAtt As e_JType = e_JType.Enc_PouPou)
		Dim txtok As String
		' Codes are qualified with the joint type and two-digit bolt number, such as T..._NUBOU05.
		' An empty result means nothing to print and skips the drawing.
		txtok = Template.TPL_ReplaceCode(Graph.e_Periph_graph.ecran, (txt), ("T" & VB6.Format(TypAtt, "00") & "_NUBOU" & VB6.Format(nubou, "00") & "."))
		
		If txtok = "" Then
			Exit Sub
		End If
		
		BL07_Bou_CouleurTxt((nubou))
		Graph.GmoveP(p)
		Graph.glorg((lorg))
		Graph.glabel((txtok))
	End Sub
	
	''' <summary>
	''' Gives a three-character tag so status columns stay aligned; unknown types give three spaces.
	''' </summary>
	Private Function BL07_BOUtype2str(ByRef status As e07_BOU_type) As String
		Select Case status
			Case e07_BOU_type.e07_BOU_Intérieur
				BL07_BOUtype2str = "int"
			Case e07_BOU_type.e07_BOU_Extérieur
				BL07_BOUtype2str = "ext"
			Case e07_BOU_type.e07_BOU_Central
				BL07_BOUtype2str = "cen"
			Case Else
				BL07_BOUtype2str = "   "
		End Select
	End Function
	
	''' <summary>
	''' Resolves one template code for bolt nubou and returns an empty string for an unknown code.
	''' Prefixes select the right (D) or left (G) beam and its upper or lower bolts. The pivot X
	''' comes from the opposite side: upper bolts use the lower pivot, and lower bolts use the upper
	''' pivot.
	''' </summary>
	Private Function BL07_TplCodes_bou(ByRef c As String, ByRef nubou As Short) As String
		
		Dim s As String
		Dim bouCAL As t07_bouCAL
		Dim Xpiv As Single
		s = ""
		
		
		With a07_VAL.bou(nubou)
			Select Case c
				Case "NU"
					s = nubou
				Case "XL"
					s = valDIM((.X))
				Case "NUGRP"
					s = .nugrp
				Case "INDEX"
					s = .IndeX
				Case "D.D_AME"
					s = valDIM((a07_BAR.PouD.BOUsup(nubou).dAME))
				Case "G.D_AME"
					s = valDIM((a07_BAR.PouG.BOUsup(nubou).dAME))
					
				Case Else
					If wStrLeft(c, "DSUP.") Then
						bouCAL = a07_BAR.PouD.BOUsup(nubou)
						Xpiv = a07_BAR.PouD.PIVinf.X
						bouCAL_gosub(bouCAL, s, nubou, Xpiv, c)
					ElseIf wStrLeft(c, "DINF.") Then 
						bouCAL = a07_BAR.PouD.BOUinf(nubou)
						Xpiv = a07_BAR.PouD.PIVsup.X
						bouCAL_gosub(bouCAL, s, nubou, Xpiv, c)
					ElseIf wStrLeft(c, "GSUP.") Then 
						bouCAL = a07_BAR.PouG.BOUsup(nubou)
						Xpiv = a07_BAR.PouG.PIVinf.X
						bouCAL_gosub(bouCAL, s, nubou, Xpiv, c)
					ElseIf wStrLeft(c, "GINF.") Then 
						bouCAL = a07_BAR.PouG.BOUinf(nubou)
						Xpiv = a07_BAR.PouG.PIVsup.X
						bouCAL_gosub(bouCAL, s, nubou, Xpiv, c)
					End If
			End Select
		End With
		
		BL07_TplCodes_bou = s
	End Function
	
	''' <summary>
	''' Writes the value into w and leaves w unchanged for codes it does not handle. Y is the lever
	''' arm, meaning the bolt position minus the pivot position. Flange distances appear only for
	''' the bolt types they apply to.
	''' </summary>
	Private Sub bouCAL_gosub(ByRef bouCAL As t07_bouCAL, ByRef w As String, ByRef nubou As Short, ByRef Xpiv As Single, ByRef c As String)
		
		Select Case c
			Case "STATUS"
				w = BL07_BOUtype2str((bouCAL.type))
			Case "Y"
				w = valDIM((a07_VAL.bou(nubou).X - Xpiv))
			Case "D_AILE"
				Select Case bouCAL.type
					Case e07_BOU_type.e07_BOU_Intérieur, e07_BOU_type.e07_BOU_Extérieur
						w = valDIM((bouCAL.dAILE))
				End Select
			Case "A4"
				If bouCAL.type = e07_BOU_type.e07_BOU_Extérieur Then w = valDIM((bouCAL.dAILE))
			Case "A6"
				If bouCAL.type = e07_BOU_type.e07_BOU_Intérieur Then w = valDIM((bouCAL.dAILE))
				
			Case "N1INI"
				w = valEFP((bouCAL.Ni))
			Case "REDUC"
				w = valTX((bouCAL.reduc))
			Case "N1CAL"
				w = valEFP((bouCAL.Ni * bouCAL.reduc))
				
			Case "N1F0"
				w = bouCAL.Ni_F0
			Case "N1F1"
				w = bouCAL.Ni_F1
				
			Case "N1F2"
				w = bouCAL.Ni_F2
				
		End Select
	End Sub
	
	Private Sub BL07_Bou_CouleurTxt(ByRef nubou As Short)
		Graph.FNT_set((fntBOU))
		If a07_VAL.bou(nubou).Collision Then
			Call Bou_CouleurCollision()
		End If
	End Sub
	
	''' <summary>
	''' Stores the bolt's own tension capacity in slot 0 as the "MAX" candidate. With kPVs set,
	''' capacity is kPVs*sig*As; otherwise it is 0.8*As*sig. For example, an area of 245 and sig of
	''' 50 give 0.8*245*50 = 9800.
	''' </summary>
	Private Sub BL07_Bou_MaxEff0()
		Dim diam As Single
		Dim txtN1, txtN1f As String
		Dim sig As Single
		txtN1 = ""
		txtN1f = ""
		sig = a07_VAL.BouClasse.sig
		diam = a07_VAL.BouDia.surf
		
		Dim txtfy, txtdiam As String
		Dim N1 As Single
		
		txtfy = valPRS((sig))
		txtdiam = FormatSEC((diam))
		
		If METAL.kPVs > 0 Then
			a07_VAL.BOU_PV = METAL.kPVs * sig * (diam)
		Else
			a07_VAL.BOU_PV = 0.8 * (diam) * sig
		End If
		
		If METAL.kPVs > 0 Then
			Dim sk As String
			sk = ChgComma(VB6.Format(METAL.kPVs, "0.0"))
			N1 = METAL.kPVs * sig * (diam)
			txtN1 = sk & "*\symbol s" & RTFindice("eb") & " *As"
			txtN1f = sk & "*" & txtfy & "*" & txtdiam
		Else
			N1 = 0.8 * (diam) * sig
			Dim txt As String
			txt = "\symbol s" & RTFindice("adm")
			txtN1 = "\symbol s" & RTFindice("adm") & "*As"
			txtN1f = txtfy & "*" & txtdiam
		End If
		NiEff(0) = N1
		NiConseil(0) = "MAX"
		NiFormul1(0) = txtN1
		NiFormul2(0) = txtN1f
	End Sub
	
	Private Sub BL07_Bou_MaxEff(ByRef bouCAL As t07_bouCAL)
		
		Dim txtN1, txtN1f As String
		Dim i As Short
		Dim ok As Boolean
		Dim nbfy As Single
		
		' Because And binds before Or, slot 0 is always taken first. A later candidate replaces it
		' only when it is positive and below the force already held, so the smallest positive
		' value governs.
		For i = 0 To nNi
			If bouCAL.Ni > NiEff(i) And NiEff(i) > 0 Or ok = False Then
				ok = True
				bouCAL.Ni = NiEff(i)
				bouCAL.Ni_F0 = NiConseil(i)
				bouCAL.Ni_F1 = NiFormul1(i)
				bouCAL.Ni_F2 = NiFormul2(i)
			End If
		Next i
		
		
		
		txtN1 = ""
		txtN1f = ""
		
		' The fourth-row term is chosen the same way, starting from slot 0. It is then added to
		' the force, and its formula is appended on a new RTF paragraph.
		If nNi4 > 0 Then
			nbfy = 0
			ok = False
			For i = 0 To nNi4
				If nbfy > Ni4Eff(i) And Ni4Eff(i) > 0 Or ok = False Then
					ok = True
					nbfy = Ni4Eff(i)
					txtN1 = Ni4Formul1(i)
					txtN1f = Ni4Formul2(i)
				End If
			Next i
			
			If ok Then
				bouCAL.Ni = bouCAL.Ni + nbfy
				bouCAL.Ni_F1 = (bouCAL.Ni_F1) & "\par +" & txtN1
				bouCAL.Ni_F2 = (bouCAL.Ni_F2) & "\par +" & txtN1f
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Loads the bolt catalogue and runs the full calculation for each diameter. It keeps the one
	''' with no errors whose ratio txtrv is highest while still below 1. A tie goes to the smaller
	''' diameter. If no diameter passes, the starting diameter is restored. The final recalculation
	''' and redraw leave all results matching the chosen diameter.
	''' </summary>
	Public Sub BL07_Predim_DiaBou()
		
		Dim i As Short
		Dim R As Single
		Dim diabou_opti, rMax As Single
		
		rMax = 0
		diabou_opti = a07_VAL.BouDia.diabou
		
		Call METAL.LireFicBou(a07_VAL.BouFic)
		For i = 1 To METAL.nbou
			a07_VAL.BouDia.diabou = METAL.bou(i).diabou
			Call BL07_calcul()
			If a07_VAL.nberr = 0 And a07_VAL.txtrv < 1 Then
				R = a07_VAL.txtrv
				If R > rMax Then
					rMax = R
					diabou_opti = METAL.bou(i).diabou
				ElseIf R = rMax Then 
					diabou_opti = mini((diabou_opti), (METAL.bou(i).diabou))
				End If
			End If
			
		Next 
		
		a07_VAL.BouDia.diabou = diabou_opti
		Call BL07_calcul()
		Call redess()
	End Sub
End Module
