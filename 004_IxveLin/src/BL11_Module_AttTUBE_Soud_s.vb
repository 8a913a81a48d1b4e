' Writes the calculation file for a welded tubular joint, checks the joint's validity domain, and
' prints its summary page. BL11_save writes a header, an optional results block, a PRIM block for
' the chord, and then one DIAG_n block per diagonal, padded to two. It then appends combination
' data and closes the file number nusav, which it shares with savDIAG_gosub. VerifDomaineValid250
' and VerifDomaineValid255 test geometric ratios and angles against fixed bounds and pass each
' breach to BL11_AjErr. VerifDomaineValid250 also sets each diagonal's AngleEntre20et30 flag,
' which BL11_Ed_Recap reads along with the rate, norm, rule and failure data in Att11.
Option Strict Off
Option Explicit On

Imports IxveLin.COMMUN
Imports IxveLin.BOLERO1

Partial Module BL11_Module_AttTUBE_Soudés

	'Sauvegarde du fichier de calcul ( ".Cal" )
	Public Sub BL11_save(ByRef fx As String)
		Dim blf As Boolean
		Dim nudiag As Short
		Dim nd As Short
		Dim blSPRIM As Boolean
		Dim att As Short, nocas As Short, ieff As Short, deplac As Short
		Dim i As Short
		Dim s As String

		' ATT_Save_Deb supplies nusav and the blf and blSPRIM flags; blf gates all geometry and
		' effort output below, and blSPRIM suppresses the results block.
		ATT_Save_Deb(fx, e_JType.TubeSoudure, blf, nusav, blSPRIM, False)
		ATT_nbbar = Att11.nbdiag

		If blf Then
			PrintLine(nusav, "  NBR_DIAG " & CStr(Att11.nbdiag))
		End If
		PrintLine(nusav, "  OPT_CAL REGLE       " & CStr(Att11.Regle))
		' Boolean options go through CShort, so True is written as -1 and False as 0.
		PrintLine(nusav, "  OPT_CAL SEC_NOVERIF " & CStr(CShort(Att11.SBAR_NoVerif)))
		PrintLine(nusav, "  OPT_CAL ANG20DEG    " & CStr(CShort(Att11.AngleJusqà20deg)))
		PrintLine(nusav, "")
		PrintLine(nusav, "  EXC " & CStr(Att11.exc_ini))

		'Des résultats sont-ils calculés ?
		If Not blSPRIM Then
			PrintLine(nusav, "")
			BL_Save_taux(nusav, Att11.txtrv, "")
			PrintLine(nusav, "   'NBERR " & CStr(Att11.nberr))
			' The label stays "????" for rules other than the two norm-based ones; with the
			' improved rule and a norm set, "+CIDECT" is appended, so NFP22_255 gives
			' "NFP22_255+CIDECT".
			s = "????"
			Select Case Att11.Regle
				Case e11_RegleAttTubSoud.norme25X, e11_RegleAttTubSoud.norme25X_amélio
					s = ""
					Select Case Att11.norme
						Case e11_norme.NFP22_250
							s = "NFP22_250"
						Case e11_norme.NFP22_255
							s = "NFP22_255"
						Case e11_norme.NFP22_258
							s = "NFP22_258"
					End Select
					If Att11.Regle = e11_RegleAttTubSoud.norme25X_amélio And Att11.norme <> e11_norme.NoNorme Then
						s = s & "+CIDECT"
					End If
			End Select
			PrintLine(nusav, "   'REGLE " & s)
			If Att11.nberr > 0 Then BL_SavBlkERR(nusav, Att11.nberr, Att11.lsterr)
		End If

		PrintLine(nusav, "FIN")
		'
		PrintLine(nusav)
		PrintLine(nusav, "PRIM")
		If blf Then
			PrintLine(nusav, "  MAT    " & NomMateriau(Att11.P_numat))
			PrintLine(nusav, "  ANGLE  " & ChgComma(CStr(Att11.prim_angle), "", "", "", "", "", ""))
			SaveSec(nusav, "SECTION", Att11.sec_ini, False)
			PrintLine(nusav, "  TOURNE " & CStr(CShort(Att11.P_tourne)))
			'
			'effort initiaux
			For att = 1 To nbAtt
				Dim effnul As Boolean
				deplac = att

				' For each of the two initial effort sets, a first pass scans every case and
				' component; only if some value is non-zero does a second pass write one EFF0 line
				' per case that has a non-zero component.
				For ieff = 1 To 2
					effnul = True
					For nocas = 1 To CMN_CM.nbcas
						For i = 1 To 3
							If ATT_info(deplac).eff0(ieff, nocas, i) <> 0 Then
								effnul = False : Exit For
							End If
						Next
					Next

					If Not effnul Then
						For nocas = 1 To CMN_CM.nbcas
							effnul = True
							For i = 1 To 3
								If ATT_info(deplac).eff0(ieff, nocas, i) <> 0 Then
									effnul = False : Exit For
								End If
							Next
							If Not effnul Then
								' Example: set 2, case 3 with components 0, 5, 0 gives "    EFF02
								' 3" followed by all three components, zeros included, each passed
								' through ChgComma.
								Print(nusav, "    EFF0" & CStr(ieff) & " " & CStr(nocas))
								For i = 1 To 3
									Print(nusav, " " & ChgComma(CStr(ATT_info(deplac).eff0(ieff, nocas, i)), "", "", "", "", "", ""))
								Next
								PrintLine(nusav)
							End If
						Next
					End If
				Next
			Next
		End If

		PrintLine(nusav, "FIN")

		'Boucle sur les diagonales
		For nudiag = 1 To Att11.nbdiag
			PrintLine(nusav)
			PrintLine(nusav, "DIAG_" & CStr(nudiag))
			savDIAG_gosub(nudiag, blf)

			'
			'Pour chaque attache ---> sauvegarde des efforts
			If blf Then
				For att = 1 To nbAtt
					PrintLine(nusav, "  ATT.NUM " & CStr(att))
					For nocas = 1 To CMN_CM.nbcas
						deplac = att
						' Only the first component of each diagonal effort is saved, and zero
						' values are skipped, so an absent case line stands for a zero effort.
						If ATT_info(deplac).eff(nudiag, nocas, 1) <> 0 Then
							PrintLine(nusav, "    EFF " & CStr(nocas) & " " & ChgComma(CStr(ATT_info(deplac).eff(nudiag, nocas, 1)), "", "", "", "", "", ""))
						End If
					Next
				Next
			End If
			PrintLine(nusav, "FIN")
		Next

		' When there are fewer than two diagonals, each missing block up to DIAG_2 repeats the
		' last diagonal's geometry and carries no efforts; nbdiag = 1 adds one DIAG_2 block, while
		' nbdiag = 2 adds none.
		nudiag = Att11.nbdiag
		For nd = Att11.nbdiag + 1 To 2
			PrintLine(nusav)
			PrintLine(nusav, "DIAG_" & CStr(nd))
			savDIAG_gosub(nudiag, blf)
			PrintLine(nusav, "FIN")
		Next

		'.Cal ... uniquement si BLF
		If blf Then
			' Combination data follows the DIAG blocks only for blf, and it is written before the
			' file number is closed.
			CBU_PrintFile(nusav, True)
			CmbAuto_PrintFile(nusav)
		End If

		'Sauvegare de fin de .cal
		'-----------------------------------
		FileClose(nusav)
		affmsg(-17, fx, "", "", "")

		'BLF finale
		If blf Then OnSaveBLF(fx)

	End Sub


	''' <summary>
	''' Writes the geometry of diagonal nudiag to nusav; when blf is false it writes nothing,
	''' leaving the DIAG block empty between its header and FIN.
	''' </summary>
	Private Sub savDIAG_gosub(ByRef nudiag As Short, ByRef blf As Boolean)
		Dim i As Short

		i = nudiag

		If blf Then
			PrintLine(nusav, "  ANGLE " & ChgComma(CStr(Att11.diag(i).angle)))
			PrintLine(nusav, "  MAT " & NomMateriau(Att11.diag(i).numat))
			SaveSec(nusav, "SECTION", Att11.diag(i).sec_ini, False)
			PrintLine(nusav, "  TOURNE " & CStr(CShort(Att11.diag(i).tourne)))
		End If

	End Sub

	'================================================================================
	Private Function BL11_formeATT() As String
		' Maps the assembly type to its one-letter label for the summary, falling back to "????"
		' for any other value.
		Dim s As String
		Select Case Att11.TypeAssemblage
			Case t_type_assemblage.T : s = "T"
			Case t_type_assemblage.Y : s = "Y"
			Case t_type_assemblage.X : s = "X"
			Case t_type_assemblage.N : s = "N"
			Case t_type_assemblage.K : s = "K"
			Case Else : s = "????"
		End Select
		BL11_formeATT = s
	End Function

	Private Sub BL11_Ed_Recap(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
		Dim i As Short
		Dim s As String
		Dim im As Short
		Dim nocas As Short
		Dim nucmb As t_NewNuCmb
		Dim nocmb As Short
		Dim nomcas As String

		'---Titre de page
		'1/ Taux de travail et types de section

		rtfPtitre(rtf, _
				  "Récapitulatif calcul  -  taux de travail " & Format_TX(Att11.txtrv, False), _
				  CStr(IIf(Att11.txtrv > 1, " !!!!!", "")), False, False, False, False, False, False)

		'---i=numero de l'image de la norme
		im = 0
		' The three NF P22 norms map to images 324 to 326 and any other norm maps to 327, so im is
		' never zero after this Select.
		Select Case Att11.norme
			Case e11_norme.NFP22_250 : im = 324
			Case e11_norme.NFP22_255 : im = 325
			Case e11_norme.NFP22_258 : im = 326
			Case Else : im = 327
		End Select

		If im > 0 Then
			' In uRTF mode the images are fetched as text, doubled spaces are collapsed, and the
			' assembly letter is printed after them; otherwise they are placed as pictures and no
			' letter is printed.
			If uRTF Then
				s = ""
				If Att11.Regle = e11_RegleAttTubSoud.norme25X_amélio Then
					s = imag(472, False, False) 'layout section tubulaire
				End If
				s = Trim(imag(im, False, False) & s)
				s = Replace(s, "  ", " ", 1, -1, CompareMethod.Binary)
				rtfPRINT(rtf, s, False, False, False)
				'
				s = BL11_formeATT()
				rtfPRINT(rtf, " (type d'attache : " & s & ")", True, False, False)
			Else
				rtfPimag(rtf, im, True, 0, 0, 0)
				If Att11.Regle = e11_RegleAttTubSoud.norme25X_amélio Then
					rtfPimag(rtf, 472, True, 0, 0, 0) 'layout section tubulaire
				End If

			End If
		End If

		rtfSTL(rtf, 1)
		' The error list is printed only when option lsterr of type 11 is set and errors exist.
		If AttOptED(11).lsterr And Att11.nberr > 0 Then Ed_LstErr(Att11.nberr, Att11.lsterr, rtf, False)

		'---Mode de ruine
		v(1) = CInt(Att11.ModeRuineMaxi)
		rtfPRINT(rtf, usin(imag(370, False, False)) & imag(BL05_module.nuTitreModeRuine(Att11.ModeRuineMaxi), False, False) & " (", False, False, False)

		' Element codes -10 to -29 name a bar by their tens digit, so -23 prints "Bar2"; zero
		' prints "Bar0", positive values print as they are, and other negatives print nothing.
		Select Case Att11.NuEltRuineMaxi
			Case -19 To -10, -29 To -20
				i = CShort(Math.Abs(Att11.NuEltRuineMaxi) \ 10)
				rtfPRINT(rtf, "Bar" & CStr(i), False, False, False)
			Case 0
				rtfPRINT(rtf, "Bar0", False, False, False)
			Case Is > 0
				rtfPRINT(rtf, "Bar" & CStr(Att11.NuEltRuineMaxi), False, False, False)
		End Select

		'---cas et / ou combi
		i = Att11.NuCasRuineMaxi
		' Base below -1000 means combination -Base-1000, so -1003 gives combination 3 named from
		' ncmb; -1000 to -1 means load case -Base named from ncas; above zero the CasMax_Libellé
		' label is used; zero prints only the comma.
		If i > 0 Then
			rtfPRINT(rtf, ",", False, False, False)
			'---cas/combi
			nucmb = Att11.MaxNfo(i).nucmb
			nomcas = CasMax_Libellé(nucmb)
			Select Case nucmb.Base
				Case Is < -1000
					nocmb = CShort(-nucmb.Base - 1000) : nomcas = ncmb(nocmb)
					rtfPRINT(rtf, " combinaison " & CStr(nocmb) & _
					IIf(nomcas > "", "(" & nomcas & ")", ""), False, False, False)
				Case Is < 0
					nocas = CShort(-nucmb.Base) : nomcas = ncas(nocas)
					rtfPRINT(rtf, " cas " & CStr(nocas) & _
					IIf(nomcas > "", "(" & nomcas & ")", ""), False, False, False)
				Case Is > 0
					rtfPRINT(rtf, " combinaison " & nomcas, False, False, False)
			End Select
		End If
		rtfPRINT(rtf, ")", True, False, False)

		'image
		For i = 1 To Att11.nbdiag
			' Images 197 to 201 are printed once if any diagonal has AngleEntre20et30 set.
			With Att11.diag(i)
				If .AngleEntre20et30 Then
					rtfSTL(rtf, 1)
					For im = 197 To 201
						rtfPimag(rtf, im, True, 0, 0, 0)
					Next
					Exit For
				End If
			End With
		Next
	End Sub

	'===================================================================================================

	Private Sub VerifDomaineValid250()
		Dim i As Short
		Dim Ang1, ang2 As Single
		Dim pi20 As Single
		Dim a As Single
		Dim s1 As String, n0 As Short
		Dim rapbre As Single

		'--------- rapp sec 0
		rapbre = Att11.P_SEC.pro.h
		' Example: tw 5 over h 100 gives 0.05, which is accepted; tw 12 gives 0.12 and raises
		' error 96.
		a = Math.Round(Att11.P_SEC.pro.tw / rapbre, 3)
		If a < 0.01# Or 0.1# < a Then
			s1 = "sec0" : n0 = 96
			BL11_AjErr(s1,
			msgout(n0, CStr(a), CStr(0.01#), CStr(0.1#)), "5.3.2.1")
		End If

		'---Angle delta d'orientation des diagonales
		pi20 = IIf(Att11.AngleJusqà20deg, 20, 30) * Math.PI / 180
		'
		If Att11.nbdiag = 2 Then
			'Excentrement
			a = Math.Round(Att11.exc_ini / h0, 2)
			' The eccentricity check runs only with two diagonals and compares the absolute ratio,
			' rounded to two decimals.
			If Math.Abs(a) > 0.25 Then
				s1 = "sec0" : n0 = 103
				BL11_AjErr(s1, msgout(n0, CStr(a), "0.25", ""), "")
			End If
		End If
		'
		For i = 1 To Att11.nbdiag
			'rapport ht/hp ---- non cit sans croisillon
			'5.3.2.1
			a = Att11.diag(i).sec.pro.h / rapbre
			If a < 0.25 Or 1 < a Then
				s1 = "bar" & CStr(i) : n0 = 99
				BL11_AjErr(s1,
				msgout(n0, CStr(a), CStr(0.25#), CStr(1)), "5.3.2.1")
			End If

			' The angle is taken in absolute value and reduced by π when above π, so only the
			' range 0 to π is tested; ang1 keeps the unreduced value for choosing the limit angle.
			Ang2 = Math.Abs(Att11.barre(i).AngleMembrure)
			ang1 = ang2
			If Ang2 > Math.PI Then
				'Car limites en valeurs absolues
				Ang2 = CSng(Ang2 - Math.PI)
			End If

			With Att11.diag(i)
				'angle diagonale entre 20 et 30°
				.AngleEntre20et30 = False
				' Only under the 20° option can the flag be set; example: 25° (0.436 rad) lies
				' between pi20 = 0.349 and 30° = 0.524, so the flag is set, AngleMembLimite
				' becomes 0.5236, and the check below passes.
				If Att11.AngleJusqà20deg Then
					If (pi20 < Ang2 And Ang2 < 30 * Math.PI / 180) Or _
			(150 * Math.PI / 180 < Ang2 And Ang2 < Math.PI - pi20) Then
						.AngleEntre20et30 = True
						If 0 < ang1 And ang1 < 0.5235987755982984 Then
							.AngleMembLimite = 0.5235988
						ElseIf 2.6179938779914917 < ang1 And ang1 < Math.PI Then
							.AngleMembLimite = 2.6179938
						ElseIf Math.PI < ang1 And ang1 < 3.6651914291880883 Then
							.AngleMembLimite = 2.6179938
						ElseIf -0.5235987755982984 < ang1 And ang1 < 0 Then
							.AngleMembLimite = -0.5235988
						End If
					End If
				End If
			End With

			' Without the 20° option pi20 is 30°, so the same 25° diagonal raises error 101,
			' reported in degrees.
			If Ang2 < pi20 Or Ang2 > Math.PI - pi20 Then
				s1 = "bar" & CStr(i) : n0 = 101
				BL11_AjErr(s1, msgout(n0, CStr(R2D(Ang2)), CStr(R2D(pi20)), ""), "")
			End If
		Next

		'Genre:   K option TubSoud, NO option MultiTube
		'Mise à jour 01/06/2018
		If Att11.TypeAssemblage = t_type_assemblage.K Or Att11.TypeAssemblage = t_type_assemblage.N Then
			VerifDomaineValidXXXVy(rapbre, 0.8)
		End If
	End Sub
	'255
	'---------------------------------------
	Private Sub VerifDomaineValid255()
		'
		Dim i As Short
		Dim s1 As String, n0 As Short
		Dim a As Single
		Dim lar1, lar2 As Single
		Dim Ang1 As Single, ang20 As Single
		Dim m As Single
		Dim mlim As Single

		'----------1------------
		'---1er critère vérifié  larg sec0 semelles <= 60cm
		If h0 > 0.6 Then
			s1 = "sec0" : n0 = 105
			BL11_AjErr(s1, msgout(n0, RTF_module.valDIM(h0, False, False), RTF_module.valDIM(0.6#, False, False), ""), "5.3.1.1")
		End If

		' The width and eccentricity criteria compare barre(1) with barre(2), so they need two
		' diagonals.
		If Att11.nbdiag > 1 Then
			'2.5.1 gauche descent     2.5.2 droite remonte
			lar1 = Att11.barre(1).LARGEUR 'present
			lar2 = Att11.barre(2).LARGEUR

			'-----2eme critère : largeurs des diagonales doivent être identiques
			a = lar1 / lar2
			' Example: widths 0.1 and 0.08 give 1.25, which is accepted; 0.1 and 0.07 give about
			' 1.43 and raise error 108.
			If a < 0.75 Or 1.33 < a Then
				s1 = "sec1&2" : n0 = 108
				BL11_AjErr(s1, msgout(n0, CStr(a), "0.75", "1.33"), "5.3.1.2")
			End If

			'------3eme critère  Connaissant Sec0 on a : 0.8<=excent<=1.6    0.4<=Lgr/sec0<=1.2   |S1|<=0.25
			'Excentrement
			a = Math.Round(Att11.exc_ini / h0, 2)
			' Unlike the 250 check, the signed ratio is compared here, so a negative eccentricity
			' never raises error 103.
			If a > 0.25 Then
				s1 = "sec0" : n0 = 103
				BL11_AjErr(s1, msgout(n0, CStr(a), "0.25", ""), "5.3.1.3")
			End If

			'-----4eme critère
			m = Math.Round((lar1 + lar2) / 2 / b0, 3)
			If m < 0.4 Or 0.9 < m Then 'change - 01/09/2016
				s1 = "sec1&2" : n0 = 109
				BL11_AjErr(s1, msgout(n0, CStr(m), "0.4", "0.9"), "5.3.1.3")
			End If
		End If

		'5.3.1.2   encastr
		ang20 = 30 * Math.PI / 180
		For i = 1 To Att11.nbdiag
			With Att11.diag(i)
				' Diagonal width over web thickness, rounded to two decimals, is limited to 25 for
				' K sections and 30 for O sections.
				a = Math.Round(Att11.barre(i).LARGEUR / .sec.pro.tw, 2)
				Select Case .sec.pro.typ
					Case e_SectionForm.K : mlim = CSng(25)
					Case e_SectionForm.O : mlim = CSng(30)
				End Select
				If a > mlim Then
					s1 = "bar" & CStr(i) : n0 = 97
					BL11_AjErr(s1, msgout(n0, CStr(a), CStr(mlim), ""), "5.3.1.2")
				End If
			End With

			Ang1 = Math.Abs(Att11.barre(i).AngleMembrure)
			If Ang1 > Math.PI Then Ang1 = CSng(Ang1 - Math.PI)

			' The bound here is a fixed 30° whatever the 20° option, so 160° (2.79 rad, above
			' 2.618) raises error 101.
			If Ang1 < ang20 Or Ang1 > Math.PI - ang20 Then
				s1 = "bar" & CStr(i) : n0 = 101
				BL11_AjErr(s1, msgout(n0, CStr(R2D(Ang1)), CStr(R2D(ang20)), ""), "5.3")
			End If
		Next

		'Genre:   K option TubSoud, NO option MultiTube
		'Mise à jour 01/06/2018
		If Att11.TypeAssemblage = t_type_assemblage.K Or Att11.TypeAssemblage = t_type_assemblage.N Then
			' K and N assemblies get the extra check, here with h0 rather than the chord section
			' height used in the 250 check.
			VerifDomaineValidXXXVy(h0, 0.8)
		End If

	End Sub

End Module
