' Computes and reports checks for a column base: how much tension a base plate carries when
' supported by stiffeners, how long and which section a shear key needs against concrete pressure,
' and the stresses in hinged-base stiffeners at a chosen angle. These results are stored in the
' shared records pied and don2 and in module globals such as BECHE_SigmaB and beche_txtrv. RcTxTrv
' then reads them to pick the governing concrete and steel work ratios. RcTxTrv must therefore run
' after the calculation routines. The Prn routines write values and comparisons into the RTF
' report, and the Interpol_RcTab functions interpolate factors from chart tables.
Partial Module BL02_module_PIEDS
    '===============================================================================================================================
    ' module des pieds de poteau
    '

    '================================================================================================= donnees generales

    '================================================================================================= Resultats

    '
    ' Valeurs issues des tableaux de planches
    '
    '
    '

    '================                                                         variable du DON (donnees du pied)

    Private Sub BL2_PotoArt_Traction_VérifPla(ByRef tp As Single, _
            ByRef a As Single, ByRef b As Single, ByRef c As Single, _
            ByRef lngpla As Single, _
            ByRef hpot As Single, _
            ByRef tfc As Single, ByRef twc As Single _
            )

        Dim debord, Mtpl_rid, Pu_m, Pu_y, Pu_t, ab As Single
        Dim T_PuY_f1, T_Pu_t_f1 As String
        Dim T_Pu_t_f2 As String = ""
        Dim str_PuRid As String = "Pu" & RTF_module.RTFindice("enc")
        Dim str_PuNoRid As String = "Pu" & RTF_module.RTFindice("art")
        Dim str_PuReel As String = "Pu" & RTF_module.RTFindice("réel")

        ' Elastic plate moment per unit width, sigma·tp²/6 scaled by psiac; every plate capacity
        ' below is a chart factor times this value. Example: psiac 1, Plats_sigmaAdm 0.235, tp 20
        ' gives 235·400/6 ≈ 15667.
        Pu_m = psiac * Plats_sigmaAdm * 1000 * (tp ^ 2) / 6

        ' Only a positive c enters the check; with c of zero or less nothing is written to pied,
        ' so its plate results keep whatever they held before.
        If c > 0 Then
            ' la platine s'appuie sur le profilé ET sur l'ame des raidisseurs
            Dim aa As Single
            Dim bb As Single
            aa = a / c
            bb = b / c
            T_PuY_f1 = "b/c"
            ' When c exceeds b, the second chart argument is capped at 1 and the label records the
            ' minimum; the overhang c − b is handled separately at the end.
            If c > b Then
                bb = 1
                T_PuY_f1 = "mini(b/c,1)"
            End If
            Pu_y = AbaqPlaq2_valeur(aa, bb) * Pu_m
            ' Only a plate longer than hpot gets the second chart value; otherwise ab keeps its
            ' default of zero, so PuEnc is stored as zero and the capacity is the hinged value
            ' alone.
            If lngpla > hpot Then
                ab = AbaqPlaq4_valeur(aa, bb) * Pu_m
                ' A column flange at least as thick as the plate gives the full fixed value. A
                ' thinner flange interpolates by the squared thickness ratio: tfc 10 and tp 20
                ' give Pu_y + 0.25·(ab − Pu_y).
                If tfc >= tp Then
                    Pu_t = ab
                    T_Pu_t_f1 = str_PuRid
                    Pu_y = 0
                Else
                    Pu_t = Pu_y + ((tfc / tp) ^ 2 * (ab - Pu_y))
                    ' _f1 strings hold the symbolic formula and _f2 strings the same formula with
                    ' numbers, both for the report; T_Pu_t_f2 stays empty unless this branch runs.
                    T_Pu_t_f1 = str_PuNoRid & "+(" & wtfc & "/" & wtp & ")^2*(" & str_PuRid & "-" & str_PuNoRid & ")"
                    T_Pu_t_f2 = valEFP(Pu_y) _
                                & "+ (" & valDIM(tfc) _
                                & "/" & valDIM(tp) _
                                & ")^2*(" & valEFP(ab) & "-" & valEFP(Pu_y) & ")"
                End If
            Else
                Pu_t = Pu_y
                T_Pu_t_f1 = str_PuNoRid
            End If

            ' .. la platine dans sa largeur est appuyée sur 2 lignes te traction (tfc/2)+twc ..'
            ' bearing pla
            pied.PotoArt_pla_m = Pu_m
            pied.PotoArt_pla_m_f1 = "\symbol y*\symbol s\sub adm \nosupersub *" & wtp & "²/6"
            pied.PotoArt_pla_m_f2 = IIf(psiac <> 1.0, psiac & "*", "") _
                    & valPRS(Plats_sigmaAdm * 1000) & "*" & valDIM(tp) & "²/6"

            ' platine de l'encastrement
            pied.PotoArt_pla_PuEnc = ab
            pied.PotoArt_pla_PuEnc_f1 = "abaque2(a/c," & T_PuY_f1 & ")*m"
            pied.PotoArt_pla_PuEnc_f2 = "abaque2(" & Math.Round(aa, 3) & "," & Math.Round(bb, 3) & ")*" & valEFP(Pu_m)

            ' platine  articulée
            pied.PotoArt_pla_PuArt = Pu_y
            pied.PotoArt_pla_PuArt_f1 = "abaque4(a/c," & T_PuY_f1 & ")*m"
            pied.PotoArt_pla_PuArt_f2 = "abaque4(" & Math.Round(aa, 3) & "," & Math.Round(bb, 3) & ")*" & valEFP(Pu_m)

            ' platine réelle articulée avec raidisseurs
            pied.PotoArt_pla_PuReel = Pu_t
            pied.PotoArt_pla_PuReel_f1 = T_Pu_t_f1
            pied.PotoArt_pla_PuReel_f2 = T_Pu_t_f2

            ' donc Pu_max = 2 * Pu_t()
            pied.PotoArt_pla_Ntmax = 2 * Pu_t
            pied.PotoArt_pla_debord = 0

            If c > b Then
                ' il y a un débord de la platine sur l'ame des raidisseurs
                debord = c - b
                ' la formule du Nt maxi = 2 * pu() / 1.5 (epoque)
                Mtpl_rid = 2 * psiac * Plats_sigmaAdm * 1000 * (tp ^ 2) * mini(lngpla, 2 * a) / 3 / debord
                ' The overhang limit is 2·psiac·σ·tp²·min(lngpla, 2a)/3/(c − b). It replaces Ntmax
                ' and its formulas only when smaller, so debord is recorded only in that case; c
                ' 120 and b 100 give debord 20.
                If Mtpl_rid < pied.PotoArt_pla_Ntmax Then
                    pied.PotoArt_pla_Ntmax = Mtpl_rid
                    pied.PotoArt_pla_Ntmax_f1 = "2*\symbol y*\symbol s\sub adm \nosupersub *" & wtp & "²*mini(" & whp & ",2*a)/3/debord"
                    pied.PotoArt_pla_Ntmax_f2 = "2*" & psiac & "*" & valPRS(Plats_sigmaAdm * 1000) _
                            & "*" & valDIM(tp) & "²*mini(" & valDIM(lngpla) & ",2*" & valDIM(a) & ")/3/" & valDIM(debord)
                    pied.PotoArt_pla_debord = debord
                End If
            End If
        End If


    End Sub
    ''============================================================================================================================================
    ' Set des variables nécessaires aux calculs des bêches
    Private Sub BL2_CalculBeche(ByRef RxMaxAbs As Single, ByRef SigmaAdmB As Single,
                           Optim_Lng As Boolean, ByRef lq As Single, ByRef SigmaB As Single,
                           Optim_Sec As Boolean
                           )
        Dim i As Short
        Dim Lng_min As Single
        Dim cprof As METAL.Tcar
        Dim Sadm As Single
        Dim rx As Single
        Dim bq_util As Single

        ' bq_util est la largeur de fixation des bêches qui devient la largeur utile maxi (ECCS stablilité d'un mur)

        Sadm = SigmaAdmB
        ' Only the magnitude of the horizontal force matters for sizing the key.
        rx = Math.Abs(RxMaxAbs)

        ' The range index fixes both the loop length and the profile numbers, nugam·101 + i.
        BL2_Beche_nugam = QnuGam(gamBECHE)

        ' Profiles are tried in range order, and the loop stops at the first one with a shear
        ' ratio below 1 whose concrete stress passes. If none passes, the last profile tried stays
        ' in NuPrfBECHE and pBECHE.
        If Optim_Sec Then      ' la section est variable pour trouver la plus petite des bêches qui va vérifier les conditions
            For i = 1 To gam(BL2_Beche_nugam).nref
                NuPrfBECHE = BL2_Beche_nugam * 101 + i
                PROFlab(NuPrfBECHE, gamBECHE, refBECHE)
                Call profcar(gamBECHE, refBECHE, NuPrfBECHE, cprof, pBECHE, 0)
                ' Shear area is A − 2·b·tf + (tw + 2r)·tf, with the gross area scaled by 100; the
                ' allowable shear is 0.47·Beche_SigmaAdm times this area.
                beche_Av = cprof.a * 100 - 2 * pBECHE.b * pBECHE.tf + (pBECHE.tw + 2 * pBECHE.r) * pBECHE.tf
                beche_Vadm_mini = Beche_SigmaAdm * 0.47 * beche_Av
                beche_txtrv = rx / beche_Vadm_mini
                ' The embedded length may not exceed 1.5 times the profile depth; 60 is the lower
                ' bound passed to the length routines.
                Lng_min = 1.5 * pBECHE.h

                If beche_txtrv < 1 Then
                    If Optim_Lng Then
                        Call Optim_Lq(lq, 60, SigmaB, Sadm, Lng_min, bq_util, rx)
                    End If

                    ' test_Lq clamps lq into the range 60 to Lng_min and recomputes SigmaB, so
                    ' SigmaB always matches the final lq even when no optimisation ran.
                    Call test_Lq(60, Lng_min, lq, bq_util, rx, SigmaB, Sadm)
                    If SigmaB < Sadm And lq <= Lng_min Then Exit For
                End If
            Next
        Else       ' la section est définie par l'utilisateur

            ' Here the user-chosen NuPrfBECHE is used as is and no ratio decides anything; the
            ' results are only stored for RcTxTrv.
            Call profcar(gamBECHE, refBECHE, NuPrfBECHE, cprof, pBECHE, 0)

            beche_Av = cprof.a * 100 - 2 * pBECHE.b * pBECHE.tf + (pBECHE.tw + 2 * pBECHE.r) * pBECHE.tf
            beche_Vadm_mini = Beche_SigmaAdm * 0.47 * beche_Av
            beche_txtrv = rx / beche_Vadm_mini
            Lng_min = 1.5 * pBECHE.h

            If Optim_Lng Then
                ' sa longueur est ajustable
                Call Optim_Lq(lq, 60, SigmaB, Sadm, Lng_min, bq_util, rx)
            End If
            Call test_Lq(60, Lng_min, lq, bq_util, rx, SigmaB, Sadm)
        End If
        '
        BECHE_SigmaB = SigmaB
    End Sub


    ''' <summary>
    ''' Concrete pressure behind the key is the force over the useful width (flange width capped at
    ''' 20·tf) over the length beyond the first 30. Example: rx 10000, bq_util 20 and lq 80 give
    ''' 10000/20/50 = 10.
    ''' </summary>
    Private Sub TxBeton(ByRef bq_util As Single, ByRef lq As Single, ByRef rx As Single, ByRef SigmaB As Single, ByRef fc As Single)
        Dim a As Single = 30
        bq_util = mini(pBECHE.b, 20 * pBECHE.tf)

        ' A length of 30 or less leaves no bearing length. A force that is not negligible is then
        ' given 4·fc so every check fails, and a near-zero force gives zero.
        If lq <= a Then
            If Math.Abs(rx) > 0.002 Then
                SigmaB = fc * 4
            Else
                SigmaB = 0
            End If
        Else
            SigmaB = rx / bq_util / (lq - a)
        End If

    End Sub
    ''' <summary>
    ''' Steps lq from Lq_min by 10 until SigmaB drops below fc or the next step would pass Lq_max;
    ''' with Lq_max 150 the tries are 60, 70, up to 150. On exit, lq and SigmaB belong to the last
    ''' length tried.
    ''' </summary>
    Private Sub Optim_Lq(ByRef lq As Single, ByRef Lq_min As Short, ByRef SigmaB As Single, ByRef fc As Single, ByRef Lq_max As Short, ByRef bq_util As Single, ByRef rx As Single)
        lq = Lq_min
        Do
            TxBeton(bq_util, lq, rx, SigmaB, fc)
            If SigmaB < fc Then Exit Do
            If lq + 10 > Lq_max Then Exit Do
            lq = lq + 10
        Loop


    End Sub
    ''' <summary>
    ''' The upper clamp runs first, so if Lq_max is below Lq_min the lower bound wins and lq ends at
    ''' Lq_min.
    ''' </summary>
    Private Sub test_Lq(ByRef Lq_min As Short, ByRef Lq_max As Single, ByRef lq As Single, ByRef bq_util As Single, ByRef rx As Single, ByRef SigmaB As Single, ByRef fc As Single)
        If lq > Lq_max Then lq = Lq_max
        If lq < Lq_min Then lq = Lq_min
        TxBeton(bq_util, lq, rx, SigmaB, fc)
    End Sub

    Private Sub BL2_CalculRaidArt(ByRef MaxAbsRy As Single)
        ' The force is scaled by 1000 before use. d_enc is the column depth minus the outer
        ' stiffener distance, split in two when the stiffeners sit in the middle.
        Dim RxMaxAbs As Single = MaxAbsRy * 1000, haut_raid As Single, Sig_horiz As Single, Sig_oblic As Single
        Dim alpha As Single = D2R(don2.R_Art.ang)
        Dim d_enc As Single, nb_raid As Short
        d_enc = poto.h - don2.R_Art.d_ext_raid_cal
        nb_raid = 1
        If don2.R_Art.pos = e_alignt_vertical.MILIEU Then nb_raid = 2
        d_enc = (poto.h - don2.R_Art.d_ext_raid_cal) / nb_raid
        ' Angles of zero or less, or above 90, fall into empty cases and leave every R_Art result,
        ' txtrv included, unchanged.
        Select Case don2.R_Art.ang
            Case Is <= 0
            Case Is > 90
            ' Vertical stiffeners: the stress is taken over four stiffener sections plus the web
            ' strip, and the shear in the column web over the height haut_cal − d_enc.
            Case 90
                don2.R_Art.haut_cal = don2.R_Art.haut
                Dim sect_resist_raid_etu As Single, sig4, sig6, hmin As Single
                sect_resist_raid_etu = 4 * don2.R_Art.ep_obliq * don2.R_Art.larg_cal + poto.tw * don2.R_Art.d_ext_raid_cal
                don2.R_Art.sig_Robliq = RxMaxAbs / sect_resist_raid_etu
                ' hmin is the height at which web shear, Rx/2/tw·√3, reaches Plats_sigmaAdm, plus
                ' 1 and the d_enc offset. A height of zero given by the user is replaced by it.
                hmin = RxMaxAbs / 2 / poto.tw / Plats_sigmaAdm * Math.Sqrt(3) + 1 + d_enc
                If don2.R_Art.haut_cal = 0 Then don2.R_Art.haut_cal = hmin
                don2.R_Art.cis_Ame = RxMaxAbs / 2 / (don2.R_Art.haut_cal - d_enc) / poto.tw * Math.Sqrt(3)
                If don2.R_Art.haut_cal < hmin Then
                    BL02_AjErr("Raidisseurs articulés : hauteur < mini=" & valDIM(hmin / 1000, False, True))
                    ' The value 2 marks a stiffener that is too short: it skips the later stress
                    ' message and still makes txtrv exceed 1.
                    sig4 = 2.0#
                Else
                    sig4 = don2.R_Art.cis_Ame / pied.Poto_SigAdm
                    If sig4 > 1 Then BL02_AjErr("Raidisseurs articulés : taux cisaill. long ame poteau > 1")
                End If

                sig6 = don2.R_Art.sig_Robliq / Plats_sigmaAdm
                If sig4 <> 2 And sig6 > 1 Then BL02_AjErr("Raidisseurs articulés : taux de travail > 1")
                don2.R_Art.txtrv = maxi(sig6, sig4)
            ' Inclined stiffeners: each of the four takes Rx/4/sin α along its axis and Rx/4/tan α
            ' horizontally. At 45° and Rx 100000 that is about 35355 and 25000.
            Case Is < 90
                ' methode métal mou
                Sig_oblic = RxMaxAbs / 4 / Math.Sin(alpha)
                don2.R_Art.sig_Robliq = Sig_oblic / don2.R_Art.ep_obliq / don2.R_Art.larg_cal
                Sig_horiz = RxMaxAbs / 4 / Math.Tan(alpha)
                If don2.R_Art.ep_horiz > 0 Then
                    don2.R_Art.sig_Rhoriz = Sig_horiz / don2.R_Art.ep_horiz / don2.R_Art.larg_cal
                Else
                    don2.R_Art.sig_Rhoriz = 0
                End If
                ' Flange thickness per stiffener row is removed before the inclined length
                ' d_enc/cos α is derived.
                d_enc = d_enc - poto.tf * nb_raid
                don2.R_Art.haut_cal = d_enc / Math.Cos(alpha)
                don2.R_Art.txtrv = maxi(don2.R_Art.sig_Robliq, don2.R_Art.sig_Rhoriz) / Plats_sigmaAdm
                If don2.R_Art.txtrv > 1 Then BL02_AjErr("Raidisseurs articulés : taux de travail > 1")
        End Select
    End Sub
    ''' <summary>
    ''' Sets material and coefficient defaults and clears the results of the additional bolt check.
    ''' </summary>
    Public Sub IniDon_Pied()
        '============================================================================================ coefficiant de soude MPa

        psiac = 1.0#                    ' coef adaptation dans acier
        Ebeton = 120000
        sigbet = 200                         'resistance Rc béton
        poto_numat = numat_S275             ' numéro du materiau par defaut, pour le poteau et ...
        Beche_numat = numat_S275             ' numéro du materiau par defaut, pour Les bêches
        Pied_numat = numat_S235             ' numéro du materiau par defaut

        ' Adaptation coefficients read from configuration fall back to 1 when they are zero or
        ' negative.
        psiac_enc = GcfgSng(nprg, "ENC_COEF.ADAP", 1)
        If psiac_enc <= 0 Then
            psiac_enc = 1.0#
        End If
        psiac_art = GcfgSng(nprg, "ART_COEF.ADAP", 1)
        If psiac_art <= 0 Then
            psiac_art = 1.0#
        End If
        ' tiges anglaises,
        pied.Tige_Add80 = False
        pied.Tige_TxMax = 0.0#
        pied.Tige_Add80_Ap = 0.0#

        pied.TIG.VP = 0.0#
        pied.TIG.Np = 0.0#
        pied.TIG.MP = 0.0#
        pied.TIG.Wpl = 0.0#
        pied.TIG.exc = 0.0#
        pied.TIG.DiaCis = 0.0#

        pied.Tige_TxMaxAdd80 = False
        pied.Tige_Add80_TxMax = 0   ' contrainte MPa / fy
        pied.Tige_Add80_rapVN = 0 'Vpression / nc2007_VRd
        pied.Tige_Add80_Mu = 0              ' valeur de la combinaison maxi
        pied.Tige_Add80_Muv = 0
        pied.Tige_Add80_nucmbmax.Base = 0       ' comb maxi
        pied.Tige_Add80_nucmbmax_nupos = 0  ' n° de ligne de la tige dans Pied.def.Pos, à laquelle est associée la valeur du moment
        pied.Tige_Add80_nucmbmax_Ry = 0         ' efforts + combinaison max prise en compte
        pied.Tige_Add80_nucmbmax_Rx = 0
        pied.Tige_Add80_nucmbmax_Mz = 0
        pied.Tige_Add80_Vy = 0
        pied.Tige_Add80_Nx = 0
        pied.Tige_Add80_Mz = 0
        pied.Tige_SigAdm = 0
    End Sub

    ''' <summary>
    ''' Each steel check replaces txTrvACIER, and the matching stress in sigACIER, only when
    ''' strictly larger, so ties keep the earlier source. The single-line If runs both assignments
    ''' together under its condition.
    ''' </summary>
    Private Sub RcTxTrv()  ' recherche le taux de travail max sur la concnetration béton / acier
        sigBETON = qval(2, 4)
        ' When the qval(2, 33) entry is positive, the larger of the two concrete stresses is
        ' reported.
        If qval(2, 33) > 0 Then sigBETON = maxi(sigBETON, qval(2, 37))
        Dim sig_Nt As Single
        Dim sig As Single
        Dim txtt_pla As Single
        Dim Sig_Pla, sig_tige, sig_tige80 As Single
        Dim sig_enc_raid, sig_art_raid, pu_BetonMaxi, aci As Single

        txtt_pla = Math.Abs(qval(2, 4)) * 10 / (BETON_Platine_SigmaAdm * 1000)
        ' The concrete ratio is the larger of the plate pressure ratio and the key's concrete
        ' stress from BL2_CalculBeche.
        txTrvBeton = maxi(txtt_pla, BECHE_SigmaB / BETON_SigmaAdm)
        '
        sig_Nt = psiac * Plats_sigmaAdm

        sigACIER = 0
        txTrvACIER = 0
        ' Bolt ratios are taken only when both stresses are positive, which also avoids dividing
        ' by zero.
        If sigmTigeMax > 0 And sigmTigeAdm > 0 Then
            sig_tige = sigmTigeMax
            sig = sig_tige / sigmTigeAdm
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = sig_tige / 100
            If pied.Tige_Add80 Then
                sig_tige80 = pied.Tige_Add80_TxMax
                If sig_tige80 > txTrvACIER Then txTrvACIER = sig_tige80 : sigACIER = sigmTigeAdm * sig_tige80
            End If
        End If
        ' Tension in the hinged column is compared with the web limit here and with the plate
        ' limit 2·Pu below; a limit of zero means that check was not computed.
        If pied.PotoArt_ame_Ntmax > 0 Then
            ' bulbe de compression en clé de voute
            sig = pied.PotoArt_Nt / pied.PotoArt_ame_Ntmax
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = pied.Poto_SigAdm
        End If
        If pied.PotoArt_pla_Ntmax > 0 Then
            ' platine articulée avec maxi = 2 * Pu
            sig = pied.PotoArt_Nt / pied.PotoArt_pla_Ntmax
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = pied.Poto_SigAdm
        End If

        Sig_Pla = BL2_Pla_Sigma4
        sig = Sig_Pla / (Plats_sigmaAdm * psiac)
        If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = Plats_sigmaAdm * psiac
        '
        If qval(2, 41) > 0 Then
            sig_enc_raid = qval(2, 45) / 100
            sig = sig_enc_raid / sig_Nt
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = sig_enc_raid
            pu_BetonMaxi = qval(2, 46) / 100
            sig = pu_BetonMaxi / Plats_sigmaAdm
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = pu_BetonMaxi
            aci = BL2_Enc_RaidL_SigmaVonMises / 100
            sig = aci / Plats_sigmaAdm
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = aci
        End If
        If qval(2, 47) > 0 Then
            sig_art_raid = qval(2, 51) / 100
            sig = sig_art_raid / sig_Nt
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = sig_art_raid
            pu_BetonMaxi = qval(2, 52) / 100
            sig = pu_BetonMaxi / Plats_sigmaAdm
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = pu_BetonMaxi
            aci = BL2_Enc_RaidT_SigmaVonMises / 100
            sig = aci / Plats_sigmaAdm
            If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = aci
        End If
        If don2.R_Art.txtrv > txTrvACIER Then txTrvACIER = don2.R_Art.txtrv : sigACIER = don2.R_Art.sig_Robliq
        ' le calcul de la traction dans le béton n'est pas maxi si tiges précontraintes
        sig = pied.PRE_Pdia_tx
        If sig > txTrvACIER Then txTrvACIER = sig : sigACIER = 0
        ' The key shear ratio is compared last and replaces the result only when strictly larger.
        If txTrvACIER < beche_txtrv Then txTrvACIER = beche_txtrv : sigACIER = 24 * beche_txtrv
    End Sub

    ''' <summary>
    ''' imag(im) gives a text template. With a nonzero flag the value goes into v(2) and s(1) is
    ''' empty; otherwise s(1) is "?" so the line prints as unknown.
    ''' </summary>
    Private Sub PrnDon(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef im As Short, ByRef flag As Short, ByRef don As Single)
        Dim txt As String = COMMUN.imag(im, False)
        If flag Then
            COMMUN.s(1) = ""
            COMMUN.v(2) = don

            Call RTF_module.rtfPRINT(rtf, COMMUN.usin(txt), True, False, False)
        Else
            COMMUN.s(1) = "?"
            Call RTF_module.rtfPRINT(rtf, COMMUN.usin(txt), True, False, False)
        End If

    End Sub

    ''' <summary>
    ''' Works like PrnDon, but writes a table row; an unknown value prints the template with "?"
    ''' instead of a number.
    ''' </summary>
    Private Sub PrnDonDIM(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef im As Short, ByRef flag As Short, ByRef don As Single, Optional ByRef abrév As String = "")
        If flag Then
            COMMUN.s(1) = ""
            COMMUN.v(2) = don
            Call RTF_module.RTFTab_LineDIM(rtf, COMMUN.imag(im, False) & abrév, don)
        Else
            COMMUN.s(1) = "?"
            Call RTF_module.RTFTab_Line(rtf, im, "?")
        End If
    End Sub

    ''' <summary>
    ''' Scales the stress by 1/100 before making the same comparison as PrnContr_daN.
    ''' </summary>
    Private Sub PrnContr(ByRef nu As Short, ByRef contr As Single, ByRef ContrAdm As Single, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        PrnContr_daN(nu, contr / 100, ContrAdm, rtf)
    End Sub

    ''' <summary>
    ''' Equal values print "&lt;". Only a stress strictly above the allowable gets "&gt;" and a
    ''' "***" marker line.
    ''' </summary>
    Private Sub PrnContr_daN(ByRef nu As Short, ByRef contr As Single, ByRef ContrAdm As Single, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim i As String = "<", i_txtrv As String = ""
        If contr > ContrAdm Then
            i = ">"
            i_txtrv = "***"
        End If
        COMMUN.v(1) = contr
        COMMUN.s(2) = i
        COMMUN.v(3) = ContrAdm
        Call RTF_module.rtfPusin(rtf, nu, False)
        Call RTF_module.rtfPRINT(rtf, i_txtrv, True, False, False)
    End Sub

    ''' <summary>
    ''' Two bases count as the same configuration when shim thickness and computed hole diameter
    ''' match; no other field is compared.
    ''' </summary>
    Private Function BL2_Compare(ByRef a As t_Pied, ByRef b As t_Pied) As Boolean
        BL2_Compare = True      ' les 2 pieds sont identiques niveau configuration
        If a.Calage_Ep <> b.Calage_Ep Then BL2_Compare = False
        If a.Platine_DiaTrou_ValCal <> b.Platine_DiaTrou_ValCal Then BL2_Compare = False
    End Function

    ''' <summary>
    ''' Bilinear lookup in rctab5. Columns step by 0.1 in xB/xa, rows depend on xc/xB, and column 0
    ''' of each row holds that row's alpha.
    ''' </summary>
    Public Function Interpol_RcTab5(ByRef xa As Single, ByRef xB As Single, ByRef xc As Single) As Single
        Dim i As Short, r1, r2, t As Single, j1, j2 As Single, Rc, xx, pas As Single
        If xc <> 0 Then
            ' Outside the table, with a ratio above 2 or xc beyond 3·xB, a fixed 0.125 is
            ' returned.
            If xc > 3 * xB Or xB / xa > 2 Then
                Rc = 0.125
            Else
                ' Column = Int(10·xB/xa) + 1, and the fractional part weights the next column;
                ' xB/xa of 0.75 gives columns 8 and 9 at weight 0.5.
                xx = Int(10 * xB / xa) + 1   'définition de la colonne en abscisse sur le tableau
                If xx < 0 Then xx = 0
                ' Lower row: 1 below 0.5·xB, 2 from 0.5, 3 from 1, 4 from 2, and 5 only at exactly
                ' 3·xB.
                Select Case xc
                    Case 3 * xB
                        i = 5
                    Case Is >= 2 * xB
                        i = 4
                    Case Is >= xB
                        i = 3
                    Case Is >= 0.5 * xB
                        i = 2
                    Case Else
                        i = 1
                End Select
                '                           ALPHA
                t = rctab5(i, 0)           'alpha du tableau 5.3 (p135)
                j1 = rctab5(i, xx)          'valeur Rc du tableau 5.3 (p141)
                j2 = rctab5(i, xx + 1)      'valeur Rc du tableau 5.3 (p141)
                r1 = j1 + (10 * xB / xa - Int(10 * xB / xa)) * (j2 - j1)
                ' The upper row uses ≤ limits, so at xc/xB of 1.5 the rows are 3 and 4. At exactly
                ' 1 both rows are 3, and r1 is returned unchanged.
                Select Case xc
                    Case Is <= 0.5 * xB
                        i = 2
                    Case Is <= xB
                        i = 3
                    Case Is <= 2 * xB
                        i = 4
                    Case Else
                        i = 5
                End Select
                pas = rctab5(i, 0)           'alpha du tableau 5.3 (p135)
                j1 = rctab5(i, xx)           'valeur Rc du tableau 5.3 (p141)
                j2 = rctab5(i, xx + 1)       'valeur Rc du tableau 5.3 (p141)
                r2 = j1 + (10 * xB / xa - Int(10 * xB / xa)) * (j2 - j1)

                If t = pas Then
                    Rc = r1
                Else
                    ' Linear between the two rows: r1 + (r2 − r1)·(xc/xB − t)/(pas − t).
                    Rc = r1 + (r2 - r1) * (xc / xB - t) / (pas - t)
                End If
            End If
        Else
            ' An xc of zero uses row 1 only, and column 22 once the ratio passes 2.
            i = 1
            If xB / xa > 2 Then
                Rc = rctab5(i, 22)
            Else
                t = rctab5(i, 0)           'alpha du tableau 5.3 (p135)
                xx = Int(10 * xB / xa) + 1   'définition de la colonne en abscisse sur le tableau
                j1 = rctab5(i, xx)           'valeur Rc du tableau 5.3 (p141)
                j2 = rctab5(i, xx + 1)       'valeur Rc du tableau 5.3 (p141)
                Rc = j1 + (10 * xB / xa - Int(10 * xB / xa)) * (j2 - j1)
            End If
        End If
        Interpol_RcTab5 = Rc
    End Function

    'Interpole l'abaque RcTab1, l'élancement réduit (alpha) étant défini par xa/xc
    Public Function Interpol_RcTab1(ByRef xa As Single, ByRef xB As Single) As Single
        Dim r, x, y, t As Single

        ' définition de l'élancéement réduit par xa/xc au lieu de xb/xc
        If xB >= 2 * xa Then Return RcTab1(11)

        ' Column = Int(10·xB/xa) − 9, so a ratio of 1.0 maps to column 1. A ratio of 1.35 gives
        ' columns 4 and 5 at weight 0.5, and ratios of 2 or more return entry 11.
        t = Int(10 * xB / xa) - 9    'définition de la colonne en abscisse sur le tableau
        x = RcTab1(t)           'valeur Rc du tableau 5.3 (p141)
        y = RcTab1(t + 1)       'valeur Rc du tableau 5.3 (p141)
        r = x + (10 * xB / xa - Int(10 * xB / xa)) * (y - x)
        Interpol_RcTab1 = r
    End Function

    'Interpole l'abaque RcTab2, l'élancement réduit (alpha) étant défini par xa/xb
    Public Function Interpol_RcTab2(ByRef xa As Single, ByRef xB As Single) As Single
        Dim x, y, r, t As Single
        ' définition de l'élancéement réduit par xa/xc au lieu de xb/xc
        If xB / xa > 2.4 Then Return RcTab2(14)
        ' Columns step by 0.2: ratio 0.5 gives Int(2.5) + 1 = 3, with weight 0.5 toward column 4.
        ' Ratios above 2.4 return entry 14.
        t = Int(5 * xB / xa) + 1    'définition de la colonne en abscisse sur le tableau
        x = RcTab2(t)           'valeur Rc du tableau 5.3 (p141)
        y = RcTab2(t + 1)       'valeur Rc du tableau 5.3 (p141)
        r = x + (5 * xB / xa - Int(5 * xB / xa)) * (y - x)
        Interpol_RcTab2 = r
    End Function

    ' ATTENTION : interpol_RcTab3 et RcTab125 ne prennent pas le même x
    Public Function Interpol_RcTab3(ByRef xa As Single, ByRef xB As Single) As Single
        ' Curve lookup at xB/xa; when xa is not positive no value is returned, so the function
        ' yields 0.
        If xa > 0 Then Return interpol_courbeXY(xB / xa, RcTab3_n, RcTab3_x, RcTab3_y, True)
    End Function
    ''' <summary>
    ''' Curve lookup at xB/xa, the same argument as Interpol_RcTab3; a non-positive xa yields 0.
    ''' </summary>
    Public Function Interpol_RcTab125(ByRef xa As Single, ByRef xB As Single) As Single
        If xa > 0 Then Return interpol_courbeXY(xB / xa, RcTab125_n, RcTab125_x, RcTab125_y, True)
    End Function
    Private Sub lire__acier()
        ' Values above 100 are divided by ten, so 2350 becomes 235 while 235 stays as it is.
        sigmae = xas(2)
        If sigmae > 100 Then sigmae = sigmae / 10
    End Sub

End Module
