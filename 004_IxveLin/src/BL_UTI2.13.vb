' Sets up the form's data for a type 07 attachment, where two bars meet at one node.
' Extrait_Att07_EncPOUPOU picks and loads a default file and reads the node's two bars. GetSec07
' derives each bar's section and haunch. The results fill the left (PouG) and right (PouD) parts
' of a07_BAR, and the angle between the bars chooses the mode. Lire_Att07_EncPOUPOU_gosub then
' stores forces for this attachment and for others in its group, in the shared ATT_info table, up
' to 40 entries.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.Compatibility
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Class BL_UTI2
	Inherits System.Windows.Forms.Form

	'****************************************************
	Sub Extrait_Att07_EncPOUPOU(ByRef nuatt As Short)
		'----------------------------------------------------------
		'Lecture des attaches de type 07 (Enc POUPOU)
		'----------------------------------------------------------
		Dim TypPou As BL07_Module_EncPouPou.e07_TypPou, TypPouD As BL07_Module_EncPouPou.e07_TypPou
		Dim sec As METAL.t_section, secd As METAL.t_section, JarH As Single, JarHd As Single, HAFIN As Single, HAFIND As Single
		Dim TypJar As BL07_Module_EncPouPou.e07_TypJarret
		Dim TypJard As BL07_Module_EncPouPou.e07_TypJarret, extr As Short, extrd As Short
		Dim ang As Single, bb As Short, bbd As Short, i As Short, ii As Short, j As Short
		Dim v As Short, Hame As Single, p1 As Math2d.point2D, p2 As Math2d.point2D, p3 As Math2d.point2D
		Dim effUTI(,) As Double, nunoe As Short, LngPouG As Single, LngPouD As Single, JType As COMMUN.e_JType
		Dim WsFicBou As String

		sec = New METAL.t_section : secd = New METAL.t_section
		' Holds up to 80 load cases by 6 columns; the gosub copies columns 1 to 3 for cases 1 to
		' nbcas.
		ReDim effUTI(80, 6)
		Init_données_prog(True, True)
		TitreStructure = StructureTitle
		WsFicBou = UTI2_A07_Fic_Autres
		' Switches to the UTI2_A07_Fic_Faitages file when the attachment node sits in column 3 of
		' a pnef row whose columns 2, 3 and 4 all differ; otherwise UTI2_A07_Fic_Autres is kept.
		For extr = 1 To nef
			If (pnef(extr, 2) <> pnef(extr, 3)) And (pnef(extr, 3) <> pnef(extr, 4)) Then
				If pnef(extr, 3) = PtqAtt(nuatt).nunoe Then
					WsFicBou = UTI2_A07_Fic_Faitages
					Exit For
				End If
			End If
		Next
		WsFicBou = dSTANDARD & WsFicBou & ".BLF07"
		' When the file is missing, BL07_Data_Def supplies the defaults instead.
		If FichierExiste(WsFicBou, False) Then BL07_Load(WsFicBou, False, True, False) Else BL07_Data_Def()
		ReadBlockCHA()
		LireFicBou(BL1_FicBou_Defaut, False)
		ATT_typ = e_JType.Enc_PouPou
		assUTI = "A" & CStr(nuatt)
		With PtqAtt(nuatt)
			JType = .JType : ATT_nugrp = .nugrp : ATT_nbbar = 2
			nunoe = .nunoe : Noe = nunoe
		End With
		With PtqAtt(nuatt)
			' p1, p2 and p3 are the first bar's far end, the node and the second bar's far end;
			' the bar angles below are measured p1 to p2 and p2 to p3.
			nunoe = .nunoe : p2 = xy2p(xzz(nunoe), yzz(nunoe))
			bb = .lstbar(1) : extr = Noe_AutreExtrem(bb, nunoe, 0) : p1 = Noe2p(extr)
			bbd = .lstbar(2) : extrd = Noe_AutreExtrem(bbd, nunoe, 0) : p3 = Noe2p(extrd)
			GetSec07(bb, extr, TypPou, sec, TypJar, JarH, HAFIN)
			GetSec07(bbd, extrd, TypPouD, secd, TypJard, JarHd, HAFIND)
			LngPouG = BAR_Length(bb) : LngPouD = BAR_Length(bbd)
			ang = R2D(Radian_2bar(.lstbar(1), .lstbar(2), 0))
		End With
		With a07_BAR
			With .PouG
				.sec = sec
				.TypPou = TypPou
				.JarretInf.typ = TypJar
				.Ha_fin = 0
				If TypJar = BL07_Module_EncPouPou.e07_TypJarret.JarretAuto Then
					.JarretInf.hdeb_ini = 0 : .JarretInf.hfin_ini = 0
					' Only one end of the automatic haunch gets JarH: the end value when nunoe
					' equals extr, otherwise the start value, and the other stays zero.
					If nunoe = extr Then
						.JarretInf.hfin_ini = JarH
					Else
						.JarretInf.hdeb_ini = JarH
					End If
					.JarretInf.lng = LngPouG
				ElseIf TypPou = BL07_Module_EncPouPou.e07_TypPou.e07_TypPou_Var Then
					' A variable bar longer than 0.5 is cut to 0.5, and its end height is
					' interpolated linearly from the web height Hame. For example, Hame 400, HAFIN
					' 800 and length 2 give 400 + 400 × 0.25 = 500.
					If LngPouG > 0.5 Then
						Hame = sec.pro.h - 2! * sec.pro.tf
						HAFIN = Hame + (HAFIN - Hame) * (0.5 / LngPouG) : LngPouG = 0.5!
					End If
					.Ha_fin = HAFIN : .lng_Ini = LngPouG
				End If
				.numat = bar(bb).numat : .nurev = bar(bb).nurev
				.SecPosY = -bar(bb).PosSecY : .SecDy = bar(bb).DySec
				i = jzz(bb, 1) : j = jzz(bb, 2)
				.ang = angle_degré(p2.x - p1.x, p2.y - p1.y)
				' PENTE is the slope in percent: an angle of about 5.71 degrees gives about 10.
				.PENTE = Math.Tan(D2R(.ang)) * 100
			End With
			With .PouD
				.sec = secd
				.TypPou = TypPouD
				.JarretInf.typ = TypJard
				.Ha_fin = 0
				.numat = bar(bbd).numat : .nurev = bar(bbd).nurev
				.SecPosY = -bar(bbd).PosSecY : .SecDy = bar(bbd).DySec
				If TypJard = BL07_Module_EncPouPou.e07_TypJarret.JarretAuto Then
					.JarretInf.hdeb_ini = 0 : .JarretInf.hfin_ini = 0
					If nunoe = extrd Then
						.JarretInf.hfin_ini = JarHd
					Else
						.JarretInf.hdeb_ini = JarHd
					End If
					.JarretInf.lng = LngPouD
				ElseIf TypPouD = BL07_Module_EncPouPou.e07_TypPou.e07_TypPou_Var Then
					' Same truncation and interpolation as for the left bar, using the right bar's
					' section.
					If LngPouD > 0.5 Then
						Hame = secd.pro.h - 2! * secd.pro.tf
						HAFIND = Hame + (HAFIND - Hame) * (0.5 / LngPouD) : LngPouD = 0.5!
					End If
					.lng_Ini = LngPouD : .Ha_fin = HAFIND
				End If
				i = jzz(bbd, 1) : j = jzz(bbd, 2)
				.ang = angle_degré(p3.x - p2.x, p3.y - p2.y)
				.PENTE = Math.Tan(D2R(.ang)) * 100
			End With
            ' Bars within 0.001 degree of a straight line give dirPLA 1 and ModePouG 1, or
            ' ModePouG 2 if the left bar is variable or the two profiles differ.
            If Math.Abs(ang - 180) < 0.001 Then
                If TypPou = BL07_Module_EncPouPou.e07_TypPou.e07_TypPou_Var Or Not Prf_Compare(sec.pro, secd.pro) Then
                    .ModePouG = 2
                Else
                    .ModePouG = 1
                End If
                .dirPLA = 1
            Else
                ' Angles that mirror each other give mode 0; any other pair gives mode 2.
                If .PouG.ang = -.PouD.ang Then
                    .ModePouG = 0
                    .dirPLA = 0
                Else
                    .ModePouG = 2
                    .dirPLA = 2
                End If
            End If
            .FinMode = BL07_Module_EncPouPou.e07_FinPouMode.FinPouMode_AngLng
		End With
		With a07_VAL
			.Sym_Pla = True : .Sym_Jar = True
		End With
		' i is a copy of nuatt because the gosub takes it ByRef.
		nbAtt = 0 : i = nuatt
		Lire_Att07_EncPOUPOU_gosub(v, nunoe, i, effUTI)
		' A saved DON_ATT block for this attachment, once found, is loaded over the defaults set
		' above.
		UTIRechbloc(ficlia, "DON_ATT", nuatt, ii, nlin, ncola, ncoln)
		If ii <> 0 Then BLUTI_Load07()
		NoZoomAuto = False
		If OptAffAtt(7).AutoLoad Then
			ii = 0 : UTIRechbloc(ficlia, "AFF_ATT", nuatt, ii, nlin, ncola, ncoln)
			If ii <> 0 Then BLUTI_Load07_Aff()
		End If
		' Other attachments of the same group and joint type are added to ATT_info after the main
		' one.
		If ATT_nugrp > 0 Then
			For i = 1 To NbPtqAtt
				With PtqAtt(i)
					If (.nugrp = ATT_nugrp) And (i <> nuatt) And (.JType = JType) Then Lire_Att07_EncPOUPOU_gosub(v, nunoe, i, effUTI)
				End With
			Next
		End If
		' v counts the attachments dropped because the table already held 40.
		If v > 0 Then MsgBox(msgout(28, CStr(v), "", "") & vbCr & msgout(-540, titre_prog, 40, ""))
		FileClose(27)
	End Sub
	'****************************************************
	Private Sub Lire_Att07_EncPOUPOU_gosub(ByRef NbItm_Ignoré As Short, ByRef nunoe As Short, ByRef i As Short, ByRef effUTI(,) As Double)
		'****************************************************
		Dim numbar As Short, extr As Short, cas As Short
		' Once 40 entries exist, further attachments are only counted in NbItm_Ignoré.
		If nbAtt = 40 Then NbItm_Ignoré += 1S : Exit Sub
		nbAtt += 1S
		' Being ByRef, this also changes the caller's nunoe to the node of the last attachment
		' read.
		nunoe = PtqAtt(i).nunoe
		With ATT_info(nbAtt)
			.att_num = i : .auto = PtqAtt(i).auto
			NOE_2_info(nbAtt, nunoe)
			For numbar = 1 To 2
				With .bar(numbar)
					.num = PtqAtt(i).lstbar(numbar)
					.ext = Noe2ExtBar(.num, nunoe) : .GRP = ngr(.num)
				End With
				' Forces are read only when bit 4 of rslt is set; otherwise all 80 cases are
				' zeroed.
				If (rslt And 4) > 0 Then
					LectEff(ficlia, .bar(numbar).num, .bar(numbar).ext, effUTI)
					For cas = 1 To nbcas
						.eff(numbar, cas, 1) = CSng(effUTI(cas, 1))
						.eff(numbar, cas, 2) = CSng(effUTI(cas, 2))
						.eff(numbar, cas, 3) = CSng(effUTI(cas, 3))
					Next
				Else
					For cas = 1 To 80
						.eff(numbar, cas, 1) = 0 : .eff(numbar, cas, 2) = 0 : .eff(numbar, cas, 3) = 0
					Next
				End If
			Next
		End With
	End Sub
	'**************************************************
	Private Sub GetSec07(ByRef bb As Short, ByRef Nx As Short, ByRef TypPou As BL07_Module_EncPouPou.e07_TypPou, ByRef sec As METAL.t_section, ByRef TypJar As BL07_Module_EncPouPou.e07_TypJarret, ByRef JarH As Single, ByRef hafin As Single)
		'**************************************************
		Dim b As Short, a As Short, H As Single, w As Single
        Dim gi As Short, i1 As Short, i2 As Short
        Dim Uti_OK As Boolean
		TypJar = BL07_Module_EncPouPou.e07_TypJarret.JarretAucun
        ' The vgeo block starts at offset 5 or 1 and holds h, tw, b and tf in order. i1 is the
        ' block at Nx and i2 is the block at the opposite end.
        If jzz(bb, 1) = Nx Then i1 = 5 Else i1 = 1 ' i1=Adresses dans vgeo
        If jzz(bb, 1) = Nx Then i2 = 1 Else i2 = 5 ' i2 = h extr opposée
		gi = bar(bb).igeo
		H = vgeo(gi, i1) : w = vgeo(gi, i2)
		If codGeo(bar(bb).igeo) = 2002 Then ' Geo variable
			For a = 1 To Nb
                If (a <> bb) And ngr(a) = ngr(bb) And ((jzz(a, 1) = Nx Or jzz(a, 2) = Nx)) And codGeo(bar(a).igeo) = 1002 Then
                    b = a : Exit For
                End If
            Next
            If b > 0 Then
                UTI_BL5_SEC(b, Uti_OK, 1)
                TypPou = BL07_Module_EncPouPou.e07_TypPou.e07_TypPou_Cst : TypJar = BL07_Module_EncPouPou.e07_TypJarret.JarretAuto
                sec = section_tmp : JarH = Math.Abs(w - H)
            Else
                TypPou = BL07_Module_EncPouPou.e07_TypPou.e07_TypPou_Var
                sec.nuprf = 0 : sec.pro.h = vgeo(gi, i1) : sec.pro.tw = vgeo(gi, i1 + 1)
                sec.pro.b = vgeo(gi, i1 + 2) : sec.pro.tf = vgeo(gi, i1 + 3)
                sec.pro.typ = e_SectionForm.I : hafin = vgeo(gi, i2)
            End If
		Else
			TypPou = BL07_Module_EncPouPou.e07_TypPou.e07_TypPou_Cst
			UTI_BL5_SEC(bb, Uti_OK, 1)
			' A non-I section, or Uti_OK set, shows a message and leaves sec unchanged with no
			' haunch.
			If section_tmp.pro.typ <> e_SectionForm.I Or Uti_OK Then affmsg(66, "", "", "", "") : Exit Sub
			sec = section_tmp
		End If
	End Sub
End Class
