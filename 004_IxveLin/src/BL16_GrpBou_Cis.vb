''' <summary>
''' Defines a bolt group loaded in shear and gives it defaults, file load and save, calculation,
''' drawing and an RTF report, all working on the shared module variable tool16. BL16_calcul
''' rebuilds tool16.PlatD from up to three rectangular groups plus optional mirror copies, then
''' calcul_GrpBou_Cis fills tool16.GrpBou_Cis_Result with one shear pair per bolt. BL16_graph and
''' BL16_Ed only read those results; BL16_graph runs BL16_calcul itself, but BL16_Ed reports
''' whatever the last calculation left. OA is assigned only by ini_OA, which BL16_graph calls, so
''' BL16_limstr and the dimension routines use the display options of the most recent BL16_graph
''' call.
''' </summary>
Module BL16_GrpBou_Cis
	''' <summary>
	''' Index of this tool's entry in CMN_PTQ_ATT.OptAffAtt, used for the AutoLoad, Aff_NbErr and
	''' margin options.
	''' </summary>
	Private Const attTYP As Short = 16
	''' <summary>
	''' Configuration section name under which every default in BL16_Data_Def is read.
	''' </summary>
	Const nprg As String = "ML_ATT16"
	''' <summary>
	''' Copy of this tool's display options; it stays at its default until ini_OA runs.
	''' </summary>
	Private OA As CMN_PTQ_ATT.t_OptAffAtt
	''' <summary>
	''' The New(0) call sizes GRP, lsterr, PlatD and the result arrays; a Structure declared without
	''' it would leave those arrays unsized.
	''' </summary>
	Public tool16 As t_tool16 = New t_tool16(0)

	''' <summary>
	''' Fills tool16 from configuration with fallback defaults: one group of 4 by 2 bolts spaced
	''' 0.12 and 0.1, diameter 0.02. Groups are read only up to NbGrp, so GRP entries above it keep
	''' their earlier values.
	''' </summary>
	Public Sub BL16_Data_Def()
		Dim Pre As String
		With tool16
			.dia = GcfgSng(nprg, "BOU.DIA", 0.02)
			.NbGrp = GCfgInt(nprg, "BOU.NBGRP", 1)
			.symX = GCfgInt(nprg, "SYMX", 0)
			.symZ = GCfgInt(nprg, "SYMZ", 0)

			.effTX = GcfgSng(nprg, "EFF.TX", 0)
			.effTZ = GcfgSng(nprg, "EFF.TZ", 0)
			.effMY = GcfgSng(nprg, "EFF.MY", 0)

			For i As Short = 1 To tool16.NbGrp
				Pre = "GRP" & i & "."
				.GRP(i).X = GcfgSng(nprg, Pre & "X", 0)
				.GRP(i).Z = GcfgSng(nprg, Pre & "Z", 0)
				.GRP(i).sensx = GCfgInt(nprg, Pre & "SENS.X", 0)
				.GRP(i).SensZ = GCfgInt(nprg, Pre & "SENS.Z", 0)
				.GRP(i).BOUdx = GcfgSng(nprg, Pre & "DX", 0)
				.GRP(i).BOUnx = GCfgInt(nprg, Pre & "NX", 4)
				.GRP(i).BOUex = GcfgSng(nprg, Pre & "EX", 0.12)
				.GRP(i).BOUdz = GcfgSng(nprg, Pre & "DZ", 0)
				.GRP(i).BOUnz = GCfgInt(nprg, Pre & "NZ", 2)
				.GRP(i).BOUez = GcfgSng(nprg, Pre & "EZ", 0.1)
			Next
		End With
	End Sub

	''' <summary>
	''' Reads a data file of "KEY value" lines and "GRP n KEY value" lines into tool16. The first
	''' two lines are skipped unread, and unknown keys are ignored, so a key missing from the file
	''' leaves the earlier value in place.
	''' </summary>
	Public Sub BL16_Load(ByRef f As String)
		Dim S As String
		Dim unite As String = ""
		Dim Kdisc As String = ""
		Dim Krep As String = ""

		' The job type is set before the file is opened, so it changes even when reading fails.
		ATT_typ = e_JType.Tool_GrpBou_Cis
		Dim fn As Short = FreeFile()
		FileOpen(fn, f, OpenMode.Input)
		Try

		S = LineInput(fn)
		S = LineInput(fn)

		' LectDecode splits each line into the shared xac, xas and xai arrays, which hold the same
		' fields as text, Single and Short.
		Do While Not EOF(fn)
			LectDecode(fn, True, False)
			With tool16
				Dim Cmd As String
				' A line whose first field starts with an apostrophe is a comment and jumps
				' straight to the next iteration.
				If StrLeft(xac(1), "'") Then GoTo M_suivant
				Cmd = UCase(xac(1))
				If Cmd = "BOU.DIA" Then
					.dia = xas(2)
				ElseIf Cmd = "BOU.NBGRP" Then
					.NbGrp = xai(2)
				ElseIf Cmd = "EFF.TX" Then
					.effTX = xas(2)
				ElseIf Cmd = "EFF.TZ" Then
					.effTZ = xas(2)
				ElseIf Cmd = "EFF.MY" Then
					.effMY = xas(2)
				ElseIf Cmd = "SYMX" Then
					' Any nonzero integer turns symmetry on, which matches the -1 that BL16_Save
					' writes for True.
					.symX = (xai(2) <> 0)
				ElseIf Cmd = "SYMZ" Then
					.symZ = (xai(2) <> 0)
				ElseIf Cmd = "GRP" Then

					Dim nb As Short = xai(2)
					' Group numbers 1 to 3 are read, and group lines with any other number are
					' ignored.
					If 0 < nb And nb <= 3 Then
						Select Case UCase(xac(3))
							Case "X" : tool16.GRP(nb).X = xas(4)
							Case "Z" : tool16.GRP(nb).Z = xas(4)
							Case "SENS.X" : tool16.GRP(nb).sensx = xai(4)
							Case "SENS.Z" : tool16.GRP(nb).SensZ = xai(4)
							Case "DX" : tool16.GRP(nb).BOUdx = xas(4)
							Case "NX" : tool16.GRP(nb).BOUnx = xai(4)
							Case "EX" : tool16.GRP(nb).BOUex = xas(4)
							Case "DZ" : tool16.GRP(nb).BOUdz = xas(4)
							Case "NZ" : tool16.GRP(nb).BOUnz = xai(4)
							Case "EZ" : tool16.GRP(nb).BOUez = xas(4)
						End Select
					End If
				End If
			End With
