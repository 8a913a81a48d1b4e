' Sizes and checks the bolted end of an L or C section member fixed to a gusset plate.
' BL04_calcul_NbrBou either searches for the smallest bolt count whose bearing and shear stresses
' stay within limits, or takes the stored count. It then derives gross and net section resistances
' and, for L sections, a block shear check that can raise the count further. The stresses for a
' given count come from test_nb_bou_gosub, which is called again each time nt changes so that
' MTRV, MCRV, Tauc and F1 match the final count. When Ed is set, results are printed to an RTF
' table or to a text listing, and unless the section type is rejected, utilisation ratios are
' written back to BouRes and to the shared Att04 record.
Imports IxveLin.RTF_module
Imports IxveLin.COMMUN
Imports System.Math
Imports IxveLin.Math2d
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports RTFENGINECOMLib

Partial Module BL04_module_AttCORN_Gousset


    ''' <summary>
    ''' MaxFx and MinFx are the signed force extremes. When Ed is False the routine may overwrite
    ''' bou.nbre and BouRes.NbBou with a computed count. When Ed is True it reuses bou.nbre and
    ''' prints the checks. line_before is set to True once an RTF table has been started.
    ''' </summary>
    Private Sub BL04_calcul_NbrBou(ByRef bou As IxveLin.BL04_module_AttCORN_Gousset.t_bl4_bou, _
    ByRef MaxFx As Single, _
    ByRef MinFx As Single, _
    ByRef Ldouble As Boolean, _
    ByRef Lsec As IxveLin.METAL.t_section, _
    ByRef Lnumat As Short, _
    ByRef BouRes As IxveLin.BL04_module_AttCORN_Gousset.t_bl4_bou_res, _
    ByRef bloc As IxveLin.EC3_Module.tEC3_VerifBloc, _
    ByRef Ed As Boolean, _
    Optional ByRef rtf As GrRtfDocumentEngine = Nothing, _
    Optional ByRef header As String = "", _
    Optional ByRef line_before As Boolean = False)
        Dim Fc As Single
        Dim Tauc As Single

        Dim SIGC As Single

        Dim ncis As Short

        Dim di As Single

        Dim t As Single
        Dim b As Single
        Dim C As Single
        Dim D As Single

        Dim NBcis As Short

        Dim nt As Short
        Dim nbre_init As Short
        Dim fy As Single
        Dim MTRV As Single
        Dim MCRV As Single

        Dim NbBouMini As Short

        Dim kexc As Single

        Dim page As Single

        Dim nb As Single

        Dim cis As Short
        Dim Ant As Single

        Dim MMaxi As Single

        Dim F1X As Single
        Dim F1Y As Single
        Dim F1 As Single

        Dim Dtrou As Single

        Dim m2 As Single

        Dim w As Single, w2 As Single
        Dim txt_np_C As String
        Dim txt_np_U As String

        Dim NpRdA As Single
        Dim txt_Np As String
        Dim txt_Nu As String

        Dim Fyg As Single

        Dim unit_fpE As String
        Dim unit_boulon As String
        Dim unit_corn As String

        Dim cw As Single

        ' SIGC is the bolt shear limit compared with Tauc. If the quality index is 0, or the
        ' lookup yields 0, the fixed fallback below applies, so the later Tauc / SIGC ratio never
        ' divides by zero.
        If bou.NuQual > 0 Then SIGC = Clas(bou.NuQual).sig * 1000

        If SIGC = 0 Then SIGC = 41 'boulon 4.6

        ' ncis and cis are both 2 when Ldouble is set and 1 otherwise. They multiply the areas and
        ' resistances and divide the bolt force for member bearing.
        ncis = IIf(Ldouble, 2, 1)

        ' Only di, the scaled bolt diameter, enters the bearing stress text. Dtrou stays unscaled
        ' because it is deducted from section areas.
        di = bou.diabou / 1000
        Dtrou = bou.DiaTrou

        'écran
        Ant = BouRes.B_surf

        'écartement des boulons
        b = bou.ecart

        cis = IIf(Ldouble, 2, 1)

        cw = Lsec.pro.tw

        ' Sign is dropped, so tension and compression are sized on the larger magnitude. For
        ' example, MaxFx = 120 and MinFx = -150 give 150.
        MMaxi = Math2d.maxi(Abs(MaxFx), Abs(MinFx))

        If Lsec.pro.typ = METAL.e_SectionForm.L Then
            ' For L sections, kexc is the absolute offset between iy divided by the larger elastic
            ' modulus and the bolt line bou.trusq. It is 0 for other shapes. It is passed to
            ' test_nb_bou_gosub and shown in the report as excentrement.
            kexc = Abs(Lsec.car.iy / Math2d.maxi(Lsec.car.WelYi, Lsec.car.WelYs) - bou.trusq)
        Else
            kexc = 0
        End If

        ' NBcis multiplies fy (gusset) and Fyg (member) to set the bearing pressure limits. It is
        ' 2 when DeformationGenante is set and 3 otherwise.
        NBcis = IIf(Att04.DeformationGenante, 2, 3)

        '**** documentation officielle!!!!! ******
        nb = Att04.PGOU_e

        ' The gusset fy is also stored in Att04 so that later code sees the material actually
        ' used.
        fy = Materiau(Att04.PGOU_numat).fy
        Att04.PGOU_mat_fy = fy

        ' After these two lines NbBouMini can only be 1 or 2. Inputs of 1 or 3 give 1; inputs of
        ' 0, 2 or 5 give 2.
        NbBouMini = Att04.NbBouMini
        If NbBouMini = 3 Then NbBouMini = 1
        If NbBouMini < 1 Or NbBouMini > 1 Then NbBouMini = 2

        '===== verif boulons ======
        Call numat2fyfu(Lnumat, Fyg, Fc)

        If Not Ed Then
            ' The search tries counts upward from the minimum and stops at the first one that
            ' passes member bearing, gusset bearing and bolt shear together. If no count up to 100
            ' passes, nt leaves the loop at 101.
            For nt = NbBouMini To 100
                Call test_nb_bou_gosub(cw, MTRV, MCRV, F1, MMaxi, nt, di, F1X, F1Y, Ed, header, b, kexc, cis, nb, Ant, ncis, Tauc)
                If MTRV <= NBcis * Fyg And MCRV <= NBcis * fy And Tauc <= SIGC Then
                    If NbBouMini = 3 Then nt = nt + 1
                    Exit For
                End If
            Next nt
        End If

        ' The user-entered count is kept so the block shear loop below only adds bolts when none
        ' were entered.
        nbre_init = bou.nbre

        txt_Nu = ""
        txt_np_C = ""
        unit_boulon = ""
        unit_fpE = ""
        unit_corn = ""

        If Not Ed Then
            'CONFIG DES BOLTS
            BouRes.NbBou = nt
            ' A zero count means none was entered, so the searched count is adopted. Otherwise the
            ' entered count wins and the stresses are recomputed for it, while BouRes.NbBou still
            ' holds the searched count.
            If bou.nbre = 0 Then
                'Combien de boulons este se indica en el cajon, =0
                bou.nbre = nt
            Else
                nt = bou.nbre
                Call test_nb_bou_gosub(cw, MTRV, MCRV, F1, MMaxi, nt, di, F1X, F1Y, Ed, header, b, kexc, cis, nb, Ant, ncis, Tauc)
            End If

        Else
            ' In report mode nothing is searched; the stored count is rechecked so that the
            ' printed stresses match it.
            nt = bou.nbre
            Call test_nb_bou_gosub(cw, MTRV, MCRV, F1, MMaxi, nt, di, F1X, F1Y, Ed, header, b, kexc, cis, nb, Ant, ncis, Tauc)
        End If

        page = Dtrou

        ' The net area deducts one hole across the thickness. For example, A = 1500, page = 18, cw
        ' = 8 gives D = 1356.
        D = Lsec.car.A - page * cw


        Select Case Lsec.pro.typ
            Case METAL.e_SectionForm.L 'cornière
                '****************
                t = Lsec.pro.h - bou.trusq
                ' The loop rebuilds C and the block shear check for the current nt. It repeats
                ' only when the block shear ratio exceeds 1 and a bolt is added.
                Do
                    Select Case nt
                        ' With t = 30, page = 18 and cw = 8, C = 2*(30-9)*8 = 336.
                        Case 1
                            'SINGLE ROW OF BOLTS
                            'pas de verif écrasement de la paroi
                            C = 2 * (t - 0.5 * page) * cw
                            txt_Nu = "2*(e" & RTFindice("2") & "-0.5*d" & RTFindice("0") & ")*t"
                            txt_np_C = "2(" & Format_DIM(t, False, e_ZeroMode.formated) & "-0.5*" & Format_DIM(page, False, e_ZeroMode.formated) & ")" & Format_DIM(cw, False, e_ZeroMode.formated)
                        ' For two bolts, m2 runs linearly from 0.4 at b/page ≤ 2.5 to 0.7 at
                        ' b/page ≥ 5. For example, b = 67.5 and page = 18 give a ratio of 3.75 and
                        ' m2 = 0.55.
                        Case 2 ' EC3 3.10.3
                            '28/02/06
                            If b / page < 2.5 Then
                                m2 = 0.4
                            ElseIf b / page > 5 Then
                                m2 = 0.7
                            Else
                                m2 = interpol_y(b / page, 2.5, 0.4, 5, 0.7)
                            End If

                            C = m2 * D

                            txt_Nu = "\symbol b" & RTFindice(2) & "*A" & RTFindice("net")
                            txt_np_C = CStr(Round(m2, 3)) & "*" & Format_SEC(D, False)
                        ' Three or more bolts use the same ratio scale from 0.5 to 0.7. A ratio of
                        ' 3.75 gives m2 = 0.6.
                        Case Is > 2 ' EC3 3.10.3
                            If b / page < 2.5 Then
                                m2 = 0.5
                            ElseIf b / page > 5 Then
                                m2 = 0.7
                            Else
                                m2 = interpol_y(b / page, 2.5, 0.5, 5, 0.7)
                            End If

                            C = m2 * D
                            txt_Nu = "\symbol b" & RTFindice(3) & "*A" & RTFindice("net")
                            txt_np_C = CStr(Round(m2, 3)) & "*" & Format_SEC(D, False)
                    End Select

                    bloc.Nom = "Cornière"



                    ' A zero flag enables the block shear check. Ant spans from the hole to the
                    ' edge t, and Anv runs along the bolt row to the end distance pince1. Both are
                    ' then doubled when cis is 2.
                    If Att04.L_BlockShearing = 0 Then
                        bloc.Ant = (t - page / 2) * cw
                        ' For example, nt = 3, b = 60, pince1 = 40, page = 18 and cw = 8 give
                        ' (120+40-45)*8 = 920.
                        bloc.Anv = (b * (nt - 1) + bou.pince1 - (nt - 0.5) * page) * cw

                        bloc.Ant = bloc.Ant * cis
                        bloc.Anv = bloc.Anv * cis

                        bloc.numat = Lnumat
                        bloc.Excentré = True
                        bloc.VMax = MaxFx
                        ' EC3_BlocCis_Vérifier reads bloc, and its bloc.txtrv is what the loop
                        ' test below and the final ratio use.
                        Call EC3_BlocCis_Vérifier(bloc)

                    Else
                        ' With block shear disabled, txtrv is forced to 0, so the loop exits and
                        ' the check cannot govern.
                        bloc.Ant = 0
                        bloc.Anv = 0
                        bloc.numat = 0
                        bloc.Excentré = True
                        bloc.VMax = 0
                        bloc.txtrv = 0

                    End If

                    ' Bolts are added only when the user gave no count, the block ratio exceeds 1,
                    ' and nt is under 50. Each added bolt updates the stresses, bou.nbre and
                    ' BouRes.NbBou before the check repeats.
                    If nbre_init = 0 And nt < 50 And bloc.txtrv > 1 Then
                        nt = nt + 1
                        Call test_nb_bou_gosub(cw, MTRV, MCRV, F1, MMaxi, nt, di, F1X, F1Y, Ed, header, b, kexc, cis, nb, Ant, ncis, Tauc)
                        bou.nbre = nt
                        BouRes.NbBou = nt
                    Else
                        Exit Do
                    End If
                Loop
                '************
            Case METAL.e_SectionForm.C
                '****************
                C = D
                ' C sections use the full net area with no reduction factor and no block shear
                ' check.
                txt_Nu = "A" & RTFindice("net")

                txt_np_C = Format_SEC(D, False)
                '************
            Case Else
                ' Any other shape stops here, before any resistance or ratio in BouRes is written.
                Call BL04_AjErr(header, "profilé inconnu")
                Exit Sub
        End Select

        ' Np uses the gross area A with the member yield Fyg. Nu uses the reduced area C with the
        ' member ultimate strength Fc.
        BouRes.L_NpRd = Lsec.car.A * cis * Fyg / gamma_M0
        txt_Np = "A"

        txt_np_U = Format_SEC(Lsec.car.A, False)
        ' The *2 is appended before the strength part, so the text reads as A*2*fy/γM0.
        If cis = 2 Then
            txt_Nu &= "*2"
            txt_np_C &= "*2"
            txt_Np &= "*2"
            txt_np_U &= "*2"
        End If

        txt_Np &= "*fy/" & "\symbol g" & "\sub M0 " & "\nosupersub" & " "
        txt_np_U &= "*" & Format_PRS(Fyg, False) & "/" & gamma_M0

        '******* Nu.Rd
        '******* ec3 3.10.3

        BouRes.L_NuRd = C * cis * Fc / gamma_M2

        txt_Nu &= "*fu/" & "\symbol g" & "\sub M2 " & "\nosupersub" & " "

        txt_np_C &= "*" & Format_PRS(Fc, False) & "/" & gamma_M2


        ' The governing member resistance is the smaller of the two, and it feeds L_txtrv below.
        NpRdA = Math2d.mini(BouRes.L_NpRd, BouRes.L_NuRd)

        ' Nothing is printed for a zero force, but the ratios are still stored.
        If Ed And MMaxi > 0 Then
            If uRTF Then
                If Ed_Unit Then
                    unit_fpE = Unit_EFP()
                    unit_boulon = "bls"
                    unit_corn = IIf(ncis > 1, "plans", "plan")
                End If

                Call RTFtab_Raz()
                ' The table has five columns: calculation text, acting value, admissible value,
                ' units and ratio.
                Call RTFtab_inicol(1, "Calcul", 7, "", "", 1, "G", 5)
                Call RTFtab_inicol(2, "Val", 2, "", "", 1, "D", 5)
                Call RTFtab_inicol(3, "Adm", 2, "", "", 1, "D", 5)
                Call RTFtab_inicol(4, "Unités", 2, "", "", 1, "G", 5)
                Call RTFtab_inicol_tx(5, "Taux", 1.3, 5)

                ' line_before is set after the first table so that later tables from the same
                ' caller are separated.
                Call RTFtab_Start(rtf, header, line_before, True, False, 0)
                line_before = True

                '***************************

                w = 0
                RTFtab_init_Text()
                RTFtab_text(1) = "résistance section brute (Np.rd)" & _
                RTF_par & "=" & txt_Np & _
                RTF_par & "=" & txt_np_U
                RTFtab_text(2) = FormatEFP(MMaxi, e_ZeroMode.formated)
                RTFtab_text(3) = FormatEFP(BouRes.L_NpRd, e_ZeroMode.formated)
                RTFtab_text(4) = Unit_EFP()

                ' Each row's ratio is passed as w2, and w, which starts at 0, goes to every
                ' Wtx_gosub call.
                w2 = MMaxi / BouRes.L_NpRd
                Call Wtx_gosub(w, w2, rtf)

                w2 = (MMaxi / BouRes.L_NuRd)
                RTFtab_init_Text()
                Dim txt As String = "résistance section nette (Nu.rd)"
                ' The code reference is printed only the first time this flag is found clear; it
                ' is then set and never reset here.
                If Not ini_EC3_3_10_3 Then
                    ini_EC3_3_10_3 = True
                    txt &= RTF_par & "suivant Eurocode3.6 3.10.3"
                End If
                txt &= RTF_par & "=" & txt_Nu & _
                    RTF_par & "=" & txt_np_C

                RTFtab_text(1) = txt

                RTFtab_text(2) = FormatEFP(MMaxi, e_ZeroMode.formated)
                RTFtab_text(3) = FormatEFP(BouRes.L_NuRd, e_ZeroMode.formated)
                RTFtab_text(4) = Unit_EFP()

                Call Wtx_gosub(w, w2, rtf)

                '******* boulons



                RTFtab_init_Text()
                txt = "Effort par boulons (f1)"

                txt &= RTF_par & _
                    "f1x"
                ' The division by the bolt count is shown only for more than one bolt.
                If nt > 1 Then
                    txt &= "=" & valEFP(F1X, False) & unit_fpE & " / " & _
                    nt & unit_boulon
                End If
                txt &= "=" & valEFP(MMaxi, False) & unit_fpE

                ' The transverse component, its eccentricity and the resultant formula appear only
                ' when F1Y, and then kexc, are nonzero.
                If F1Y Then
                    txt &= RTF_par & "f1y=" & valEFP(F1Y, False) & unit_fpE
                    If kexc Then
                        txt &= "  (excentrement=" & valDIM(kexc, False, False) & Unit_DIM() & ")"
                    End If
                    txt &= RTF_par & "f1=\symbol Ö(f1x²+f1y²)"
                End If

                RTFtab_text(1) = txt
                RTFtab_text(2) = FormatEFP(F1, e_ZeroMode.formated)
                RTFtab_text(4) = unit_fpE
                Call RTFtab_WriteLine(rtf, False, False, False, 0, False)

                ' The bolt shear row is printed only when the block shear flag is 0, although Tauc
                ' is still checked by the search and stored in the ratios.
                If Att04.L_BlockShearing = 0 Then
                    RTFtab_init_Text()
                    txt = "Cisaillement boulons"
                    txt &= RTF_par & "\symbol t=1.54*" & valEFP(F1, False) & unit_fpE & _
                    "/" & Format_SEC(Ant, False) & "/" & ncis & unit_corn

                    RTFtab_text(1) = txt
                    RTFtab_text(2) = FormatPRS(Tauc)
                    RTFtab_text(3) = FormatPRS(SIGC)
                    RTFtab_text(4) = Unit_PRS()

                    w2 = (Tauc / SIGC)
                    Call Wtx_gosub(w, w2, rtf)
                End If

                RTFtab_init_Text()

                ' Member bearing splits F1 over cis and uses the member thickness cw, while gusset
                ' bearing uses the full F1 over the gusset thickness nb.
                RTFtab_text(1) = "Pression Diam cornière" & RTF_par & "=" & valEFP(F1 / cis, False) & unit_fpE & _
                "/(" & Format_DIM(cw, False, e_ZeroMode.formated) & "*" & Format_DIM((di), False, e_ZeroMode.formated) & ")"
                RTFtab_text(2) = FormatPRS(MTRV)
                RTFtab_text(3) = FormatPRS(NBcis * Fyg)
                RTFtab_text(4) = Unit_PRS()

                w2 = (MTRV / (NBcis * Fyg))
                Call Wtx_gosub(w, w2, rtf)

                RTFtab_init_Text()
                RTFtab_text(1) = "Pression Diam gousset" & RTF_par & "=" & valEFP(F1, False) & unit_fpE & _
                "/(" & Format_DIM(nb, False, e_ZeroMode.formated) & "*" & Format_DIM((di), False, e_ZeroMode.formated) & ")"
                RTFtab_text(2) = FormatPRS(MCRV)
                RTFtab_text(3) = FormatPRS((NBcis * fy))
                RTFtab_text(4) = Unit_PRS()

                w2 = MCRV / (NBcis * fy)
                Call Wtx_gosub(w, w2, rtf)

                RTFtab_init_Text()
                RTFtab_text(1) = "taux maximum"

                ' The last row reports w as its ratio after all the preceding Wtx_gosub calls.
                w2 = w
                Call Wtx_gosub(w, w2, rtf)

                Call RTFtab_end(rtf, False)

            Else


                ' Text listing mode fills the shared s and v arrays before each Pusin call, which
                ' uses them as fields for the numbered template.
                COMMUN.s(1) = IIf(cis = 1, "", "2") & _
                LibelléSection(Lsec, False, 1, 1000, False, -1)
                s(2) = CStr(Fyg)
                s(3) = LibelléBoulons_Court(bou)
                v(4) = bou.trusq
                Pusin(312, True)

                '***** section brute
                w2 = MMaxi / BouRes.L_NpRd
                ' A ratio above 1 is flagged with !!!! next to the value.
                PrintLine(Nued, "résistance section brute : Npl.rd=" & _
                FormatEFP(BouRes.L_NpRd, e_ZeroMode.formated) & "  Nx=" & _
                Format_EFP(MMaxi, False, e_ZeroMode.formated) & " taux=" & _
                FormatTX(w2) & _
                IIf(w2 > 1, "!!!!", ""))


                '****** section

                w2 = MMaxi / BouRes.L_NuRd
                PrintLine(Nued, "résistance section nette : Nu.rd=" & _
                FormatEFP(BouRes.L_NuRd, e_ZeroMode.formated) & "  Nx=" & _
                Format_EFP(MMaxi, False, e_ZeroMode.formated) & " taux=" & _
                FormatTX(w2) & _
                IIf(w2 > 1, "!!!!", ""))

                s(1) = Format(MMaxi, "0")
                s(2) = CStr(nt)
                s(3) = Format(Ant, "")
                s(4) = CStr(ncis)
                s(5) = Format(Tauc, "0.#")
                ' The comparison sign and the OK or *** flag are both derived from Tauc against
                ' SIGC.
                s(6) = IIf(Tauc <= SIGC, "<", ">")
                s(7) = CStr(SIGC)
                s(8) = IIf(Tauc > SIGC, "***", "OK")

                Pusin(316, True)

                s(1) = imagex(314, 3)
                s(2) = Format(MMaxi / cis, "0")
                s(3) = CStr(nt)
                s(4) = CStr(cw)
                s(5) = CStr(di)
                s(6) = Format(MTRV, "0.#")
                s(7) = IIf(MTRV <= NBcis * Fyg, "<", ">")
                s(8) = CStr(NBcis)
                s(9) = CStr(Fyg)
                s(10) = IIf(MTRV <= NBcis * Fyg, "OK", "***")
                Pusin(317, True)


                s(1) = imagex(314, 4)
                s(2) = Format(MMaxi, "0")
                s(3) = CStr(nt)
                s(4) = CStr(nb)
                s(5) = CStr(di)
                s(6) = Format(MCRV, "0.#")
                s(7) = IIf(MCRV <= NBcis * fy, "<", ">")
                s(8) = CStr(NBcis)
                s(9) = CStr(fy)
                s(10) = IIf(MCRV <= NBcis * fy, "OK", "***")
                Pusin(317, True)


            End If

        End If 'fin de verif EFFORTS

        ' The ratios are recomputed from the final MTRV and MCRV in every mode, so they match the
        ' count left in nt.
        BouRes.B_txtrv_Pdia_G = MCRV / (NBcis * fy)


        BouRes.B_txtrv_Pdia_L = MTRV / (NBcis * Fyg)


        ' For example, MMaxi = 150 with NpRdA = 200 gives 0.75.
        BouRes.L_txtrv = MMaxi / NpRdA

        ' Block shear counts only for L sections whose signed maximum force is positive.
        If Lsec.pro.typ = METAL.e_SectionForm.L And MaxFx > 0 Then
            BouRes.L_txtrv = Math2d.maxi(BouRes.L_txtrv, bloc.txtrv)
        End If


        '****Taux 
        BouRes.L_txtrv = Math2d.maxi(BouRes.L_txtrv, BouRes.B_txtrv_Pdia_L)
        ' The bolt ratio takes the larger of both bearing ratios and bolt shear. The member ratio
        ' also absorbs member bearing.
        BouRes.B_txtrv_cis = Tauc / SIGC
        '*****
        BouRes.B_txtrv_max = Math2d.maxi(BouRes.B_txtrv_Pdia_G, BouRes.B_txtrv_Pdia_L)
        BouRes.B_txtrv_max = Math2d.maxi(BouRes.B_txtrv_max, BouRes.B_txtrv_cis)

        '****Taux GOUSSET***
        BouRes.G_txtrv_max = MCRV / (NBcis * fy)

        ' PGOU_txtrv only grows here, so it keeps the worst gusset ratio across successive calls.
        Att04.PGOU_txtrv = Math2d.maxi(Att04.PGOU_txtrv, BouRes.G_txtrv_max)

        ' Max_TxTrv is the overall worst of the bolt, gusset and member ratios.
        BouRes.Max_TxTrv = Math2d.maxi(BouRes.B_txtrv_max, BouRes.G_txtrv_max)
        BouRes.Max_TxTrv = Math2d.maxi(BouRes.Max_TxTrv, BouRes.L_txtrv)

    End Sub

End Module
