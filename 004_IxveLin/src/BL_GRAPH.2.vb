' Draws the elevation view of a steel joint and its on-screen notes, and reads display options for
' two joint types. BL_CalculYb2 fills the bolt-row ordinates yb that ElevTrav later uses for each
' row's holes, force arrows and axes. BL_CalculYmax, calRaidAme, DessinPlatCote, DessinProfilElev
' and Lignes_Elev turn section and plate data into extents, outlines and line positions. ElevTrav
' also relies on xt/yt outline points built by its caller and on module state such as poto,
' typ_enc1, Pcontinu and OptAffAtt(ATT_typ). The option readers take their values from the parsed
' fields xac, xai, xas and xad.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Module BL_GRAPH
	'---------------------------------------------------------------------------------------
	' Module : BL_GRAPH
	'---------------------------------------------------------------------------------------
	
	'UPGRADE_WARNING: Le type de structure 't_trait' peut nécessiter une instruction 'Dim...As New...'. Cliquez pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4A7C-90A0-FD00D240D7AD"'
	'UPGRADE_WARNING: Le type de structure 't_trait' peut nécessiter une instruction 'Dim...As New...'. Cliquez pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4A7C-90A0-FD00D240D7AD"'
	'UPGRADE_WARNING: Le type de structure 't_trait' peut nécessiter une instruction 'Dim...As New...'. Cliquez pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4A7C-90A0-FD00D240D7AD"'

	Public Sub BL_CalculYb2(ByRef Nb As Short, ByRef yb() As Single, ByRef sr As BL01_module.TSERIE)
		' Appends sr.n row ordinates to yb after index Nb, starting at sr.Y and stepping down by
		' sr.s, and advances Nb so several series can be chained. For example Nb=2, Y=100, s=30,
		' n=3 gives yb(3)=100, yb(4)=70, yb(5)=40 and Nb=5. When n is 0 or less, Nb and yb stay
		' unchanged. yb must have room for Nb+n items.
		Dim col As Short
		Dim Y0 As Single
		Y0 = sr.Y
		For col = 1 To sr.n
			Nb = Nb + 1
			yb(Nb) = Y0
			Y0 = Y0 - sr.s
		Next col
	End Sub

	''' <summary>
	''' Only widens the running extents ymax1/ymin1, so the caller must seed them. The top takes the
	''' plate's upper edge (centre plus b/2) at both pla.Y and ypla, along with yt(1) and yt(2). The
	''' bottom takes ypla-h and yt(4), but only when the plate has a height and the joint type is
	''' not POTPOU.
	''' </summary>
	Public Sub BL_CalculYmax(ByRef ypla As Single, ByRef pla As BL01_module.Tpla, ByRef yt() As Single, ByRef ymax1 As Single, ByRef ymin1 As Single)
		If pla.b > 0 Then
			ymax1 = maxi(ymax1, pla.Y + pla.b / 2)
			ymax1 = maxi(ymax1, ypla + pla.b / 2)
		End If
		ymax1 = maxi(ymax1, yt(1))
		ymax1 = maxi(ymax1, yt(2))

		If pla.h > 0 And typ_enc1 <> e_typ_enc1.POTPOU Then
			ymin1 = mini(ymin1, ypla - pla.h)
			ymin1 = mini(ymin1, yt(4))
		End If

	End Sub


	''' <summary>
	''' Draws the closed four-point outline held in xrr/yrr, then, when notes are shown, a size
	''' label at point 3 angled by xrr(5). The label reads (hs-20)x(2*hs)e(ep), with CShort
	''' rounding: hs=200 and ep=10 give "180x400e10".
	''' </summary>
	Public Sub BL_ElevRenSemInf(ByRef xrr() As Single, ByRef yrr() As Single, ByRef M As Short, ByRef ep As Short, ByRef hs As Single)
		'Elevation renfort de support eventuel (potelet ou Té)

		Gtrait(PlaTrait)
		Gpolyline(4, xrr, yrr, True)
		If OptAffAtt(ATT_typ).notas Then
			glorg(e_lorg.sup_milieu)
			Gtrait(TxtTrait)
			gldir(xrr(5))
			gmove(xrr(3), yrr(3))
			glabel(VB6.Format(CShort(hs - 20)) & "x" & VB6.Format(CShort(2 * hs)) & "e" & VB6.Format(ep))
		End If
	End Sub

	Public Sub calRaidAme(ByRef e As Short, ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2s As Single, ByRef xra() As Single, ByRef yra() As Single)

		Dim alpha, xi, l, dy, dx As Single
		Dim x As Single
		Dim y As Single
		Dim x0 As Single
		Dim y0 As Single
		Dim xe As Single
		Dim ye As Single
		Dim yh As Single

		' Builds the four corners of a stiffener of thickness e lying along the segment
		' (x1,y1)-(x2,y2s). If the segment is horizontal or vertical, the routine returns early
		' and xra/yra keep their previous contents.
		dx = x2 - x1
		dy = y2s - y1
		If dy = 0 Or dx = 0 Then Exit Sub
		l = System.Math.Sqrt(dx ^ 2 + dy ^ 2)
		'UPGRADE_WARNING: La valeur absolue d'un Single peut générer une grande erreur de valeur. Cliquez pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="85B76ACE-A1BA-4FBD-A4BD-716C14951117"'
		xi = System.Math.Abs(dy / dx)
		' The end inset x grows with the slope so the strip's corners stay on the flanges. For
		' example dx=100, dy=50, e=10 gives xi=0.5, x=10 and alpha of about 0.464 rad; y is then
		' about 2.24 and yh about 4.47, which are the half-thickness components across the
		' segment.
		If xi <= 1 And xi <> 0 Then
			x = e / 2 / xi
			'UPGRADE_WARNING: La valeur arctan de la cible de (dy / dx) peut différer de la valeur dans VB6. Cliquez pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="CA189DD7-5D0F-45DA-9FB9-6FFB55F51F51"'
			alpha = System.Math.Atan(dy / dx)
		Else
			'UPGRADE_WARNING: La valeur arctan de la cible de (dx / dy) peut différer de la valeur dans VB6. Cliquez pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="CA189DD7-5D0F-45DA-9FB9-6FFB55F51F51"'
			alpha = System.Math.Atan(dx / dy)
			x = e / 2 * xi
		End If
		y = e / 2 * System.Math.Sin(alpha)
		yh = e / 2 * System.Math.Cos(alpha)
		x0 = x1 + (x2 - x1) / l * x
		y0 = y1 + (y2s - y1) / l * x
		xe = x1 + (x2 - x1) / l * (l - x)
		ye = y1 + (y2s - y1) / l * (l - x)
		' Corners 1 and 2 sit on one side of the segment and 3 and 4 on the other, so the order
		' 1-2-3-4 goes round the rectangle without crossing.
		xra(1) = x0 - y
		yra(1) = y0 + yh
		xra(2) = xe - y
		yra(2) = ye + yh
		xra(4) = x0 + y
		yra(4) = y0 - yh
		xra(3) = xe + y
		yra(3) = ye - yh

	End Sub

	''' <summary>
	''' Draws a plate seen on edge as a rectangle spanning the lowest to the highest PLAT.Y. Each
	''' intermediate ordinate that lies strictly inside that span is drawn as a cross line.
	''' </summary>
	Public Sub DessinPlatCote(ByRef x0 As Single, ByRef y0 As Single, ByRef PLAT As TPlatContour)
		Dim e2 As Single
		Dim x1, x2 As Single
		e2 = PLAT.e / 2
		Dim i As Short
		Dim yi As Single
		Dim y1 As Single
		Dim y2 As Single
		y1 = PLAT.Y(1) : y2 = PLAT.Y(1)
		For i = 2 To PLAT.n
			y1 = maxi(y1, PLAT.Y(i))
			y2 = mini(y2, PLAT.Y(i))
		Next i
		' plan selects which centre coordinate becomes the abscissa. If plan is not 0 to 2, the
		' abscissa stays 0.
		Select Case PLAT.plan
			Case 0
				x1 = PLAT.zg
			Case 1
				x1 = PLAT.xg
			Case 2
				x1 = PLAT.yg
		End Select

		' j places the thickness: -1 puts it all on the negative side, 0 centres it, and 1 puts it
		' on the positive side. For example e=10 with an abscissa of 50 gives 45 to 55 when j=0.
		Select Case PLAT.j
			Case -1
				x2 = x1 - PLAT.e
			Case 0
				x2 = x1 - e2
				x1 = x1 + e2
			Case 1
				x2 = x1
				x1 = x1 + PLAT.e
		End Select

		Grectangle(x0 + x1, x0 + x2, y0 + y2, y0 + y1, 0, 0)
		For i = 1 To PLAT.n
			yi = PLAT.Y(i)
			If y2 < yi And yi < y1 Then
				GLine(x0 + x2, y0 + yi, x0 + x1, y0 + yi)
			End If
		Next i
	End Sub

	''' <summary>
	''' Draws a profile's side view as parallel lines at ±h/2 and at ±(h/2-tf) around x0, with end
	''' caps at each end whose flag is 1. For K sections the inner pair is dashed, then the style
	''' goes back to solid.
	''' </summary>
	Public Sub DessinProfilElev(ByRef x0 As Single, ByRef y0 As Single, ByRef x1 As Single, ByRef y1 As Single, ByRef p As METAL.Tprof, ByRef fDEB As Short, ByRef fFIN As Short, ByRef Axe As Boolean)

		Dim xa As Single
		Dim e1 As Single
		Dim np As Short
		Dim ystyle As e_drawstyle
		e1 = p.h / 2

		For np = -1 To 1 Step 2
			xa = x0 + e1 * np
			GLine(xa, y0, xa, y1)
		Next np
		If fDEB = 1 Then GLine(e1 + x0, y0, -e1 + x0, y0)
		If fFIN = 1 Then GLine(e1 + x1, y1, -e1 + x1, y1)
		If p.typ = METAL.e_SectionForm.K Then
			ystyle = e_drawstyle.Tiret
			GDrawStyle(ystyle)
		End If

		e1 = e1 - p.tf
		For np = -1 To 1 Step 2
			xa = x0 + e1 * np
			GLine(xa, y0, xa, y1)
		Next np
		If p.typ = METAL.e_SectionForm.K Then
			ystyle = e_drawstyle.plein
			GDrawStyle(ystyle)
		End If


		If Axe Then
			PEN_set(penAXE, False, False)
			GLine(x0, y0, x1, y1)
			ystyle = e_drawstyle.plein
			GDrawStyle(ystyle)
		End If

	End Sub

	''' <summary>
	''' er is the distance from the column axis to the inside of its flange. ss, derived from it,
	''' pulls the bolt axis lines inward. M (±1) mirrors every horizontal offset to the side where
	''' the plate is drawn.
	''' </summary>
	Public Sub ElevTrav(ByRef yb() As Single, ByRef trav As METAL.Tprof, ByRef ang As Single, ByRef dy As Single, ByRef pla As BL01_module.Tpla, ByRef ren As BL01_module.TRen, ByRef M As Short, ByRef gtra As Short, ByRef gam As String, ByRef ref As Single, ByRef xAR() As Single, ByRef yAR() As Single, ByRef xSR() As Single, ByRef ySR() As Single, ByRef xrr() As Single, ByRef yrr() As Single, ByRef xt() As Single, ByRef yt() As Single, ByRef xRT() As Single, ByRef yRT() As Single, ByRef yrdinf As Single, ByRef Yrdsup As Single)
		Dim t As Single
		Dim lig, i As Short
		Dim er As Single
		Dim ss As Single
		Dim r1 As String
		Dim r1ang As Single
		Dim X As Single
		Dim aa As Single
		Dim ystyle As e_drawstyle
		er = poto.h / 2 - poto.tf
		ss = er * M - xt(2)
		X = xt(2)
		aa = (yt(2) + yt(3)) / 2
		' The beam's flange mid-lines are offset vertically by tf/2/cos(ang) because the beam is
		' inclined. For example tf=10 at ang=0 gives 5, and at 45° gives about 7.07.
		Yrdsup = (yt(2) - trav.tf / 2 / System.Math.Cos(ang))
		yrdinf = (yt(3) + trav.tf / 2 / System.Math.Cos(ang))
		Gltype(-1)

		Gtrait(PlaTrait)
		GIrectangle(xt(2), pla.Y, -pla.e * M, -pla.h)

		Gtrait(BarTrait)
		CoupeRenf_Gpolyline(4, xt, yt, False)
		'Indication M du haut ou du Bas
		CoupeRenf_GLine(xt(5), yt(5), xt(6), yt(6))
		CoupeRenf_GLine(xt(7), yt(7), xt(8), yt(8))
		'dessin des raidisseurs d'ames eventuels
		If pla.srxs.a > 0 And pla.rxs.e > 0 Then
			ElevRaidRex(ang, pla.rxs, xt(2), yt(2), M, 1)
		End If
		If pla.srxi.a > 0 And pla.rxi.e > 0 Then
			ElevRaidRex(ang, pla.rxi, xt(3), yt(3), M, -1)
		End If

		'Dessin de la forme de l'encastrement superieur 
		If ren.sec.h > 0 Then
			ElevRen(pla, ang, trav, ren, xt(3), yt(3), M, xAR, yAR, xSR, ySR, xrr, yrr, xRT, yRT)
		ElseIf pla.ers > 0 Then
			BL_ElevRenSemInf(xrr, yrr, M, pla.ers, trav.b)
		End If

		'trace les trous
		PEN_set(penBOU, False, False)
		' Each bolt row gets two lines at yb±hole radius, running across the plate thickness and
		' then the column flange.
		t = pla.bou.DiaTrou / 2
		For lig = 1 To pla.nr
			For i = -1 To 1 Step 2
				gmove(xt(2), yb(lig) + t * i)
				gidraw(-pla.e * M, 0)
				gidraw(-poto.tf * M, 0)
			Next i
		Next lig

		'trace les Nzz

		If BL1_AffNzz > 0 And sys(20) = 1 Then
			' Each positive nz value draws an arrow of length nz*M with head legs one fifth as
			' long. For example nz=50 and M=1 give a shaft of 50 and legs of 10.
			iniNz(pla.nr, pla.e)
			PEN_set(penEFP, False, False)
			For lig = 1 To pla.nr
				If nz(lig) > 0 Then
					gmove(xt(2), yb(lig))
					gidraw(nz(lig) * M, 0)
					t = nz(lig) * M / 5
					gidraw(-t, t)
					Gimove(0, -2 * t)
					gidraw(t, t)
				End If
			Next lig
		End If

		'Elevation des raidisseurs du poto du haut
		If typ_enc1 = e_typ_enc1.POUPOT Then
			' For POUPOT joints, the lower column stiffener moves down to the reinforcement's
			' bottom flange when there is one. The upper stiffener is drawn only for a continuous
			' column, or for a capped column that has upper web stiffener rows.
			If pla.rdinf.ep > 0 Then
				If ren.sec.h > 0 Then
					'au niveau de la semelle inf de la Renf
					yrdinf = yt(3) - ren.sec.h + ren.sec.tf / 2
				End If
				BL1_ElevRaidPoto(yrdinf, pla.rdinf.ep, pla.rdinf.Ty, M)
			End If
			If pla.rdsup.ep > 0 And (Pcontinu = e_ColumnContinuity.CONTINU Or (Pcontinu = e_ColumnContinuity.COIFFE And pla.srxs.n > 0)) Then
				BL1_ElevRaidPoto(Yrdsup, pla.rdsup.ep, pla.rdsup.Ty, M)
			End If
		End If

		'TRACE AXES
		If OptAffAtt(ATT_typ).Axe Then
			PEN_set(penAXE, False, False)
			CoupeRenf_GLine(xt(10), yt(10), xt(9), yt(9))
			For lig = 1 To pla.nr
				gmove(xt(2) - ss / 2, yb(lig))
				gidraw(-pla.e * M + ss / 2, 0)
				gidraw(-poto.tf * M + ss / 2, 0)
			Next lig
			ystyle = e_drawstyle.plein
			GDrawStyle(ystyle)
		End If

		If OptAffAtt(ATT_typ).notas Then
			r1 = "" : If OptAffAtt(ATT_typ).Elev_NomSec_S Then r1 = RepElt(gtra, gam, ref, trav, 1)
			' Mod ranks below * and /, so the angle is first converted to degrees and then reduced
			' to less than 180.
			r1ang = ang * 180 / 3.14159265358979 Mod 180
			gldir(r1ang)
			Gtrait(TxtTrait)
			If r1 > "" Then
				r1 = " " & r1 & " "
				'placer la cote ou l'organigramme vertical
				glorg(IIf(M = 1, e_lorg.inf_milieu, e_lorg.sup_milieu))
				gmove(X, aa)
				glabel(r1)
			End If
			' The slope label appears only on an inclined beam. Mode 1 formats tan(|ang|) and mode
			' 2 formats the angle itself.
			If r1ang <> 0 And BL1_AffPente > 0 Then
				glorg(IIf(M = 1, e_lorg.inf_gauche, e_lorg.sup_droite))
				Select Case BL1_AffPente
					Case 1 ' au 100
						r1 = valPNT(CSng(Math.Tan(Math.Abs(ang)))) & Unit_PNT
					Case 2 '° en degré
						r1 = valROT(Math.Abs(ang)) & Unit_ROT
				End Select
				gmove(X, aa)
				glabel("   " & r1 & "   ")
			End If
		End If
	End Sub


	''' <summary>
	''' Switching to a 0–100 scale puts the message at the top right whatever the drawing's own
	''' scale. A rate above 100 or an unbuildable layout gives the failure text in ruin colour, with
	''' the detail appended. The rate is appended whenever it is positive, for example "PIED CORRECT
	''' Taux85%".
	''' </summary>
	Public Sub MsgAssOK(ByVal txtrv As Single, ByVal DispoConstr As Boolean, Optional ByRef MsgDétailIncorrect As String = "")
		Dim r1 As String
		Dim Xmin As Single
		Dim Xmax As Single
		Dim Ymin As Single
		Dim Ymax As Single
		Xmin = 0
		Xmax = 100
		Ymin = 0
		Ymax = 100
		Gscale(Xmin, Xmax, Ymin, Ymax)
		gldir(0)
		gmove(99, 95)
		glorg(e_lorg.sup_droite)
		Gtrait(TPLtxt)
		If txtrv > 100 Or DispoConstr = False Then
			GColRuin()
			If ATT_typ = e_JType.Base_Isection Then
				r1 = "PIED INCORRECT"
			Else
				r1 = imagex(-8, 2)
			End If
			r1 = r1 & MsgDétailIncorrect
		Else
			If ATT_typ = e_JType.Base_Isection Then
				r1 = "PIED CORRECT"
			Else
				r1 = imagex(-8, 1)
			End If
		End If
		If txtrv > 0 Then
			r1 = r1 & " Taux" & txtrv & "%"
		End If
		glabel(r1)
	End Sub

	Public Sub Lignes_Elev(ByRef pro As METAL.Tprof, ByRef rotation As Short, ByRef vue_int_aile As Boolean, ByRef Nbre_fibre As Short, ByRef fibre_y() As Single)
		Dim e1, e2 As Single
		Dim f1 As Short
		e1 = pro.h / 2
		e2 = pro.b / 2
		Select Case pro.typ
			Case METAL.e_SectionForm.C
				Select Case rotation
					Case 0
						GoTo traite_prof
					Case 90
						Nbre_fibre = 3
						fibre_y(1) = -e2
						fibre_y(2) = e2 - pro.tw
						fibre_y(3) = e2
					Case 270
						Nbre_fibre = 3
						fibre_y(1) = -e2
						fibre_y(2) = -e2 + pro.tw
						fibre_y(3) = e2
				End Select
			Case METAL.e_SectionForm.R
				Nbre_fibre = 2
				If rotation = 0 Then
					fibre_y(1) = -e1
				Else
					fibre_y(1) = -pro.tw / 2
				End If
				fibre_y(2) = -fibre_y(1)
			Case METAL.e_SectionForm.L
				fibre_y(1) = e1
				Nbre_fibre = 1
				If vue_int_aile Then
					Nbre_fibre = Nbre_fibre + 1
					fibre_y(Nbre_fibre) = e1 - pro.tf
				End If
				Nbre_fibre = Nbre_fibre + 1
				fibre_y(Nbre_fibre) = -e1
				' At 180° the angle's lines are mirrored by negating every ordinate.
				If rotation = 180 Then
					For f1 = 1 To Nbre_fibre
						fibre_y(f1) = -fibre_y(f1)
					Next f1
				End If
			Case METAL.e_SectionForm.I, METAL.e_SectionForm.K, METAL.e_SectionForm.O
traite_prof:
				If rotation = 0 Or pro.typ = METAL.e_SectionForm.O Then
					fibre_y(1) = e1
					Nbre_fibre = 1
					If vue_int_aile And pro.tf > 0 And pro.tf < e1 Then
						Nbre_fibre = Nbre_fibre + 1
						fibre_y(Nbre_fibre) = e1 - pro.tf
						Nbre_fibre = Nbre_fibre + 1
						fibre_y(Nbre_fibre) = -e1 + pro.tf
					End If
					Nbre_fibre = Nbre_fibre + 1
					fibre_y(Nbre_fibre) = -e1
				Else
					Select Case pro.typ
						Case METAL.e_SectionForm.I
							fibre_y(1) = e2
							Nbre_fibre = 1
							If vue_int_aile And pro.tf > 0 And pro.tf < e2 Then
								Nbre_fibre = Nbre_fibre + 1
								fibre_y(Nbre_fibre) = -pro.tw / 2
								Nbre_fibre = Nbre_fibre + 1
								fibre_y(Nbre_fibre) = -fibre_y(Nbre_fibre - 1)
							End If
							Nbre_fibre = Nbre_fibre + 1
							fibre_y(Nbre_fibre) = -e2
						Case METAL.e_SectionForm.K
							fibre_y(1) = e2
							Nbre_fibre = 1
							If vue_int_aile And pro.tw > 0 And pro.tw < e2 Then
								Nbre_fibre = Nbre_fibre + 1
								fibre_y(Nbre_fibre) = e2 - pro.tw
								Nbre_fibre = Nbre_fibre + 1
								fibre_y(Nbre_fibre) = -e2 + pro.tw
							End If
							Nbre_fibre = Nbre_fibre + 1
							fibre_y(Nbre_fibre) = -e2
					End Select
				End If
		End Select
	End Sub

	Public Sub ML_LimStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
		' limite de la chaine
		LimStr(Xmin, Xmax, Ymin, Ymax)
	End Sub

	''' <summary>
	''' Drops one trailing "%", then picks the note or error-list painter by upper-cased name. The
	''' note font is set even when no name matches and nothing is drawn.
	''' </summary>
	Public Sub Tpl_BlkPrg(ByVal nomblk As String, ByRef qtyp As e_Periph_graph)
		'trace les notes à l'écran
		If StrRight(nomblk, "%", False) Then nomblk = StrDelRight(nomblk, 1)
		FNT_set(fntNOTA)

		Select Case UCase(nomblk)
			Case "BL02_NOTAS" : BL02_Graph_Notas()
			Case "BL07_NOTAS" : BL07_Graph_Notas()
			Case "BL11_NOTAS" : BL11_Graph_Notas()
			Case "BL12_NOTAS" : BL12_Graph_Notas()
			Case "BL13_NOTAS" : BL13_Graph_Notas()
			Case "BL14_NOTAS" : BL14_Graph_Notas()
			Case "BL14_LST.ERR" : BL14_Graph_LstErr()
			Case "BL13_LST.ERR" : BL13_Graph_LstErr()
			Case "BL12_LST.ERR" : BL12_Graph_LstErr()
			Case "BL11_LST.ERR" : BL11_Graph_LstErr()
			Case "BL10_LST.ERR" : BL10_Graph_LstErr()
			Case "BL09_LST.ERR" : BL09_Graph_LstErr()
			Case "BL08_LST.ERR" : BL08_Graph_LstErr()
			Case "BL07_LST.ERR" : BL07_Graph_LstErr()
			Case "BL06_LST.ERR" : BL06_Graph_LstErr()
			Case "BL04_LST.ERR" : BL04_Graph_LstErr()
			Case "BL03_LST.ERR" : BL03_Graph_LstErr(At3_don)
			Case "BL02_LST.ERR" : BL02_Graph_LstErr()
		End Select

	End Sub

	''' <summary>
	''' The Windows-font path with its bar and ruin colours runs only when a font name is set,
	''' Windows fonts are enabled and Qdessin(9) is 1. Otherwise the default block text routine is
	''' used.
	''' </summary>
	Public Sub BL_G_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef ix() As Short)
		'dessin des notes des blocs en varconst 
		If Len(Trim(Nota_Font.Name)) > 0 And UseWinFont And Qdessin(9) = 1 Then
			Main_Graph_Font(Nota_Font)
			g_bloc_textes_font(nlin, Lin, True, ix, BarTrait.DrawColor, TraitRuin.DrawColor)
		Else
			g_bloc_textes(nlin, Lin, 1, False)
		End If
	End Sub

	''' <summary>
	''' Reads one option line whose keyword is xac(2) and whose values come from xai, xas and xad.
	''' Any keyword not listed falls through to the common option loader for tube joints.
	''' </summary>
	Private Sub BL5()
		test_xac2()
		Select Case xac(2)
			Case "ENV" : BL5_Aff_NuMax = xai(3)
			Case "AFF1"
				BL5_affsec_diag = xai(3)
				BL5_affsec_memb = xai(4)
				'affichage du Taux de travail sur les semelle (FD)
				BL5_Aff_TxTrv = xai(5)
				BL5_Aff_ElevPlat = xai(6)
			Case "AFF2"
				BL5_D_SecDiag = xai(3) : BL5_D_SecMemb = xai(4) : BL5_D_ElevPla = xai(5)
			Case "AFF_NOMSEC"
				BL5_AffMemb_NomSec = xai(3)
				BL5_AffDiag_NomSec = xai(4)
			Case "COTA"
				BL5_Cot_Dist = xas(3)
				' This writes OptAffAtt(5) directly rather than the current ATT_typ entry.
				OptAffAtt(5).Cota_Csize = xas(4)
				BL5_COT_BOU = xai(5)
				BL5_COT_PLA = xai(6)
			Case Else
				OPTGRA_Load_Cmn(e_JType.Tube)
		End Select
	End Sub
	''' <summary>
	''' Uses the same keyword dispatch as BL5, but unlisted keywords go to the common loader for the
	''' enc joint type.
	''' </summary>
	Private Sub bl1()
		test_xac2()
		Select Case xac(2)
			Case "VUES"
				BL1_elev = xai(3)
			Case "ELEV_ACRO"
				BL1_Acro_AffDeb = xai(3)
				BL1_Acro_AffLng = xai(4)
			Case "ELEV_RENF"
				BL1_Aff_DebRenf = xai(3)
				' The minimum reinforcement length is read from the decimal field and stored as
				' Single.
				BL1_Aff_DebRenf_LongMini = CSng(xad(4))
			Case "ELEV_DIV"
				BL1_AffNiv = xai(3)
				BL1_AffPente = xai(4)
				BL1_AffNzz = xai(5)
			Case "RAID"
				FormRaidExt = xai(3)
			Case Else
				OPTGRA_Load_Cmn(e_JType.enc)
		End Select
	End Sub
End Module
