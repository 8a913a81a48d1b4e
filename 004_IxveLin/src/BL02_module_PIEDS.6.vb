' Reads a column foot's input records (the column section, its attachments and their forces, then
' the base plate, anchor rods, shear key, stiffeners and welds) and saves one result block per
' attachment. The readers loop over keyword lines that LectDecode splits into the shared arrays
' xac, xai and xad, and copy the values into module state (pied, don2, qval(2, n), Vimpose and the
' BL2_ flags). The flags qval(2, 41), 47, 8, 13 and 18, set by LectApp, later decide which
' optional rows BL02_SaveUTI counts and writes. LireCoefROCK fills the RcTab tables from a
' separate file.
Partial Module BL02_module_PIEDS




    ''' <summary>
    ''' Reads the column section until the "FIN" record or end of file. npr, erro and car are only
    ''' passed on to profcar, and force records are only stored when NoLoadAll is False.
    ''' </summary>
    Private Sub LectPotRC(ByRef NoLoadAll As Boolean, ByRef nufic As Short, ByRef npr As Short, ByRef erro As Short, ByRef car As Tcar, ByRef nuatt As Short)
        Dim IercXLS As Short
        Dim xpat As String
        ' Force records that come before any ATT.NUM record go to attachment 1.
        nuatt = 1
        Do Until EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "ATT.NUM"
                    nuatt = xai(2)
                Case "MAT"
                    poto_numat = NuMaterio(xac(2), False, -2147484)
                    ' A material name that NuMaterio cannot resolve gives 0, so the column falls
                    ' back to nuMatAcier.
                    If poto_numat = 0 Then poto_numat = nuMatAcier
                Case "PROF", "PRO"
                    ' The reference is taken as an absolute value before profcar looks it up, so a
                    ' negative reference selects the same section.
                    pgam = xac(2) : pref = xad(3) : pref = Math.Abs(pref)
                    Call profcar(pgam, pref, npr, car, poto, erro)
                Case "I" : pgam = "" : pref = 0
                    poto.h = xad(2) : poto.tw = xad(3) : poto.b = xad(4) : poto.tf = xad(5) : poto.r = xad(6)
                    poto.typ = e_SectionForm.I
                    ' A height below 2 is taken to be in another unit, and the whole section is
                    ' rescaled with factor 1000 through PROF_ECHELLE.
                    If poto.h < 2 Then poto = PROF_ECHELLE(poto, 1000)

                ' Always loads into bar 1 of attachment 1, whatever the current nuatt.
                Case "REF", "LIA" : Call BOLERO1.ATT_Load_INFObar(BOLERO1.ATT_info(1).bar(1))

                Case "ROTMAX" : rotmax = xad(2)

                Case "EFF", "EFF1" 'les efforts d'un attache
                    If NoLoadAll = False Then
                        ' The attachment count only grows and is capped at 40. For example, nbAtt
                        ' = 3 and nuatt = 5 gives 5, and nuatt = 45 gives 40.
                        nbAtt = CShort(mini(maxi(nuatt, nbAtt), 40))
                        ' An attachment number outside 1..40 still raises nbAtt (up to the cap),
                        ' but its forces are not loaded.
                        If 0 < nuatt And nuatt <= 40 Then BOLERO1.ATT_Load_eff(nuatt, 1)
                    End If

                Case ""
                Case "FIN" : Exit Do
                ' An unknown keyword logs message -62 through his, and reading continues with the
                ' next record.
                Case Else : IercXLS = -62 : xpat = msgout(IercXLS, fic, "", xac(1)) : his(xpat, False, False)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Reads the foot settings until "FIN" or end of file. Each keyword fills fixed pied fields or
    ''' a fixed range of qval(2, n) slots that BL02_SaveUTI writes back out under the same keyword.
    ''' </summary>
    Private Sub LectApp(ByRef nufic As Short)
        Dim i, n As Short
        Dim IercXLS As Short
        Dim xpat As String
        ' These defaults hold when the file has no BECHE_PROF or MAT_PLATS record. Pied_numat = 0
        ' makes the save write an empty material name.
        gamBECHE = "HEA" : Pied_numat = 0

        Do Until EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "PLATINE_TROU"
                    pied.Platine_DiaTrou_Mode = xai(2)
                    pied.Platine_DiaTrou_ModeVal = xad(3)
                    pied.Platine_DiaTrou_ValCal = xad(4)
                Case "PLAQUETTE_DIM"
                    pied.Plaquette_Ep = xad(2)
                    pied.Plaquette_Dim_Mode = xai(3)
                    pied.Plaquette_Dim_ModeVal = xad(4)
                    pied.Plaquette_Dim_ValCal = xad(5)

                Case "BECHE_PROF"
                    gamBECHE = UCase(xac(2)) : refBECHE = xai(3)
                    ' The shear key is checked only when the fourth field reads VERIF in any
                    ' letter case; any other text gives 0.
                    Vimpose(35) = IIf(UCase(xac(4)) = "VERIF", 1, 0)
                Case "MAT_BECHE" : Beche_numat = NuMaterio(xac(2), False, -2147484)

                Case "COEF_ADAPT"
                    psiac = xas(2)
                    ' A zero or missing coefficient is replaced by 1.185.
                    If psiac = 0 Then psiac = 1.185

                Case "MAT_PLATS" : Pied_numat = NuMaterio(xac(2), False, -2147484)

                Case "RAID_ART"
                    don2.R_Art.d_ext_raid = xad(2)
                    don2.R_Art.ang = xad(3)
                    don2.R_Art.ep_horiz = xad(4) : don2.R_Art.ep_obliq = xad(5)
                    don2.R_Art.larg = xad(6) : don2.R_Art.haut = xad(7)
                    don2.R_Art.pos = xai(8)

                Case "OPTIONS"
                    ' Any nonzero value switches an option on.
                    BL2_ToujoursTiges = xad(2) <> 0
                    BL2_ToujoursBeche = xad(3) <> 0
                    BL2_NoEffHoriz = xad(4) <> 0
                    BL2_ENC_Beche_Pos = xai(5)

                Case "PRESCELL", "PRESCEL", "PRE" : pied.PRE_e = xad(2)

                ' LoadQval takes its bounds as variables, so i and n are set before each call.
                ' Here slots 1 to 3 hold the plate values.
                Case "PLATINE" : n = 1 : i = 3 : Call LoadQval(n, i)
                Case "CALAGE" : pied.Calage_Ep = xad(2)
                Case "BOULON" : i = 5 : n = 6 : Call LoadQval(i, n)
                Case "BECHE" : i = 34 : n = 35 : Call LoadQval(i, n)

                Case "ADHER"
                    ' Only a positive value overrides the adhesion in slot 22; zero or a negative
                    ' value keeps the current one.
                    If xad(2) > 0 Then qval(2, 22) = xad(2)

                ' Setting slot 41 (or 47 for RAIDT) to 1 marks the stiffener as present, which
                ' adds a row to the saved block.
                Case "RAIDL" : qval(2, 41) = 1 : i = 43 : n = 44 : Call LoadQval(i, n)
                Case "RAIDT" : qval(2, 47) = 1 : i = 49 : n = 50 : Call LoadQval(i, n)

                ' Slots 8, 13 and 18 flag the external, internal and central welds in the same
                ' way.
                Case "FILE.EXT" : qval(2, 8) = 1 : i = 9 : n = 12 : Call LoadQval(i, n)
                Case "FILE.INT" : qval(2, 13) = 1 : i = 15 : n = 16 : Call LoadQval(i, n)
                Case "FILE.CEN" : qval(2, 18) = 1 : i = 21 : n = 21 : Call LoadQval(i, n)

                Case "TIGE"
                    pied.TIG.typ = xad(2)
                    ' A nonzero number imposes the rod value and sets Vimpose(23) to -1. Otherwise
                    ' the value is read from the text after its first character, so a field such
                    ' as X24 gives 24.
                    If xad(3) <> 0 Then Vimpose(23) = -1 : qval(2, 23) = xad(3) _
                    Else qval(2, 23) = Val(Mid(xac(3), 2))

                Case ""
                Case "FIN" : Exit Do
                Case Else : IercXLS = -62 : xpat = msgout(IercXLS, fic, "", xac(1)) : his(xpat, False, False)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Loads the coefficient tables from file f. A missing file returns at once and leaves every
    ''' table as it was.
    ''' </summary>
    Public Sub LireCoefROCK(ByRef f As String)
        Dim m, i, NuFic As Short, nom As String

        If Dir$(f) = "" Then Exit Sub
        NuFic = FreeFile() : FileOpen(NuFic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        m = 0
        ' Lines that match no table heading are skipped. The values after a heading are read with
        ' Input, so they are split on delimiters and not on lines.
        Do Until EOF(NuFic)
            nom = LineInput(NuFic)
            Select Case nom
                Case "RC_TABLEAU1"
                    For i = 1 To 11 : Input(NuFic, RcTab1(i)) : Next i

                Case "RC_TABLEAU2"
                    For i = 1 To 14 : Input(NuFic, RcTab2(i)) : Next i

                Case "RC_TABLEAU3"
                    ' Tables 3 and 125 start with their point count, which sizes their arrays.
                    Input(NuFic, RcTab3_n)
                    ' ReDim drops any earlier points, and index 0 stays unused because the loop
                    ' starts at 1.
                    ReDim RcTab3_x(RcTab3_n), RcTab3_y(RcTab3_n)
                    For i = 1 To RcTab3_n
                        Input(NuFic, RcTab3_x(i))
                        Input(NuFic, RcTab3_y(i))
                    Next i

                Case "RC_TABLEAU125"
                    Input(NuFic, RcTab125_n)
                    ReDim RcTab125_x(RcTab125_n), RcTab125_y(RcTab125_n)
                    For i = 1 To RcTab125_n
                        Input(NuFic, RcTab125_x(i))
                        Input(NuFic, RcTab125_y(i))
                    Next i

                ' Table 5 has 5 rows, each with a value at index 0 followed by 22 more.
                Case "RC_TABLEAU5"
                    For m = 1 To 5
                        Input(NuFic, rctab5(m, 0))
                        For i = 1 To 22 : Input(NuFic, rctab5(m, i)) : Next i
                    Next m
            End Select
        Loop
        FileClose(NuFic)
    End Sub

    ''' <summary>
    ''' Appends to ficlia one DON_ATT block per attachment, after deleting that attachment's old
    ''' blocks.
    ''' </summary>
    Public Sub BL02_SaveUTI()
        Dim natt, ipied, npie, i As Short
        Dim f As String, cha As String, nfic As Short, qte1 As Single, qte2 As Single, L1, L2 As Short, L3, L4 As Single
        Dim n1 As Short, mm1 As Single

        f = "" : i = 4
        ' The count must equal the rows written below: 16 fixed rows, 16 rows after the optional
        ' ones (20 + 2 + 1 + 6 + 2 + 1 = 32 in all), plus one per flag. For example, RAIDL and
        ' FILE.EXT flagged gives 34. Adding a written row means raising this count.
        npie = 20
        If qval(2, 41) = 1 Then npie = npie + 1
        If qval(2, 47) = 1 Then npie = npie + 1
        If qval(2, 8) = 1 Then npie = npie + 1
        If qval(2, 13) = 1 Then npie = npie + 1
        If qval(2, 18) = 1 Then npie = npie + 1
        npie = npie + 2 'plaque et prescel
        npie = npie + 1 'tige
        npie = npie + 6 'hypotheses calcul (5+1)
        npie = npie + 2 'beche et fin
        npie = npie + 1
        ' The count is kept as text so it can be restored for each attachment, because npie is
        ' then reused as the running row number.
        cha = npie

        'efface la table de chaque attache
        For n1 = 1 To nbAtt : Call UTI.delBlocUTI(ficlia, "???_ATT", ATT_info(n1).att_num) : Next n1
        ' The handle is also stored in savUTI_nufic.
        nfic = FreeFile() : FileOpen(nfic, ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1) : savUTI_nufic = nfic

        ' The larger of the steel and concrete ratios is passed to savUTIRES for every attachment.
        txtrvmax = maxi(txtrvACIER, txTrvBeton)
        L1 = qval(2, 5) : mm1 = qval(2, 23) * 10
        L2 = (qval(2, 9) + qval(2, 14)) * 2 + qval(2, 19)
        qte1 = qval(2, 6)

        ' The bolt and section lists are built once here and then saved per attachment inside the
        ' loop.
        Call A02_Métré_LstBou()
        Call A02_Métré_LstSec()

        ' Every attachment gets the same foot data. Only natt changes between blocks.
        For n1 = 1 To nbAtt
            natt = ATT_info(n1).att_num
            ' Restores the row count before each block.
            npie = CShort(cha)
            Call DecBlocUTI(nfic, "DON_ATT", npie, i, 2, natt)

            If Pied_numat > 0 Then f = NomMateriau(Pied_numat)
            WriteLine(nfic, 1, "ACIER", f, Plats_sigmaAdm, 21000, psiac, Plats_sigmaAdm)
            WriteLine(nfic, 2, "MASSIF", "", Ebeton, sigbet, hmas, lmas)

            ipied = 3 : Call WriteQval(nfic, ipied, "PLATINE", 1, 3, i)
            ipied = 4 : Call WriteQval(nfic, ipied, "BOULON", 5, 6, i)
            ipied = 5 : Call WriteQval(nfic, ipied, "BECHE", 34, 35, i)
            WriteLine(nfic, 6, "ADHER", "", qval(2, 22), rotmax, 0, 0)
            ipied = 7
            Call WriteQval(nfic, ipied, "TIGE" & pied.TIG.typ, 23, 23, i)
            WriteLine(nfic, 8, "PRESCEL", "", pied.PRE_e, pied.Calage_Ep, pied.PRE_Pdia_tx, 0)

            WriteLine(nfic, 9, "TROU", "", qval(2, 26), pied.Platine_DiaTrou_Mode, pied.Platine_DiaTrou_ModeVal, pied.Platine_DiaTrou_ValCal)
            WriteLine(nfic, 10, "RESULT", "", sigACIER, txtrvACIER, sigBETON, txTrvBeton)
            WriteLine(nfic, 11, "BOU_DIA", "TG" & pied.TIG.typ & ".", L1, mm1, pied.TIG.SensCrosses, 0)
            qte2 = qval(2, 3) * 10
            L3 = qval(2, 1) * 10 : L4 = qval(2, 2) * 10
            WriteLine(nfic, 12, "PLA", "", qte2, L4, L3, CInt(okass))
            WriteLine(nfic, 13, "OPT", "", BL2_ToujoursTiges, BL2_ToujoursBeche, BL2_NoEffHoriz, BL2_ENC_Beche_Pos)
            WriteLine(nfic, 14, "RAID_ART_1", "", don2.R_Art.d_ext_raid, don2.R_Art.ang, don2.R_Art.ep_obliq, don2.R_Art.larg)
            WriteLine(nfic, 15, "RAID_ART_2", "", don2.R_Art.ep_horiz, don2.R_Art.sig_Robliq, don2.R_Art.sig_Rhoriz, don2.R_Art.txtrv)
            WriteLine(nfic, 16, "RAID_ART_3", "", don2.R_Art.haut, don2.R_Art.haut_cal, don2.R_Art.pos, don2.R_Art.d_ext_raid_cal)

            ' These optional rows follow the same flags and the same order as the count above, so
            ' the block length matches its header.
            If qval(2, 41) = 1 Then
                npie = npie + 1
                Call WriteQval(nfic, npie, "RAIDL", 43, 44, i)
            End If
            If qval(2, 47) = 1 Then
                npie = npie + 1
                Call WriteQval(nfic, npie, "RAIDT", 49, 50, i)
            End If

            If qval(2, 8) = 1 Then
                npie = npie + 1
                Call WriteQval(nfic, npie, "FILE.EXT", 9, 12, i)
            End If
            If qval(2, 13) = 1 Then
                npie = npie + 1
                Call WriteQval(nfic, npie, "FILE.INT", 15, 16, i)
            End If
            If qval(2, 18) = 1 Then
                npie = npie + 1
                Call WriteQval(nfic, npie, "FILE.CEN", 19, 21, i)
            End If

            ' These rows are written unconditionally and make up the 16 that follow the optional
            ' ones.
            npie = npie + 1
            WriteLine(nfic, npie, "PROF_BECHE_1", gamBECHE, pBECHE.h, pBECHE.tw, pBECHE.b, pBECHE.tf)

            npie = npie + 1
            WriteLine(nfic, npie, "PROF_BECHE_2", NomMateriau(Beche_numat), pBECHE.r, pBECHE.typ, refBECHE, pied.Beche_Lng)

            npie = npie + 1
            WriteLine(nfic, npie, "VAL1_CALCUL", "", _
            BETON_Platine_SigmaAdm, BETON_SigmaAdm, sigmTigeAdm, BECHE_SigmaB)

            npie = npie + 1
            WriteLine(nfic, npie, "VAL2_CALCUL", "", _
            qval(2, 36), beche_Vadm_mini, BL2_Pla_Sigma4, CShort(BL2_EpPla_Out))

            npie = npie + 1
            WriteLine(nfic, npie, "VAL3_CALCUL", "", _
            BL2_EpPla_min, BL2_EpPlaMode, qval(2, 53), qval(2, 54))

            npie = npie + 1
            WriteLine(nfic, npie, "VAL4_CALCUL", "", _
              qval(2, 55), qval(2, 56), qval(2, 57), CShort(Beche_NoVerif_DIM))

            npie = npie + 1
            WriteLine(nfic, npie, "TIGE_CALCUL1", "", _
            CShort(pied.Tige_Add80), pied.Tige_TxMax, pied.Tige_Add80_Ap, pied.TIG.VP)

            npie = npie + 1
            WriteLine(nfic, npie, "TIGE_CALCUL2", "", _
            pied.TIG.Np, pied.TIG.MP, pied.TIG.Wpl, pied.TIG.exc)

            npie = npie + 1
            WriteLine(nfic, npie, "TIGE_CALCUL3", "", _
            pied.TIG.DiaCis, CShort(pied.Tige_TxMaxAdd80), pied.Tige_Add80_TxMax, pied.Tige_Add80_rapVN)

            npie = npie + 1
            WriteLine(nfic, npie, "TIGE_CALCUL4", "", _
            pied.Tige_Add80_Mu, pied.Tige_Add80_Muv, 0, pied.Tige_Add80_nucmbmax_Ry)

            npie = npie + 1
            WriteLine(nfic, npie, "TIGE_CALCUL5", "", _
            pied.Tige_Add80_nucmbmax_Rx, pied.Tige_Add80_nucmbmax_Mz, pied.Tige_Add80_Vy, pied.Tige_Add80_Nx)

            npie = npie + 1
            WriteLine(nfic, npie, "TIGE_CALCUL6", "", _
                    pied.Tige_Add80_Mz, pied.Tige_SigAdm, pied.Tige_Add80_nucmbmax_nupos, CInt(pied.TIG.PRE_NoShear))

            npie = npie + 1
            WriteLine(nfic, npie, "PLAQUETTE", "", _
                          pied.Plaquette_Ep, pied.Plaquette_Dim_Mode, pied.Plaquette_Dim_ModeVal, pied.Plaquette_Dim_ValCal)


            npie = npie + 1
            WriteLine(nfic, npie, "POTO.ART_TRACTION", "", _
            pied.PotoArt_Nt, pied.PotoArt_s, pied.PotoArt_ame_slimit, pied.PotoArt_ame_Ntmax)

            npie = npie + 1
            WriteLine(nfic, npie, "POTO.ART_TRACTION2", "", _
            pied.PotoArt_pla_Ntmax, 0, 0, 0)

            npie = npie + 1
            WriteLine(nfic, npie, "TP.T1T2MIN", "", _
                      pied.tp_t1min, pied.tp_t2min, pied.TIG.FlexionMode, CShort(pied.Verif_PLA_soudable))


            ' Result summary for this attachment, using the combined ratio.
            Call savUTIRES(e_JType.Base_Isection, natt, txtrvmax, okass, 0)

            Call ATT_Métré_LstBou_SaveUTI(natt)
            Call ATT_Métré_LstSec_SaveUTI(natt)
            ' The display output is saved only when option 2 has AutoSave set.
            If OptAffAtt(2).AutoSave Then Call BL02_SaveUTI_aff(natt)

        Next n1
        ' The file stays open across all attachments and is closed once at the end.
        FileClose(nfic)
    End Sub


End Module
