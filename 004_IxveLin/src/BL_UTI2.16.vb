Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form
	
	Private Sub Lire_Att02_Pied_gosub(ByRef effUTI(,) As Double, ByRef encas2 As Boolean, ByRef NbItm_Ignoré As Short, ByRef i As Short)
		' At most 40 connections are kept. Extra ones are only counted in NbItm_Ignoré, and nbAtt
		' is left unchanged.
		If nbAtt = 40 Then
			NbItm_Ignoré = NbItm_Ignoré + 1
			Exit Sub
		End If
		Dim izz As Short
		Dim nupar As Short
		Dim nunoe As Short
		Dim iabs As Short
		nbAtt = nbAtt + 1
		
		nunoe = PtqAtt(i).nunoe
		With ATT_info(nbAtt)
			.att_num = i
			.auto = PtqAtt(i).auto
		End With
		
		NOE_2_info(nbAtt, nunoe)
		
		' Only the first bar of the connection is filled in.
		nupar = 1 'par defaut numeroter la premiere barre
		With ATT_info(nbAtt).bar(nupar)
			.num = PtqAtt(i).lstbar(nupar)
			.GRP = CMN_PTQ_ATT.ngr(ATT_info(nbAtt).bar(nupar).num)
		End With
		
		encas2 = False
		' Bit value 4 of rslt marks reactions present in the file. Without it, all 80 cases are
		' set to zero.
		If (rslt And 4) > 0 Then 'si efforts sont dans .16I
			
			UTI.UTILectRea(ficlia, ATT_info(nbAtt).noe_num, effUTI)
			For izz = 1 To 80
				With ATT_info(nbAtt)
					' Columns 1 and 2 of the reactions are swapped into slots 2 and 1, and column
					' 6 goes to slot 3. encas2 is tested after rounding, so 0.0004 becomes 0 and
					' does not set it.
					.eff(nupar, izz, 2) = effUTI(izz, 1)
					.eff(nupar, izz, 1) = effUTI(izz, 2)
					.eff(nupar, izz, 3) = effUTI(izz, 6)
					For iabs = 1 To 3
						.eff(nupar, izz, iabs) = System.Math.Round(.eff(nupar, izz, iabs), 3)
					Next iabs
					If .eff(nupar, izz, 3) <> 0 Then encas2 = True
				End With
			Next izz
		Else
			For izz = 1 To 80
				With ATT_info(nbAtt)
					.eff(nupar, izz, 2) = 0
					.eff(nupar, izz, 1) = 0
					.eff(nupar, izz, 3) = 0
				End With
			Next izz
		End If
	End Sub
	Sub NOE_2_info(ByRef nuatt As Short, ByRef nunoe As Short)
		With ATT_info(nuatt)
			.noe_num = nunoe
			.noe_X = xzz(nunoe)
			.noe_Y = yzz(nunoe)
			.noe_Z = Zportiq
			.noe_sup = Sup(nunoe)
			.noe_nom = Nodes(nunoe).nom
			.noe_titre = Noe_PosPortiq(nunoe)
		End With
	End Sub
	Private Sub Pic_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pic.DoubleClick
		Select Case S1_OBJtyp
			Case TypObjetUTI.ATP
				Extrait_Att(S1_OBJnum)
				Me.Close()
			' A double click on empty space runs the display command, and any other object type
			' does nothing.
			Case TypObjetUTI.NUL ' on ne trouve rien
				xcmd("OPT.AFF.UTI")
			Case Else
		End Select
	End Sub
	Private Sub Pic_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pic.MouseDown
		' MouseButtons.Left is &H100000, so this gives 1 for left, 2 for right and 4 for middle.
		Dim Button As Short = eventArgs.Button \ &H100000
		DerButtonMouse = Button
	End Sub
	Private Sub Pic_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pic.MouseMove
		Dim statut, nomMat As String
		Dim npc As Short
		Dim x!, y!
		x! = transformFromPixelsX(eventSender.BackgroundImage, eventArgs.X, False)
		y! = transformFromPixelsY(eventSender.BackgroundImage, eventArgs.Y, False)
		statut = ""
		FindNearlyMember(x!, y!)
		npc = S1_OBJnum
		Select Case S1_OBJtyp
			Case TypObjetUTI.ATP
				statut = "Attache " & CStr(npc)
				With CMN_PTQ_ATT.PtqAtt(npc)
					If 0 < .nugrp Then
						statut = statut & " groupe " & CStr(.nugrp) & " (nombre " & CStr(CompteAttGrp(.JType, .nugrp)) & ")"
					End If
				End With
				statut = statut & " type " & CMN_PTQ_ATT.JType2Name(CMN_PTQ_ATT.PtqAtt(npc).JType)
				
			Case TypObjetUTI.BAR
				With bar(npc)
					nomMat = NomMateriau(.numat)
					If nomMat <> "ACIER" And nomMat <> "E24" Then statut = statut & " " & nomMat
				End With
				statut = "barre " & CStr(npc) & " groupe " & CStr(CMN_PTQ_ATT.ngr(npc)) & " " & NomGroupe(npc) & " " & statut & " noeuds=" & CStr(CMN_PTQ_ATT.jzz(npc, 1)) & "," & CStr(CMN_PTQ_ATT.jzz(npc, 2))
				
			Case TypObjetUTI.NUL
				statut = "X=" & valDIS(x!, False) & Unit_DIS() & " Y=" & valDIS(y!, False) & Unit_DIS()
			Case TypObjetUTI.NOE
				statut = "Noeud " & CStr(npc) & " X=" & valDIS(CMN_PTQ_ATT.xzz(npc), False) & Unit_DIS() & " Y=" & valDIS(CMN_PTQ_ATT.yzz(npc), False) & Unit_DIS()
		End Select
		_StatusBar_Panel1.Text = statut
	End Sub
	Public Function CompteAttGrp(ByVal JType As Short, ByVal nugrp As Short) As Short
		Dim i As Short
		For i = 1 To CMN_PTQ_ATT.NbPtqAtt
			With CMN_PTQ_ATT.PtqAtt(i)
				' The count is 0 when no connection has this group and type.
				If (.nugrp = nugrp And .JType = JType) Then CompteAttGrp = CompteAttGrp + 1
			End With
		Next i
	End Function
	
	Function NomGroupe(ByRef nubar As Short) As String
		Dim nunef As Short
		Dim ngr As Short
		
		NomGroupe = ""
		nunef = nugrp_nunef(CMN_PTQ_ATT.ngr(nubar))
		
		If nunef = 0 Then Exit Function
		NomGroupe = ""
		ngr = CMN_PTQ_ATT.ngr(nubar)
		' The post range is checked before the group numbers held in pnef, so a group inside that
		' range is always named "Poteau". The result is "" when nunef is 0 or nothing matches.
		If ngr >= 101 AndAlso ngr <= (101 + BOLERO1.nef) Then
			NomGroupe = "Poteau"
		ElseIf ngr = 200 + nunef OrElse ngr = 300 + nunef Then
			If CMN_PTQ_ATT.pnef(nunef, 6) > 0 Then
				NomGroupe = "Memb_Sup"
			Else
				NomGroupe = "Arba"
			End If
		ElseIf ngr = CMN_PTQ_ATT.pnef(nunef, 6) Then
			NomGroupe = "Memb_Inf"
		ElseIf ngr = CMN_PTQ_ATT.pnef(nunef, 7) Then
			NomGroupe = "Montant"
		ElseIf ngr = CMN_PTQ_ATT.pnef(nunef, 8) Then
			NomGroupe = "Diagonale"
		ElseIf ngr >= 500 AndAlso ngr <= 599 Then
			NomGroupe = "Plancher"
		ElseIf ngr >= 600 AndAlso ngr <= 699 Then
			NomGroupe = "Potelet"
		End If
	End Function
	
	'UPGRADE_NOTE: Le type Integer de nbcas a été mis à niveau vers Short.
	Private Sub readblockCHA()
		Dim i As Short
		UTIRechbloc(ficlia, "CHA", 0, 0, nlin, ncola, ncoln)
		
		nbcas = 0
		For i = 1 To nlin
			UTILectLig(27)
			If i > 80 Then
				MsgBox("Le nombre maximum de chargements géré par MELODY Attaches est " & 80 & cr & "Or votre fichier en contient " & nlin)
				FileClose(27)
				Exit Sub
			End If
			nbcas = maxi(nbcas, i)
			nat(i) = natUTI2MEL(xai(1))
			ncas(i) = xac(1)
			tcas(i) = xac(2)
		Next i
		
		FileClose(27)
	End Sub
	
	Private Sub RechBarTra(ByRef nu As Short, ByRef bcour As Short, ByRef brenf As Short, ByVal nuNOE_EndOfHaunch As Short, ByVal nuEXTBAR As Short)
		'retrouve la barre cournat par son N° de noeud
		'lorque l'on a une barre courante (ie cod<1000) : bcour non nul et brenf=0
		'lorque l'on a une barre fictive  (ie cod>1000) : bcour=0 et brenf non nul nulies
		
		'UPGRADE_NOTE: La valeur de i a mis à niveau. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim i As Short
		Select Case bar(nu).cod
			Case 1002, 1004, 1005
				'C'est une une barre courante
				bcour = nu
				brenf = 0
				Exit Sub
			' For a haunch bar, the first choice is a 1002 bar of the same group whose end node
			' (column nuEXTBAR + 1) is nuNOE_EndOfHaunch. Otherwise the first 1002 bar of the
			' group is taken. Other codes leave bcour and brenf untouched.
			Case 2002
				bcour = 0
				brenf = nu
				
				If nuNOE_EndOfHaunch > 0 Then
					For i = 1 To Nb
						If ngr(i) = ngr(nu) And bar(i).cod = 1002 Then
							If jzz(i, nuEXTBAR + 1) = nuNOE_EndOfHaunch Then
								bcour = i
								Exit Sub
							End If
						End If
					Next i
				End If
				
				For i = 1 To Nb
					If ngr(i) = ngr(nu) And bar(i).cod = 1002 Then
						bcour = i
						Exit Sub
					End If
				Next i
				
		End Select
		
	End Sub
	
	'UPGRADE_NOTE: Le type Integer de nu a été mis à niveau vers Short.
	Private Sub UTISaveLig(ByRef nu As Short)
		'UPGRADE_NOTE: La valeur de i a mis à niveau. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim i As Short
		' The line is written in the layout UTILectLig reads: line number, text columns, then
		' numeric columns.
		Dim s As String
		s = CStr(nulin)
		For i = 1 To ncola
			s = s & "," & xac(i)
		Next i
		For i = 1 To ncoln
			s = s & "," & CStr(xad(i))
		Next i
		PrintLine(nu, s)
	End Sub
	
	'UPGRADE_NOTE: Le type Integer de nu a été mis à niveau vers Short.
	Private Sub UTILectLig(ByRef nu As Short)
		Dim i As Short, o As Object
		
		Input(nu, nulin)
		' All 1000 slots are cleared so that values from a wider earlier line do not carry over.
		For i = 1 To 1000
			xac(i) = ""
			xad(i) = 0
			xas(i) = 0
			xai(i) = 0
		Next i
		For i = 1 To ncola
			Input(nu, xac(i))
		Next i
		For i = 1 To ncoln
			o = New Object
			Input(nu, o)
			xad(i) = CDbl(o)
			' xai is filled only inside the Short range, otherwise it stays 0. Int rounds down, so
			' -2.5 gives -3.
			If Abs(xad(i)) <= 32767 Then xai(i) = Int(xad(i))
		Next i
	End Sub
	
	'UPGRADE_NOTE: Le type Integer de trouve a été mis à niveau vers Short.
	'UPGRADE_NOTE: Le type Integer de nublk a été mis à niveau vers Short.
	'UPGRADE_NOTE: Le type Integer de nlin a été mis à niveau vers Short.
	'UPGRADE_NOTE: Le type Integer de ncoln a été mis à niveau vers Short.
	'UPGRADE_NOTE: Le type Integer de ncola a été mis à niveau vers Short.
	Private Sub UTIRechbloc(ByRef nomfic As String, ByRef nblk As String, ByRef nublk As Short, ByRef trouve As Short, ByRef nlin As Short, ByRef ncola As Short, ByRef ncoln As Short)
		'UPGRADE_NOTE: La valeur de iln a mis à niveau. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim iln As Short
		Dim cbl As String
		Dim lig As String
		'UPGRADE_NOTE: La valeur de cnl a mis à niveau. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim cnl As Short
		
		cbl = ""
		trouve = 0
		FileClose(27)
		' After a match, unit 27 stays open at the first data line of the block, and callers read
		' it and close it. With no match, nlin is reset to 0 and the file is closed.
		FileOpen(27, nomfic, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		lig = LineInput(27)
		lig = LineInput(27) 'on saute la premiere ligne (Version)
		Do While Not EOF(27)
			Input(27, cbl)
			Input(27, cnl)
			Input(27, nlin)
			Input(27, ncola)
			Input(27, ncoln)
			If cbl = nblk Then 'blok trouvé
				' A block number of 0 accepts the first block with this name and returns -1.
				' Otherwise the number in the header must also match.
				If nublk = 0 Then trouve = -1 : Exit Sub
				If nublk = cnl Then trouve = cnl : Exit Sub
			End If
			For iln = 1 To nlin
				lig = LineInput(27)
			Next iln
		Loop
		nlin = 0
		FileClose(27)
	End Sub
	
	'UPGRADE_NOTE: Le type Integer de nucas a été mis à niveau vers Short.
	Private Sub UTIRechNomCas(ByRef nomfic As String, ByRef nomcas As String, ByRef nucas As Short)
		'UPGRADE_NOTE: La valeur de ill a mis à niveau. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		'UPGRADE_NOTE: La valeur de icol a mis à niveau. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		Dim ill, icol As Short
		Dim chaine As String
		Dim valeur As Double
		Dim ncas As Short
		chaine = ""
		UTIRechbloc(nomfic, "CHA", 0, ncas, nlin, ncola, ncoln)
		nucas = 0
		If ncas <> 0 Then
			For ill = 1 To nlin
				Input(27, nulin) 'LectLig 27
				For icol = 1 To ncola
					Input(27, chaine)
					' Only the first text column holds the case name. nucas is the line position,
					' or 0 when nothing matches, and the file is left open.
					If icol = 1 And chaine = nomcas Then
						nucas = ill
						Exit Sub
					End If
				Next icol
				For icol = 1 To ncoln
					Input(27, valeur)
				Next icol
			Next ill
		End If
	End Sub
	
	Private Sub UTIRechVal(ByRef ex As String, ByRef va As Double)
		Static antcas As Short
		Static antbk As String = ""
		Dim ant_nomfic As String = ""
		
		Dim sv2 As String
		Dim nbk As Short
		Dim snorm As Single
		Dim a, ncas2, ntr, bk2 As Short
		Static ncas As Short
		Dim nomblk, noecha, nomcas, sv, locaut As String
		Dim iln, icol As Short
		Dim xncas As Short
		Dim doubletmp As Double
		ex = UCase(ex)
		a = InStr(ex, "_")
		' With no "_" after the first character, the call returns and va is not changed.
		If a > 1 Then locaut = VB.Left(ex, a - 1) Else locaut = ""
		If locaut = "" Then Exit Sub
		'UPGRADE_NOTE: InStr() a été mis à niveau vers VB.InStr(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		If InStr(locaut, ".") = 0 Then ant_nomfic = locaut & ".UTI" Else ant_nomfic = locaut
		'UPGRADE_NOTE: InStr() a été mis à niveau vers VB.InStr(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		If InStr(locaut, ":") = 0 And InStr(locaut, "\") = 0 Then ant_nomfic = disc & ant_nomfic
		
		'UPGRADE_NOTE: InStr() a été mis à niveau vers VB.InStr(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		bk2 = InStr(a + 1, ex, "_")
		If bk2 > 0 Then nomblk = Mid(ex, a + 1, bk2 - a - 1) Else nomblk = Mid(ex, a + 1)
		If nomblk = "" Then
			nomblk = antbk
		Else
			antbk = nomblk
		End If
		
		a = bk2
		'UPGRADE_NOTE: InStr() a été mis à niveau vers VB.InStr(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
		bk2 = InStr(a + 1, ex, "_")
		' Val stops at the next "_", so "3_2" gives 3.
		ncas2 = Val(Mid(ex, a + 1))
		If ncas2 = 0 Then
			ncas2 = ncas
		Else
			ncas = ncas2
		End If
		If bk2 > 0 Then
			nomcas = Mid(ex, bk2 + 1)
			sv2 = VB.Left(nomcas, 1)
			If sv2 <> "" Then
				' A case starting with a digit is used as a number. Otherwise it is looked up by
				' name in the CHA block.
				If sv2 >= "0" AndAlso sv2 <= "9" Then
					
					xncas = Val(nomcas)
				Else
					UTIRechNomCas(ant_nomfic, nomcas, xncas)
					FileClose(27)
				End If
			End If
		End If
		' CShort(True) is -1, so a case number of zero or more starts at character 2 and drops the
		' leading space Str adds, while a negative one keeps its minus sign.
		Print(12, "'" & locaut & "_" & nomblk & "_" & Mid(Str(ncas2), 1 - CShort(ncas2 >= 0)))
		'analyse du type de bloc
		snorm = 1
		noecha = "REA"
		Select Case nomblk
			Case "RX"
				nbk = 1 : snorm = 9810
			Case "RY"
				nbk = 2 : snorm = 9810
			Case "RZ"
				nbk = 3 : snorm = 9810
			Case "MX"
				nbk = 4 : snorm = 9810
			Case "MY"
				nbk = 5 : snorm = 9810
			Case "MZ"
				nbk = 6 : snorm = 9810
			Case "X"
				nbk = 1 : noecha = "NOE"
			Case "Y"
				nbk = 2 : noecha = "NOE"
			Case "Z"
				nbk = 3 : noecha = "NOE"
			Case "DX"
				nbk = 1 : noecha = "DEP"
			Case "DY"
				nbk = 2 : noecha = "DEP"
			Case "DZ"
				nbk = 3 : noecha = "DEP"
			Case "CX"
				nbk = 4 : noecha = "DEP"
			Case "CY"
				nbk = 5 : noecha = "DEP"
			Case "CZ"
				nbk = 6 : noecha = "DEP"
			Case Else
				' A name such as "EFF4" gives block EFF and column 4. Clearing xncas makes the
				' case fall back to antcas.
				noecha = VB.Left(nomblk, 3)
				nbk = Val(Mid(nomblk, 4))
				xncas = 0
		End Select
		'recherche de la valeur
		If noecha = "REA" Or noecha = "DEP" Or noecha = "EFF" Then
			If xncas = 0 Then
				xncas = antcas
			Else
				antcas = xncas
			End If
			Print(12, "_" & Mid(Str(xncas), 2))
		End If
		UTIRechbloc(ant_nomfic, noecha, xncas, ntr, nlin, ncola, ncoln)
		' If the block is unknown, va keeps its previous value.
		If ntr = 0 Then
			PrintLine(12, " erreur bloc " & noecha & " inconnu")
			Exit Sub
		End If
		For iln = 1 To nlin
			Input(27, nulin) 'LectLig 27
			For icol = 1 To ncola
				Input(27, sv)
			Next icol
			For icol = 1 To ncoln
				Input(27, doubletmp)
				' A value matches either by the case number written at the start of the line or,
				' when ncas2 is negative, by position in the block, and only in column nbk. For
				' example, -3 takes the third line.
				If (nulin = ncas2 Or -ncas2 = iln) And icol = nbk Then
					' snorm is 1 except for reactions, so 19620 read from an RX block gives 2.
					va = doubletmp / snorm
					PrintLine(12, "=" & CStr(va))
					Exit Sub
				End If
			Next icol
		Next iln
		PrintLine(12, "")
	End Sub
End Class
