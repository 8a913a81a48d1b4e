' Reads keyword-tagged records from file number 27 into calculation globals: each pass of a loop
' calls UTILectLig(27), upper-cases the first text field xac(1) as the record key, and copies
' numbered fields from xai (integers), xad (reals) and xac (text) into the matching members.
' BLUTI_Load04 fills the Att04 gusset attributes and sends bolt-group records to BLUTI_Load04_bou
' and WELD_ records to BLUTI_LoadWELD. BLUTI_Load02 first resets the column-base data to defaults,
' then overwrites them with whatever records the file holds. After its loop it derives missing
' values and closes file 27. Both loops read exactly nlin records, so nlin must be set for the
' block before either is called.
Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form


    Private Sub BLUTI_Load04()
        Dim i As Short, i4 As Short
        Dim qca As String
        ' Upper-casing the key makes matching case-insensitive; a key that no Case matches, and
        ' that does not start with WELD_, reads the line and changes nothing.
        For i = 1 To nlin
            UTILectLig(27) : qca = UCase(xac(1))
            Select Case qca
                Case "CAL"
                    Att04.DeformationGenante = xai(1)
                    Att04.nberr = xai(2)
                    Att04.PGOU_NoVerifPince = CBool(xai(3))
                    Att04.FiletageNoCis = CBool(xad(4))
                    Att04.PGOU_BlockShearing = xai(5)

                Case "MEMB"
                Case "BOU.INI_MEMB_1" : BLUTI_Load04_bou(Att04.memb1_bou_ini)
                Case "BOU.INI_MEMB_2" : BLUTI_Load04_bou(Att04.memb2_bou_ini)
                Case "BOU.CAL_MEMB_1" : BLUTI_Load04_bou(Att04.memb1_bou_cal)
                Case "BOU.CAL_MEMB_2" : BLUTI_Load04_bou(Att04.memb2_bou_cal)
                Case "GOUSSET"
                    Att04.PGOU_e = xad(1)
                    Att04.PGOU_numat = xai(2)
                    Att04.PGOU_dx_avant = xad(3)
                    Att04.PGOU_dx_arriere = xad(4)
                    Att04.PGOU_PostTrait = xai(5)
                    Att04.PGOU_PostTrait_LstBord = xai(6)

                ' This is a string range compared character by character, and the last character
                ' of the key becomes the diag index, e.g. "BOU.INI_DIAG_2" gives i4 = 2.
                Case "BOU.INI_DIAG_1" To "BOU.INI_DIAG_" & 3
                    i4 = Strings.Right(qca, 1) : BLUTI_Load04_bou(Att04.diag(i4).bou_ini)

                ' The BOU.CAL_ range is tested after the BOU.INI_ range, so the INI_/CAL_ part of
                ' the key decides whether the bolts go into bou_ini or bou_cal of the same diag
                ' entry.
                Case "BOU.CAL_DIAG_1" To "BOU.CAL_DIAG_" & 3
                    i4 = Strings.Right(qca, 1) : BLUTI_Load04_bou(Att04.diag(i4).bou_cal)

                ' For "DIAG_3", i4 = 3, and fields 1 to 3 go to that entry's clearance, copy flag
                ' and overhang.
                Case "DIAG_1" To "DIAG_" & 3
                    i4 = Strings.Right(qca, 1)
                    Att04.diag(i4).jeu_prim = xad(1)
                    Att04.diag(i4).CopieDiag1 = xai(2)
                    Att04.diag(i4).PGOU_Débord = xad(3)

                Case Else
                    ' WELD_ keys are passed on whole with the shared weld structure, so
                    ' BLUTI_LoadWELD can tell the weld records apart by their suffix.
                    If wStrLeft(qca, "WELD_") Then BLUTI_LoadWELD(qca, Att04.weld)

            End Select
        Next i
    End Sub
    ''' <summary>
    ''' Declared ByRef so that the seven fields are written into the bolt-group member passed by the
    ''' caller. Fields 5 and 6 are read as integers and the rest as reals.
    ''' </summary>
    Private Sub BLUTI_Load04_bou(ByRef bou As BL04_module_AttCORN_Gousset.t_bl4_bou)
        bou.diabou = xad(1)
        bou.ecart = xad(2)
        bou.pince1 = xad(3)
        bou.pince2 = xad(4)
        bou.nbre = xai(5)
        bou.NuQual = xai(6)
        bou.trusq = xad(7)
    End Sub

    Private Sub BLUTI_Load02()
        Dim ii1 As Short, i1 As Short, i4 As Short, er As Short
        Dim qca As String

        ' Defaults come before the loop so that any record missing from the file leaves a known
        ' value in place of a value left from an earlier load.
        IniDon_Pied()
        pBECHE.typ = METAL.e_SectionForm.I
        BETON_Platine_SigmaAdm = 1.13333
        BETON_SigmaAdm = 1.13333
        sigmTigeAdm = 24
        qval(2, 36) = 0
        beche_Vadm_mini = 0
        BL2_Pla_Sigma4 = 0
        Plats_sigmaAdm = 24
        qval(2, 53) = 0
        qval(2, 54) = 0

        qval(2, 55) = 0
        qval(2, 56) = 0
        qval(2, 57) = 0

        ' Together with the zero values below, this mode feeds the test after the loop that fills
        ' in a default hole diameter when the file gives no TROU record.
        pied.Platine_DiaTrou_Mode = CType(3, e_TrouMode)
        pied.Platine_DiaTrou_ModeVal = 0
        pied.Platine_DiaTrou_ValCal = 0

        pied.tp_t1min = 0
        pied.tp_t2min = 0


        ' The label nxq just before Next lets the BECHE case leave early and go straight to the
        ' next record.
        For i4 = 1 To nlin
            UTILectLig(27) : qca = UCase(xac(1))
            Select Case qca
                ' SensCrosses is also set by the TIGE records, so whichever of these records comes
                ' last in the file wins.
                Case "BOU_DIA"
                    pied.TIG.SensCrosses = xai(3)
                Case "VAL1_CALCUL"
                    BETON_Platine_SigmaAdm = xad(1)
                    BETON_SigmaAdm = xad(2)
                    sigmTigeAdm = xad(3)
                    BECHE_SigmaB = xad(4)
                Case "VAL2_CALCUL"
                    qval(2, 36) = xad(1)
                    beche_Vadm_mini = xad(2)
                    BL2_Pla_Sigma4 = xad(3)
                    BL2_EpPla_Out = CBool(xad(4))
                Case "VAL3_CALCUL"
                    BL2_EpPla_min = xai(1)
                    BL2_EpPlaMode = xai(2)
                    qval(2, 53) = xad(3)
                    qval(2, 54) = xad(4)
                Case "VAL4_CALCUL"
                    qval(2, 55) = xad(1)
                    qval(2, 56) = xad(2)
                    qval(2, 57) = xad(3)
                    Beche_NoVerif_DIM = CBool(xai(4))
                Case "PROF_BECHE_1"
                    gamBECHE = xac(2)
                    pBECHE.h = xad(1) : pBECHE.tw = xad(2) : pBECHE.b = xad(3) : pBECHE.tf = xad(4)
                Case "PROF_BECHE_2"
                    pBECHE.r = xad(1)
                    pBECHE.typ = xai(2)
                    refBECHE = xad(3)
                    pied.Beche_Lng = xad(4)
                    ' The material is looked up from the text in field 2, while the real fields 1,
                    ' 3 and 4 hold the profile data.
                    Beche_numat = NuMaterio(xac(2), False, -2147484)


                Case "RAID_ART_1"
                    don2.R_Art.d_ext_raid = xad(1) : don2.R_Art.ang = xad(2) : don2.R_Art.ep_obliq = xad(3) : don2.R_Art.larg = xad(4)
                Case "RAID_ART_2"
                    don2.R_Art.ep_horiz = xad(1) : don2.R_Art.sig_Robliq = xad(2) : don2.R_Art.sig_Rhoriz = xad(3) : don2.R_Art.txtrv = xad(4)
                Case "RAID_ART_3"
                    don2.R_Art.haut = xad(1) : don2.R_Art.haut_cal = xad(2) : don2.R_Art.pos = xai(3) : don2.R_Art.d_ext_raid_cal = xad(4)

                Case "OPT"
                    BL2_ToujoursTiges = CBool(xad(1))
                    BL2_ToujoursBeche = CBool(xad(2))
                    BL2_NoEffHoriz = CBool(xad(3))
                    BL2_ENC_Beche_Pos = xai(4)

                Case "RESULT"
                    sigACIER = xad(1) : txtrvACIER = xad(2) : sigBETON = xad(3) : txTrvBeton = xad(4)
                Case "TROU"
                    qval(2, 26) = xad(1)
                    pied.Platine_DiaTrou_Mode = xai(2)
                    pied.Platine_DiaTrou_ModeVal = xad(3)
                    pied.Platine_DiaTrou_ValCal = xad(4)


                Case "ACIER"
                    ' A fourth field of zero or less keeps the default of 24 set above.
                    Pied_numat = IIf(xac(2) > "", NuMaterio(xac(2), False, -2147484), 0)
                    psiac = xad(3)
                    If xad(4) > 0 Then Plats_sigmaAdm = xad(4)
                Case "MASSIF"
                    Ebeton = xad(1) : sigbet = xad(2)
                    hmas = xad(3) : lmas = xad(4)
                Case "PLATINE" : decodeQval(1, 3)


                Case "PLA" : okass = CBool(xai(4))
                Case "BOULON" : decodeQval(5, 6)
                Case "BECHE"
                    ' The profile family defaults to HEA and is replaced by the key text from its
                    ' third character on, e.g. "P:IPE" gives IPE. An HEA with reference 0 becomes
                    ' HEA 100.
                    gamBECHE = "HEA" : decodeQval(34, 35) : If Len(xac(2)) > 2 Then gamBECHE = Mid(xac(2), 3)
                    refBECHE = qval(2, 35)
                    If gamBECHE = "HEA" And refBECHE = 0 Then refBECHE = 100
                    ' profenr returns a packed index ii1 and a status er. Whatever the outcome,
                    ' the shear key must end up as an I-section, and any other section falls back
                    ' to HEA 100.
                    METAL.profenr(gamBECHE, refBECHE, ii1, er)
                    Select Case er
                        Case 0
                            ' The packed index holds the family in units of 101, e.g. ii1 = 2305
                            ' gives family 22. When that family is an I-section, the profile is
                            ' kept as read.
                            i1 = ii1 \ 101 : If METAL.gam(i1).typ = METAL.e_SectionForm.I Then GoTo nxq
                            gamBECHE = "HEA" : refBECHE = 100
                        Case 1 : gamBECHE = "HEA" : refBECHE = 100
                        ' In this single-line If, the fallback and the GoTo both depend on the
                        ' condition. When the family is an I-section, execution goes on to pick
                        ' its first profile, e.g. family 5 gives ii1 = 506, and PROFlab writes
                        ' that profile's family and reference back.
                        Case 2 : i1 = METAL.QnuGam(gamBECHE) : If METAL.gam(i1).typ <> METAL.e_SectionForm.I Then gamBECHE = "HEA" : refBECHE = 100 : GoTo nxq
                            ii1 = i1 * 101 + 1
                            METAL.PROFlab(ii1, gamBECHE, refBECHE)
                    End Select


                Case "ADHER" : qval(2, 22) = xad(1) : rotmax = xad(2)
                ' The last character of the key is the rod type, e.g. "TIGE3" sets typ = 3.
                Case "TIGE1" To "TIGE4"
                    pied.TIG.typ = Val(Strings.Right(xac(1), 1))
                    decodeQval(23, 23)
                    pied.TIG.SensCrosses = xai(3)

                Case "PRESCEL" : pied.PRE_e = xad(1) : pied.Calage_Ep = xad(2)
                ' Setting slot 41 to 1 marks this optional part as present before its data slots
                ' are decoded. FILE.EXT, FILE.INT, FILE.CEN and RAIDT follow the same pattern.
                Case "RAIDL" : qval(2, 41) = 1 : decodeQval(43, 44)
                Case "RAIDT" : qval(2, 47) = 1 : decodeQval(49, 50)
                Case "FILE.EXT" : qval(2, 8) = 1 : decodeQval(9, 12)
                Case "FILE.INT" : qval(2, 13) = 1 : decodeQval(15, 16)
                Case "FILE.CEN" : qval(2, 18) = 1 : decodeQval(19, 21)
                Case "PLAQUETTE"
                    pied.Plaquette_Ep = xad(1)
                    pied.Plaquette_Dim_Mode = xai(2)
                    pied.Plaquette_Dim_ModeVal = xad(3)
                    pied.Plaquette_Dim_ValCal = xad(4)

                Case "TIGE_CALCUL1"
                    pied.Tige_Add80 = CBool(xai(1))
                    pied.Tige_TxMax = xad(2)
                    pied.Tige_Add80_Ap = xad(3)
                    pied.TIG.VP = xad(4)


                Case "TIGE_CALCUL2"
                    pied.TIG.Np = xad(1)
                    pied.TIG.MP = xad(2)
                    pied.TIG.Wpl = xad(3)
                    pied.TIG.exc = xad(4)

                Case "TIGE_CALCUL3"
                    pied.TIG.DiaCis = xad(1)
                    pied.Tige_TxMaxAdd80 = CBool(xad(2))
                    pied.Tige_Add80_TxMax = xad(3)
                    pied.Tige_Add80_rapVN = xad(4)

                Case "TIGE_CALCUL4"
                    pied.Tige_Add80_Mu = xad(1)
                    pied.Tige_Add80_Muv = xad(2)
                    pied.Tige_Add80_nucmbmax_Ry = xad(4)

                Case "TIGE_CALCUL5"
                    pied.Tige_Add80_nucmbmax_Rx = xad(1)
                    pied.Tige_Add80_nucmbmax_Mz = xad(2)
                    pied.Tige_Add80_Vy = xad(3)
                    pied.Tige_Add80_Nx = xad(4)

                Case "TIGE_CALCUL6"
                    pied.Tige_Add80_Mz = xad(1)
                    pied.Tige_SigAdm = xad(2)
                    pied.Tige_Add80_nucmbmax_nupos = xai(3)
                    pied.TIG.PRE_NoShear = CBool(xai(4))

                Case "POTO.ART_TRACTION"
                    pied.PotoArt_Nt = xad(1)
                    pied.PotoArt_s = xad(2)
                    pied.PotoArt_ame_slimit = xad(3)
                    pied.PotoArt_ame_Ntmax = xad(4)


                Case "TP.T1T2MIN"
                    pied.tp_t1min = xad(1)
                    pied.tp_t2min = xad(2)
                    ' Abs stores a negative mode as positive.
                    pied.TIG.FlexionMode = Math.Abs(xai(3))
                    pied.Verif_PLA_soudable = CBool(xai(4))

                Case "POTO.ART_TRACTION2"
                    pied.PotoArt_pla_Ntmax = xad(1)
            End Select
nxq:
        Next i4
        ' A shear key length missing from the file is taken from slot 34 divided by 100, e.g. 200
        ' gives 2.
        If pied.Beche_Lng = 0 Then pied.Beche_Lng = qval(2, 34) / 100
        ' This runs only when the TROU record was absent or gave zeros. The ratio then defaults to
        ' 1.8 times slot 5 divided by 1000, e.g. slot 5 = 20 gives 0.036.
        If pied.Platine_DiaTrou_Mode = e_TrouMode.Rapport And
           pied.Platine_DiaTrou_ModeVal = 0 And
           pied.Platine_DiaTrou_ValCal = 0 Then
            pied.Platine_DiaTrou_Mode = e_TrouMode.Rapport
            pied.Platine_DiaTrou_ModeVal = 1.8
            pied.Platine_DiaTrou_ValCal = qval(2, 5) / 1000 * pied.Platine_DiaTrou_ModeVal
        End If

        ' File 27 is closed only after all nlin records have been read.
        FileClose(27)

    End Sub

End Class
