' Draws a plate's weld seams in a projected view and in a flat plate view, draws extruded bolt
' reinforcements, decides which points are displayed, and builds the error and note lines for
' display. Both weld routines walk the WldW list and then the WldF list of a t07_Platine, drawing
' each seam with the weld pen and labelling it from a template through BL07_Graph_Wld_Txt. Every
' drawing and listing routine is driven by shared state: the options in CMN_PTQ_ATT.OptAffAtt(7),
' the results in a07_VAL and a07_BAR, and the point table a07_PA. BL07_Graph_LstErr fills a string
' array with error lines and then lets BL07_Lin_Notas append bolt tables to the same array and
' counter before BL_GRAPH.BL_G_Notas renders it. BL07_RenfortAile derives the working sizes of a
' flange reinforcement and reports one that is too short.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module BL07_Module_EncPouPou
	
	'=========================================================================
	'affichage avec corrections au dessin
	'=========================================================================
	
	Private Sub BL07_Graph_Pers_WLD(ByRef pla As t07_Platine, ByRef sens As Short)
		Dim p0_10 As Math2d.t_line2d
		Dim i As Short
		Dim P1s, P2s As Math2d.POINT2D
		Dim pt0, pt1 As Math2d.POINT2D
		Dim plan As Math2d.t_line2d
		Dim Wld0T, Wld1T As Single
		Dim pplan As Math2d.POINT2D
		Dim objetT As String
		Dim group, PER As String
		Dim nLIst_WLD2 As String
		Dim nLIst_WLD1 As String
		
		' The general weld option gates both weld lists; when it is off, nothing is drawn.
		If CMN_PTQ_ATT.OptAffAtt(7).Gen_Wld = False Then Exit Sub

		plan.Deb = A07_P0
		plan.fin = A07_DIRPLA
		
		' The reference line from A07_P0 toward A07_DIRPLA is offset by the plate thickness, with
		' the sign flipped by sens. The ends of the offset line become the local origin and
		' direction that p3d uses for every seam.
		p0_10 = Math2d.Parall_Line2d_Line2d(plan, -pla.e * sens)
		
		P1s = p0_10.Deb
		P2s = p0_10.fin
		
		' With sens = 1 the prefix is "T07_D.WLD", otherwise "T07_G.WLD". The third WldW seam then
		' gets the template key "T07_D.WLDW3_".
		objetT = VB.IIf(sens = 1, "D", "G")
		PER = "T07_" & CStr(objetT) & ".WLD"
		
		GRAPH.gldir(0.0#)
		
		GRAPH.glorg(CONSTANT.e_lorg.mil_gauche)
		
		If CMN_PTQ_ATT.OptAffAtt(7).Pers_WldS Then
			nLIst_WLD2 = CMN_PTQ_ATT.OptAffAtt(7).Pers_WLD2TXT
			' p3d replaces pt0 and pt1 in place with their projected positions, so the line and
			' its label use projected coordinates.
			For i = 1 To pla.nWldW
				pt0 = pla.WldW(i).p0
				pt1 = pla.WldW(i).p1
				p3d(pt0, pt1, Wld0T, Wld1T, P1s, P2s)
				GRAPH.PEN_set(COMMUN.penWLD, False, False)
				If pla.WldW(i).txtrv > 1 Then GRAPH.Gtrait(GRAPH.TraitRuin)
				GRAPH.GlineP(pt0, pt1)
				' A seam is labelled only when its stored start X is positive and the label
				' template is not empty. The label sits at the midpoint of the projected segment.
				If pla.WldW(i).p0.X > 0 And nLIst_WLD2 <> "" Then
					pplan = Math2d.Pt_milieu(pt0, pt1)
					group = PER & "W" & CStr(i) & "_"
					BL07_Graph_Wld_Txt(pplan, group, nLIst_WLD2)
				End If
			Next 
		End If
		If CMN_PTQ_ATT.OptAffAtt(7).Pers_WldP Then
			nLIst_WLD1 = CMN_PTQ_ATT.OptAffAtt(7).Pers_WLD1TXT
			For i = 1 To pla.nWldF
				pt0 = pla.WldF(i).p0
				pt1 = pla.WldF(i).p1
				p3d(pt0, pt1, Wld0T, Wld1T, P1s, P2s)
				GRAPH.PEN_set(COMMUN.penWLD, False, False)
				If pla.WldF(i).txtrv > 1 Then GRAPH.Gtrait(GRAPH.TraitRuin)
				GRAPH.GlineP(pt0, pt1)
				If nLIst_WLD1 <> "" And pla.WldF(i).p1.X > 0 Then
					
					' The text anchor follows the sign of nuobj: a positive value gives 1, zero
					' gives 2 and a negative value gives 3. The setting stays in effect for the
					' next seams.
					GRAPH.glorg(2 - System.Math.Sign(pla.WldF(i).nuobj))
					
					group = PER & "F" & CStr(i) & "_"
					BL07_Graph_Wld_Txt(pt1, group, nLIst_WLD1)
				End If
			Next 
		End If
		
	End Sub
	
	''' <summary>
	''' The X of each point is treated as depth and its Y as a distance along the axis pORI to pDIR.
	''' The local point is then lifted to 3D with the original X as third coordinate. Both points
	''' are overwritten, and x0 and x1 return their original X values.
	''' </summary>
	Public Sub p3d(ByRef p0 As Math2d.POINT2D, ByRef p1 As Math2d.POINT2D, ByRef x0 As Single, ByRef x1 As Single, ByRef pORI As Math2d.POINT2D, ByRef pDIR As Math2d.POINT2D)
		x0 = p0.X
		p0 = Math2d.Point_axelocal_2pt(pORI, pDIR, p0.Y, 0)
		p0 = g3d.G3D_XYZ_Point2D(p0.X, p0.Y, x0)
		x1 = p1.X
		p1 = Math2d.Point_axelocal_2pt(pORI, pDIR, p1.Y, 0)
		p1 = g3d.G3D_XYZ_Point2D(p1.X, p1.Y, x1)
	End Sub
	
	''' <summary>
	''' Template codes in txt are replaced using key. The result is split on semicolons into S, with
	''' the upper bound 10 passed as the limit, and the pieces are drawn as a text block starting at
	''' p in text style 6.
	''' </summary>
	Private Sub BL07_Graph_Wld_Txt(ByRef p As Math2d.POINT2D, ByRef key As String, ByRef txt As String)
		Dim nbsous As Short
		Dim S(10) As String
		Dim stxt As String

		stxt = txt
		stxt = template.TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, stxt, key)

		COMMUN.DecompString(stxt, ";", VB.UBound(S), S, nbsous)
		GRAPH.GTXTWLD(6)
		GRAPH.GmoveP(p)
		GRAPH.g_bloc_textes(nbsous, S, 1, False)
	End Sub
	
	''' <summary>
	''' Seam points are shifted by the view offset (xvue, yvue) instead of being projected. The
	''' prefix is always the right-side one.
	''' </summary>
	Private Sub BL07_Graph_Plat_WLD(ByRef pla As t07_Platine, ByRef xvue As Single, ByRef yvue As Single)
		Dim i As Short
		Dim P1s, P2s As Math2d.POINT2D
		Dim nlstWLD1, nlstWLD2 As String
		Dim pplan As Math2d.POINT2D
		Dim group, PER As String
		
		If CMN_PTQ_ATT.OptAffAtt(7).Gen_Wld = False Then Exit Sub
		
		PER = "T07_D.WLD"
		
		GRAPH.gldir(0.0#)
		GRAPH.glorg(CONSTANT.e_lorg.mil_gauche)
		
		If CMN_PTQ_ATT.OptAffAtt(7).Plat_WldS Then
			nlstWLD2 = CMN_PTQ_ATT.OptAffAtt(7).Plat_WLD2TXT
			For i = 1 To pla.nWldW
				P1s = Math2d.Pt_add(pla.WldW(i).p0, xvue, yvue)
				P2s = Math2d.Pt_add(pla.WldW(i).p1, xvue, yvue)
				GRAPH.PEN_set(COMMUN.penWLD, False, False)
				If pla.WldW(i).txtrv > 1 Then GRAPH.Gtrait(GRAPH.TraitRuin)
				GRAPH.GlineP(P1s, P2s)
				If pla.WldW(i).p0.X > 0 And nlstWLD2 <> "" Then
					pplan = Math2d.Pt_milieu(pla.WldW(i).p0, pla.WldW(i).p1)
					' The label X is forced to half the plate width. For example, with b = 200 the
					' label sits at X = 100 before the view offset is added, whatever the seam's
					' own X.
					pplan.X = pla.b / 2
					pplan = Math2d.Pt_add(pplan, xvue, yvue)
					group = PER & "W" & CStr(i) & "_"
					BL07_Graph_Wld_Txt(pplan, group, nlstWLD2)
				End If
			Next 
		End If
		If CMN_PTQ_ATT.OptAffAtt(7).Plat_WldP Then
			nlstWLD1 = CMN_PTQ_ATT.OptAffAtt(7).Plat_WLD1TXT
			For i = 1 To pla.nWldF
				P1s = Math2d.Pt_add(pla.WldF(i).p0, xvue, yvue)
				P2s = Math2d.Pt_add(pla.WldF(i).p1, xvue, yvue)
				GRAPH.PEN_set(COMMUN.penWLD, False, False)
				If pla.WldF(i).txtrv > 1 Then GRAPH.Gtrait(GRAPH.TraitRuin)
				GRAPH.GlineP(P1s, P2s)
				If nlstWLD1 <> "" And pla.WldF(i).p1.X > 0 Then
					
					P2s.Y = pla.WldF(i).p1.Y
					' The label goes at the seam end's Y, with X set to the larger of the end X
					' and b/2. With b = 200, an end X of 60 gives 100 and an end X of 150 stays
					' 150.
					P2s.X = Math2d.maxi(pla.WldF(i).p1.X, pla.b / 2)
					P2s = Math2d.Pt_add(P2s, xvue, yvue)
					
					GRAPH.glorg(2 - System.Math.Sign(pla.WldF(i).nuobj))
					
					group = PER & "F" & CStr(i) & "_"
					BL07_Graph_Wld_Txt(P2s, group, nlstWLD1)
				End If
			Next 
		End If
	End Sub
	
	''' <summary>
	''' The profile p of Np points is extruded symmetrically about depth zero. For example, e = 10
	''' gives outlines at depths -5 and +5, which are then joined point by point. The arrays hold
	''' indices up to 5, so Np must not exceed 5.
	''' </summary>
	Private Sub BL07_Graph_Pers_RenBouExt(ByRef ren As t07_RenBouExt)
		Dim PolyRen0(5) As Math2d.POINT2D
		Dim PolyRen1(5) As Math2d.POINT2D
		Dim i As Short
		
		' A zero or negative thickness draws nothing.
		If ren.e <= 0 Then Exit Sub
		
		With ren
			Dim t0 As Single = .e / 2
			For i = 1 To .Np
				PolyRen0(i) = g3d.G3D_XYZ_Point2D(.p(i).X, .p(i).Y, -t0)
				PolyRen1(i) = g3d.G3D_XYZ_Point2D(.p(i).X, .p(i).Y, t0)
			Next 
			
			BL_GRAPH.GPenPLAtx(.txRDM)
			GRAPH.GpolylineP(.Np, PolyRen0)
			GRAPH.GpolylineP(.Np, PolyRen1)
			
			' Both outlines use the pen chosen from txRDM; the connecting edges are drawn with
			' width 1.
			GRAPH.GDrawWidth(1)
			For i = 1 To .Np
				GRAPH.GlineP(PolyRen0(i), PolyRen1(i))
			Next 
		End With
	End Sub
	
	''' <summary>
	''' In elevation, only the 2D outline p is drawn, without depth. Only a thickness of exactly
	''' zero skips it.
	''' </summary>
	Private Sub BL07_Elev_RenBouExt(ByRef ren As t07_RenBouExt)
		
		If ren.e = 0 Then Exit Sub
		
		With ren
			BL_GRAPH.GPenPLAtx(.txRDM)
			GRAPH.GpolylineP(.Np, .p)
		End With
	End Sub
	
	
	''' <summary>
	''' Returns True when point iPA is referenced by the right or left plate, either through its
	''' stored iPA0/iPA1 or through the points found for its p0/p1, or by either end of any bolt
	''' group. The ok flag is only ever raised, so the checks accumulate.
	''' </summary>
	Private Function BL07_testUsedPA(ByRef iPA As Short) As Boolean
		Dim pla As t07_Platine
		Dim ok As Boolean
		Dim iPA0 As Short
		Dim iPA1 As Short
		pla = New t07_Platine(0)
		ok = False
		
		pla.setFrom(a07_VAL.PLaD)
		test_pla(pla, iPA, iPA0, iPA1, ok)
		
		pla.setFrom(a07_VAL.PLaG)
		test_pla(pla, iPA, iPA0, iPA1, ok)
		
		
		' The bolt-group scan stops at the first group whose end matches.
		For i As Short = 1 To a07_VAL.NbBou
			iPA0 = BL07_RecherchePA(a07_VAL.GrpBou(i).p0)
			iPA1 = BL07_RecherchePA(a07_VAL.GrpBou(i).p1)
			If iPA0 = iPA Or iPA1 = iPA Then
				ok = True
				Exit For
			End If
		Next 
		
		Return ok
	End Function
	
	
	''' <summary>
	''' Sets ok to True on a match and never back to False, so several calls can be chained on one
	''' flag. iPA0 and iPA1 are overwritten with the points found for the plate ends.
	''' </summary>
	Private Sub test_pla(ByRef pla As t07_Platine, ByRef iPA As Short, ByRef iPA0 As Short, ByRef iPA1 As Short, ByRef ok As Boolean)
		If pla.iPA0 = iPA Or pla.iPA1 = iPA Then
			ok = True
		End If
		iPA0 = BL07_RecherchePA(pla.p0)
		iPA1 = BL07_RecherchePA(pla.p1)
		If iPA0 = iPA Or iPA1 = iPA Then
			ok = True
		End If
		
	End Sub
	
	''' <summary>
	''' lorg returns 8 for left and middle points and 2 for right points; other positions leave the
	''' caller's value. Visibility follows the a.Used flag when it is set. Otherwise the side flag
	''' is checked, then the flag for the point type. For example, a right-side PA_aile point on the
	''' middle line with PlanD true returns a.AxeAile, and with PlanD false it returns False.
	''' </summary>
	Private Function BL07_graph_test_affPA(ByRef iPA As Short, ByRef a As t07_AffPA, Optional ByRef lorg As Short = 0) As Boolean
		Dim ok As Boolean
		
		Select Case a07_PA(iPA).PosH
			Case CONSTANT.e_PosH.left
				lorg = 8 'La pa represente le barycentre de la pa et de toutes les pa qui sont à sa droite
				
			Case CONSTANT.e_PosH.middle
				lorg = 8 'La pa represente le barycentre de la pa et de toutes les pa qui sont à sa droite
				
			Case CONSTANT.e_PosH.right
				lorg = 2 'La pa represente le barycentre de la pa et de toutes les pa qui sont à sa gauche
		End Select
		
		If a.Used Then
			ok = BL07_testUsedPA(iPA)
		Else
			Select Case a07_PA(iPA).PosH
				Case CONSTANT.e_PosH.left
					ok = a.PlanG
				Case CONSTANT.e_PosH.middle '(pas de gestion du centre)
					ok = a.PlanJ
				Case CONSTANT.e_PosH.right
					ok = a.PlanD
				Case Else
					ok = True
			End Select
			Select Case a07_PA(iPA).typ
				' Plate and bolt points ignore the side flags and depend only on their own type
				' flag.
				Case e07_PA_typ.PA_Platine, e07_PA_typ.PA_Boulon
					ok = True
			End Select
			If ok Then
				Select Case a07_PA(iPA).typ
					Case e07_PA_typ.PA_Epure
						ok = a.Epure
					Case e07_PA_typ.PA_Platine
						ok = a.pla
					Case e07_PA_typ.PA_aile
						Select Case a07_PA(iPA).PosV
							Case CONSTANT.e_PosV.middle
								ok = a.AxeAile
							Case CONSTANT.e_PosV.Dessous, CONSTANT.e_PosV.Dessus
								ok = a.Aile
						End Select
					Case e07_PA_typ.PA_Poutre
						Select Case a07_PA(iPA).PosV
							Case CONSTANT.e_PosV.middle
								ok = a.AxePou
							Case CONSTANT.e_PosV.Dessous, CONSTANT.e_PosV.Dessus
								ok = a.pou
						End Select
					Case e07_PA_typ.PA_Boulon
						ok = a.bou
				End Select
			End If
		End If
		
		BL07_graph_test_affPA = ok
	End Function
	
	Public Sub BL07_Graph_LstErr()
		Dim S(100) As String
		Dim ii As Short
		Dim nlsterr As Short
		Dim ErrLgn As String
		Dim OkAffPouD As Short
		Dim OkAffPouG As Short
		Dim AffErr As Boolean
		Dim nbterrP0 As Short
		
		Dim iTabFS(100) As Short
		
		' The display limit is computed by minis from the error count, the display option and the
		' bound of S.
		nlsterr = Math2d.minis(a07_VAL.nberr, CMN_PTQ_ATT.OptAffAtt(7).Aff_NbErr, VB.UBound(S), -939393, -939393, -939393, -939393)
		
		' First pass. POUG lines are counted in nbterrP0 and POUD lines in OkAffPouD. OkAffPouG
		' counts the lines stored in S, and the loop stops once the limit is reached, so counts
		' cover only the lines read before that point.
		For ii = 1 To a07_VAL.nberr
			ErrLgn = RTF_module.RTF_replaceSYM(a07_VAL.lsterr(ii))
			AffErr = True
			
			' The prefix test is case-insensitive over the first four characters.
			Select Case VB.UCase(VB.Left(ErrLgn, 4))
				Case "POUG"
					nbterrP0 = nbterrP0 + 1
					' Error lines starting with "POUG" are held back here when A07_NoErrPouG is set.
					AffErr = Not A07_NoErrPouG
				Case "POUD"
					OkAffPouD = OkAffPouD + 1
			End Select
			If AffErr Then
				If OkAffPouG = nlsterr Then
					Exit For
				Else
					OkAffPouG = OkAffPouG + 1
					S(OkAffPouG) = ErrLgn
				End If
			End If
		Next 
		
		' When POUG lines were held back and no POUD line was seen, the POUG lines are appended
		' after the others. Left-beam messages therefore appear only when there are no right-beam
		' ones.
		If A07_NoErrPouG = True And OkAffPouD = 0 And nbterrP0 > 0 Then
			For ii = 1 To a07_VAL.nberr
				ErrLgn = RTF_module.RTF_replaceSYM(a07_VAL.lsterr(ii))
				AffErr = True
				If COMMUN.StrLeft(ErrLgn, "POUG") Then
					If OkAffPouG = nlsterr Then
						Exit For
					Else
						OkAffPouG = OkAffPouG + 1
						S(OkAffPouG) = ErrLgn
					End If
				End If
			Next 
		End If
		
		If CMN_PTQ_ATT.OptAffAtt(7).notas Then
			' The counter moves past one unfilled slot, when the limit allows, so the notes start
			' after a gap.
			If OkAffPouG < nlsterr Then OkAffPouG = OkAffPouG + 1
			BL07_Lin_Notas(OkAffPouG, S, iTabFS)
		End If
		
		' iTabFS carries the heading flags that BL07_Lin_Notas writes at the same indices as the
		' lines in S.
		BL_GRAPH.BL_G_Notas(OkAffPouG, S, iTabFS)
	End Sub
	
	
	''' <summary>
	''' Builds one fixed-width row and does nothing once nlin reaches 100. LSet and RSet pad or cut
	''' each field to size: bolt number in 3 left-aligned characters ("nu" when 0 or less), type in
	''' 5, Y right-aligned in 5, Ni right-aligned in 8, f0 in 4 and reduction right-aligned in 3.
	''' The caller's allum is discarded and becomes "&gt;" when the bolt's group equals
	''' BL_GRAPH.allum_nuGRPBOU.
	''' </summary>
	Private Sub Lin_Add(ByRef Lin() As String, ByRef nlin As Short, ByRef nubou As Short, ByRef typ As String, ByRef Y As String, ByRef Ni As String, ByRef reduc As String, ByRef f0 As String, ByRef allum As String)
		Dim sL1, sL1a, sL2, ss, sf0, sRed As String
		If nlin < 100 Then
			nlin = nlin + 1
			
			ss = VB.Space(3)
			If nubou > 0 Then
				ss = VB.LSet(CStr(nubou), Len(ss))
			Else
				ss = VB.LSet("nu", Len(ss))
			End If
			sL1 = VB.Space(5)
			sL1 = VB.LSet(typ, Len(sL1))
			
			sL1a = VB.Space(5)
			sL1a = VB.RSet(Y, Len(sL1a))
			
			sL2 = VB.Space(8)
			sL2 = VB.RSet(Ni, Len(sL2))
			
			sRed = VB.Space(3)
			sRed = VB.RSet(reduc, Len(sRed))
			
			sf0 = VB.Space(4)
			sf0 = VB.LSet(f0, Len(sf0))
			
			allum = ""
			If nubou > 0 Then
				If BL_GRAPH.allum_nuGRPBOU = a07_VAL.bou(nubou).nugrp Then allum = ">"
			End If
			
			Lin(nlin) = allum & ss & sL1 & " " & sL1a & " " & sL2 & sf0 & " " & sRed
		End If
	End Sub
	''' <summary>
	''' Passing bolt number 0 puts "nu" in the first column of the header row.
	''' </summary>
	Private Sub entete(ByRef Lin() As String, ByRef nlin As Short)
		Lin_Add(Lin, nlin, 0, "Type", "Y", "Nt", "%", " ", "")
	End Sub
	
	
	''' <summary>
	''' Appends up to six tables: moment &gt; 0, moment &lt; 0 and pure tension, first for the right
	''' beam and then for the left. They read BOUinf, BOUsup and BouAxe in turn. The bolt order
	''' comes from a single sort and is reused by all six tables. The bolt index addresses both the
	''' beam arrays and a07_VAL.bou.
	''' </summary>
	Private Sub BL07_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)
		Dim iPA0 As Short
		Dim ii As Short
		Dim iTabFS(100) As Short
		Dim iPABou As Short
		Dim TmpVal(100) As Single
		Dim sL1, sL1a, sL2, sf0 As String
		Dim X0, X1 As Single
		Dim nubou As Short
		Dim typBOU As String
		
		sL2 = ""
		typBOU = ""
		Dim allum As String
		allum = ""
		sf0 = ""
		sL1 = ""
		sL1a = ""
		
		'----- Poutre à droite
		X0 = a07_BAR.PouD.PIVinf.X
		X1 = a07_BAR.PouD.PIVsup.X
		'----- Moment>0
		Call BL07_LstBou_Tri(iPA0, iTabFS, TmpVal, -1)
		' Each table skips one line, writes a heading flagged 1, then the header row. The room
		' test allows nlin = 97, putting the heading at 99 and the header at 100, after which
		' Lin_Add silently drops the bolt rows; nlin = 98 skips the table.
		If BL07_NotasBOU_D_MzSup And nlin + 2 < 100 Then
			nlin = nlin + 2
			Lin(nlin) = "Poutre à droite - Moment>0"
			flags(nlin) = 1
			entete(Lin, nlin)
			Dim tmpX As Single
			For ii = 1 To iPA0
				iPABou = iTabFS(ii)
				nubou = iPABou
				With a07_BAR.PouD.BOUinf(iPABou)
					tmpX = a07_VAL.bou(nubou).X
					' The Y column shows the bolt's X coordinate formatted by valDIM.
					sL1 = valDIM(tmpX)
					' An unknown bolt type leaves the type column empty.
					If a07_BAR.PouD.BOUinf(iPABou).type = e07_BOU_type.e07_BOU_Inconnu Then
						typBOU = ""
					Else
						typBOU = BL07_BOUtype2str(a07_BAR.PouD.BOUinf(iPABou).type)
					End If
					sL2 = valEFP(.Ni)
					sf0 = .Ni_F0
					sL1a = RTF_module.FormatTX(.reduc)
					Call Lin_Add(Lin, nlin, nubou, typBOU, sL1, sL2, sL1a, sf0, allum)
				End With
			Next 
		End If
		'----- Moment<0
		If BL07_NotasBOU_D_Mzinf And nlin + 2 < 100 Then
			nlin = nlin + 2
			Lin(nlin) = "Poutre à droite - Moment<0"
			flags(nlin) = 1
			entete(Lin, nlin)
			For ii = 1 To iPA0
				iPABou = iTabFS(ii)
				nubou = iPABou
				With a07_BAR.PouD.BOUsup(iPABou)
					sL1 = valDIM((a07_VAL.bou(nubou).X))
					If a07_BAR.PouD.BOUsup(iPABou).type = e07_BOU_type.e07_BOU_Inconnu Then
						typBOU = ""
					Else
						typBOU = BL07_BOUtype2str(a07_BAR.PouD.BOUsup(iPABou).type)
					End If
					sL2 = valEFP(.Ni)
					sf0 = .Ni_F0
					sL1a = RTF_module.FormatTX(.reduc)
					Call Lin_Add(Lin, nlin, nubou, typBOU, sL1, sL2, sL1a, sf0, allum)
				End With
			Next 
		End If
		'----- Traction pure
		If BL07_NotasBOU_D_nx And nlin + 2 < 100 Then
			nlin = nlin + 2
			Lin(nlin) = "Poutre à droite - Traction pure"
			flags(nlin) = 1
			entete(Lin, nlin)
			For ii = 1 To iPA0
				iPABou = iTabFS(ii)
				nubou = iPABou
				With a07_BAR.PouD.BouAxe(iPABou)
					sL1 = valDIM((a07_VAL.bou(nubou).X))
					If a07_BAR.PouD.BouAxe(iPABou).type = e07_BOU_type.e07_BOU_Inconnu Then
						typBOU = ""
					Else
						typBOU = BL07_BOUtype2str(a07_BAR.PouD.BouAxe(iPABou).type)
					End If
					sL2 = valEFP(.Ni)
					sf0 = .Ni_F0
					' Pure-tension rows show a fixed 100 in the reduction column.
					sL1a = "100"
					Call Lin_Add(Lin, nlin, nubou, typBOU, sL1, sL2, sL1a, sf0, allum)
				End With
			Next 
		End If
		
		'---------------- Poutre à gauche
		X0 = a07_BAR.PouG.PIVinf.X
		X1 = a07_BAR.PouG.PIVsup.X
		'----- Moment>0
		If BL07_NotasBOU_G_MzSup And nlin + 2 < 100 Then
			nlin = nlin + 2
			Lin(nlin) = "Poutre à gauche - Moment>0"
			flags(nlin) = 1
			entete(Lin, nlin)
			For ii = 1 To iPA0
				iPABou = iTabFS(ii)
				nubou = iPABou
				With a07_BAR.PouG.BOUinf(iPABou)
					sL1 = valDIM((a07_VAL.bou(nubou).X))
					If a07_BAR.PouG.BOUinf(iPABou).type = e07_BOU_type.e07_BOU_Inconnu Then
						typBOU = ""
					Else
						typBOU = BL07_BOUtype2str(a07_BAR.PouG.BOUinf(iPABou).type)
					End If
					sL2 = valEFP(.Ni)
					sf0 = .Ni_F0
					sL1a = RTF_module.FormatTX(.reduc)
					Call Lin_Add(Lin, nlin, nubou, typBOU, sL1, sL2, sL1a, sf0, allum)
				End With
			Next 
		End If
		'----- Moment<0
		If BL07_NotasBOU_G_Mzinf And nlin + 2 < 100 Then
			nlin = nlin + 2
			Lin(nlin) = "Poutre à gauche - Moment<0"
			flags(nlin) = 1
			entete(Lin, nlin)
			For ii = 1 To iPA0
				iPABou = iTabFS(ii)
				nubou = iPABou
				With a07_BAR.PouG.BOUsup(iPABou)
					sL1 = valDIM((a07_VAL.bou(nubou).X))
					If a07_BAR.PouG.BOUsup(iPABou).type = e07_BOU_type.e07_BOU_Inconnu Then
						typBOU = ""
					Else
						typBOU = BL07_BOUtype2str(a07_BAR.PouG.BOUsup(iPABou).type)
					End If
					sL2 = valEFP(.Ni)
					sf0 = .Ni_F0
					sL1a = RTF_module.FormatTX(.reduc)
					Call Lin_Add(Lin, nlin, nubou, typBOU, sL1, sL2, sL1a, sf0, allum)
				End With
			Next 
		End If
		'----- Traction pure
		If BL07_NotasBOU_G_nx And nlin + 2 < 100 Then
			nlin = nlin + 2
			Lin(nlin) = "Poutre à gauche - Traction pure"
			flags(nlin) = 1
			entete(Lin, nlin)
			For ii = 1 To iPA0
				iPABou = iTabFS(ii)
				nubou = iPABou
				With a07_BAR.PouG.BouAxe(iPABou)
					sL1 = valDIM((a07_VAL.bou(nubou).X))
					If a07_BAR.PouG.BouAxe(iPABou).type = e07_BOU_type.e07_BOU_Inconnu Then
						typBOU = ""
					Else
						typBOU = BL07_BOUtype2str(a07_BAR.PouG.BouAxe(iPABou).type)
					End If
					sL2 = valEFP(.Ni)
					sf0 = .Ni_F0
					sL1a = "100"
					Call Lin_Add(Lin, nlin, nubou, typBOU, sL1, sL2, sL1a, sf0, allum)
				End With
			Next 
		End If
	End Sub
	
	Public Sub BL07_Graph_Notas()
		Dim Lin(100) As String
		Dim flags(100) As Short
		
		Dim i0 As Short
		' Starts from an empty list with i0 = 0, so the first heading lands at index 2.
		BL07_Lin_Notas(i0, Lin, flags)
		
		BL_GRAPH.BL_G_Notas(i0, Lin, flags)
		
	End Sub
	
	Private Sub BL07_RenfortAile(ByRef pou As t07_Poutre, ByRef RenAile As t07_RenAile, ByRef Npou As String, ByRef nAILE As String)
		Dim bf As Single
		Dim nom As String
		Dim msg As String
		
		' A zero or negative initial thickness disables the reinforcement by setting e to 0.
		If RenAile.e_ini <= 0 Then
			RenAile.e = 0
			Exit Sub
		End If
		
		With RenAile
			bf = pou.sec.pro.b
			.e = .e_ini
			.b = .b_ini
			If .typ = e07_RenAile_Typ.RenAile_Typ_Remplacer Then
				If .b <= 0 Then .b = bf
			Else 'ajouter
				' When added to the flange, a non-positive b narrows the flange width. For
				' example, b_ini = -10 with bf = 200 gives 180, and a result still at or below
				' zero falls back to bf.
				If .b <= 0 Then .b = bf + 2 * .b
				If .b <= 0 Then .b = bf
			End If
			.l = .L_ini
			' A zero length defaults to -2. A negative length is a multiple of the width, so -2
			' with b = 180 gives 360.
			If .l = 0 Then .l = -2
			If .l < 0 Then .l = -.l * .b
			' The warning fires when the length is below twice the smaller of the two widths. For
			' example, l = 300 with b = 180 gives 1.67. The default factor of 2 gives exactly 2
			' and never warns.
			If .l / Math2d.mini(.b, bf) < 2# And A07_MsgRappelsConstructifs Then
				nom = "Pou" & Npou
				msg = "Renfort Aile" & nAILE & " L=" & valDIM((.l)) & " < 2*b=" & valDIM(2 * Math2d.mini(.b, bf), , True)
				Call BL07_AjErr(nom, msg)
			End If
		End With
	End Sub
	
End Module
