' Reads keyword-tagged records into the Att09, att10 and Att11 structures and into the display
' options, with one loader for each target. Each loader runs nlin times. On each pass it calls
' UTILectLig(27) to fetch the next record, upper-cases xac(1) as the keyword, and copies values by
' index from xad, xai, xac and xas into the fields that keyword selects. A keyword that is not
' listed is skipped, and fields that no record names keep their earlier values. Option Strict Off
' lets these values be assigned with implicit narrowing conversions.
Option Strict Off
Option Explicit On
Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills Att09 from weld, plate, bolt-layout and bolt-diameter records. Each keyword sets its
    ''' own group of fields, so the order of records does not matter. If a keyword repeats, the last
    ''' record read wins.
    ''' </summary>
    Public Sub BLUTI_Load09()
        Dim nn As Short
        Dim mot As String
        ' Reads exactly nlin records, so nlin must already hold the count for this section when
        ' the method is called. If nlin is 0 or less, nothing is read.
        For nn = 1 To nlin
            UTILectLig(27)
            ' Keywords are matched after UCase, so "soud" and "SOUD" select the same case.
            ' Separators are not normalised, so "BRD_E" and "BRD.E" are different keywords.
            mot = UCase(xac(1))

            Select Case mot

                Case "SOUD"
                    Att09.WLD_a_ini = xad(1)
                    Att09.WLD_a = xad(2)
                    Att09.WLD_numat_ini = xai(3)
                    Att09.WLD_numat = xai(4)
                    Att09.WLD_fy = xad(5)
                    Att09.WLD_txtrv = xad(6)

                Case "BRD_E"
                    Att09.BRD_e_ini = xad(1)
                    Att09.BRD_e = xad(2)
                    Att09.BRD_numat_ini = xai(3)
                    Att09.BRD_numat = xai(4)


                Case "BRD.C"
                    Att09.BrdC_Dia_ini = xad(1)
                    Att09.BrdC_Dia = xad(2)

                Case "BRD.R"
                    Att09.BrdR_B_ini = xad(1)
                    Att09.BrdR_B = xad(2)
                    Att09.BrdR_H_ini = xad(3)
                    Att09.BrdR_H = xad(4)

                ' The file name comes from xac(2) while sig comes from xad(2). The same index is
                ' used in two different arrays for unrelated values.
                Case "BOU"
                    Att09.BouFic = xac(2)
                    Att09.BouClasse.ClasBou = xad(1)
                    Att09.BouClasse.sig = xad(2)
                    Att09.BouJeu = xad(3)
                    Att09.BOU_e1_ini = xad(4)
                    Att09.BOU_e1 = xad(5)

                Case "BOU.C"
                    ' Any nonzero integer counts as True, so 1, 2 and -1 all set the pair flag.
                    ' Only 0 clears it.
                    Att09.BrdC_NbBou_Pair = (xai(1) <> 0)
                    Att09.BrdC_Bou_NbIni = xai(2)
                    Att09.BrdC_Bou_Nb = xai(3)

                Case "BOU.R"
                    Att09.BrdR_Bou_PosIni = xai(1)
                    Att09.BrdR_Bou_Pos = xai(2)
                    Att09.BrdR_Bou_NbIni = xai(3)
                    Att09.BrdR_Bou_Nb = xai(4)
                    Att09.BrdR_Bou_dist_ini = xad(5)


                Case "BOU_DIA"
                    Att09.BouDia.diabou = xad(1)
                    Att09.BouDia.DiaCle = xad(2)
                    Att09.BouDia.DiaRond = xad(3)
                    Att09.BouDia.DiaTrou = xad(4)
                    Att09.BouDia.EpRond = xad(5)
                    Att09.BouDia.Hcle = xad(6)
                    Att09.BouDia.surf = xad(7)

            End Select

        Next nn
    End Sub


    ''' <summary>
    ''' Fills att10 from plain keywords, from keywords prefixed "D1." to "D3." or "R1." to "R3."
    ''' that target diag(1) to diag(3), and from "PWLD_" keywords handled by BLUTI_LoadWELD.
    ''' </summary>
    Public Sub BLUTI_Load10()

        Dim nn, im, j As Short
        Dim mot, D As String

        For nn = 1 To nlin
            UTILectLig(27)
            mot = UCase(xac(1))

            Select Case mot
                Case "XYGOU"
                    ' The second text field picks the axis. Any value other than X or Y leaves
                    ' PGOU unchanged.
                    Select Case UCase(xac(2))

                        Case "X"
                            ' Copies the first ncoln numeric values into PGOU(1..ncoln), one
                            ' coordinate per point. For example, with ncoln = 3, xad(1), xad(2)
                            ' and xad(3) become the x of points 1, 2 and 3.
                            For im = 1 To ncoln
                                att10.PGOU(im).x = xad(im)
                            Next im
                        Case "Y"
                            For im = 1 To ncoln
                                att10.PGOU(im).y = xad(im)
                            Next im

                    End Select

                Case "P.GOU"
                    att10.GOU_e = xad(1)
                    att10.GOU_B = xad(2)
                    att10.GOU_H = xad(3)
                    att10.GOU_sigma = xad(4)
                    att10.PGOU_txtrv = xad(5)
                    att10.PGOU_numat_ini = xai(6)
                    att10.PGOU_fy = xad(7)
                    att10.PGOU_np = xai(8)
                    att10.PGOU_PdiaMAX = xad(9)
                    ' PGOU_numat is taken from xad, while PGOU_numat_ini just above is taken from
                    ' xai.
                    att10.PGOU_numat = xad(10)

                Case "PGOU1"
                    att10.PGOU_dx_avant = xad(1)
                    att10.PGOU_dx_arriere = xad(2)
                    att10.PGOU_PostTrait = xai(3)
                    att10.PGOU_PostTrait_LstBord = xai(4)

                Case "CAL"
                    ' Each flag in this record is True for any nonzero integer, as in the other
                    ' Boolean fields.
                    att10.DeformationGenante = (xai(1) <> 0)
                    att10.txtrv = xad(2)
                    att10.nberr = xai(3)
                    att10.SBAR_NoVerif = (xai(4) <> 0)
                    att10.PGOU_NoVerifPince = (xai(5) <> 0)
                    att10.FiletageNoCis = (xai(6) <> 0)
                    att10.NoVerif_EpChp = (xai(7) <> 0)


                Case "BOU_1"
                    ' libbou and ficbou are written here as well as into att10, so the bolt label
                    ' and file name outlive this record.
                    libbou = xac(2)
                    att10.BouClasse.ClasBou = xad(1)
                    att10.BouClasse.sig = xad(2)

                Case "BOU_2"
                    ficbou = xac(2)
                    att10.BouFic = ficbou
                    att10.Bou_MaxTXTRV = xad(1)

                ' Handles keywords that matched no plain case. Only the prefix loop and the PWLD_
                ' check can act on them.
                Case Else


                    ' Tries the prefixes for diag 1, 2 and 3 in turn. The j that matches is the
                    ' index of the diag entry that receives the values.
                    For j = 1 To 3

                        D = "D" & j & "."
                        ' The inner cases compare mot with names that carry no "Dj." or "Rj."
                        ' prefix. They can match only if wStrLeft leaves mot in that unprefixed
                        ' form.
                        If wStrLeft(mot, D) Then

                            Select Case mot

                                Case "GOU_DIM"
                                    att10.diag(j).gchp.Gou_E_ini = xad(1)
                                    att10.diag(j).gchp.Gou_B_ini = xad(2)
                                    att10.diag(j).gchp.Gou_H_ini = xad(3)
                                    att10.diag(j).gchp.Gou_Coin = xad(4)
                                    att10.diag(j).gchp.GOU_e = xad(5)
                                    att10.diag(j).gchp.GOU_B = xad(6)
                                    att10.diag(j).gchp.GOU_H = xad(7)

                                Case "GOU_POS"
                                    att10.diag(j).gchp.Gou_Nb = xad(1)
                                    att10.diag(j).gchp.Gou_Pos = xad(2)
                                    att10.diag(j).gchp.GOU_numat = xad(3)
                                    att10.diag(j).gchp.fxmax = xad(4)
                                    att10.diag(j).gchp.GOU_fy = xad(5)
                                    att10.diag(j).gchp.SGOU_txtrv = xad(6)
                                    att10.diag(j).gchp.SGOU_Pdia = xad(7)
                                    att10.diag(j).gchp.SGOU_SigNet = xad(8)
                                    att10.diag(j).gchp.PGOU_Pdia = xad(9)

                                Case "BOU_DIA"
                                    att10.diag(j).gchp.BouDia.diabou = xad(1)
                                    att10.diag(j).gchp.BouDia.DiaCle = xad(2)
                                    att10.diag(j).gchp.BouDia.DiaRond = xad(3)
                                    att10.diag(j).gchp.BouDia.DiaTrou = xad(4)
                                    att10.diag(j).gchp.BouDia.EpRond = xad(5)
                                    att10.diag(j).gchp.BouDia.Hcle = xad(6)
                                    att10.diag(j).gchp.BouDia.surf = xad(7)

                                Case "BOU_X"
                                    att10.diag(j).gchp.Bou_NX = xad(1)
                                    att10.diag(j).gchp.Bou_dx_ini = xad(2)
                                    att10.diag(j).gchp.Bou_Pince1_ini = xad(3)
                                    att10.diag(j).gchp.Bou_Pince2_ini = xad(4)
                                    att10.diag(j).gchp.Bou_dx = xad(5)
                                    att10.diag(j).gchp.Bou_Pince1 = xad(6)
                                    att10.diag(j).gchp.Bou_Pince2 = xad(7)

                                Case "BOU_Y"
                                    att10.diag(j).gchp.BouDiaIni = xad(1)
                                    att10.diag(j).gchp.Bou_NY = xad(2)
                                    att10.diag(j).gchp.Bou_dy_ini = xad(3)
                                    att10.diag(j).gchp.Bou_dy = xad(4)
                                    att10.diag(j).gchp.BouJeu = xad(5)
                                    att10.diag(j).gchp.Bou_Sigma = xad(6)

                                Case "CHP_DIM"
                                    att10.diag(j).gchp.Chp_E_ini = xad(1)
                                    att10.diag(j).gchp.Chp_B_ini = xad(2)
                                    att10.diag(j).gchp.Chp_H_ini = xad(3)
                                    att10.diag(j).gchp.Chp_E = xad(4)
                                    att10.diag(j).gchp.Chp_B = xad(5)
                                    att10.diag(j).gchp.Chp_H = xad(6)
                                    att10.diag(j).gchp.Chp_E_mini = xad(7)

                                Case "WLD"
                                    att10.diag(j).gchp.Chp_Asoud_ini = xad(1)
                                    att10.diag(j).gchp.Gou_Asoud_ini = xad(2)
                                    att10.diag(j).gchp.Gou_Asoud = xad(3)
                                    att10.diag(j).gchp.W_TubChp_txtrv = xad(4)
                                    att10.diag(j).gchp.W_ChpGou_txtrv = xad(5)
                                    att10.diag(j).gchp.Chp_Asoud = xad(6)

                                Case "TOL"

                                    att10.diag(j).gchp.Jeu_Chape = xad(1)
                                    att10.diag(j).gchp.jeu_prim = xad(2)
                                    att10.diag(j).gchp.dx_local = xad(3)
                                    att10.diag(j).gchp.debord = xad(4)


                                Case "PEN"
                                    att10.diag(j).gchp.Gou_Pen = (xad(1) <> 0)
                                    att10.diag(j).gchp.Pen_L_ini = xad(2)
                                    att10.diag(j).gchp.Pen_L = xad(3)
                                    att10.diag(j).gchp.Pen_Asoud_ini = xad(4)
                                    att10.diag(j).gchp.Pen_Asoud = xad(5)
                                    att10.diag(j).gchp.Pen_Sou_txtrv = xad(6)
                                    att10.diag(j).gchp.Pen_Tub_txtrv = xad(7)

                            End Select

                        Else
                            ' The "Rj." family is tested only when the "Dj." prefix did not match
                            ' for this j. It fills fields directly on diag(j) rather than on its
                            ' gchp member.
                            D = "R" & j & "."
                            If wStrLeft(mot, D) Then

                                Select Case mot

                                    Case "1"
                                        att10.diag(j).CopieDiag1 = (xad(1) <> 0)
                                        att10.diag(j).fy = xad(2)
                                        att10.diag(j).MaxFx = xad(3)
                                        ' MinFx is read from xad(5). xad(4) is not read by this
                                        ' record.
                                        att10.diag(j).MinFx = xad(5)

                                    Case "2"
                                        att10.diag(j).dx_deb = xad(1)
                                        att10.diag(j).WLD_txtrv = xad(2)
                                        att10.diag(j).txtrv = xad(3)

                                    Case "3"
                                        att10.diag(j).BAR_EC3_Sx = xad(1)
                                        att10.diag(j).BAR_ClasseEC3 = xai(2)
                                        att10.diag(j).BAR_txtrv = xad(3)
                                        att10.diag(j).BAR_Np = xad(4)
                                        att10.diag(j).BAR_Nr = xad(5)

                                End Select


                            End If


                        End If
                    Next j

                    ' This check runs after the prefix loop for every keyword that reached Case
                    ' Else. A keyword starting with "PWLD_" is passed whole, together with
                    ' att10.PWLD, to BLUTI_LoadWELD.
                    D = "PWLD_"

                    If wStrLeft(mot, D) Then
                        BLUTI_LoadWELD(mot, att10.PWLD)
                    End If


            End Select

        Next nn

    End Sub

    ''' <summary>
    ''' Fills Att11 from the CAL1 record only. Every other keyword is skipped.
    ''' </summary>
    Public Sub BLUTI_Load11()
        Dim nn As Short
        Dim mot As String

        For nn = 1 To nlin
            UTILectLig(27)
            mot = UCase(xac(1))

            Select Case mot

                Case "CAL1"

                    ' CBool on an integer gives True for any nonzero value. This matches the (<>
                    ' 0) tests used for the other flags.
                    Att11.SBAR_NoVerif = CBool(xai(1))
                    Att11.exc_ini = xas(2)
                    Att11.exc = xas(3)

                    Att11.Regle = xai(4)
                    ' AngleJusqà20deg is True for any nonzero value in xai(5).
                    Att11.AngleJusqà20deg = (xai(5) <> 0)
            End Select

        Next nn

    End Sub


    ''' <summary>
    ''' Reads display options. Records whose keyword starts with "GEN." go to OptAffAtt_LoadUTI with
    ''' e_JType.TubeSoudure. The NOTA record sets A11_AffNotas_ArtNorme.
    ''' </summary>
    Public Sub BLUTI_Load11_Aff()
        Dim nn As Short
        Dim mot As String

        For nn = 1 To nlin
            UTILectLig(27)
            mot = UCase(xac(1))

            ' The "GEN." prefix is tested before the Select. A keyword such as "GEN.NOTA"
            ' therefore goes to OptAffAtt_LoadUTI and never reaches the NOTA case.
            If wStrLeft(mot, "GEN.") Then
                OptAffAtt_LoadUTI(e_JType.TubeSoudure, mot)
            Else

                Select Case mot

                    Case "NOTA"
                        ' Stored as the integer from xai(1), not converted to a Boolean, so values
                        ' other than 0 and 1 are kept as they are.
                        A11_AffNotas_ArtNorme = xai(1)
                End Select

            End If

        Next nn

    End Sub


End Class
