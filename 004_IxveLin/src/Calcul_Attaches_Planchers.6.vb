' Checks the bolts of a floor-beam attachment over every load case in att.MaxEff, whose rows 1 to
' att.MaxNb hold Nx in column 1 and Ty in column 2. P_VerifBouNbr works on the carrying side: bolt
' shear, tension, combined and pull-out ratios, then bearing. S_VerifBouNbr works on the secondary
' side: eccentric bolt-group shear and bearing on both webs, then net-section stresses at cuts
' through the secondary web. Those cuts are built by sigV_xCUT_gosub, which stores each cut's
' plate mesh and properties in the module arrays A03_CoupeNette and A03_CARnet by cut index.
' sav_numsg_gosub keeps a deduplicated list of message numbers in att.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Calcul_Attaches_Planchers

    '=============================================
    '                 P_VerifBouNbr
    '=============================================
    '   VERIFIE SI LES BOULONS RESSISTENT AU
    '    CISAILLEMENT SI PLUSIEURS RANGEES
    Public Sub P_VerifBouNbr(ByRef att As t_At3_don, ByRef r As t_Att3_res,
       ByRef dia As Single, ByRef C_pro As Tprof, ByRef P_nbh As Short, ByRef d_boumax As Single,
       ByRef tw1 As Single, ByRef n As Short, ByRef twc As Single, ByRef BU As Tbou,
       ByRef sAdmBou As Single, ByRef S_fy As Single, ByRef C_fy As Single, ByRef numsg As Short, ByRef coefPdia As Short,
       ByRef DoublePdiaAmePorteur As Single, ByRef Ty As Single, ByRef Nx As Single,
       ByRef txtrv_prm As Single, ByRef txtrv_pdia_prm As Single, ByRef txtrv_cis As Single,
       ByRef txtrv_pdia_att As Single, ByRef d_bou As Single,
       ByRef TT1b As Single, ByRef txtY As Single, ByRef txNx As Single,
       ByRef txNT As Single, ByRef Mz As Single, ByRef SigMaxMoy As Single,
       ByRef Vmoy As Single, ByRef NN1b As Single, ByRef N1adm As Single,
       ByRef txN1 As Single, ByRef SurfAdm As Single, ByRef ArAdm As Single,
       ByRef a3 As Single, ByRef a4 As Single, ByRef BOU_Ar As Single, ByRef bUTIL As Single,
       ByRef effet_levier As Single, ByRef numax As Short)

        '@      BOULONNERIE --> PORTEUR
        '-----------------------------------------------------------------
        '       VERIFIE SI LES BOULONS RESSISTENT AU
        '       CISAILLEMENT SI PLUSIEURS BOULONS
        '       C'EST UN CALCUL PAR EXCES QUI EST
        '       FONCTION DE LA POSITION DU BOULON
        '       RQ : IL FAUT QUE TRT_EFF SOIT MIS
        '------------------------------------------------------------------

        If n < 2 Then
            ' With fewer than two rows there is no pitch, and d_bou = 0 later selects the formulas
            ' that ignore row spacing.
            d_bou = 0
        Else
            ' Pitch between the n rows spread over d_boumax, e.g. d_boumax 0.21 and n = 4 give
            ' d_bou 0.07.
            d_bou = d_boumax / (n - 1)
        End If


        ' Capacities are area times admissible stress: the shear area BU.surf and the tensile area
        ' BOU_Ar, each times sAdmBou.
        SurfAdm = BU.surf * sAdmBou
        ArAdm = BOU_Ar * sAdmBou
        ' The loop records a maximum only on a strict increase from these zeros. A check whose
        ' ratio never rises above 0 therefore keeps numax 0, and ties keep the earliest load case.
        r.P_txtrxMAX_Ty = 0
        r.P_txtrxMAX_Ty_numax = 0
        r.P_txtrxMAX_Nx = 0
        r.P_txtrxMAX_Nx_numax = 0
        r.P_txtrxMAX_NT = 0
        r.P_txtrxMAX_NT_numax = 0
        r.P_txtrxMAX_N1 = 0
        r.P_txtrxMAX_N1_numax = 0
        r.P_txtrxMAX_N1_valADM = 0
        r.P_txtrxMAX_N1_formule = ""
        '------------------- ARRACHEMENT En ame
        a4 = att.P_BOU.trusq_cal
        ' a3 is the bolt gauge a4 minus web thickness and root radius, e.g. 0.05 - 0.006 - 0.012 =
        ' 0.032.
        a3 = a4 - C_pro.tw - C_pro.r
        If d_bou = 0 Then
            '	 La pince n'est pas prise en compte(trusq + dis_pfreinag)  
            bUTIL = Math2d.maxi(att.C_lng, 3 * a3)
            effet_levier = (C_pro.b - a4) / C_pro.b
            ' Capacity is C_fy/a3 times the bending modulus bUTIL·twc²/6, scaled by the lever
            ' factor (b - a4)/b. The formula string below reproduces it for the report.
            N1adm = ((C_fy / a3) * bUTIL * twc ^ 2 / 6) * effet_levier
            With r
                .P_txtrxMAX_N1_formule = RTF_module.valPRS(C_fy) & "/" & RTF_module.valDIM(a3) & "*maxi(" &
                                         att.C_lng & ";3*" & RTF_module.valDIM(a3) & ")*" & RTF_module.valDIM(twc) &
                                         "²/6 * (" & RTF_module.valDIM(C_pro.b) & "-" & RTF_module.valDIM(a4) & ")/" &
                                         RTF_module.valDIM(C_pro.b)
            End With
        Else
            '	 La pince est prise en compte(trusq + dis_pfreinag) 
            N1adm = (375 * (twc * 1000)) * (a4 / a3) * (d_bou / (d_bou + a4))
            N1adm = N1adm / 981
            r.P_txtrxMAX_N1_formule = "375daN*" & RTF_module.valDIM(twc) & "*(" & RTF_module.valDIM(a4) & "/" &
                                      RTF_module.valDIM(a3) & "*(" & RTF_module.valDIM(d_bou) & "/(" & RTF_module.valDIM(d_bou) &
                                      "+" & RTF_module.valDIM(a4) & "))"
        End If


        ' Stored before the loop, so the admissible value is reported even when no load case
        ' raises the N1 ratio.
        r.P_txtrxMAX_N1_valADM = N1adm
        ' The stored area is BU.surf scaled by 1,000,000. The calculations here keep using BU.surf
        ' unscaled.
        att.P_BOU.surf = BU.surf * 1000000.0#
        att.P_BOU.T1b = 0
        att.P_BOU.eN = att.C_dz_sup + att.C_lng / 2 -
                       att.S_sec.pro.h / 2 'excentrement suivant l'axe de flexion
        ' Snapping tiny offsets to zero makes Mz exactly 0, so the bending term in the loop is
        ' skipped.
        If Math.Abs(att.P_BOU.eN) < 0.0001 Then att.P_BOU.eN = 0
        ' Vmoy is the distance from mid-length of the angle to the outermost bolt (half length
        ' minus end distance). It is used as the fibre distance in the stress formula.
        Vmoy = att.C_lng / 2 - att.P_BOU.pince_cal

        txtrv_cis = 0.0#
        ' numax is a ByRef parameter used as the loop counter, so the caller sees MaxNb + 1
        ' afterwards.
        For numax = 1 To att.MaxNb
            Nx = att.MaxEff(numax, 1)
            Ty = Math.Abs(att.MaxEff(numax, 2))

            '   Effort de cisaillement par boulon

            If att.c_pos <> e_pos_elt_connec.ensemble Then
                ' Lever arm of Ty about the bolt group: half of web plus column spacing, plus the
                ' gauge. Two bolt columns are used when Dist_H_cal > 0, else one.
                att.P_BOU.eV = (att.S_sec.pro.tw + att.P_BOU.Dist_H_cal) / 2 + att.P_BOU.trusq_cal
                Reseau_Boulons_Cisaillé_Excentricités(
                    att.P_BOU.Dist_H_cal, n, d_boumax, IIf(att.P_BOU.Dist_H_cal > 0, 2, 1), TT1b,
                    numsg, Ty, att.P_BOU.eV, 0, 0)
            Else
                ' For the ensemble position there is no eccentricity: Ty is shared equally over n
                ' rows, P_nbh bolts and two sides.
                TT1b = Ty / (n * P_nbh * 2)
            End If

            '   Effort de traction par boulon

            Mz = att.P_BOU.eN * Nx
            ' Line load along the angle: Nx/C_lng plus |Mz|·Vmoy/I with I = C_lng³/12. For
            ' example, C_lng 0.3 and Vmoy 0.11 give I/Vmoy ≈ 0.000245.
            SigMaxMoy = Nx / att.C_lng
            If Mz <> 0 And Vmoy <> 0 Then
                SigMaxMoy = SigMaxMoy + Math.Abs(Mz) / (att.C_lng ^ 3 / 12 / Vmoy)
            End If
            ' A compressive result is clamped to zero, so compression puts no tension in the
            ' bolts.
            If SigMaxMoy < 0 Then SigMaxMoy = 0
            If d_bou = 0 Then
                NN1b = Nx / n
            Else
                ' Each row takes the line load over its tributary length. With end distance 0.04
                ' and pitch 0.07 that length is 0.04 + 0.035 = 0.075.
                NN1b = SigMaxMoy * (Math2d.maxi(att.P_BOU.pince_cal, d_bou / 2) + d_bou / 2)
            End If
            ' The ensemble position halves the tension, matching the two sides used for the shear
            ' share.
            If att.c_pos = e_pos_elt_connec.ensemble Then NN1b = NN1b / 2


            If SurfAdm > 0 Then
                ' Ratios for shear (1.54·T/shear capacity), tension (1.25·N/tensile capacity) and
                ' combined sqrt(N² + 2.36·T²). For example, N = 3 and T = 2 give sqrt(18.44) ≈
                ' 4.29 before dividing by SurfAdm.
                txtY = 1.54 * TT1b / SurfAdm
                txNx = 1.25 * NN1b / ArAdm
                txNT = Math.Sqrt(NN1b ^ 2 + 2.36 * TT1b ^ 2) / SurfAdm
                If NN1b <> 0 Then
                    If N1adm > 0 Then
                        txN1 = NN1b / N1adm
                    Else
                        ' A non-positive pull-out capacity with non-zero tension yields the fixed
                        ' ratio 2 instead of a division.
                        txN1 = 2
                    End If
                Else
                    txN1 = 0
                End If
                ' The -939393 entries only pad the unused argument slots of Math2d.maxis.
                txtrv_cis = Math2d.maxis(txtrv_cis, txtY, txNx, txNT, txN1, -939393, -939393)
                With r
                    If txtY > .P_txtrxMAX_Ty Then
                        .P_txtrxMAX_Ty = txtY
                        .P_txtrxMAX_Ty_numax = numax
                        .P_txtrxMAX_Ty_valTy = Ty
                        .P_txtrxMAX_Ty_valTb = TT1b
                    End If
                    If txNx > .P_txtrxMAX_Nx Then
                        .P_txtrxMAX_Nx = txNx
                        .P_txtrxMAX_Nx_numax = numax
                        .P_txtrxMAX_Nx_valNx = Nx
                        .P_txtrxMAX_Nx_valNb = NN1b
                    End If
                    If txN1 > .P_txtrxMAX_N1 Then
                        .P_txtrxMAX_N1 = txN1
                        .P_txtrxMAX_N1_numax = numax
                        .P_txtrxMAX_N1_valADM = N1adm
                        .P_txtrxMAX_N1_valNb = NN1b
                    End If
                    If txNT > .P_txtrxMAX_NT Then
                        .P_txtrxMAX_NT = txNT
                        .P_txtrxMAX_NT_numax = numax
                        .P_txtrxMAX_NT_valTy = Ty
                        .P_txtrxMAX_NT_valNx = Nx
                        .P_txtrxMAX_NT_valNb = NN1b
                        .P_txtrxMAX_NT_valTb = TT1b
                    End If
                End With
            End If


            ' The largest per-bolt shear over all load cases is kept in att.P_BOU.T1b for the
            ' bearing checks after the loop.
            att.P_BOU.T1b = Math2d.maxi(TT1b, att.P_BOU.T1b)  'on garde l'effort de toutes les rangees
        Next numax
        ' Accumulates across calls: the previous att.txtrv_bou_prm takes part in Math2d.maxi.
        att.txtrv_bou_prm = Math2d.maxi(r.P_txtrxMAX_N1, att.txtrv_bou_prm)

        ' With no shear capacity the ratio is forced to 999 so the check reads as failed.
        If SurfAdm = 0 Then txtrv_cis = 999
        '------------------------------------------------
        '       T1b SECTION COMPOSEE
        '------------------------------------------------
        txtrv_prm = txtrv_cis


        '---------------------------------------------------
        '       CONTROLE 1 ATTACHES PORTEUR
        '          2 IPE EN POTELET / IPE EN
        '                     POTELET ET POUTRE
        '---------------------------------------------------
        txtrv_pdia_att = (att.P_BOU.T1b) / (twc * dia) / (coefPdia * C_fy)
        txtrv_prm = Math2d.maxi(txtrv_prm, txtrv_pdia_att)
        r.txtrv_prm_pdia_att = txtrv_pdia_att
        ' A zero tw1 skips the carrying-member bearing check and avoids dividing by zero.
        If tw1 > 0 Then
            txtrv_pdia_prm = (att.P_BOU.T1b * DoublePdiaAmePorteur) / (dia * tw1) / (coefPdia * S_fy)
        Else
            txtrv_pdia_prm = 0
        End If
        txtrv_prm = Math2d.maxi(txtrv_prm, txtrv_pdia_prm)
        r.txtrv_prm_pdia_prm = txtrv_pdia_prm
    End Sub

    '=============================================
    '                 S_VerifBouNbr
    '=============================================
    '   VERIFIE SI LES BOULONS RESSISTENT AU
    '    CISAILLEMENT SI PLUSIEURS RANGEES
    Public Sub S_VerifBouNbr(ByRef T1b As Single, ByRef sigma_flx As Single, ByRef sigma_cis As Single,
                             ByRef MaxSv As Single, ByRef maxSv_numax As Short, ByRef n As Short,
                             ByRef d_bou As Single, ByRef d_boumax As Single, ByRef dtw1 As Single,
                             ByRef att As t_At3_don, ByRef numsg As Short, ByRef BU As Tbou, ByRef Nb_plan_cis As Short,
                             ByRef imsg As Short, ByRef sAdmBou As Single,
                             ByRef txtrv_cis As Single, ByRef r As t_Att3_res, ByRef txtrv_sec As Single,
                             ByRef txtrv_pdia_sec As Single, ByRef dia As Single, ByRef tw2 As Single, ByRef coefPdia As Short,
                             ByRef S_fy As Single, ByRef twc As Single, ByRef txtrv_pdia_att As Single,
                             ByRef txtrv_bou2 As Single, ByRef C_fy As Single, ByRef S_pro As Tprof, ByRef C_pro As Tprof,
                             ByRef AvNet As Single, ByRef dtr As Single, ByRef MAXPLA As Short, ByRef gsup As t_grugeage,
                             ByRef ginf As t_grugeage, ByRef glat As t_grugeage, ByRef Sv As Single,
                             ByRef txtrv_ame_sec As Single, ByRef jeu As Single, ByRef eps_dim As Single)


        '@      BOULONNERIE --> SECONDAIRE
        '------------------------------------------------------------------
        '       AVEC PRISE EN COMPTE EXCENTREMENT
        '       VERIFIE SI LES BOULONS RESSISTENT AU
        '       CISAILLEMENT SI PLUSIEURS BOULONS
        '       C'EST UN CALCUL PAR EXCES QUI EST
        '       FONCTION DE LA POSITION DU BOULON
        '       RQ : IL FAUT QUE TRT_EFF SOIT MIS
        '-----------------------------------------------------------------
        Dim Nx, Ty As Single
        Dim numsg_sec As Short
        Dim Pla() As t_plaPRS
        Dim npla As Short
        Dim j As Short
        Dim dta, dtb As Single
        Dim minat0, minat1 As Single
        ReDim Pla(MAXPLA)

        If n < 2 Then
            d_bou = 0
        Else
            d_bou = d_boumax / (n - 1)
        End If

        ' Offset of the bolt group centre (top offset, end distance, half group height) from
        ' mid-height of the secondary section. Unlike P_VerifBouNbr, Nx and this offset are passed
        ' to the group calculation.
        att.S_bou.eN = att.C_dz_sup + att.S_bou.pince_cal + d_boumax / 2 -
                       att.S_sec.pro.h / 2 'excentrement suivant l'axe de flexion
        ' Horizontal lever of Ty: dtw1 plus gauge plus half the column spacing.
        att.S_bou.eV = dtw1 + att.S_bou.trusq_cal + att.S_bou.Dist_H_cal / 2
        att.S_bou.T1b = 0
        T1b = 0

        ' For each load case the group routine leaves the per-bolt force in T1b. The largest value
        ' and its case index are kept in att.S_bou.
        For numsg_sec = 1 To att.MaxNb
            Nx = att.MaxEff(numsg_sec, 1)
            Ty = att.MaxEff(numsg_sec, 2)

            Reseau_Boulons_Cisaillé_Excentricités(
                att.S_bou.Dist_H_cal, n, d_boumax, IIf(att.S_bou.Dist_H_cal > 0, 2, 1), T1b,
                numsg, Ty, att.S_bou.eV, Nx, att.S_bou.eN)

            If att.S_bou.T1b < T1b Then
                att.S_bou.T1b = T1b
                att.S_bou.T1b_numax = numsg_sec
            End If
        Next numsg_sec
        ' Records numsg once in att after all cases. It is skipped when numsg is 0.
        If numsg <> 0 Then sav_numsg_gosub(att, numsg)
        att.S_bou.surf = BU.surf * 1000000.0#
        If (BU.surf * Nb_plan_cis * sAdmBou) > 0 Then
            ' Shear ratio over all shear planes. For example, T1b 10 with BU.surf 0.000245, two
            ' planes and sAdmBou 100000 gives 1.54·10/49 ≈ 0.314.
            txtrv_cis = (1.54 * att.S_bou.T1b) / BU.surf / Nb_plan_cis / sAdmBou
        Else
            txtrv_cis = 999
        End If
        r.txtrv_sec_cis = txtrv_cis
        txtrv_sec = txtrv_cis
        ' Web and block results are reset so cuts that are not evaluated below (no second column,
        ' no notch) report 0 instead of earlier values.
        r.txtrv_sec_Ame1 = 0
        r.txtrv_sec_Ame1_numax = 0
        r.txtrv_sec_Ame1_x = 0
        r.txtrv_sec_Ame2 = 0
        r.txtrv_sec_Ame2_numax = 0
        r.txtrv_sec_Ame2_x = 0
        r.txtrv_sec_AmeGs = 0
        r.txtrv_sec_AmeGs_numax = 0
        r.txtrv_sec_AmeGs_x = 0
        r.txtrv_sec_AmeGi = 0
        r.txtrv_sec_AmeGi_numax = 0
        r.txtrv_sec_AmeGi_x = 0
        r.txtrv_sec_AmeL = 0
        r.txtrv_sec_AmeL_numax = 0
        r.txtrv_sec_AmeL_x = 0
        r.txtrv_Lsec_bou1 = 0
        r.txtrv_Lsec_bou1_numax = 0
        r.txtrv_Lsec_bou1_x = 0
        r.txtrv_Lsec_bou2 = 0
        r.txtrv_Lsec_bou2_numax = 0
        r.txtrv_Lsec_bou2_x = 0
        r.txtrv_c1_bloc = 0
        r.txtrv_c2_bloc = 0
        r.txtrv_sec_bloc = 0

        '---------------------------------------------------
        '       CONTROLE 1 ATTACHES SECONDAIRES
        '          VOILURE ET DIAMETRE ECRASEMENT
        '---------------------------------------------------

        '------ SECTION COMPOSE
        '--- TW SECONDAIRES
        txtrv_pdia_sec = att.S_bou.T1b / (dia * tw2) / (coefPdia * S_fy)
        r.txtrv_sec_pdia_sec = txtrv_pdia_sec

        txtrv_sec = Math2d.maxi(txtrv_sec, txtrv_pdia_sec)

        '--- TWC PRIMAIRES

        txtrv_pdia_att = att.S_bou.T1b / (twc * Nb_plan_cis * dia)
        txtrv_pdia_att = txtrv_pdia_att / (coefPdia * C_fy)
        r.txtrv_sec_pdia_att = txtrv_pdia_att
        txtrv_sec = Math2d.maxi(txtrv_sec, txtrv_pdia_att)

        ' txtrv_bou2 keeps the bolt-only result before the web checks are merged into txtrv_sec.
        txtrv_bou2 = txtrv_sec

        '' QUEL QUE SOIT LE CAS, LA VERIFICATION AU CISAILLEMENT DE L'AME DOIT ETRE REFAITE
        '' PUISQUE LE PROFIL EST FAIBLEMENT ENTAILLE ET QUE COEFPDIA = 1

        dta = dtw1 + att.S_bou.trusq_cal
        If att.S_bou.Dist_H_cal > 0 Then
            dtb = dtw1 + att.S_bou.trusq_cal + att.S_bou.Dist_H_cal
        Else
            ' The -999 position lies outside any cut, so no hole deduction matches it.
            dtb = -999 'permet d'exclure cette zone dans Aj_Bou_Pla
        End If

        '    La premiere plaque est la partie de l'ame couvert par la corniere
        npla = 1
        With Pla(npla)
            .nom = "Corn"
            .align = CONSTANT.e_alignt_vertical.DESSUS
            .Y = S_pro.h / 2 - att.C_dz_sup
            .b = C_pro.tw * Nb_plan_cis
            .h = att.C_lng
        End With


        ' Gross angle shear area minus n holes of diameter dtr, per plane. For example, (0.3·0.008
        ' - 0.022·0.008·4)·2 = 0.003392.
        AvNet = (att.C_lng * C_pro.tw - dtr * C_pro.tw * n) * Nb_plan_cis
        '       VERIFIE s'il y a cisaillement block
        Aj_Bou_Pla_gosub(att, d_boumax, n, Pla, npla, dtr, S_pro, MAXPLA)

        For j = 1 To 2
            A03_CoupeNette(j).npla = 0
        Next j
        A03_CARnet(1) = PRSCar(npla, Pla, A03_CoupeNette(1).yCDG, A03_CoupeNette(1).hSUP, A03_CoupeNette(1).hINF,
                               A03_CoupeNette(1).Ymin, A03_CoupeNette(1).Ymax)

        ' The MaxSv_gosub cuts run first because sigV_xCUT_gosub resets npla and rewrites Pla,
        ' which replaces the angle mesh built above.
        j = 1
        minat0 = dta
        MaxSv_gosub(MaxSv, att, j, minat0, maxSv_numax, AvNet)
        With r
            .txtrv_Lsec_bou1_x = minat0
            .txtrv_Lsec_bou1 = MaxSv / C_fy
            .txtrv_Lsec_bou1_numax = maxSv_numax
        End With
        If att.S_bou.Dist_H_cal > 0 Then
            j = 2
            minat1 = dtb
            ' Cut 2 reuses the angle-section properties of cut 1, taken at a different x.
            A03_CARnet(2) = A03_CARnet(1)
            MaxSv_gosub(MaxSv, att, j, minat1, maxSv_numax, AvNet)
            With r
                .txtrv_Lsec_bou2_x = minat1
                .txtrv_Lsec_bou2 = MaxSv / C_fy
                .txtrv_Lsec_bou2_numax = maxSv_numax
            End With
        End If

        ' Web cuts: 1 and 2 are at the bolt lines, and 3, 4 and 5 are at the ends of the top,
        ' bottom and lateral notches. Each Von Mises maximum is divided by S_fy.
        j = 1
        minat0 = dta
        sigV_xCUT_gosub(MaxSv, att, j, minat0, maxSv_numax, S_pro, glat, dtw1, jeu,
                        eps_dim, gsup, ginf, dta, dtb, dtr, n, npla, Pla,
                        d_boumax, MAXPLA)

        With r
            .txtrv_sec_Ame1_x = minat0
            .txtrv_sec_Ame1 = MaxSv / S_fy
            .txtrv_sec_Ame1_numax = maxSv_numax
        End With
        If att.S_bou.Dist_H_cal > 0 Then
            j = 2
            minat1 = dtb

            sigV_xCUT_gosub(MaxSv, att, j, minat1, maxSv_numax, S_pro, glat, dtw1,
                            jeu, eps_dim, gsup, ginf, dta, dtb, dtr, n, npla, Pla,
                            d_boumax, MAXPLA)

            With r
                .txtrv_sec_Ame2_x = minat1
                .txtrv_sec_Ame2 = MaxSv / S_fy
                .txtrv_sec_Ame2_numax = maxSv_numax
            End With
        End If

        If gsup.h > 0 Then
            j = 3
            minat0 = dtw1 + att.jeu + gsup.l

            sigV_xCUT_gosub(MaxSv, att, j, minat0, maxSv_numax, S_pro, glat, dtw1,
                            jeu, eps_dim, gsup, ginf, dta, dtb, dtr, n, npla, Pla,
                            d_boumax, MAXPLA)

            With r
                .txtrv_sec_AmeGs_x = minat0
                .txtrv_sec_AmeGs = MaxSv / S_fy
                .txtrv_sec_AmeGs_numax = maxSv_numax
            End With
        End If

        If ginf.h > 0 Then
            j = 4
            minat0 = dtw1 + att.jeu + ginf.l

            sigV_xCUT_gosub(MaxSv, att, j, minat0, maxSv_numax, S_pro, glat, dtw1,
                            jeu, eps_dim, gsup, ginf, dta, dtb, dtr, n, npla, Pla,
                            d_boumax, MAXPLA)

            With r
                .txtrv_sec_AmeGi_x = minat0
                .txtrv_sec_AmeGi = MaxSv / S_fy
                .txtrv_sec_AmeGi_numax = maxSv_numax
            End With
        End If

        If glat.h > 0 Then
            j = 5
            minat0 = dtw1 + att.jeu + glat.l

            sigV_xCUT_gosub(MaxSv, att, j, minat0, maxSv_numax, S_pro, glat, dtw1,
                            jeu, eps_dim, gsup, ginf, dta, dtb, dtr, n, npla, Pla,
                            d_boumax, MAXPLA)

            With r
                .txtrv_sec_AmeL_x = minat0
                .txtrv_sec_AmeL = MaxSv / S_fy
                .txtrv_sec_AmeL_numax = maxSv_numax
            End With
        End If
        ' Combined web ratio. Cuts not evaluated keep the 0 set by the reset above.
        txtrv_ame_sec = Math2d.maxis(r.txtrv_sec_Ame1, r.txtrv_sec_Ame2, r.txtrv_sec_AmeGs, r.txtrv_sec_AmeGi,
                                     r.txtrv_sec_AmeL, -939393, -939393)
        txtrv_sec = Math2d.maxi(txtrv_sec, txtrv_ame_sec)
    End Sub

    Private Sub sav_numsg_gosub(ByRef att As t_At3_don, ByRef numsg As Short)


        ' When the list is full the number is dropped without error. A number already present is
        ' not added again, and entries start at index 1.
        If att.nberr = UBound(att.numsg) Then Exit Sub 'nombre de sauvegarde du vecteur de Aerr 
        For i As Short = 1 To att.nberr
            If att.numsg(i) = numsg Then
                Exit Sub
            End If
        Next i
        att.nberr = att.nberr + 1
        att.numsg(att.nberr) = numsg
    End Sub


    ''' <summary>
    ''' Builds the net secondary section at distance xCUT as a plate mesh, stores it under cut index
    ''' iCUT, and returns in MaxSv the largest Von Mises stress over all load cases with its case
    ''' index. It overwrites the caller's npla and pla.
    ''' </summary>
    Private Sub sigV_xCUT_gosub(ByRef MaxSv As Single, ByRef att As t_At3_don, ByRef iCUT As Short,
                                ByRef xCUT As Single,
                                ByRef maxSv_numax As Short, ByRef S_pro As Tprof, ByRef glat As t_grugeage,
                                ByRef dtw1 As Single, ByRef jeu As Single, ByRef eps_dim As Double,
                                ByRef gsup As t_grugeage,
                                ByRef ginf As t_grugeage,
                                ByRef xbou1 As Single, ByRef xBou2 As Single,
                                ByRef dtr As Single,
                                ByRef n As Short, ByRef npla As Short, ByRef pla() As t_plaPRS, ByRef d_boumax As Single,
                                ByRef MAXPLA As Short)
        Dim t0, t1 As Single
        Dim Sv, h As Single
        Dim Av, Af, afs, afi, wfs, wfi As Single
        Dim wfine As Single
        Dim i As Short
        Dim dba As Single
        Dim treu, yCUT_max, yCUT_Max_inf As Single

        '    Calcul de sigma max de Von-MISES
        '
        '    geometrie de la section de l'element nette de bou en position attache


        treu = S_pro.b
        ' The flange width is reduced by both lateral notch depths only for the web-face POT case,
        ' and only while the cut lies within the lateral notch length.
        If att.face_prof_porteur = e_face_profil.ame And att.P_typ = TypObjetML.POT Then
            If glat.h > 0 And xCUT <= dtw1 + jeu + glat.l + eps_dim Then
                treu = S_pro.b - 2 * glat.h
            End If
        End If

        ' For a rolled profile the flange zone includes the root radius, and the fillet area (tw +
        ' 2r)(tf + r) - πr²/2 counts toward shear. For example, tw 6, r 10 and tf 10 give 520 -
        ' 157.1 ≈ 362.9.
        If S_pro.r > 0 Then
            ' Inside a notch the zone grows to the notch depth when that is deeper, and the fillet
            ' area is lost.
            If (gsup.h > 0) And (xCUT <= dtw1 + jeu + gsup.l + eps_dim) Then
                wfs = Math2d.maxi(gsup.h, S_pro.tf + S_pro.r)
                afs = 0.0#
            Else
                wfs = S_pro.tf + S_pro.r
                afs = (S_pro.tw + 2 * S_pro.r) * (S_pro.tf + S_pro.r) - ((3.14159265358979 * S_pro.r ^ 2) / 2)
            End If
            If (ginf.h > 0) And (xCUT <= dtw1 + jeu + ginf.l + eps_dim) Then
                wfi = Math2d.maxi(ginf.h, S_pro.tf + S_pro.r)
                afi = 0.0#
            Else
                wfi = S_pro.tf + S_pro.r
                afi = (S_pro.tw + 2 * S_pro.r) * (S_pro.tf + S_pro.r) - ((3.14159265358979 * S_pro.r ^ 2) / 2)
            End If
        Else
            ' Without a root radius no fillet area is counted, and the zones are the flange
            ' thickness or the notch depth.
            afs = 0.0#
            afi = 0.0#
            If gsup.h > 0 And xCUT <= dtw1 + jeu + gsup.l + eps_dim Then
                wfs = Math2d.maxi(gsup.h, S_pro.tf)
            Else
                wfs = S_pro.tf
            End If
            If ginf.h > 0 And xCUT <= dtw1 + jeu + ginf.l + eps_dim Then
                wfi = Math2d.maxi(ginf.h, S_pro.tf)
            Else
                wfi = S_pro.tf
            End If
        End If
        ' The clear web height between the two zones times tw gives the web shear area.
        h = S_pro.h - wfs - wfi
        Av = h * S_pro.tw
        ' NOTA : il ne faudrait prendre Av que lorsque la section est entaillee
        '        cf x d'entaille t.n. f8b18508

        If xbou1 - eps_dim < xCUT And xCUT < xbou1 + eps_dim Or
           xBou2 - eps_dim < xCUT And xCUT < xBou2 + eps_dim Then
            ' Holes are deducted only when the cut is within eps_dim of a bolt line: n holes of
            ' diameter dtr through the web.
            dba = dtr * S_pro.tw * n
        Else
            dba = 0.0#
        End If

        ' Shear area used for the shear stress in the load loop.
        Af = afs + Av + afi - dba

        '    Effort normal dans la section

        '    Maillage de la section
        npla = 0

        ' By default the web runs between the inner flange faces. A notch deeper than the flange
        ' moves that limit to the notch depth and drops the flange plate.
        yCUT_max = S_pro.h / 2 - S_pro.tf
        If (gsup.h > 0) And (xCUT <= dtw1 + jeu + gsup.l + eps_dim) Then
            If gsup.h > S_pro.tf Then yCUT_max = S_pro.h / 2 - gsup.h
        Else
            npla = npla + 1
            With pla(npla)
                .nom = "Aile sup"
                .align = CONSTANT.e_alignt_vertical.DESSUS
                .Y = S_pro.h / 2
                .b = treu
                .h = S_pro.tf
            End With
        End If
        '    Partie inferieure
        yCUT_Max_inf = -S_pro.h / 2 + S_pro.tf
        If (ginf.h > 0) And (xCUT <= dtw1 + jeu + ginf.l + eps_dim) Then
            If ginf.h > S_pro.tf Then yCUT_Max_inf = -S_pro.h / 2 + ginf.h
        Else
            npla = npla + 1
            With pla(npla)
                .nom = "Aile inf"
                .align = CONSTANT.e_alignt_vertical.DESSOUS
                .Y = -S_pro.h / 2
                .b = treu
                .h = S_pro.tf
            End With
        End If
        '--- Maille ame partie courrante
        npla = npla + 1
        ' The web plate is centred between the two limits, and its height is their difference.
        With pla(npla)
            .nom = "Ame"
            .align = CONSTANT.e_alignt_vertical.MILIEU
            .Y = (yCUT_max + yCUT_Max_inf) / 2.0#
            .b = S_pro.tw
            .h = yCUT_max - yCUT_Max_inf
        End With

        ' Holes are added to the mesh before its properties are computed by PRSCar.
        Aj_Bou_Pla_gosub(att, d_boumax, n, pla, npla, dtr, S_pro, MAXPLA)

        ' Properties and a copy of the mesh are stored per cut index in the module arrays,
        ' together with the cut position.
        With A03_CoupeNette(iCUT)
            A03_CARnet(iCUT) = PRSCar(npla, pla, .yCDG, .hSUP, .hINF, .Ymin, .Ymax)
            .npla = npla
            For i = 1 To npla
                .pla(i) = pla(i)
            Next i
            .X = xCUT
        End With
        MaxSv = 0
        For i = 1 To att.MaxNb
            t0 = att.MaxEff(i, 1)
            t1 = att.MaxEff(i, 2)

            ' Bending at the cut is the shear times its lever xCUT plus the normal force times the
            ' centroid offset yCDG.
            Sv = t1 * xCUT + t0 * A03_CoupeNette(iCUT).yCDG
            ' Normal stress is taken at the lower and upper fibres (N/A ± M/W) through
            ' Math2d.MaxiAbs.
            wfine = Math2d.MaxiAbs(t0 / A03_CARnet(iCUT).a + Sv / A03_CARnet(iCUT).WelYi,
                                   t0 / A03_CARnet(iCUT).a - Sv / A03_CARnet(iCUT).WelYs)

            If Af > 0 Then
                Sv = t1 / Af
            Else
                ' A non-positive shear area gives a shear stress of ten times the material fy.
                Sv = Materiau(att.S_numat).fy * 10
            End If

            ' wfs is reused here to hold the combined stress from VonMises.
            wfs = VonMises(wfine, Sv, 0)

            ' A strict comparison keeps the first load case on ties. If no case gives a positive
            ' value, maxSv_numax is left as passed in.
            If wfs > MaxSv Then
                MaxSv = wfs
                maxSv_numax = i
            End If

        Next i
    End Sub
End Module
