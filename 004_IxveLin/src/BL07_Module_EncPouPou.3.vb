' Reads a joint file made of keyword blocks, each closed by a FIN line, into the shared a07_VAL,
' a07_BAR and BOLERO1 data. BL07_Load opens the file, reads the header and the title, then sends
' each keyword to a block loader. The block loaders keep reading lines from the same file number
' and advance the shared line counter nlf until they reach FIN. Lines whose keyword starts with an
' apostrophe are skipped, and an empty keyword is ignored. After each decoded line the keyword is
' read from xac(1) and its values from higher indexes of xac, xad or xai.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module BL07_Module_EncPouPou
#Region "Document d'ATTACHE"

#End Region

#Region "SAVE Données format BLG"
    Private Sub BL07_Load_Pla(ByRef nufic As Short, ByRef nlf As Short, ByRef pla As t07_Platine,
                              Optional ByRef PlaG_NoSym As Short = 0)

        ' The material is reset first, so a plate block with no MAT line leaves numat_ini at 0.
        pla.numat_ini = 0
        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)
                    Case "MAT"
                        pla.numat_ini = NuMaterio(xac(2), True, -2147484)

                    ' DIM_INI sets only the initial sizes, DIM only the current ones, while E and
                    ' B each carry an initial and a current value for one dimension.
                    Case "DIM_INI"
                        pla.e_ini = xad(2)
                        pla.b_ini = xad(3)

                    Case "DIM"
                        pla.e = xad(2)
                        pla.b = xad(3)

                    Case "E"
                        pla.e_ini = xad(2)
                        pla.e = xad(3)

                    Case "B"
                        pla.b_ini = xad(2)
                        pla.b = xad(3)

                    ' Only written through the optional ByRef argument; the PLA_D and PLA_G calls
                    ' do not pass it, so there it only changes the local default.
                    Case "NOSYM"
                        PlaG_NoSym = xai(2)

                    Case "P0"
                        BL07_Load_PA(pla.p0, pla.P0_dx)

                    Case "P1"
                        BL07_Load_PA(pla.p1, pla.P1_dx)

                    Case "WLD.F"
                        pla.WLDf_a = xad(2)

                    Case "WLD.W"
                        pla.WLDw_a = xad(2)

                    Case "WLD.Q"
                        pla.WLD_numat = NuMaterio(xac(2), True, -2147484)

                    Case ""
                    Case "FIN"
                        Exit Do

                    ' Unknown plate keywords are ignored silently, unlike the beam loader, which
                    ' reports them.
                    Case Else

                End Select
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Decodes a point reference from the line the caller has just decoded: field 2 is the type,
    ''' fields 3 to 7 are num, PosH, the offset dX, PosV and ndx. For example "P0 POU 1 2 15.5 3 0"
    ''' gives a beam type, num 1, PosH 2, dX 15.5, PosV 3 and ndx 0.
    ''' </summary>
    Private Sub BL07_Load_PA(ByRef p As t07_PA, ByRef dX As Single)
        Select Case xac(2)
            Case "POU" : p.typ = e07_PA_typ.PA_Poutre
            Case "PLA" : p.typ = e07_PA_typ.PA_Platine
            Case "BOU" : p.typ = e07_PA_typ.PA_Boulon
            Case "AIL" : p.typ = e07_PA_typ.PA_aile
            ' Any other word in field 2 is read as a numeric type code.
            Case Else : p.typ = xai(2)
        End Select
        p.num = xai(3)
        p.PosH = xai(4)
        dX = xad(5)
        p.PosV = xai(6)
        p.ndx = xai(7)
    End Sub

    ''' <summary>
    ''' retourne le numéro de matériau correspondant au nom (RAC ou -1 ou 0)
    ''' </summary>
    ''' <param name="nom">nom du matériou (perso ou Rac) ou (=POU ou =PLA)</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' -1 ou 0 sont propre  au ATT-BLT pour MAT_Poutre(-1) ou MAT_Platine(-1)
    ''' </remarks>
    Private Function MatIni_str2nu(ByRef nom As String) As Short
        ' The test uses xac(3), which is also what every caller passes as nom: "=POU" gives -1 and
        ' "=PLA" gives 0, and any other name goes to NuMaterio.
        Select Case xac(3)
            Case "=POU" : Return -1
            Case "=PLA" : Return 0
            Case Else : Return NuMaterio(nom, True, -2147484)
        End Select
    End Function

    ''' <summary>
    ''' The sub-keyword is in field 2 and the values start at field 3, because field 1 holds the
    ''' REN_BOU_EXT.SUP or .INF keyword.
    ''' </summary>
    Private Sub BL07_Load_Pou_RenbouExt(ByRef ren As t07_RenBouExt)
        Select Case xac(2)
            Case "MAT" : ren.numat_ini = MatIni_str2nu(xac(3))

            Case "DIM"
                ren.e_ini = xad(3)
                ren.H_ini = xad(4)
                ren.lng_Ini = xad(5)
            Case "E"
                ren.e_ini = xad(3)
                ren.e = xad(4)
            Case "H"
                ren.H_ini = xad(3)
                ren.h = xad(4)
            Case "L"
                ren.lng_Ini = xad(3)
                ren.lng = xad(4)
                ' An L line carries three values: initial length, current length and LngTout.
                ren.LngTout = xad(5)
            ' B sets only the current width; there is no initial width for this reinforcement.
            Case "B" : ren.b = xad(4)
        End Select
    End Sub
    ''' <summary>
    ''' Same layout as the external bolt reinforcement: sub-keyword in field 2, values from field 3,
    ''' initial value before current value.
    ''' </summary>
    Private Sub BL07_Load_Pou_RenAile(ByRef ren As t07_RenAile)
        Select Case xac(2)
            Case "MAT" : ren.numat_ini = MatIni_str2nu(xac(3))

            Case "TYP" : ren.typ = xai(3)
            Case "LNG"
                ren.L_ini = xad(3)
                ren.l = xad(4)

            Case "E"
                ren.e_ini = xad(3)
                ren.e = xad(4)
            Case "B"
                ren.b_ini = xad(3)
                ren.b = xad(4)

        End Select
    End Sub
    ''' <summary>
    ''' NoLoad_All skips the beam's own type, section, material, finish and end-mode data. The
    ''' symmetry mode and the four reinforcement sub-blocks are still applied.
    ''' </summary>
    Private Sub BL07_Load_Pou(ByRef nufic As Short, ByRef nlf As Short, ByRef pou As t07_Poutre,
                          Optional ByRef NoLoad_All As Boolean = False,
                          Optional ByRef ModePouG As Short = 0)

        Do While Not EOF(nufic)
            LectDecode(nufic, True, False)
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'", False) Then
                Select Case xac(1)

                    Case "HA.FIN"
                        If Not NoLoad_All Then pou.Ha_fin = xad(2)

                    Case "TYP_POU"
                        If Not NoLoad_All Then pou.TypPou = xai(2)

                    Case "POS_SEC"
                        If Not NoLoad_All Then
                            pou.SecPosY = xai(2)
                            pou.SecDy = xad(3)
                        End If


                    Case "MAT"
                        If Not NoLoad_All Then pou.numat = NuMaterio(xac(2), True, -2147484)

                    Case "REV"
                        If Not NoLoad_All Then pou.nurev = REV_Name2nu(xac(2), True)

                    Case "SECTION"
                        ' The section is read through LoadSec_m, starting at field 2 of the
                        ' current line.
                        If Not NoLoad_All Then LoadSec_m(pou.sec, "", 0, 2, 1)

                    Case "FIN_MODE"
                        If Not NoLoad_All Then

                            ' The mode is stored in a07_BAR, which is shared by both beams, so the
                            ' last FIN_MODE read sets it for both. The two following values are
                            ' then read according to that mode.
                            a07_BAR.FinMode = xai(2)
                            Select Case a07_BAR.FinMode
                                Case e07_FinPouMode.FinPouMode_XY
                                    pou.FinX = xad(3)
                                    pou.FinY = xad(4)
                                Case e07_FinPouMode.FinPouMode_PenteLng
                                    pou.PENTE = xad(3)
                                    pou.lng_Ini = xad(4)
                                Case e07_FinPouMode.FinPouMode_DxDy
                                    pou.FinDx = xad(3)
                                    pou.FinDy = xad(4)
                                Case e07_FinPouMode.FinPouMode_AngLng
                                    pou.ang = xad(3)
                                    pou.lng_Ini = xad(4)
                            End Select
                        End If

                    ' These write ModePouG, which only the POU_G call links to a07_BAR.ModePouG;
                    ' inside POU_D they change only the local default.
                    Case "SYMV" : ModePouG = 0
                    Case "COLIN" : ModePouG = 1
                    Case "NO_SYMV" : ModePouG = 2


                    Case "REN_AILE.SUP" : BL07_Load_Pou_RenAile(pou.RenAileSup)
                    Case "REN_AILE.INF" : BL07_Load_Pou_RenAile(pou.RenAileInf)


                    Case "REN_BOU_EXT.SUP" : BL07_Load_Pou_RenbouExt(pou.RenBouExtSup)
                    Case "REN_BOU_EXT.INF" : BL07_Load_Pou_RenbouExt(pou.RenBouExtInf)

                    Case ""
                    Case "FIN"
                        Exit Do

                    Case Else
                        ' Unknown beam keywords are reported with the file line number nlf.
                        Call affmsg(-62, "", CStr(nlf), xac(1), "")

                End Select
            End If
        Loop
    End Sub

	''' <summary>
	''' Loads a joint file. Merge reads the file over the data already in memory instead of
	''' reinitialising it. NoLoad_All skips the beam geometry and the combination blocks. Both flags
	''' also control the file-name bookkeeping at the end.
	''' </summary>
	Public Sub BL07_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)

		Dim TETE As String
		Dim nda As Single
		Dim CR As Boolean
		Dim FicL As String
		Dim IMPOSSIBLE As Boolean
		Dim ligne As String
		Dim mdrive As String
		Dim mdisc As String
		Dim mext As String
		Dim nume As Short
		Dim im As Short
		Dim nlc As Short
		Dim nlf As Short
		Dim nufi2 As Short
		Dim nugrpBOU As Short

		TETE = ""
		CR = True
		ligne = ""
		mdrive = ""
		mdisc = ""
		mext = ""

		If Not FichierExiste(f, True) Then Exit Sub

		If Merge Then
			' When merging, the haunch blocks are read only if A07_Haunch_in_StandardFiles allows
			' it. On a fresh load CR stays True.
			CR = A07_Haunch_in_StandardFiles
		Else
			init_données_prog(True, False)
            ' N'EST PAS UN FICHIER ""STANDARD""
            If StrRight(f, ".BLF07", False) Then fic = f

        End If
        ' Every load forces the joint type to beam-to-beam with two bars and makes sure at least
        ' one attachment exists.
        CMN_PTQ_ATT.ATT_typ = e_JType.Enc_PouPou
        BOLERO1.ATT_nbbar = 2
		If BOLERO1.nbAtt = 0 Then BOLERO1.nbAtt = 1

		FicL = f

		Call SetCurrentCursor(Cursors.WaitCursor)
		Try

        ' Only a fresh load calls the defaults routine, so a merge keeps the current values for
        ' any block the file does not contain.
        If Not Merge Then BL07_Data_Def()


        Dim nuPoutre As Short = 1

		nufi2 = FreeFile()
		' The inner Try closes this file number even if a loader throws; the outer Finally
		' restores the cursor.
		FileOpen(nufi2, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		Try

		InputLine1(nufi2, "", "", nda)
		' A merge keeps the current bolt group count, so unnumbered GRPBOU blocks are added after
		' the existing groups.
		If Merge Then
		Else
			a07_VAL.NbGrpBou = 0
		End If
		Input(nufi2, TitreAttache)


        ' The header line and the title have already been read, so counting starts at 2. The block
        ' loaders share nlf, which lets their messages give the real file line.
        nlf = 2
        Do While Not EOF(nufi2)
            LectDecode(nufi2, True, False)
            nlf = nlf + 1
			If Not StrLeft(xac(1), "'", False) Then
				Select Case xac(1)
					Case "ATT.NUM"
						' Sets which attachment the following GEN, EFF and ATT. lines apply to.
						nuPoutre = xai(2)
					Case ""

					Case "FIN"
					Case "GEN" : LectGEN(nufi2, ligne, nume, nlf, NoLoad_All, TETE, nuPoutre)
					Case "BOU" : LectBou(nufi2, ligne, nume, nlf)
					Case "GRPBOU_RAZ" : a07_VAL.NbGrpBou = 0
					Case "GRPBOU" 'attention modif 16/02/2002
						' Unnumbered groups fill the next free slot up to 9. Extra blocks are
						' skipped to their FIN, with one message for the whole load.
						If a07_VAL.NbGrpBou < 9 Then
							a07_VAL.NbGrpBou = a07_VAL.NbGrpBou + 1
							nugrpBOU = a07_VAL.NbGrpBou
							LectGrpBou(nugrpBOU, nufi2, ligne, nume, nlf, im)
						Else
							If IMPOSSIBLE = False Then
								IMPOSSIBLE = True
								MsgBox("Impossible de charger tous les groupes de boulons: maximum=" & 9)
							End If
							PasserLignes_JusquA(nufi2, "FIN")
						End If
					Case "GRPBOU1" To "GRPBOU9" 'attention modif 16/02/2002
						nugrpBOU = CShort(Val(VB.Right(xac(1), 1)))
						' Only GRPBOU1 to GRPBOU9 are read. Other numbers skip their block up to
						' FIN. The numbered form fills a fixed slot and never changes NbGrpBou.
						If nugrpBOU <= 9 Then
							LectGrpBou(nugrpBOU, nufi2, ligne, nume, nlf, im)
						Else
							If IMPOSSIBLE = False Then
								IMPOSSIBLE = True
								MsgBox("Impossible de charger tous les groupes de boulons: maximum=" & 9)
							End If
							PasserLignes_JusquA(nufi2, "FIN")
						End If

					' Haunch blocks are either loaded or skipped to FIN, so the main loop never
					' sees their inner lines.
					Case "JARSUP_D" : If CR Then BL07_Load_jar(nufi2, nlf, a07_BAR.PouD.JarretSup) Else PasserLignes_JusquA(nufi2, "FIN")
					Case "JARINF_D" : If CR Then BL07_Load_jar(nufi2, nlf, a07_BAR.PouD.JarretInf) Else PasserLignes_JusquA(nufi2, "FIN")
					Case "JARSUP_G" : If CR Then BL07_Load_jar(nufi2, nlf, a07_BAR.PouG.JarretSup) Else PasserLignes_JusquA(nufi2, "FIN")
					Case "JARINF_G" : If CR Then BL07_Load_jar(nufi2, nlf, a07_BAR.PouG.JarretInf) Else PasserLignes_JusquA(nufi2, "FIN")

					Case "PLA_D" : BL07_Load_Pla(nufi2, nlf, a07_VAL.PLaD)
					Case "PLA_G" : BL07_Load_Pla(nufi2, nlf, a07_VAL.PLaG)

					Case "EFF1"
						' nbAtt grows to cover the attachment number but is capped at 40. For
						' example, nbAtt 1 and ATT.NUM 3 give 3, while ATT.NUM 50 gives 40 and its
						' loads are not read.
						BOLERO1.nbAtt = Math2d.mini(Math2d.maxi(nuPoutre, BOLERO1.nbAtt), 40)
						If 0 < nuPoutre And nuPoutre <= 40 Then
							BOLERO1.ATT_Load_eff(nuPoutre, 1)
						End If

					Case "EFF2"
						BOLERO1.nbAtt = Math2d.mini(Math2d.maxi(nuPoutre, BOLERO1.nbAtt), 40)
						If 0 < nuPoutre And nuPoutre <= 40 Then
							BOLERO1.ATT_Load_eff(nuPoutre, 2)
						End If

					Case "POU_G" : BL07_Load_Pou(nufi2, nlf, a07_BAR.PouG, NoLoad_All, a07_BAR.ModePouG)
					Case "POU_D" : BL07_Load_Pou(nufi2, nlf, a07_BAR.PouD, NoLoad_All)

					' With NoLoad_All, the combination blocks are skipped to FIN instead of being
					' parsed.
					Case "CMB" : If NoLoad_All = False Then CBU_Module.CBU_InputFile(nufi2, nlc) Else PasserLignes_JusquA(nufi2, "FIN")
					Case "CBA" : If NoLoad_All = False Then CmbAuto_Module.CmbAuto_InputFile(nufi2) Else PasserLignes_JusquA(nufi2, "FIN")


                    Case Else
                        ' Keywords starting with ATT. go to the current attachment; any other
                        ' unknown keyword is ignored.
                        TETE = xac(1)
                        If wStrLeft(TETE, "ATT.") Then
                            BOLERO1.ATT_Load_INFO(TETE, nuPoutre)
                        End If

                End Select
            End If
        Loop

        If Not Merge Then
			' A fresh load always ends with at least one bolt group, taken from BL07_GrpBouDEF
			' when the file had none.
			If a07_VAL.NbGrpBou = 0 Then
				a07_VAL.NbGrpBou = 1
            a07_VAL.GrpBou(1).setFrom(BL07_GrpBouDEF())
            End If
			If BOLERO1.nbAtt = 0 Then BOLERO1.nbAtt = 1
			If nlc > 0 Then Call affmsg(-300, CStr(nlc), "", "", "") ' MESSAGE; Nombre de lignes en commentaire
		End If


		Finally
			FileClose(nufi2)
		End Try

		' File-name bookkeeping runs only for a fresh load of a .BLF07 file, after the file has
		' been closed.
		If StrRight(f, ".BLF07", False) And Not Merge Then
			fic = FicL
			Call DecompNomFic(f, mdrive, mdisc, ficref, mext)
			If MnuDer_FicBLF = True Then
				Call saveder(FicL)
				Call maincaption(FicL)
                ' CR is reused here: the folder is remembered only for drives other than A: and
                ' B:, and only for files outside dSTANDARD.
                CR = mdrive <> "A:" And mdrive <> "B:"
                If CR And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    disc = mdrive & mdisc
                    savDisc("")
                End If

            End If
            If OptAffAtt(7).AutoLoad Then
				' Builds the companion name by replacing the tail after the dot, for example
				' X.BLF07 gives X.BLG07. Graphic options load only if that file exists.
				TETE = StrDelRight(FicL, 5) & "BLG07"
				If FichierExiste(TETE, False) Then BL07_OPTGRA_Load(TETE)
			End If

		End If

		Finally
			Call SetCurrentCursor(Cursors.Default)
		End Try


	End Sub

    ''' <summary>
    ''' Fills slot nugrpBOU of a07_VAL.GrpBou until FIN. Unlike the other loaders, it reads raw
    ''' lines itself. After the call, l holds the text after the first word, i is the last loop
    ''' counter used and j is the last pair offset.
    ''' </summary>
    Public Sub LectGrpBou(ByRef nugrpBOU As Short, ByRef nufic As Integer, ByRef l As String, ByRef i As Short, ByRef nlf As Integer, ByRef j As Short)
		Dim nub As Integer

		nub = nugrpBOU
		Do While Not EOF(nufic)
			l = LineInput(nufic)
			RemplaceComma(l)

			' The fields are decoded from the upper-cased, trimmed line, while l keeps the
			' original case of the words after the keyword.
			DecompLineInput(UCase(Trim(l)), " ")
			l = Trim(l)
			i = InStr(l, " ")
			If i > 0 Then
				l = Trim(Mid(l, i))
			Else
				l = ""
			End If

			nlf = nlf + 1
			If StrLeft(xac(1), "'", False) = False Then
				Select Case xac(1)
					Case "REPART" : a07_VAL.GrpBou(nub).RepartMode = xai(2) : a07_VAL.GrpBou(nub).Origine = xai(3)
					Case "DISTMAX" : a07_VAL.GrpBou(nub).DistMax = xad(2)
					Case "DIST" : a07_VAL.GrpBou(nub).dist = xad(2)
					Case "NBBOU" : a07_VAL.GrpBou(nub).NbBou = xai(2)
					Case "P0" : BL07_Load_PA(a07_VAL.GrpBou(nub).p0, a07_VAL.GrpBou(nub).P0_dx)
					Case "P1" : BL07_Load_PA(a07_VAL.GrpBou(nub).p1, a07_VAL.GrpBou(nub).P1_dx)
					Case "LSTX"
						' nLstE is set from xi minus one, and the values come from xad(2) to
						' xad(nLstE + 1).
						a07_VAL.GrpBou(nub).nLstE = xi - 1
						For i = 1 To a07_VAL.GrpBou(nub).nLstE
							a07_VAL.GrpBou(nub).LstE_D(i) = xad(i + 1)
						Next
					Case "LSTDIS"
						a07_VAL.GrpBou(nub).nLstE = (xi - 1) / 2
						For i = 1 To a07_VAL.GrpBou(nub).nLstE
							' Pairs follow the keyword as count then distance. i = 1 gives j = 1,
							' reading xai(2) and xad(3); i = 2 gives j = 3, reading xai(4) and
							' xad(5).
							j = 1 + (i - 1) * 2
							a07_VAL.GrpBou(nub).LstE_N(i) = xai(j + 1)
							a07_VAL.GrpBou(nub).LstE_D(i) = xad(j + 2)
						Next

					Case "" 'commentaire
					Case "FIN" : Exit Do
					Case Else
						' Unknown keywords are reported with the file name fic and the shared line
						' number.
						Call affmsg(-62, fic, CStr(nlf), xac(1), "")

				End Select
			End If
		Loop
	End Sub

#End Region


End Module
