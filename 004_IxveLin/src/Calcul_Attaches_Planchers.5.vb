' Checks one kind of floor connection in which a joist is bolted through a connecting element,
' usually an angle, to a supporting beam or post. BL03_calcul_Att reads the input record att and
' computes, in a fixed order: bolt hole data, edge and spacing distances, and bolt counts (found
' by iteration when none is given), first on the joist side and then on the supporting side. It
' then computes block-shear resistances of the joist web and of both angle legs, a tension
' resistance N1, and collision tests. It finally folds every ratio into r and att.txtrv. info_dia
' looks up the module-level bolt table bou and converts its millimetre values to metres; each bolt
' section calls it first. The shared tables Clas/nclas, bou/nbou and A03_CoupeNette are read, and
' messages are collected through sav_numsg_gosub or directly in att.numsg/att.nberr.
Partial Module Calcul_Attaches_Planchers

    ''' <summary>
    ''' Calcul de l'attache 3
    ''' </summary>
    Public Sub BL03_calcul_Att(ByRef att As t_At3_don, ByRef r As t_Att3_res)

        ' Upper bound of the plate array of the first net section; it is only forwarded to
        ' S_VerifBouNbr.
        Dim nb_pla As Short = UBound(A03_CoupeNette(1).pla, 1)
        Dim BU As Tbou
        Dim Dtr, Pince_min, d_min, BOU_Ar, dia As Single
        Dim b, h As Single
        Dim kc3, k_deform, icl, nap, Nsp As Short
        Dim nb_cote, s_Nec, p_Nec, nb_bord As Short
        Dim iic, iis, iip As Tprof
        Dim S_car As Tcar
        Dim sig As Single = 0
        Dim c_grug_inf, c_grug_sup, c_grug_lat As t_grugeage
        Dim c_E, mm, c_ep, Lj, bc, d, cp_poinc, tttu, V_max As Single
        Dim s_fy, s_fu, c_fy, c_fu, p_fy, p_fu As Single
        Dim colli As Boolean
        Dim xlim, ylim, xc, yc As Single
        Dim lx, pp, Dist_V, dist_max As Single
        Dim t_i, A_i, yd, r_Tension As Single, r_Compression As Short
        Dim Ln, Nsb As Short
        Dim Psl, Vr_col, Vr, Cout_N, txtrv_bou_s, txtrv_p As Single
        Dim s_res1, s_res2, s_res3 As Single
        Dim p_res1, p_res2, p_res3, p_res4, p_res5, p_res6, p_res7, p_res8, p_res9 As Single
        Dim p_res10, p_res11, p_res12, p_res13, p_res14, p_res15, p_res16, p_res17 As Single
        Dim Vz, Nx, taux As Single
        Dim sgn As Integer
        Dim c_btr, c_btr2, c_trusq, c_cd2, c_btr_i, c_btr_s, h_ext As Single
        Dim c_Dfr, c_Diaoi, c_Diaoe, c_Dfs, Lv_eff, A_p As Single
        Dim k_trou, Ltr, Dtr2 As Single
        Dim Dfa, Dfr, p_Nc As Single
        Dim y0, lyg, hf, th_col, dt_min, dt_min_s, c_ymax, c_ymin As Single
        Dim c_dst_haut_bas As Single, p_dst_haut_bas As Single
        Dim _r As t_Att3_res = Nothing

        ' Because r is ByRef, the caller's result record is replaced by an empty one, so fields
        ' filled by an earlier call cannot leak into the ratios combined at the end.
        r = _r
        ' Bearing multiplier passed to P_VerifBouNbr; it becomes 2 only for a double joist on the
        ' supporting web.
        bc = 1

        'épaisseur de la face porteuse
        BL03_INI_FacePorteur(att)
        kc3 = att.C_numat

        'orientation des ailes de la corniere
        If att.c_typ = e_typ_elt_connec.corniere Then
            ' For an angle, b receives the longer leg and h the shorter; GdAile_Porteur puts the
            ' long leg on the supporting side. This writes into att.C_Sec.pro itself, so iic,
            ' copied later, already sees the oriented legs: iic.b serves the supporting bolts and
            ' iic.h the joist bolts.
            b = Math2d.maxi(att.C_Sec.pro.b, att.C_Sec.pro.h)
            h = Math2d.mini(att.C_Sec.pro.b, att.C_Sec.pro.h)
            If att.GdAile_Porteur Then
                att.C_Sec.pro.b = b
                att.C_Sec.pro.h = h
            Else
                att.C_Sec.pro.b = h
                att.C_Sec.pro.h = b
            End If
        End If

        ' Factor 2 when deformation is a concern, else 3; it is passed to both bolt verification
        ' routines.
        k_deform = IIf(att.DeformationGenante, 2, 3)

        'Contrainte admissible de la classe du boulon
        For icl = 1 To nclas
            ' The first class whose name matches supplies the allowable stress; with no match sig
            ' stays 0.
            If att.Classe_bou = Clas(icl).ClasBou Then
                sig = Clas(icl).sig
                Exit For
            End If
        Next icl
        ' A missing class only records a message and the calculation continues with sig = 0. The
        ' unscaled value is stored on att before the local copy is multiplied by 1000.
        If sig = 0 Then sav_numsg_gosub(att, -146)
        att.sigmared_bou = sig
        sig = sig * 1000

        ' Connecting element, joist and supporting profiles, read after the angle orientation
        ' above.
        iic = att.C_Sec.pro
        iis = att.S_sec.pro
        S_car = att.S_sec.car
        iip = att.P_SEC.pro

        '***GRUGEAGE
        If BL03_calcul_grugeage(att) = False Then
            sav_numsg_gosub(att, -146)
            Exit Sub
        End If

        c_E = att.jeu
        c_grug_sup = att.grug_sup
        c_grug_inf = att.grug_inf
        c_grug_lat = att.grug_lat
        mm = att.ProfilesCollisionTolerance
        ' Thickness of the connecting element: web thickness when positive, otherwise flange
        ' thickness.
        c_ep = IIf(iic.tw > 0, iic.tw, iic.tf)
        Lj = att.C_lng

        If att.face_prof_porteur = e_face_profil.ame And att.DoubleSolive Then bc = 2

        '***PONCONNEMENT
        If att.face_prof_porteur = e_face_profil.ame Or att.P_typ = BOLERO1.TypObjetML.POU Then
            ' Supporting web, or any beam: the offset d is half the web and the punching thickness
            ' is the web. Otherwise d is 0 and the flange thickness is used.
            d = iip.tw / 2
            cp_poinc = iip.tw
        Else
            d = 0
            cp_poinc = iip.tf
        End If

        tttu = iis.tw

        V_max = 0
        For nap = 1 To att.MaxNb
            ' Column 2 of MaxEff is the shear Vz of each load case and column 1 the axial force
            ' Nx, as read in the ratio loops below.
            V_max = Math2d.maxi(V_max, System.Math.Abs(att.MaxEff(nap, 2)))
        Next nap

        COMMUN.numat2fyfu(att.S_numat, s_fy, s_fu)
        COMMUN.numat2fyfu(att.C_numat, c_fy, c_fu)
        COMMUN.numat2fyfu(att.P_numat, p_fy, p_fu)

        ' Two connecting elements when placed on both sides; this factor scales the joist-side
        ' bolt and angle results and is reset to 1 before the supporting bolts.
        nb_cote = IIf(att.c_pos = e_pos_elt_connec.ensemble, 2, 1)
        If Not (att.c_pos = e_pos_elt_connec.ensemble) And att.MaxNx > 0 And att.P_BOU.dia > 0 Then sav_numsg_gosub(att, -731)

        'test de collision avec la poutre porteuse
        If att.P_typ = BOLERO1.TypObjetML.POU Then
            ' Four corners of the notched joist end are tested against the beam flanges. Top
            ' corners must stay below the underside of the top flange (-tf), bottom corners above
            ' the top of the bottom flange (-h+tf), within tolerance mm. A corner counts only when
            ' its x lies inside half the flange width, e.g. b=0.2, tw=0.01, jeu=0.01, notch l=0.05
            ' gives xc=0.065<0.1.
            xlim = iip.b / 2
            ylim = -iip.tf
            colli = False
            xc = iip.tw / 2 + att.jeu + c_grug_sup.l
            yc = att.dz
            If xc < xlim AndAlso yc > ylim + mm Then colli = True
            xc = iip.tw / 2 + att.jeu
            yc = att.dz - c_grug_sup.h
            If xc < xlim AndAlso yc > ylim + mm Then colli = True
            xlim = iip.b / 2
            ylim = -iip.h + iip.tf
            xc = iip.tw / 2 + att.jeu + c_grug_inf.l
            yc = att.dz - iis.h
            If xc < xlim AndAlso yc < ylim - mm Then colli = True
            xc = iip.tw / 2 + att.jeu
            yc = att.dz - iis.h + c_grug_inf.h
            If xc < xlim AndAlso yc < ylim - mm Then colli = True
            If colli Then
                att.S_pb_colli = True
                att.P_pb_colli = True
                att.pb_colli = True
            End If
            If colli Then
                ' This message is appended directly to the list rather than through
                ' sav_numsg_gosub.
                att.nberr = att.nberr + 1
                att.numsg(att.nberr) = -769
            End If
        End If

        '***BOULONS DE LA SOLIVE
        dia = att.S_bou.dia
        ' Reset first so the hole diameter stays 0 when the joist has no bolts.
        att.S_bou.dia_trou = 0
        If dia > 0 Then
            ' info_dia sets dia to 0 for an unknown diameter, which is why dia is tested again
            ' before the bolt section.
            info_dia(att, dia, Dtr, Pince_min, d_min, BU, BOU_Ar)
        End If

        If dia > 0 Then
            att.S_bou.dia_trou = Dtr * 1000

            ' And binds tighter than Or: one bolt, or an automatic count on an element shorter
            ' than 4 holes, centres the bolt. A derived end distance beyond half the length is
            ' mirrored, e.g. C_lng=0.2 and 0.15 give 0.05.
            If att.S_bou.nbre = 1 Or att.S_bou.nbre = 0 And att.C_lng < 4 * Dtr Then
                att.S_bou.pince_cal = att.C_lng / 2
            Else
                att.S_bou.pince_cal = COMMUN.Dim_x_Dim(att.S_bou.pince, Dtr, Pince_min)
                If att.S_bou.pince_cal > att.C_lng / 2 Then att.S_bou.pince_cal = att.C_lng - att.S_bou.pince_cal
            End If

            If att.S_bou.pince_cal < Pince_min Then att.pb_pince = True : att.S_bou.pb_pince = True : sav_numsg_gosub(att, -142)
            If c_grug_sup.h > 0 And c_grug_sup.l > 0 Then
                ' With a top notch, the top bolt level C_dz_sup + pince_cal must still lie at
                ' least Pince_min below the notch depth.
                If c_grug_sup.h + Pince_min > att.C_dz_sup + att.S_bou.pince_cal Then att.pb_pince = True : att.S_bou.pb_pince = True : sav_numsg_gosub(att, -142)
            End If

            att.S_bou.Dist_H_cal = COMMUN.Dim_x_Dim(att.S_bou.Dist_H, Dtr, 0)
            ' Two bolt rows when a horizontal spacing exists; the count multiplies the total bolt
            ' number at the end.
            s_Nec = IIf(att.S_bou.Dist_H_cal > 0, 2, 1)

            att.S_bou.trusq_cal = COMMUN.Dim_x_Dim(att.S_bou.trusq, iic.h, (iic.h + iic.tf) / 2)

            'test pince latérale
            If iic.h - att.S_bou.trusq_cal - att.S_bou.Dist_H_cal < Pince_min Or att.S_bou.trusq_cal - c_E < Pince_min Then att.pb_pince = True : att.S_bou.pb_pince = True : sav_numsg_gosub(att, -142)

            ' Span between end bolts, e.g. Lj=0.3 with end distances 0.04 gives lx=0.22.
            lx = Lj - 2 * att.S_bou.pince_cal

            pp = d + att.S_bou.trusq_cal + att.S_bou.Dist_H_cal / 2

            ' A positive horizontal spacing below three hole diameters is flagged.
            If att.S_bou.Dist_H_cal > 0 And att.S_bou.Dist_H_cal < Dtr * 3 Then att.pb_pince = True : att.S_bou.pb_pince = True : sav_numsg_gosub(att, -648)

            If att.S_bou.nbre = 0 Then
                'Calcul itératif du nombre de boulons
                Nsp = 2
                If att.S_bou.Dist_H_cal > 0 Then Nsp = 1
                Do
                    Call S_VerifBouNbr(t_i, A_i, yd,
                                       r_Tension, r_Compression,
                                       Nsp, Dist_V,
                                       lx, d, att, Ln, BU, nb_cote, Nsb,
                                       sig, Psl, r, Vr_col,
                                       Vr, dia, tttu, k_deform,
                                       s_fy, c_ep, Cout_N, txtrv_bou_s, c_fy, iis, iic,
                                       s_res1, Dtr, nb_pla,
                                       c_grug_sup, c_grug_inf, c_grug_lat, s_res2, s_res3, c_E, 0.0001)
                    If Vr_col < 1 Then Exit Do
                    If lx / Nsp < d_min Then Exit Do
                    Nsp = Nsp + 1
                Loop
            Else
                Nsp = att.S_bou.nbre
                Call S_VerifBouNbr(t_i, A_i, yd,
                                   r_Tension, r_Tension,
                                   Nsp, Dist_V,
                                   lx, d, att, Ln, BU, nb_cote, Nsb,
                                   sig, Psl, r, Vr_col,
                                   Vr, dia, tttu, k_deform,
                                   s_fy, c_ep, Cout_N, txtrv_bou_s, c_fy, iis, iic,
                                   s_res1, Dtr, nb_pla,
                                   c_grug_sup, c_grug_inf, c_grug_lat, s_res2, s_res3, c_E, 0.0001)
            End If
            ' Ln is a message code returned by the verification routine; non-zero codes are
            ' recorded.
            If Ln <> 0 Then sav_numsg_gosub(att, Ln)
            ' A single bolt is re-centred at mid-length and its end distance rechecked.
            If Nsp = 1 Then
                att.S_bou.pince_cal = Lj / 2
                If att.S_bou.pince_cal < Pince_min Then att.pb_pince = True : att.S_bou.pb_pince = True : sav_numsg_gosub(att, -142)
            End If

            att.S_bou.nbre_cal = Nsp
            att.S_bou.Dist_V_cal = Dist_V

            ' Only a non-zero vertical spacing is compared with d_min.
            If 0 < Dist_V And Dist_V < d_min Then att.S_bou.pb_pince = True : att.pb_pince = True : sav_numsg_gosub(att, -648)

            '***CISAILLEMENT DE BLOC DE L'AME DE LA SOLIVE
            c_btr = att.C_dz_sup + att.S_bou.pince_cal - c_grug_sup.h
            c_cd2 = lx
            c_btr2 = iis.h - (att.C_dz_sup + att.S_bou.pince_cal) - c_cd2 - c_grug_inf.h
            c_trusq = att.S_bou.trusq_cal - att.jeu + att.S_bou.Dist_H_cal

            Ltr = Dtr
            Dtr2 = Dtr

            ' Hole widths deducted from the horizontal net length: 2.5 with two rows, 0.5 with
            ' one.
            k_trou = IIf(att.S_bou.Dist_H_cal > 0, 2.5, 0.5)

            'effort vertical vers le haut
            c_Dfr = Math2d.mini(c_btr, 5 * dia)
            c_Diaoi = (c_trusq - k_trou * Ltr) * (s_fu / s_fy)
            c_Diaoe = (c_cd2 + c_btr + c_btr2 - Nsp * Dtr2) * (s_fu / s_fy)
            c_Dfs = Math2d.mini(c_cd2 + c_btr + c_btr2, c_Diaoe)
            Lv_eff = Math2d.mini(c_cd2 + c_Dfr + c_Diaoi, c_Dfs)

            A_p = Lv_eff * iis.tw
            r.Bloc2_AvEffSUP = A_p
            r.Bloc2_VeffSUP = s_fy / Math.Sqrt(3) * A_p / EC3_Module.gamma_M0

            'effort vertical vers le bas
            c_btr_i = c_btr2
            ' Downward shear swaps the top and bottom distances and reuses the horizontal net
            ' length from the upward case.
            c_btr_s = c_btr

            c_Dfr = Math2d.mini(c_btr_i, 5 * dia)
            c_Diaoe = (c_cd2 + c_btr_i + c_btr_s - Nsp * Dtr2) * (s_fu / s_fy)
            c_Dfs = Math2d.mini(c_cd2 + c_btr_i + c_btr_s, c_Diaoe)
            Lv_eff = Math2d.mini(c_cd2 + c_Dfr + c_Diaoi, c_Dfs)

            A_p = Lv_eff * iis.tw
            r.Bloc2_AvEffINF = A_p
            r.Bloc2_VeffINF = s_fy / Math.Sqrt(3) * A_p / EC3_Module.gamma_M0

            'effort normal
            c_Diaoi = c_cd2 - (Nsp - 1) * Dtr2
            If c_grug_sup.h > 0 Then c_Diaoi = c_Diaoi + (c_btr - 0.5 * Dtr2)
            If c_grug_inf.h > 0 Then c_Diaoi = c_Diaoi + (c_btr_i - 0.5 * Dtr2)
            c_Diaoi *= s_fu / s_fy

            nb_bord = 0
            If c_grug_sup.h = 0 Then nb_bord = 1
            If c_grug_inf.h = 0 Then nb_bord = nb_bord + 1

            c_Diaoe = (c_trusq - k_trou * Ltr) * (s_fu / s_fy)
            c_Dfs = nb_bord * Math2d.mini(c_trusq, c_Diaoe)
            c_Dfr = nb_bord * Math2d.mini(c_trusq, 5 * dia)
            Lv_eff = c_Dfr + c_Diaoi

            A_p = Lv_eff * iis.tw
            r.Bloc2_AnEff = A_p
            r.Bloc2_Neff = s_fy / Math.Sqrt(3) * A_p / EC3_Module.gamma_M0

            'taux de travail du bloc
            r.txtrv_sec_bloc = 0
            ' Positive Vz uses the upward resistance, negative the downward one, and zero adds
            ' nothing; only tension Nx>0 adds. For example Vz=-40, VeffINF=100, Nx=20, Neff=200
            ' gives 0.4+0.1=0.5; the maximum over load cases is kept.
            For nap = 1 To att.MaxNb
                Nx = att.MaxEff(nap, 1)
                Vz = att.MaxEff(nap, 2)
                taux = 0
                sgn = System.Math.Sign(Vz)
                If sgn > 0 Then
                    taux = System.Math.Abs(Vz) / r.Bloc2_VeffSUP
                ElseIf sgn < 0 Then
                    taux = System.Math.Abs(Vz) / r.Bloc2_VeffINF
                End If
                If Nx > 0 Then taux = taux + Nx / r.Bloc2_Neff
                r.txtrv_sec_bloc = Math2d.maxi(r.txtrv_sec_bloc, taux)
            Next nap

            ' The joist block ratio is folded into Vr_col and into the reported joist
            ' rate r.txtrv_S.
            Vr_col = Math2d.maxi(Vr_col, r.txtrv_sec_bloc)

            '***CISAILLEMENT DE BLOC DE LA CORNIERE COTE SOLIVE
            c_btr = att.S_bou.pince_cal
            ' Angle joist-side leg: end distances at both ends, transverse length from the gauge
            ' to the leg edge, and area scaled by nb_cote.
            c_cd2 = lx
            c_btr2 = att.S_bou.pince_cal
            c_trusq = iic.h - att.S_bou.trusq_cal

            c_Dfr = Math2d.mini(c_btr, 5 * dia)
            c_Diaoi = (c_trusq - k_trou * Ltr) * (c_fu / c_fy)
            c_Diaoe = (c_cd2 + c_btr + c_btr2 - Nsp * Dtr2) * (c_fu / c_fy)
            c_Dfs = Math2d.mini(c_cd2 + c_btr + c_btr2, c_Diaoe)
            Lv_eff = Math2d.mini(c_cd2 + c_Dfr + c_Diaoi, c_Dfs)

            A_p = Lv_eff * iic.tw * nb_cote
            r.BlocC2_AvEff = A_p
            r.BlocC2_Veff = c_fy / Math.Sqrt(3) * A_p / EC3_Module.gamma_M0

            ' Normal path: net span between holes plus two transverse lengths beyond the outer
            ' row, each capped at 5 diameters.
            c_Diaoi = (c_cd2 - (Nsp - 1) * Dtr2) * (c_fu / c_fy)
            h_ext = iic.h - att.S_bou.trusq_cal - att.S_bou.Dist_H_cal
            c_Dfr = 2 * Math2d.mini(h_ext, 5 * dia)
            Lv_eff = c_Dfr + c_Diaoi

            A_p = Lv_eff * iic.tw * nb_cote
            r.BlocC2_AnEff = A_p
            r.BlocC2_Neff = c_fy / Math.Sqrt(3) * A_p / EC3_Module.gamma_M0

            r.txtrv_c2_bloc = 0
            For nap = 1 To att.MaxNb
                Nx = att.MaxEff(nap, 1)
                Vz = att.MaxEff(nap, 2)
                ' A zero resistance yields ratio 3, so the leg reports above 1 instead of dividing
                ' by zero.
                If r.BlocC2_Veff > 0 Then
                    taux = System.Math.Abs(Vz) / r.BlocC2_Veff
                Else
                    taux = 3
                End If
                If Nx > 0 Then taux = taux + Nx / r.BlocC2_Neff
                r.txtrv_c2_bloc = Math2d.maxi(r.txtrv_c2_bloc, taux)
            Next nap
        End If

        att.txtrv_bou_sec = txtrv_bou_s
        ' The supporting side applies its own two-side factor in the block area and the bolt
        ' total, so nb_cote returns to 1 here.
        nb_cote = 1

        '***BOULONS DE LA POUTRE PORTEUSE
        dia = att.P_BOU.dia
        att.P_BOU.dia_trou = 0
        If dia > 0 Then
            info_dia(att, dia, Dtr, Pince_min, d_min, BU, BOU_Ar)
        End If

        If dia > 0 Then
            att.P_BOU.dia_trou = Dtr * 1000

            If att.P_BOU.nbre = 1 Or att.P_BOU.nbre = 0 And att.C_lng < 4 * Dtr Then
                att.P_BOU.pince_cal = att.C_lng / 2
            Else
                att.P_BOU.pince_cal = COMMUN.Dim_x_Dim(att.P_BOU.pince, Dtr, Pince_min)
                If att.P_BOU.pince_cal > att.C_lng / 2 Then att.P_BOU.pince_cal = att.C_lng - att.P_BOU.pince_cal
            End If

            ' Unlike the joist side, this pinch message is appended directly to the list.
            If att.P_BOU.pince_cal < Pince_min Then
                att.P_BOU.pb_pince = True
                att.pb_pince = True
                att.nberr = att.nberr + 1
                att.numsg(att.nberr) = -143
            End If

            att.P_BOU.Dist_H_cal = COMMUN.Dim_x_Dim(att.P_BOU.Dist_H, Dtr, 0)
            If att.P_BOU.Dist_H_cal > 0 And att.P_BOU.Dist_H_cal < Dtr * 3 Then att.pb_pince = True : att.P_BOU.pb_pince = True : sav_numsg_gosub(att, -648)
            p_Nec = IIf(att.P_BOU.Dist_H_cal > 0, 2, 1)

            ' Supporting bolts are gauged along leg b of the oriented angle.
            att.P_BOU.trusq_cal = COMMUN.Dim_x_Dim(att.P_BOU.trusq, iic.b, (iic.b + iic.tf) / 2)

            'test pince latérale
            If iic.b - att.P_BOU.trusq_cal - att.P_BOU.Dist_H_cal < Pince_min Then att.pb_pince = True : att.P_BOU.pb_pince = True : sav_numsg_gosub(att, -143)

            lx = Lj - 2 * att.P_BOU.pince_cal

            ' Under axial tension the search starts at 3 bolts and spacing is capped at 15 leg
            ' thicknesses; otherwise it starts at 2 with a cap of 99999.
            If att.MaxNx > 0 Then
                dist_max = 15 * iic.tf
                Nsp = 3
            Else
                dist_max = 99999
                Nsp = 2
            End If

            If att.P_BOU.nbre <= 0 Then
                'Calcul itératif du nombre de boulons
                If att.P_BOU.Dist_H_cal > 0 Or att.c_pos = e_pos_elt_connec.ensemble Then Nsp = 1
                Do
                    Call P_VerifBouNbr(att, r, dia, iic, p_Nec, lx, cp_poinc, Nsp, c_ep, BU, sig, s_fy, c_fy, Ln, k_deform, bc,
                                       Vz, Nx, txtrv_p, p_res1, Psl, Cout_N, Dist_V, p_res2, p_res3, p_res4, p_res5, p_res6,
                                       p_res7, p_res8, p_res9, p_res10, p_res11, p_res12, p_res13, p_res14, p_res15, BOU_Ar,
                                       p_res16, p_res17, nap)
                    If txtrv_p < 1 Then Exit Do
                    If lx / Nsp < d_min Then Exit Do
                    ' The search also stops once spacing exceeds the cap, so a large span may keep
                    ' a failing count.
                    If lx / Nsp > dist_max Then Exit Do
                    Nsp = Nsp + 1
                Loop
            Else
                Nsp = att.P_BOU.nbre
                Call P_VerifBouNbr(att, r, dia, iic, p_Nec, lx, cp_poinc, Nsp, c_ep, BU, sig, s_fy, c_fy, Ln, k_deform, bc,
                                   Vz, Nx, txtrv_p, p_res1, Psl, Cout_N, Dist_V, p_res2, p_res3, p_res4, p_res5, p_res6,
                                   p_res7, p_res8, p_res9, p_res10, p_res11, p_res12, p_res13, p_res14, p_res15, BOU_Ar,
                                   p_res16, p_res17, nap)
            End If
            If Ln <> 0 Then sav_numsg_gosub(att, Ln)

            If Nsp = 1 Then
                att.P_BOU.pince_cal = Lj / 2
                If att.P_BOU.pince_cal < Pince_min Then att.pb_pince = True : att.P_BOU.pb_pince = True : sav_numsg_gosub(att, -143)
            End If

            att.P_BOU.nbre_cal = Nsp
            att.P_BOU.Dist_V_cal = Dist_V

            ' Zero spacing, as with one bolt, skips both spacing limits.
            If Dist_V <> 0 Then
                If Dist_V < d_min Then att.pb_pince = True : att.P_BOU.pb_pince = True : sav_numsg_gosub(att, -147)
                If Dist_V > dist_max Then att.pb_pince = True : att.P_BOU.pb_pince = True : sav_numsg_gosub(att, -793)
            End If
        End If

        '***CISAILLEMENT DE BLOC DE LA CORNIERE COTE PORTEUR
        Ltr = Dtr
        Dtr2 = Dtr
        ' Same deduction rule as on the joist side, driven by the supporting horizontal spacing.
        k_trou = IIf(att.P_BOU.Dist_H_cal > 0, 2.5, 0.5)

        c_btr = att.P_BOU.pince_cal
        c_cd2 = lx
        c_btr2 = att.P_BOU.pince_cal
        c_trusq = iic.b - att.P_BOU.trusq_cal

        c_Dfr = Math2d.mini(c_btr, 5 * dia)
        c_Diaoi = (c_trusq - k_trou * Ltr) * (c_fu / c_fy)
        c_Diaoe = (c_cd2 + c_btr + c_btr2 - Nsp * Dtr2) * (c_fu / c_fy)
        c_Dfs = Math2d.mini(c_cd2 + c_btr + c_btr2, c_Diaoe)
        Lv_eff = Math2d.mini(c_cd2 + c_Dfr + c_Diaoi, c_Dfs)

        ' The area uses the leg thickness tf and doubles for elements on both sides.
        A_p = Lv_eff * iic.tf * IIf(att.c_pos = e_pos_elt_connec.ensemble, 2, 1)
        r.BlocC1_AvEff = A_p
        r.BlocC1_Veff = c_fy / Math.Sqrt(3) * A_p / EC3_Module.gamma_M0

        r.txtrv_c1_bloc = 0
        For nap = 1 To att.MaxNb
            Vz = att.MaxEff(nap, 2)
            If r.BlocC1_Veff > 0 Then
                taux = System.Math.Abs(Vz) / r.BlocC1_Veff
            Else
                ' Zero resistance gives ratio 2, above the limit of 1.
                taux = 2
            End If
            r.txtrv_c1_bloc = Math2d.maxi(r.txtrv_c1_bloc, taux)
        Next nap

        '***EFFORT DE TRACTION N1
        r.C1N1 = 0
        r.PfN1 = 0
        ' N1 needs a bolt pitch, so it is only computed for more than one bolt. For example
        ' tf=0.01, Dfa=0.04, Dfr=0.03, p=0.08 gives 37.5·1.333·0.667 ≈ 33.3. Pv is 0.8·area·sig.
        If Nsp > 1 Then
            Dfa = att.P_BOU.trusq_cal - iic.tw
            Dfr = Dfa - iic.r
            p_Nc = lx / (Nsp - 1)

            r.C1N1 = 3750 * iic.tf * (Dfa / Dfr * (p_Nc / (p_Nc + Dfa)))
            r.Pv = 0.8 * BU.surf * sig

            ' A post supported on its flange adds the post flange as a third limit on n1.
            If att.face_prof_porteur = e_face_profil.aile And att.P_typ = BOLERO1.TypObjetML.POT Then
                Dfa = iis.tw / 2 + att.P_BOU.trusq_cal - iip.tw / 2
                Dfr = Dfa - iip.r
                r.PfN1 = 3750 * iip.tf * (Dfa / Dfr * (p_Nc / (p_Nc + Dfa)))
                r.n1 = Math2d.minis(r.C1N1, r.PfN1, r.Pv, -939393, -939393, -939393, -939393)
            Else
                r.n1 = Math2d.minis(r.C1N1, r.Pv, -939393, -939393, -939393, -939393, -939393)
            End If
        End If

        att.txtrv_bou_prm = txtrv_p

        '***TESTS DE COLLISION
        y0 = 0
        lyg = att.dz
        ' Vertical positions measured from the reference level dz: c_dst_haut_bas is the top of
        ' the angle and p_dst_haut_bas its bottom.
        c_dst_haut_bas = att.dz - att.C_dz_sup
        p_dst_haut_bas = c_dst_haut_bas - att.C_lng

        If att.P_typ = BOLERO1.TypObjetML.POT Then
            If att.face_prof_porteur = e_face_profil.ame Then
                If att.c_typ = e_typ_elt_connec.corniere Then
                    ' On a post web, the leg plus half the joist web must fit in the half-depth
                    ' between flanges, less the root radius beyond tolerance.
                    hf = iip.h / 2 - iip.tf - Math2d.maxi(0, iip.r - mm)
                    att.pb_colli = hf < iic.b + iis.tw / 2
                    If att.pb_colli Then att.P_pb_colli = True : sav_numsg_gosub(att, -152)
                End If
            ElseIf att.c_typ = e_typ_elt_connec.corniere AndAlso att.P_BOU.dia > 0 Then
                ' On a post flange, the flange width left beyond the outer bolt row must reach
                ' Pince_min.
                th_col = iip.b / 2 - (iis.tw / 2 + att.P_BOU.trusq_cal + att.P_BOU.Dist_H_cal)
                If th_col < Pince_min Then att.pb_pince = True : att.P_BOU.pb_pince = True : sav_numsg_gosub(att, -153)
            End If

        ElseIf att.c_typ = e_typ_elt_connec.corniere Then
            dt_min = Math2d.maxi(0, System.Math.Abs(iip.r) - mm)
            ' On a beam, the angle must stay between the flange inner faces reduced by root radius
            ' minus tolerance; the lower side allows a further 0.001.
            c_ymax = y0 - iip.tf - dt_min
            c_ymin = y0 - iip.h + iip.tf + dt_min
            If c_ymax < c_dst_haut_bas Or c_ymin - p_dst_haut_bas > 0.001 Then
                att.pb_colli = True : att.P_pb_colli = True : att.C_pb_colli = True : sav_numsg_gosub(att, -427)
            End If
        End If

        If att.c_typ = e_typ_elt_connec.corniere Then
            ' Same test against the joist flanges, skipped on a side that is notched.
            dt_min_s = Math2d.maxi(0, System.Math.Abs(iis.r) - mm)
            c_ymax = lyg - iis.tf - dt_min_s
            c_ymin = lyg - iis.h + iis.tf + dt_min_s
            If (c_ymax < c_dst_haut_bas And att.grug_sup.h = 0) Or (c_ymin > p_dst_haut_bas And att.grug_inf.h = 0) Then
                att.pb_colli = True : att.S_pb_colli = True : att.C_pb_colli = True : sav_numsg_gosub(att, -428)
            End If
        End If

        ' Supporting total = count × 2 for both sides × rows; joist total = count × rows.
        att.P_BOU.nbre_total = att.P_BOU.nbre_cal * IIf(att.c_pos = e_pos_elt_connec.ensemble, 2, 1) * p_Nec
        att.S_bou.nbre_total = att.S_bou.nbre_cal * s_Nec

        ' The contribution fields are filled by the verification routines through the ByRef r; the
        ' maxima group the ratios per part, and att.txtrv is the overall maximum.
        r.txtrv_C = Math2d.maxis(r.txtrv_prm_pdia_att, r.txtrv_sec_pdia_att,
                                 r.txtrv_Lsec_bou1, r.txtrv_Lsec_bou2,
                                 r.txtrv_c2_bloc, r.txtrv_c1_bloc,
                                 -939393)

        r.txtrv_S = Math2d.maxis(r.txtrv_sec_pdia_att,
                                 r.txtrv_sec_Ame1, r.txtrv_sec_Ame2,
                                 r.txtrv_sec_AmeGi, r.txtrv_sec_AmeGs, r.txtrv_sec_AmeL,
                                 r.txtrv_sec_bloc)

        r.txtrv_P = r.txtrv_prm_pdia_prm

        att.txtrv = Math2d.maxis(att.txtrv_bou_prm, att.txtrv_bou_sec, r.txtrv_C,
                                 r.txtrv_S, r.txtrv_P,
                                 -939393, -939393)
    End Sub

    ''' <summary>
    ''' Recherche dans la table des boulons les caractéristiques du diamètre donné
    ''' </summary>
    Private Sub info_dia(ByRef att As t_At3_don,
                         ByRef dia As Single, ByRef dtr As Single,
                         ByRef pince_min As Single, ByRef d_min As Single,
                         ByRef BU As Tbou, ByRef BOU_Ar As Single)
        Dim j As Short
        For j = 1 To nbou
            ' Exact match on the Single diameter, e.g. 16 against the table value 16.
            If dia = bou(j).diabou Then
                BU = bou(j)
                ' Converted from millimetres to metres; the ByRef dia therefore returns to the
                ' caller in metres.
                dia = dia / 1000
                BOU_Ar = (BU.surf / 1000 / 1000)
                ' With FiletageNoCis the gross shank area replaces the table area, e.g. 0.016 m
                ' gives π·0.016²/4 ≈ 2.01e-4 m².
                If att.FiletageNoCis = True Then
                    BU.surf = dia ^ 2 / 4 * Math.PI
                Else
                    BU.surf = BOU_Ar
                End If

                dtr = BU.DiaTrou / 1000
                ' Minimum end distance is 1.5 holes rounded to 3 decimals and minimum spacing is 3
                ' holes, e.g. hole 0.018 gives 0.027 and 0.054.
                pince_min = System.Math.Round(1.5 * dtr, 3)
                d_min = 3 * dtr
                Exit Sub
            End If
        Next j
        ' With no match a message is recorded and dia becomes 0, so callers skip their bolt
        ' section; the other outputs keep the values they held.
        sav_numsg_gosub(att, -140) 'non referencé dans la table
        dia = 0
    End Sub
End Module