M_suivant:
		Loop
		Finally
			FileClose(fn)
		End Try

		' Only a file ending in ".BLF16" is recorded as the current data file, added to the recent
		' list and used for the display-option auto-load; any other name stops here after its
		' values have been read.
		If Not StrRight(f, ".BLF16") Then Exit Sub

		fic = f									'le fichier de données existe 
		DecompNomFic(f, unite, Krep, ficref, Kdisc)			' extraction des differents elements

		If MnuDer_FicBLF Then
			saveder(f) 				'stocke en standard le nom du dernier fichier 
			maincaption(f)
			' The directory is kept as the default disc unless the file is on A: or B: or lies
			' under dSTANDARD.
			If (unite <> "A:") And (unite <> "B:") Then
				If Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
					disc = unite & Krep
					savDisc("") 				' stocke en standard le nom du disque par def
				End If
			End If
		End If

		If CMN_PTQ_ATT.OptAffAtt(attTYP).AutoLoad Then
			Dim nfic As String
			' Swaps the extension for the display-option file of the same name, for example
			' "PLAQ.BLF16" becomes "PLAQ.BLG16": five characters are dropped and the dot is kept.
			nfic = StrDelRight(f, 5) + "BLG16"
			If FichierExiste(nfic) Then
				BL16_OPTGRA_Load(nfic)
			End If
		End If
	End Sub

	''' <summary>
	''' Reads a display-option file one line at a time, passing DIV and PEN lines to their own
	''' readers and every other keyword to the common option loader for this tool type.
	''' </summary>
	Public Sub BL16_OPTGRA_Load(ByVal f As String)
		' A bare name with no drive or backslash is looked for in dSTANDARD first; otherwise the
		' program directory is used, whether or not the file exists there.
		If Not FichierExiste(f) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
			If FichierExiste(dSTANDARD & f) Then
				f = dSTANDARD & f												' fichier pas dans repertoire 
			Else
				f = dprg & f														' fichier dans repertoire des programmes 
			End If
		End If

		Dim DoCmd As Boolean = False

		If Not FichierExiste(f) Then
			affmsg(-19, f)														'ERR  Le fichier |1 n'existe pas
			Exit Sub
		End If

		Dim fn As Short = FreeFile()
		FileOpen(fn, f, OpenMode.Input)																				' ouverture du fichier

		Dim S As String
		Do While Not EOF(fn)
			S = LineInput(fn)
			' Commas become dots so that decimal values written with a comma decode the same way.
			remplace(S, ",", ".")
			S = Trim(S)
			If StrLeft(S, "'") Or S = "" Then GoTo suivant									' ligne commentaire OU ligne vide

			DecompLineInput(S)
			' A keyword ending in "*" is accepted: the star is removed from the keyword, and any
			' star in the second field becomes a space.
			If StrRight(xac(1), "*") Then													' presence marqueur obsolete 2.00
				remplace(xac(2), "*", " ")											' sans influence sur decodage
				xac(1) = Left(xac(1), Len(xac(1)) - 1)									' suppression marqueur
			End If
			xac(1) = UCase(xac(1))

			Const att As Short = attTYP
			Select Case xac(1)
				Case "DIV" : OPTGRA_Load_LineDiv(DoCmd)
				Case "PEN" : OPTGRA_Load_LinePen()
				Case Else : OPTGRA_Load_Cmn(e_JType.Tool_GrpBou_Cis)
			End Select
suivant:
		Loop

		OptAff_FileName = f
		If MnuDer_FicAFF Then saveder(f) 				'stocke en standard le nom du dernier fichier 
		' DoCmd is set only through OPTGRA_Load_LineDiv; when it is set, the view is redrawn and
		' the zoom is reset after the whole file has been read.
		If DoCmd Then redess() : ZoomInit(False)


		FileClose(fn)
	End Sub

	''' <summary>
	''' Writes tool16 in the same keys and order that BL16_Load reads. ATT_Save_Deb opens fn and
	''' reports whether the extra plate data should also be saved.
	''' </summary>
	Public Sub BL16_Save(ByRef f As String)
		Dim S As String
		Dim Save_plqD As Boolean
		Dim bAnnul As Boolean
		Dim fn As Short

		ATT_Save_Deb(f, e_JType.Tool_GrpBou_Cis, Save_plqD, fn, bAnnul, True)
		With tool16
			PrintLine(fn, "BOU.DIA   " & ChgComma(.dia))
			PrintLine(fn, "BOU.NBGRP " & .NbGrp)

			PrintLine(fn, "EFF.TX    " & ChgComma(.effTX))
			PrintLine(fn, "EFF.TZ    " & ChgComma(.effTZ))
			PrintLine(fn, "EFF.MY    " & ChgComma(.effMY))

			' CShort(True) gives -1, which BL16_Load reads back as True because any nonzero value
			' counts.
			PrintLine(fn, "SYMX      " & CShort(.symX))
			PrintLine(fn, "SYMZ      " & CShort(.symZ))

			' Only the first NbGrp groups are written, so groups above NbGrp are lost on the next
			' load.
			For i As Short = 1 To tool16.NbGrp
				S = "GRP " & i & " "
				With tool16.GRP(i)
					PrintLine(fn, S & "X  " & .X)
					PrintLine(fn, S & "Z  " & .Z)
					PrintLine(fn, S & "SENS.X " & .sensx)
					PrintLine(fn, S & "SENS.Z " & .SensZ)
					PrintLine(fn, S & "DX     " & .BOUdx)
					PrintLine(fn, S & "NX     " & .BOUnx)
					PrintLine(fn, S & "EX     " & .BOUex)
					PrintLine(fn, S & "DZ     " & .BOUdz)
					PrintLine(fn, S & "NZ     " & .BOUnz)
					PrintLine(fn, S & "EZ     " & .BOUez)
				End With
			Next

			FileClose(fn)
			affmsg(-17, f)															 ' Fichier sauvegardé
		End With


		If Save_plqD Then																' sauvegarde eventuelle avec donnees complementaires
			OnSaveBLF(f)
		End If
	End Sub

	''' <summary>
	''' Returns the drawing box of the bolt centres plus OA's four margins. The minima and maxima
	''' start at 0, so the box always contains the origin: bolts between x = 0.1 and 0.3 give Xmin =
	''' 0 minus the left margin.
	''' </summary>
	Public Sub BL16_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
		Dim maxX, minX, maxY, minY As Single
		With tool16.PlatD
			For i As Short = 1 To .Nb
				minX = mini(minX, .bX(i))
				maxX = maxi(maxX, .bX(i))
				minY = mini(minY, .bZ(i))
				maxY = maxi(maxY, .bZ(i))
			Next
		End With

		Xmax = maxX
		Xmin = minX
		Ymax = maxY
		Ymin = minY

		Xmax = Xmax + OA.MargeD
		Xmin = Xmin - OA.MargeG
		Ymax = Ymax + OA.MargeS
		Ymin = Ymin - OA.MargeI
	End Sub

	Private Sub BL16_AjErr(ByRef lieu As String, ByVal msgerr As String)
		Call BL_AjErr(lieu, msgerr, tool16.nberr, tool16.lsterr)
	End Sub


	''' <summary>
	''' Draws the error messages collected by BL16_AjErr, limited by the Aff_NbErr option.
	''' </summary>
	Public Sub BL16_Graph_LstErr()
		BL_Graph_LstErr(tool16.nberr, tool16.lsterr, CMN_PTQ_ATT.OptAffAtt(attTYP).Aff_NbErr)
	End Sub

	Private Sub ini_OA()
		OA = CMN_PTQ_ATT.OptAffAtt(attTYP)
		BL_ini_OA(e_JType.Tool_GrpBou_Cis)
	End Sub

	''' <summary>
	''' Recalculates the bolt group and draws it: bolt circles, optional axes, scaled shear arrows
	''' with their values, then the dimension lines the options ask for. The graphic is drawn on the
	''' device or file chosen by qtyp and qfic.
	''' </summary>
	Public Sub BL16_graph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")
		Dim Xg_Max, Xg_Min, Ybou_min, Ybou_Max As Single
		Dim Cota As New GRAPH.t_NewCotation(0)
		Dim Rayon, Marge As Single
		Dim i As Short
		Dim uLine As Math2d.t_line2d
		Dim NbBou As Short
		Dim Pcota_max As Short
		Dim PbouEFP(100) As Math2d.point2D
		Dim TxMax As Single
		Dim zmax, zmin, EFPxmax, EFPxmin As Single
		Dim Tab(100) As Single
		Dim Efp_x, Efp_y As Single
		Dim xbou, ybou As Single
		Dim xv, yv As Single
		Dim ycot, xcot As Single

		' Spacing used for the dimension lines; xv and yv are never assigned here, so they add
		' nothing to the coordinates.
		Marge = 0.05
		ini_OA()

		BL16_calcul()
		Ybou_min = Mat_mini(tool16.PlatD.bZ, 1, tool16.PlatD.Nb)
		Ybou_Max = Mat_maxi(tool16.PlatD.bZ, 1, tool16.PlatD.Nb)
		Xg_Min = Mat_mini(tool16.PlatD.bX, 1, tool16.PlatD.Nb)
		Xg_Max = Mat_maxi(tool16.PlatD.bX, 1, tool16.PlatD.Nb)

		NbBou = tool16.PlatD.Nb
		With tool16
			' The extremes of both components over all bolts give the largest absolute component
			' used to scale the arrows.
			EFPxmin = Math2d.Mini_Lst(NbBou, .GrpBou_Cis_Result.Btx)
			zmin = Math2d.Mini_Lst(NbBou, .GrpBou_Cis_Result.Btz)
			EFPxmax = Math2d.Maxi_Lst(NbBou, .GrpBou_Cis_Result.Btx)
			zmax = Math2d.Maxi_Lst(NbBou, .GrpBou_Cis_Result.Btz)

			TxMax = Math2d.maxis(-EFPxmin, -zmin, EFPxmax, zmax)		' cisaillement maximal
		End With

		' TxMax becomes a scale that draws the largest component 0.05 long; for example, a largest
		' component of 20 gives 0.0025. With no shear at all, the scale is 0 and no arrows are
		' drawn.
		If TxMax > 0 Then TxMax = 0.05 / TxMax Else TxMax = 0

		' ***********************************************************************************************************
		' *********         Graphique general
		' ***********************************************************************************************************

		G_Gzon = False
		Call GRAPH.Ginit(qtyp, qfic)
		If qtyp = GRAPH.e_Periph_graph.ecran Then Call Gclear()


		Call LicenseEDU_GraphicMSG()

		VuePers = False
		MiseEnPage_MargeDEF(e_JType.Tool_GrpBou_Cis)

		Gdegre()

		G_Gzon = False
		' The title block, template and error list are skipped for the file output device,
		' whatever the sign of qtyp.
		If Math.Abs(qtyp) <> GRAPH.e_Periph_graph.mfich Then
			Select Case template.Aff_Tpl(template.nutpl)
				Case 2 : template.TPL_draw(qtyp)
				Case 1 : BL_GRAPH.MLcartouche(qtyp)
				Case 0 : Call Aff_Titre_Graphique(qtyp)
			End Select

			If template.Aff_Tpl(template.nutpl) <> 2 Then
				Gpoint(0, 99)
				glorg(e_lorg.sup_gauche)
				Gtrait(TPLtxt)
				Gcsize(3, 0.6)
				If OA.Aff_NbErr > 0 And tool16.nberr > 0 Then
					BL16_Graph_LstErr()
				End If
			End If
		End If
		' Unless automatic zoom is switched off, the limits are recomputed from the drawing before
		' Gshow applies them.
		If Not NoZoomAuto Then
			BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
		End If
		Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)

		Rayon = tool16.dia / 2
		For i = 1 To tool16.PlatD.Nb
			Gcercle(tool16.PlatD.bX(i), tool16.PlatD.bZ(i), Rayon)
		Next

		' The axes always reach at least 0.05 on each side of the origin, even when all the bolts
		' lie on one side.
		If OA.Axe Then
			PEN_set(penAXE)
			gmove(mini(Xg_Min, -0.05), 0)
			gdraw(maxi(Xg_Max, 0.05), 0)
			gmove(0, mini(Ybou_min, -0.05))
			gdraw(0, maxi(Ybou_Max, 0.05))
			GDrawStyle(e_drawstyle.plein)
		End If

		If TxMax > 0 Then
			For i = 1 To NbBou
				xbou = tool16.PlatD.bX(i)
				ybou = tool16.PlatD.bZ(i)
				Efp_x = tool16.GrpBou_Cis_Result.Btx(i) * TxMax
				Efp_y = tool16.GrpBou_Cis_Result.Btz(i) * TxMax
				PEN_set(penEFP)

				DessinEffortPCT(xbou, ybou, Efp_x, Efp_y)

				Gtrait(TxtTrait)
				glorg(Lorg_Fleche_Fin(Efp_x, Efp_y))
				glabel(valEFP(GetRayon0(tool16.GrpBou_Cis_Result.Btx(i), tool16.GrpBou_Cis_Result.Btz(i))))
			Next i
		End If


		If Not OA.AffCota Then
			Exit Sub ' ======================>>
		End If


		' ***********************************************************************************************************
		' *********         Plaque - Boulon - Cotation Bloc
		' ***********************************************************************************************************
		If OA.VPLA_bou_CotH Then VPLA_bou_CotH(Pcota_max, PbouEFP, yv, xv, Marge, uLine, Tab, Ybou_Max, i, ycot, Cota)
		If OA.VPLA_bou_cotV Then VPLA_bou_cotV(Pcota_max, Tab, xcot, xv, Xg_Max, Marge, i, PbouEFP, yv, uLine, Cota)
		If OA.VPLA_pla_CotV Then VPLA_pla_CotV(Ybou_min, Ybou_Max, Xg_Min, Pcota_max, xcot, xv, PbouEFP, yv, uLine, Cota, Marge)
		If OA.VPLA_pla_CotH Then VPLA_pla_CotH(Xg_Min, Xg_Max, ycot, yv, Ybou_min, Marge, PbouEFP, xv, Pcota_max, uLine, Cota)

	End Sub

	''' <summary>
	''' Draws a horizontal dimension chain above the bolts through every distinct sorted bolt x plus
	''' the origin. The point array is shared with the other dimension routines and is overwritten
	''' by each one.
	''' </summary>
	Public Sub VPLA_bou_CotH(ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D,
	  ByRef yv As Single, ByRef xv As Single, ByRef decalageCota As Single, ByRef L_cota As Math2d.t_line2d, ByRef xy() As Single, ByRef Bz_max As Single, ByRef i As Short, ByRef ycot As Single,
	  ByRef Cota As GRAPH.t_NewCotation)

		nbPcota = tool16.PlatD.Nb
		Mat1S_Copy(nbPcota, tool16.PlatD.bX, xy)
		' Adding 0 makes the chain also measure from the x = 0 axis.
		nbPcota += 1
		xy(nbPcota) = 0
		TriSng(nbPcota, xy, True)

		' With no bolts, only the origin point is left, and a chain needs at least two points.
		If nbPcota < 2 Then Exit Sub ' ======================>>

		For i = 1 To nbPcota
			With Pcota(i)
				.x = xv + xy(i)
				.y = ycot
			End With
		Next i

		' The dimension line is placed at the highest bolt z plus the spacing.
		ycot = yv + Bz_max + decalageCota
		L_cota.Deb = xy2p(0, ycot)
		L_cota.fin = xy2p(1, ycot)
		Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
		Gcsize(4 * OA.Cota_Csize, 0.6)
		GRAPH.GNewCotation(Cota, decalageCota - 0.04, 0.01, -1, OA.LngCotaCourt, 4)
	End Sub

	''' <summary>
	''' Vertical counterpart of VPLA_bou_CotH: a chain through every sorted bolt z and 0, placed to
	''' the right of the largest bolt x.
	''' </summary>
	Public Sub VPLA_bou_cotV(ByRef nbPcota As Short, ByRef xy() As Single, ByRef xcot As Single, ByRef xv As Single, ByRef Bx_max As Single, ByRef decalageCota As Single,
	  ByRef i As Short, ByRef Pcota() As Math2d.point2D, ByRef yv As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As GRAPH.t_NewCotation)

		nbPcota = tool16.PlatD.Nb
		Mat1S_Copy(nbPcota, tool16.PlatD.bZ, xy)
		nbPcota += 1
		xy(nbPcota) = 0
		TriSng(nbPcota, xy, True)


		If nbPcota < 2 Then Exit Sub ' ======================>>

		xcot = xv + Bx_max + decalageCota
		For i = 1 To nbPcota
			With Pcota(i)
				.x = xcot
				.y = yv + xy(i)
			End With
		Next i

		L_cota.Deb = xy2p(xcot, 0)
		L_cota.fin = xy2p(xcot, 1)
		Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
		Gcsize(4 * OA.Cota_Csize, 0.6)
		GRAPH.GNewCotation(Cota, decalageCota - 0.04, 0, -1, OA.LngCotaCourt, 2)
	End Sub

	''' <summary>
	''' Draws one overall vertical dimension from the lowest to the highest bolt z, placed left of
	''' the smallest bolt x by the spacing.
	''' </summary>
	Public Sub VPLA_pla_CotV(ByRef Bz_min As Single, ByRef Bz_max As Single, ByRef Bx_min As Single, ByRef nbPcota As Short, ByRef xcot As Single,
	  ByRef xv As Single, ByRef Pcota() As Math2d.point2D, ByRef yv As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As GRAPH.t_NewCotation, ByRef decalageCota As Single)
		' When all bolts share one z, the extent is zero and nothing is drawn.
		If Bz_min = Bz_max Then Exit Sub ' ======================>>
		nbPcota = 2

		xcot = xv + Bx_min - decalageCota
		With Pcota(1)
			.x = xcot
			.y = yv + Bz_min
		End With
		With Pcota(2)
			.x = xcot
			.y = yv + Bz_max
		End With
		L_cota.Deb = xy2p(xcot, 0)
		L_cota.fin = xy2p(xcot, 1)
		Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
		Gcsize(4 * OA.Cota_Csize, 0.6)
		GRAPH.GNewCotation(Cota, decalageCota - 0.02, 0.01, -1, OA.LngCotaCourt, 8)
	End Sub

	''' <summary>
	''' Draws one overall horizontal dimension from the smallest to the largest bolt x, below the
	''' lowest bolt by the spacing. When all bolts share one x, nothing is drawn.
	''' </summary>
	Public Sub VPLA_pla_CotH(ByRef Bx_min As Single, ByRef Bx_max As Single, ByRef ycot As Single,
	  ByRef yv As Single, ByRef Bz_min As Single, ByRef decalageCota As Single, ByRef Pcota() As Math2d.point2D,
	  ByRef xv As Single, ByRef nbPcota As Short, ByRef L_cota As Math2d.t_line2d, ByRef Cota As GRAPH.t_NewCotation)
		If Bx_min = Bx_max Then Exit Sub ' ======================>>
		ycot = yv + Bz_min - decalageCota
		With Pcota(1)
			.x = xv + Bx_min
			.y = ycot
		End With
		nbPcota = 2
		With Pcota(2)
			.x = xv + Bx_max
			.y = ycot
		End With
		L_cota.Deb = xy2p(0, ycot)
		L_cota.fin = xy2p(1, ycot)
		Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
		Gcsize(4 * OA.Cota_Csize, 0.6)
		GRAPH.GNewCotation(Cota, 0.01, 0.01, -1, OA.LngCotaCourt, 6)
	End Sub


	''' <summary>
	''' Rebuilds PlatD from the groups and the symmetry flags, then computes the shears. It resets
	''' the error count, so only this run's errors remain.
	''' </summary>
	Public Sub BL16_calcul()
		' recherche du nombre, de la position des boulons
		Dim ib2 As Short
		Dim X As Single, Y As Single, Cdg_x As Single, Cdg_y As Single
		Dim NBGR As Short
		Dim BOUnx, BOUnz As Short
		Dim i, IndeX, ix, IndeZ, nMAXBOU As Short
		Dim sortie As Boolean

		sortie = False
		tool16.nberr = 0

		' A zero diameter is replaced in tool16 itself, so reports and drawings show 0.02
		' afterwards.
		If tool16.dia = 0 Then tool16.dia = 0.02
		' Capacity is the upper bound of the PlatD position array; once it is full, ajout records
		' an error and sets sortie, which stops every loop below.
		nMAXBOU = UBound(tool16.PlatD.bX)

		tool16.PlatD.Nb = 0
		For NBGR = 1 To tool16.NbGrp

			With tool16.GRP(NBGR)
				IndeX = 0
				' A count of 0 gives one bolt on that axis instead of none.
				BOUnx = .BOUnx : If BOUnx = 0 Then BOUnx = 1											' traitement des cas limites
				BOUnz = .BOUnz : If BOUnz = 0 Then BOUnz = 1
				' First bolt position from the reference point and the direction flag. With X =
				' 0.5, 4 bolts and spacing 0.12: a flag of 0 gives 0.32, 0.44, 0.56 and 0.68,
				' centred on X; a flag of 1 ends at X; a flag of -1 starts at X.
				Cdg_x = .X - ((BOUnx - 1) * .BOUex / 2 * (1 + .sensx))
				Cdg_y = .Z - ((BOUnz - 1) * .BOUez / 2 * (1 + .SensZ))
				X = Cdg_x																				' initalise cdg
				For ix = 1 To BOUnx
					Y = Cdg_y																				' initalise cdg
					For IndeZ = 1 To BOUnz
						' Bolts are added column by column in z, and the index counts inside each
						' group from 1.
						ajout(sortie, IndeX, ib2, X, Y, nMAXBOU, NBGR)	' gestion des copies
						If sortie Then Exit For
						Y = Y + .BOUez
					Next IndeZ
					If sortie Then Exit For
					X = X + .BOUex															' espacement selon X
				Next ix
			End With
			If sortie Then Exit For
		Next NBGR


		' For bounds are fixed when the loop starts, so only the bolts that already exist are
		' mirrored and the new copies are not mirrored again. Bolts on x = 0 mirror onto
		' themselves and are rejected as duplicates.
		If tool16.symX And Not sortie Then
			For i = tool16.PlatD.Nb To 1 Step -1
				X = -tool16.PlatD.bX(i)
				Y = tool16.PlatD.bZ(i)

				NBGR = tool16.PlatD.Bgrp(i)
				ajout_ndx(sortie, IndeX, ib2, NBGR, X, Y, nMAXBOU) ' gestion des copies
				If sortie Then Exit For
			Next i
		End If

		' Runs after the x mirror, so both the originals and their x copies are mirrored; this
		' gives up to four copies of each bolt.
		If tool16.symZ And Not sortie Then
			For i = tool16.PlatD.Nb To 1 Step -1
				X = tool16.PlatD.bX(i)
				Y = -tool16.PlatD.bZ(i)
				NBGR = tool16.PlatD.Bgrp(i)
				ajout_ndx(sortie, IndeX, ib2, NBGR, X, Y, nMAXBOU)	' gestion des copies
				If sortie Then Exit For
			Next i
		End If
		' Tx, Tz and My are the loads entered by the user, applied to the final set of bolts.
		calcul_GrpBou_Cis(tool16.PlatD, tool16.GrpBou_Cis_Result, tool16.effTX, tool16.effTZ, tool16.effMY)
	End Sub

	''' <summary>
	''' Adds a mirrored bolt with an index one above the highest index already used in its group.
	''' IndeX is passed by value, so the caller's counter is not changed.
	''' </summary>
	Public Sub ajout_ndx(ByRef sortie As Boolean, ByVal IndeX As Short, ByRef ib2 As Short, ByRef nugrp As Short, ByRef X As Single, ByRef Z As Single, ByRef nMAXBOU As Short)
		'/ On incremente IndeX pour ne pas avoir deux boulons au meme endroit!
		IndeX = 0
		For ib2 = 1 To tool16.PlatD.Nb
			If nugrp = tool16.PlatD.Bgrp(ib2) Then
				IndeX = maxi(IndeX, tool16.PlatD.Bndx(ib2))
			End If
		Next
		'/Enregistrement des couples (X,Y)
		ajout(sortie, IndeX, ib2, X, Z, nMAXBOU, nugrp) ' gestion des copies
	End Sub

	''' <summary>
	''' Appends a bolt unless one already has exactly the same coordinates. IndeX is incremented
	''' first, so a rejected duplicate still uses up an index number.
	''' </summary>
	Public Sub ajout(ByRef sortie As Boolean, ByRef IndeX As Short, ByRef ib2 As Short, ByRef X As Single, ByRef Z As Single, ByRef nMAXBOU As Short, ByRef nugrp As Short)
		' une copie du boulon?
		IndeX = IndeX + 1
		For ib2 = 1 To tool16.PlatD.Nb
			If X = tool16.PlatD.bX(ib2) And Z = tool16.PlatD.bZ(ib2) Then
				Exit Sub	'copie Du boulon
			End If
		Next

		' Positions, group and index are stored at the same slot, so the four PlatD arrays stay
		' parallel.
		If tool16.PlatD.Nb < nMAXBOU Then
			tool16.PlatD.Nb = tool16.PlatD.Nb + 1
			tool16.PlatD.bX(tool16.PlatD.Nb) = X
			tool16.PlatD.bZ(tool16.PlatD.Nb) = Z
			tool16.PlatD.Bgrp(tool16.PlatD.Nb) = nugrp
			tool16.PlatD.Bndx(tool16.PlatD.Nb) = IndeX
		Else
			' Error location and message are text codes passed to BL_AjErr; fin_nugrp receives the
			' exit flag that the callers test.
			BL16_AjErr("#-613#", "#-267#") ' nombre de boulons trop important
			BL15_PlaqBou_NyMxMz.fin_nugrp(sortie)
		End If
	End Sub

	' ------------------------------------------------------------------------------------------------------
	Public Structure t_GrpBou_Cis_Results
		''' <summary>
		''' Centroid of the bolt positions, in the same frame as PlatD.
		''' </summary>
		Public cdgX As Single
		Public cdgZ As Single

		''' <summary>
		''' Shear components per bolt, indexed from 1 in the same order as PlatD.
		''' </summary>
		<VBFixedArray(100)> _
		Public Btx() As Single
		<VBFixedArray(100)> _
		Public Btz() As Single

		''' <summary>
		''' Largest per-bolt value of GetRayon0 and the number of the bolt it belongs to; the number
		''' is 0 when no bolt has a positive value.
		''' </summary>
		Public tMAX As Single
		Public tMAX_nubou As Short
		''' <summary>
		''' Moment carried about the centroid.
		''' </summary>
		Public cdgMy As Single
		Public Sub New(ByVal dummy As Integer)
			ReDim Btx(100)
			ReDim Btz(100)
		End Sub
		''' <summary>
		''' Copies the scalars and rebuilds both arrays at the source's bounds, so the two
		''' structures share no arrays afterwards.
		''' </summary>
		Public Sub setFrom(ByVal val As t_GrpBou_Cis_Results)
			Me.cdgX = val.cdgX
			Me.cdgZ = val.cdgZ
			Me.tMAX = val.tMAX
			Me.tMAX_nubou = val.tMAX_nubou
			Me.cdgMy = val.cdgMy

			ReDim Me.Btx(UBound(val.Btx))
			ReDim Me.Btz(UBound(val.Btz))


			For i = 0 To UBound(val.Btx)
				Me.Btx(i) = val.Btx(i)
			Next
			For i = 0 To UBound(val.Btz)
				Me.Btz(i) = val.Btz(i)
			Next
		End Sub
	End Structure

	''' <summary>
	''' Elastic distribution: each bolt gets an equal share of Tx and Tz plus a moment share
	''' proportional to its distance from the centroid. An empty bolt list leaves r unchanged.
	''' </summary>
	Public Sub calcul_GrpBou_Cis(ByRef Datas As BL15_PlaqBou_NyMxMz.t_PiedPlat_Datas, ByRef r As t_GrpBou_Cis_Results, Optional ByVal fTx As Single = 0, Optional ByVal fTz As Single = 0, Optional ByVal fMy As Single = 0)
		If Datas.Nb = 0 Then Exit Sub
		Dim i As Short
		Dim cdgBrxcar, cdgBrx, cdgBrz As Single
		Dim coef As Single
		Dim CarX, CarZ As Single
		Dim Brxcar(Datas.Nb) As Single, BrX(Datas.Nb) As Single, Brz(Datas.Nb) As Single, hip(Datas.Nb) As Single
		Dim effX_unit, effZ_unit As Single

		' Equal share per bolt; for example, Tx = 100 on 4 bolts gives 25 each.
		effX_unit = fTx / Datas.Nb
		effZ_unit = fTz / Datas.Nb


		For i = 1 To Datas.Nb
			cdgBrx += Datas.bX(i)
			cdgBrz += Datas.bZ(i)
		Next

		r.cdgX = cdgBrx / Datas.Nb
		r.cdgZ = cdgBrz / Datas.Nb

		' Brxcar holds each bolt's squared distance from the centroid and hip holds the distance;
		' their sum is the polar term of the group.
		For i = 1 To Datas.Nb
			BrX(i) = Datas.bX(i) - r.cdgX
			Brz(i) = Datas.bZ(i) - r.cdgZ
			Brxcar(i) = car(BrX(i)) + car(Brz(i))
			hip(i) = Math.Sqrt(Brxcar(i))
			cdgBrxcar = cdgBrxcar + Brxcar(i)
		Next

		' Tz and Tx given at the origin are moved to the centroid; for example, Tz = 10 with cdgX
		' = 0.2 adds 2 to My.
		r.cdgMy = fMy + fTz * r.cdgX + fTx * r.cdgZ
		' When all bolts sit on the centroid the sum is zero, coef stays 0 and only the direct
		' shares remain.
		If cdgBrxcar > 0 Then coef = r.cdgMy / cdgBrxcar

		r.tMAX = 0
		r.tMAX_nubou = 0
		For i = 1 To Datas.Nb
			If hip(i) > 0 Then
				' hip cancels, so CarX ends up as coef times dx and CarZ as minus coef times dz,
				' perpendicular to the radius.
				CarX = coef * hip(i)
				CarX /= hip(i)
				CarZ = -CarX * Brz(i)
				CarX = CarX * BrX(i)
			Else
				CarZ = 0
				CarX = 0
			End If
			' Two bolts at x = 0 and 0.1 with My = 1: the centroid is 0.05, the sum of squares is
			' 0.005 and coef is 200, so Btz is -10 and +10, which gives back 10 × 0.05 × 2 = 1.
			r.Btx(i) = CarZ + effX_unit
			r.Btz(i) = CarX + effZ_unit
			t = GetRayon0(r.Btx(i), r.Btz(i))
			' The strict comparison keeps the first bolt when several reach the same maximum.
			If t > r.tMAX Then
				r.tMAX = t
				r.tMAX_nubou = i
			End If
		Next
	End Sub
	''' <summary>
	''' All input, generated geometry, results and errors of the tool, held in the single instance
	''' tool16.
	''' </summary>
	Public Structure t_tool16
		Public dia As Single
		' ----------------------------------------------------------------------------------------
		' effort applique
		' ----------------------------------------------------------------------------------------
		Public effTX As Single
		Public effTZ As Single
		Public effMY As Single
		' ----------------------------------------------------------------------------------------

		Public NbGrp As Short
		''' <summary>
		''' Used from 1 to 3; the loader accepts only those group numbers.
		''' </summary>
		<VBFixedArray(3)> _
		Public GRP() As t16_grp

		''' <summary>
		''' Mirror copies are made about x = 0 for symX and about z = 0 for symZ.
		''' </summary>
		Public symX, symZ As Boolean

		''' <summary>
		''' Generated bolts: Nb, positions bX and bZ, group Bgrp and index Bndx, filled by ajout.
		''' </summary>
		Public PlatD As BL15_PlaqBou_NyMxMz.t_PiedPlat_Datas
		Public GrpBou_Cis_Result As t_GrpBou_Cis_Results

		''' <summary>
		''' Number of messages stored in lsterr by BL16_AjErr.
		''' </summary>
		Public nberr As Short
		<VBFixedArray(20)> _
		Public lsterr() As String

		''' <summary>
		''' The argument is not used: it sizes the arrays, PlatD's included, to the bounds declared above.
		''' </summary>
		Public Sub New(ByVal dummy As Integer)
			ReDim GRP(3)
			ReDim lsterr(20)
			PlatD = New BL15_PlaqBou_NyMxMz.t_PiedPlat_Datas(0)
			GrpBou_Cis_Result = New t_GrpBou_Cis_Results(0)
		End Sub

		''' <summary>
		''' Copies every field, replacing the arrays with new arrays of the source's size.
		''' </summary>
		Public Sub setFrom(ByVal val As t_tool16)

			Me.dia = val.dia
			Me.effTX = val.effTX
			Me.effTZ = val.effTZ
			Me.effMY = val.effMY
			Me.NbGrp = val.NbGrp

			Me.symX = val.symX
			Me.symZ = val.symZ

			Me.PlatD.setFrom(val.PlatD)
			Me.GrpBou_Cis_Result.setFrom(val.GrpBou_Cis_Result)

			Me.nberr = val.nberr

			ReDim Me.lsterr(UBound(val.lsterr))
			ReDim Me.GRP(UBound(val.GRP))

			For i = 0 To UBound(val.lsterr)
				Me.lsterr(i) = val.lsterr(i)
			Next

			For i = 0 To UBound(val.GRP)
				Me.GRP(i) = val.GRP(i)
			Next
		End Sub

	End Structure

	' boulons 
	Public Structure t16_grp
		''' <summary>
		''' Reference point of the group; it is the centre of the bolts only when the direction flag
		''' is 0.
		''' </summary>
		Public X, Z As Single		' cdg boulons
		''' <summary>
		''' Direction flag used in BL16_calcul: 0 centres the row on X, 1 ends it at X and -1 starts
		''' it at X.
		''' </summary>
		Public sensx As Short
		Public BOUdx As Single		' valeur de la decallage 
		Public BOUnx As Short		' nombre de boulons selon x
		Public BOUex As Single		' entraxe des boulons

		''' <summary>
		''' Same rule along z, applied to Z.
		''' </summary>
		Public SensZ As Short
		Public BOUdz As Single		' valeur de la decallage 
		Public BOUnz As Short		' nombre de boulons selon z
		Public BOUez As Single		' entraxe des boulons
	End Structure


	''' <summary>
	''' Loads this tool's display options from configuration.
	''' </summary>
	Public Sub BL16_Load_Cfg()
		OptAffAtt_Gcfg(e_JType.Tool_GrpBou_Cis)
	End Sub

	''' <summary>
	''' Writes the report: input data, results at the centroid and at the most loaded bolt, then one
	''' table row per bolt. It uses whatever results are in tool16, so BL16_calcul must have run
	''' first.
	''' </summary>
	Public Sub BL16_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
		Dim colT, colTx, colTz, colNdx, colGrp As Short

		rtfPtitre(rtf, "#51#")
		rtfSTL(rtf)

		RTFTab_LineStart(rtf, "#-518#")
		RTFTab_Line(rtf, "#-613#")					 ' numero
		With tool16
			RTFTab_LineDIM(rtf, "- #-732# (\symbol f)", .dia)
			' Bolt section from the diameter; a diameter of 0.02 gives about 3.14e-4.
			Dim Sp As Single = Math.PI * .dia ^ 2 / 4

			RTFTab_Line(rtf, "- " & "#-473#", .PlatD.Nb)
			RTFTab_Line(rtf, "#-477# (x=0,z=0)")
			RTFTab_LineEFP(rtf, "- #-931# Tx", .effTX)
			RTFTab_LineEFP(rtf, "- #-931# Tz", .effTZ)
			RTFTab_LineMOM(rtf, "- #-932# My", .effMY)
			RTFtab_end(rtf)

			RTFTab_LineStart(rtf, "#-519#")
			RTFTab_LineDIM(rtf, "X cdg ", .GrpBou_Cis_Result.cdgX)
			RTFTab_LineDIM(rtf, "Z cdg ", .GrpBou_Cis_Result.cdgZ)
			RTFTab_LineMOM(rtf, "#-932# au cdg", .GrpBou_Cis_Result.cdgMy)

			RTFTab_LineEFP(rtf, "cisaillement maximum (V)", .GrpBou_Cis_Result.tMAX, "Boulon numéro " & .GrpBou_Cis_Result.tMAX_nubou)

			' The stress is the largest bolt shear divided by that section.
			RTFTab_LinePRS(rtf, "contrainte maximum", (.GrpBou_Cis_Result.tMAX / Sp), "= V / (\symbol p*\symbol f²/4)")

			RTFtab_end(rtf)
		End With
		RTFtab_Raz()

		RTFtab_inicol_num(1, "#-613#", 2)
		RTFtab_inicol_DIM(2, "X", 2)
		RTFtab_inicol_DIM(3, "Z", 2)
		' The group and index columns are set up only when there is more than one group.
		If tool16.NbGrp > 1 Then
			RTFtab_inicol_num(colGrp, "groupes", 1.2)
			RTFtab_inicol_num(colNdx, "index", 1.2)
		End If
		RTFtab_inicol_EFP(colTx, "Tx", 0)
		RTFtab_inicol_EFP(colTz, "Tz", 0)
		RTFtab_inicol_EFP(colT, "T", 0)

		RTFtab_Start(rtf, "#-519# - #-613#")

		With tool16
			For i As Short = 1 To .PlatD.Nb
				Dim R As Single

				RTFtab_init_Text()
				RTFtab_val(1, i)
				RTFtab_val(2, .PlatD.bX(i))
				RTFtab_val(3, .PlatD.bZ(i))
				RTFtab_val(colGrp, .PlatD.Bgrp(i))
				RTFtab_val(colNdx, .PlatD.Bndx(i))

				RTFtab_val(colTx, .GrpBou_Cis_Result.Btx(i))
				RTFtab_val(colTz, .GrpBou_Cis_Result.Btz(i))

				' The T column is the value GetRayon0 returns for the two components of that bolt.
				R = Math2d.GetRayon0(.GrpBou_Cis_Result.Btx(i), .GrpBou_Cis_Result.Btz(i))
				RTFtab_val(colT, R)

				RTFtab_WriteLine(rtf, False, False, False, 0, False)
			Next i
		End With
		RTFtab_end(rtf)
	End Sub
End Module
