' Designs a column base from five sets of forces and moments. It sizes the plate height and width
' until the concrete bearing stress fits, then picks the rod class, diameter and count. It then
' checks rod stresses, anchorage length, shear key, plate thickness, stiffeners and weld throats.
' CalculPied reads and writes shared module state: qval(2, n) and Vimpose(n) carry imposed inputs
' in and results out, and pied, don2 and BOLERO1 receive the details. BL02_AjErr collects errors,
' and LBL_Erreurs ends the run when any exist. GoTo labels drive the flow, including restarts at
' LCLEXO and LCLEXO1 and a detour through LBL_VerifTiges before anchorage.
Partial Module BL02_module_PIEDS

    ''' <summary>
    ''' NoMsgErr only silences messages. When True, the collected error list, the iteration-limit
    ''' warning and the short-plate warning are not shown by MsgBox, but errors are still recorded
    ''' through BL02_AjErr. The routine never assigns it despite ByRef.
    ''' </summary>
    Public Sub CalculPied(Optional ByRef NoMsgErr As Boolean = False)
        Dim SurfTige As Single
        Dim ForceAgrandir As Boolean
        Dim decal As Single
        Dim enrob_soud As Short
        Dim valTmp As Single, entraxeQuad As Single, pince As Single
        Dim aux9000_1 As Single, aux9000_2 As Single, aux9000_3 As Single, aux9000_4 As Single, aux9000_5 As Single
        Dim epPlaTest As Single, epPlaPrec As Single, epRaidL As Single, epRaidT As Single, excTige As Single
        ' dejaForce, epPlaPrec, raidRecalc, tigesForcees and nbIter are locals, so they keep their
        ' values when control jumps back to LCLEXO, LCLEXO1 or LBL_TypeAttache. They act as
        ' once-only guards and a pass counter across those restarts.
        Dim dejaForce As Short
        Dim hRaidL As Single, hRaidT As Single
        Dim iDiaTige As Short
        Dim dia2Brut As Single, dia3Brut As Single, dia4Brut As Single
        Dim kMas As Single, kMas2 As Single, hBeche As Single, Lg_ancr As Single, lgBeche As Single
        Dim Mz As Single, Muv As Single, Ry As Single, Rx As Single
        Dim nbIter As Short, nbTiges As Short
        Dim sigMax As Single, sigMoy As Single, sigAile1 As Single, sigAile2 As Single
        Dim raidRecalc As Boolean
        Dim tigesForcees As Short
        Dim tauRaidL As Single, tauRaidT As Single, sigRaidL As Single, sigRaidT As Single
        Dim resBeche As Single
        Dim gorgeMin As Single, gorgeAme As Single, gorgeAile As Single, gorgeBeche As Single, gorgeRaidL As Single, gorgeRaidT As Single
        Dim surfTiges As Single
        Dim iClasse As Short
        Dim trouTige As Single
        Dim effT2 As Single, effT3 As Single, effT4 As Single
        Dim aireCis As Single, bPoto_m As Single, hPoto_m As Single, tfPoto_m As Single, twPoto_m As Single
        ' effCmb(row, combination): row 1 feeds Ry, row 2 feeds Rx and row 3 feeds Mz, copied from
        ' BOLERO1.effCM for combinations 1 to NE_CALC. Index 0 in either dimension is never
        ' filled.
        Dim effCmb(3, 5) As Single
        ' Holds, per combination, the rod force found in the LBL_Contraintes loop. LBL_ContrTiges
        ' and the rod bending check read it back by the same combination index.
        Dim effTiges(5) As Single
        Dim coefHaut As Single
        Dim coefA As Single, coefB As Single, coefC As Single, coefD As Single, coefLc As Single, coefN As Single
        Dim enrob As Single, longPorte As Single, tMax As Single, lgComp As Single, tAssocEp As Single
        Dim pas As Short
        Dim zDec As Single, bras As Single, brasEq As Single, tAssocNu As Single
        Dim Eacier As Single
        Dim ep1 As Single, ep2 As Single, ep3 As Single, ep4 As Single, ep5 As Single
        Dim Mmode1 As Single, Mmode2 As Single, Mmode3 As Single, Mmode4 As Single, Mmode5 As Single
        Dim epPla As Single, epPlaBrut As Single, epTraction As Single, epPla_m As Single
        Dim excTxt As String
        Dim effTigeA As Single, effTigeB As Single, effTigeC As Single
        Dim valA As Single, valB As Single, valC As Single
        Dim effTige As Single, effTigeMax As Single, effParTige As Single, tractMax As Single
        Dim sigCompr As Single, ACsurf As Single, sigBetAdm As Single
        Dim effAssocT As Single, effAssocNu As Single
        Dim NE_RAID As Short, NE_TIGE As Short, NE_SOUDURE As Short
        Dim Encorps_d_ext_raid As Boolean
        Dim effHorizMax As Single, effHoriz As Single
        Dim hPla As Single, hPlaCalc As Single, bPla As Single
        Dim tmp_he As Single, he As Single
        Dim idx As Short, nCmb As Short, iDia As Short, iClasseInit As Short
        Dim avecBeche As Short, modeImpos As Short
        Dim kk As Single
        Dim coefTab As Single, Mflex As Single, porte As Single
        Dim MplTige As Single, Mu As Single, Mtige As Single, NpTige As Single, NxTige As Single
        Dim VpTige As Single, VyTige As Single, WplTige As Single, rapVN As Single, txFlex As Single
        Dim msgTige As String = ""
        Dim tpInsuff As Boolean
        Dim NE_CALC As Short
        Dim divEff As Short, nbTigesCis As Short
        Dim MacBi As Short
        Dim diaMin As Single
        Dim dia2 As Single, dia3 As Single, dia4 As Single
        Dim LARGTIGE As Short
        Dim sigMaxP As Single, sigMaxAbs As Single, sigAile1P As Single, sigAileMax As Single, sigAileBrut As Single, sigMoyMax As Single
        Dim enrobMas As Single, RxMax As Single
        Dim avecRaidL As Short, avecRaidT As Short
        Dim num As Single, den As Single
        Dim aireNec As Single, aireNecMax As Single, aireTig As Single, aireAssocT As Single, aireAssocEp As Single
        Dim aireTigeNec As Single, aireUneTige As Single
        Dim sigPlaAdm As Single, sigTigeMaxLoc As Single, sigRaidAdm As Single
        Dim sigTrac As Single, sigCis As Single, sigComb As Single
        Dim effTrac As Single, effCisTige As Single
        Dim d_haut As Single, d_larg As Single, d_min As Single, d_raid As Single, d_tige As Single, d_soud As Single, d_soudure As Single
        Dim pinceRaid As Single, pinceTige As Single, entraxeTige As Single
        Dim NTIGRAID As Short, LgTiole As Short
        Dim tauAdh As Single
        Dim tx1 As Single, tx2 As Single, tx3 As Single
        Dim msgAncr As String
        Dim txtA As String, txtV As String, txtH As String, txtSurf As String
        Dim txtEffT As String, txtEffH As String, txtCoef As String
        Dim f1Trac As String, f1Cis As String, f1Comb As String
        Dim f2Trac As String, f2Cis As String, f2Comb As String
        Dim tab1 As Single, tab2 As Single, tab3 As Single, tab4 As Single
        Dim avecAttache As Short
        Dim art_a As Single, art_b As Single, art_c As Single
        Dim diaTige As Short
        Dim diaCm As Single
        ' Working section: poto dimensions divided by 10, optionally replaced by the equivalent
        ' section built from the oblique stiffeners and trimmed to an imposed plate height. The
        ' geometric checks below use it rather than poto.
        Dim pp_poto As METAL.Tprof

        ' Forcing Vimpose(6) makes modeImpos at least 1. Rod class selection therefore always
        ' first looks for the class given in qval(2, 6), and it falls back to the automatic or
        ' imposed-diameter search only when that class is not in mdl_pieds.TIGCLAS.
        Vimpose(6) = -1
        '---initialisation d'identificateurs
        wtfc = "tf" & RTFindice("c")
        wtwc = "tw" & RTFindice("c")
        whc = "h" & RTFindice("c")
        wbc = "b" & RTFindice("c")
        wtp = "t" & RTFindice("p")
        whp = "h" & RTFindice("p")
        wbp = "b" & RTFindice("p")
        wBb = "b" & RTFindice("b")
        wHb = "h" & RTFindice("b")
        ' Report strings and HPLMAXI are cleared first, so an early exit through LBL_Erreurs does
        ' not leave text from an earlier calculation.
        BL2_wtig_ts1 = ""
        bL2_wtig_ts2 = ""
        BL2_wL1min_1 = "" : BL2_wL1min_2 = ""
        BL2_BETON_KMAS = 0
        BL2_KMAS_formule = ""
        sigmTigeMax_f1 = "" : sigmTigeMax_f2 = "" : sigmTigeMax_numax = 0
        HPLMAXI = 0

        pied.ENC_RAIDL_txtrv = 0
        pied.ENC_RAIDT_txtrv = 0
        pied.nberr = 0
        pied.PRE_Pdia_tx = 0
        ' A coefficient below 1 is recorded as an error, but the input checks still run. A value
        ' of 0 or less is replaced by 1 below, which keeps later divisions by psiac defined, and
        ' the recorded error still stops the run at LBL_Erreurs.
        If psiac < 1 Then BL02_AjErr("coef adapt plast < 1 (voir onglet 'raidisseurs')")
        pied.PotoArt_Nt = 0
        pied.PotoArt_ame_slimit = 0
        pied.PotoArt_ame_Ntmax = 0
        pied.PotoArt_pla_Ntmax = 0

        pied.Tige_Add80 = False
        pied.Tige_Add80_TxMax = 0
        pied.Tige_TxMaxAdd80 = False

        '--- prépare les sigma adm tenant compte du choix de la qualité acier poto ---'
        If poto_numat < 1 Or poto_numat > NBMATER Then poto_numat = nuMatAcier
        pied.Poto_SigAdm = Materiau(poto_numat).fy / 1000
        If Pied_numat = 0 Then
            Plats_sigmaAdm = pied.Poto_SigAdm
        Else
            Plats_sigmaAdm = Materiau(Pied_numat).fy / 1000
        End If
        If psiac <= 0 Then psiac = 1
        Eacier = 21000
        Beche_SigmaAdm = Materiau(Beche_numat).fy / 1000
        ' Plate allowable in the scale of the thickness formulas, ep = Sqrt(6 * M / sigPlaAdm /
        ' psiac). The stiffener checks compare against psiac * sigPlaAdm.
        sigPlaAdm = Plats_sigmaAdm * 100

' Restart point for the whole sizing, reached again after the plate thickness has been forced near
' the end. Only per-pass outputs are reset here; the local guards are not.
LCLEXO:     '--- ici : la partie est à réitérer pour changer l'épaisseur de la plaque d'assise
        BL2_EpPla_Out = False 'initialisation
        BL2_EpPla_min = 0
        BL2_EpPlaMode = 0
        BL2_Pla_Sigma4 = 0
        beche_Vadm_mini = 0
        beche_txtrv = 0
        ArTige = 0

        ' Dimensions are scaled by 1/10 into the scale qval uses. An imposed positive plate width
        ' also caps the section width, so the column never counts as wider than the plate.
        pp_poto.h = poto.h / 10
        pp_poto.b = poto.b / 10
        If Vimpose(2) And (qval(2, 2) > 0) Then
            pp_poto.b = Math2d.mini(pp_poto.b, qval(2, 2))
        End If
        pp_poto.tf = poto.tf / 10
        pp_poto.tw = poto.tw / 10
        pp_poto.r = poto.r / 10

        ' When BL2_encas is false, two conditions together make the stiffener dimension follow the
        ' plate height, qval(2, 1) * 10 back in poto scale: an imposed plate height below the
        ' clear web depth, and an outer stiffener dimension beyond the column depth.
        BL2_encas = test_BL2_encas()
        ' Est-ce un poteau encastré ou simplement assise ?
        If Not BL2_encas And Vimpose(1) And qval(2, 1) < pp_poto.h - 2 * pp_poto.tf And don2.R_Art.d_ext_raid / 10 > pp_poto.h Then
            don2.R_Art.d_ext_raid_cal = qval(2, 1) * 10
        Else
            don2.R_Art.d_ext_raid_cal = don2.R_Art.d_ext_raid
        End If

        '---Creation section raidisseur oblique equivalente
        don2.R_Art.txtrv = 0
        ' Negative thicknesses are cleaned up, and a positive stiffener dimension under 100 is
        ' raised to 100. Zero stays zero, which disables the equivalent section below.
        If don2.R_Art.ep_horiz < 0 Then don2.R_Art.ep_horiz = 0
        If don2.R_Art.ep_obliq < 0 Then don2.R_Art.ep_obliq = 10
        If don2.R_Art.d_ext_raid_cal < 100 And 0 < don2.R_Art.d_ext_raid_cal Then
            don2.R_Art.d_ext_raid_cal = 100
        End If

        ' With BL2_encas false and a stiffener dimension inside the clear depth, an equivalent
        ' section replaces the column. Its depth is d_ext_raid_cal, its width is two stiffener
        ' widths plus the web, and its flange thickness is ep_obliq / Sin(ang). Example: ep_obliq
        ' 10 and ang 30 give 10 / 0.5 / 10 = 2. The angle is first raised to at least 30, and the
        ' fillet radius is dropped.
        If Not BL2_encas And don2.R_Art.d_ext_raid_cal < poto.h - 2 * poto.tf And 0 < don2.R_Art.d_ext_raid_cal Then
            Encorps_d_ext_raid = True

            If don2.R_Art.larg = 0 Then
                ' A zero stiffener width defaults to the flange outstand (b - tw) / 2.
                don2.R_Art.larg_cal = (poto.b - poto.tw) / 2
            Else
                don2.R_Art.larg_cal = don2.R_Art.larg
            End If
            pp_poto.h = don2.R_Art.d_ext_raid_cal / 10
            pp_poto.b = (don2.R_Art.larg_cal * 2 + poto.tw) / 10
            If don2.R_Art.ang < 30 Then don2.R_Art.ang = 30
            pp_poto.tf = don2.R_Art.ep_obliq / Math.Sin(Math2d.D2R(don2.R_Art.ang)) / 10
            pp_poto.r = 0
        Else
            Encorps_d_ext_raid = False
        End If

' Re-entered once after the stiffener width has been narrowed to the plate width, so the section
' and all later steps are recomputed.
LCLEXO1:
        If Vimpose(1) Then
            he = qval(2, 1)
            ' An imposed height below the clear web depth is an error. Between the clear depth and
            ' the full depth, the flanges are thinned so the section fits. Example: h 30, tf 1.5
            ' and height 29 give tf (29 - 27) / 2 = 1 and h 29.
            If he < pp_poto.h - 2 * pp_poto.tf Then
                BL02_AjErr(COMMUN.msgout(39, "", "", ""))
            ElseIf he < pp_poto.h Then
                pp_poto.tf = (he - (pp_poto.h - 2 * pp_poto.tf)) / 2
                pp_poto.h = he
            End If
        End If

        ' tmp_he freezes the working column depth used by the plate, bearing and stiffener
        ' formulas below.
        tmp_he = pp_poto.h

        ' Initialisation
        BOLERO1.sigACIER = 0
        BOLERO1.txtrvACIER = 0
        BOLERO1.sigBETON = 0
        BOLERO1.txTrvBeton = 0
        BOLERO1.okass = False

        If pp_poto.tf <= 0 Then
            If Encorps_d_ext_raid = True Then
                BL02_AjErr("Raidisseurs Obliques : Epaisseur Incorrecte")
            Else
                BL02_AjErr("Ailes poteaux : Epaisseur Incorrecte")
            End If
        End If

        ' Zero depth, width or web thickness gives error 72. A depth under a fifth of the flange
        ' thickness, or a width under a fifth of the web thickness, gives error 73.
        If tmp_he * pp_poto.b * pp_poto.tw = 0 Then
            BL02_AjErr(COMMUN.msgout(72, "", "", ""))
        End If
        If tmp_he < pp_poto.tf / 5 Or pp_poto.b < pp_poto.tw / 5 Then
            BL02_AjErr(COMMUN.msgout(73, "", "", ""))
        End If

        ' An imposed qval(2, 3) larger than the column depth is rejected with message 39.
        If Vimpose(3) Then
            If qval(2, 3) > tmp_he Then
                BL02_AjErr(COMMUN.msgout(39, "", "", ""))
            End If
        End If

        ' The empty Then branches act as negations: each check runs only when the attachment value
        ' is non-zero and both related values are imposed. With qval(2, 9) set, the plate height
        ' must reach the column depth, and qval(2, 10) + 6 when qval(2, 8) = 1. The width must
        ' reach twice qval(2, 11).
        If qval(2, 9) = 0 Then
        Else
            If Not Vimpose(10) Or Not Vimpose(1) Then
            Else
                If qval(2, 1) < tmp_he Then
                    BL02_AjErr(COMMUN.msgout(76, "", "", ""))
                End If
                If qval(2, 8) = 1 And qval(2, 1) < qval(2, 10) + 6 Then
                    BL02_AjErr(COMMUN.msgout(76, "", "", ""))
                End If
            End If
            If Not Vimpose(11) Or Not Vimpose(2) Then
            Else
                If qval(2, 2) < 2 * qval(2, 11) Then
                    BL02_AjErr(COMMUN.msgout(76, "", "", ""))
                End If
            End If
        End If

        ' Same pattern for qval(2, 13): the height may exceed the column depth by at most twice
        ' qval(2, 15), and the width must be at least twice qval(2, 16).
        If qval(2, 13) = 0 Then
        Else
            If Not Vimpose(15) Or Not Vimpose(1) Then
            Else
                If qval(2, 1) > tmp_he + 2 * qval(2, 15) Then
                    BL02_AjErr(COMMUN.msgout(77, "", "", ""))
                End If
            End If

            If Not Vimpose(16) Or Not Vimpose(2) Then
            Else
                If qval(2, 2) < 2 * qval(2, 16) Then
                    BL02_AjErr(COMMUN.msgout(77, "", "", ""))
                End If
            End If
        End If

        ' For qval(2, 18) only the width rule applies: at least twice qval(2, 21).
        If qval(2, 18) = 0 Then
        Else
            If Not Vimpose(21) Or Not Vimpose(2) Then
            Else
                If qval(2, 2) < 2 * qval(2, 21) Then
                    BL02_AjErr(COMMUN.msgout(78, "", "", ""))
                End If
            End If
        End If

        ' hmas and lmas equal to 0 mean no block size was given. A given block smaller than the
        ' column depth or width is error 79.
        If hmas <> 0 And hmas < tmp_he Then
            BL02_AjErr(COMMUN.msgout(79, "", "", ""))
        End If

        If lmas <> 0 And lmas < pp_poto.b Then
            BL02_AjErr(COMMUN.msgout(79, "", "", ""))
        End If

' Single exit for input and sizing errors: the recorded messages are joined with vbCr and shown
' unless NoMsgErr is set. Every jump here follows a BL02_AjErr call, so nberr is non-zero on
' arrival.
LBL_Erreurs:
        If pied.nberr > 0 Then
            If NoMsgErr = False Then
                MsgBox(StrMat2Str(pied.nberr, pied.lsterr, vbCr))
            End If
            Exit Sub
        End If

        ' Makes the attachment flags consistent with the base type. With BL2_encas, the qval(2,
        ' 18) pair is cleared, and when nothing is chosen, qval(2, 8) = 1 with qval(2, 9) = 2 is
        ' the default. Otherwise qval(2, 8), qval(2, 9) and qval(2, 13) are cleared.
        If BL2_encas Then
            qval(2, 18) = 0 : qval(2, 19) = 0
            If qval(2, 8) = 0 And qval(2, 9) = 0 And qval(2, 13) = 0 Then
                qval(2, 8) = 1
                qval(2, 9) = 2
            End If
        Else
            qval(2, 8) = 0 : qval(2, 9) = 0 : qval(2, 13) = 0
        End If

        ' Forces are scaled by 1000 and moments by 1000 * 100. The rod bending check divides these
        ' scales back out when it reads effCmb.
        NE_CALC = 5
        For idx = 1 To NE_CALC
            effCmb(1, idx) = BOLERO1.effCM(idx, 1) * 1000
            effCmb(2, idx) = BOLERO1.effCM(idx, 2) * 1000
            effCmb(3, idx) = BOLERO1.effCM(idx, 3) * 1000 * 100
        Next
        ' Summary extremes taken from fixed rows of BOLERO1.effCM. vertimax keeps its sign, fasou
        ' is the magnitude from row 1, horizmax comes from row 3, and MomenMax is the larger
        ' moment of rows 4 and 5. They are reported in qval(2, 27) to qval(2, 30), and fasou also
        ' drives the tension-only plate check.
        vertimax = BOLERO1.effCM(2, 1)
        fasou = Math.Abs(BOLERO1.effCM(1, 1))
        horizmax = Math.Abs(BOLERO1.effCM(3, 2))
        MomenMax = Math2d.maxi(Math.Abs(BOLERO1.effCM(4, 3)), Math.Abs(BOLERO1.effCM(5, 3)))
        NE_TIGE = qval(2, 8)
        NE_SOUDURE = qval(2, 13)
        NE_RAID = qval(2, 18)

' Re-entered once from LBL_VerifTiges after an attachment has been forced. A fixed base with
' neither rods nor welds always gets rods.
LBL_TypeAttache:
        If NE_TIGE = 0 And NE_SOUDURE = 0 And BL2_encas Then NE_TIGE = 1

        ' BL2_ToujoursTiges switches on the NE_RAID attachment for a base that is not fixed,
        ' regardless of the loads.
        If BL2_ToujoursTiges And Not BL2_encas Then NE_RAID = 1

        ' Stores a Boolean in a Short, so it holds -1 or 0. Tests below use <> 0 or Not, which
        ' work with -1; a comparison with 1 would not. It is not recomputed when NE_RAID is
        ' switched on later.
        avecAttache = (NE_TIGE + NE_SOUDURE + NE_RAID) <> 0

        ' Allowable concrete stress 0.85 * sigbet / 1.5; for example, sigbet 25 gives about 14.17.
        ' BETON_SigmaAdm is that value divided by 100.
        ACsurf = 0.85 * sigbet / 1.5
        BETON_SigmaAdm = ACsurf / 100
        coefHaut = 3
        enrob = 8
        If Vimpose(10) <> 0 Then enrob = BL2arrondi(qval(2, 10)) ' enrobage imposé

        ' Weld cover starts at 4 plus the rounded flange thickness, or 2 less when qval(2, 15) is
        ' imposed. LBL_Enrobage later adds the plate overhang to it.
        If NE_SOUDURE Then
            enrob_soud = 4 + BL2arrondi(pp_poto.tf)
            If Vimpose(15) Then enrob_soud = enrob_soud - 2
        End If

        ' 2 by default, or the imposed rod diameter qval(2, 5) divided by 10. Plate height and
        ' cover checks add multiples of it.
        LARGTIGE = 2
        If Vimpose(5) <> 0 Then LARGTIGE = qval(2, 5) / 10

        ' Growth step for plate height and width; the rod cover grows by half of it.
        pas = 1
        MacBi = 60

        ' For a base that is not fixed with a rotation limit, the plate height is capped at 0.3 /
        ' rotmax, kept within 30 to 60. For example, rotmax 0.005 gives 60, and 0.02 gives 15,
        ' raised to 30. A cap below the column depth cannot be met and stops the run with message
        ' 83.
        If rotmax = 0 Or BL2_encas Then
        Else
            HPLMAXI = BL2arrondi(0.3 / rotmax)
            If HPLMAXI > 60 Then HPLMAXI = 60
            If HPLMAXI < 30 Then HPLMAXI = 30
            If HPLMAXI < tmp_he Then
                BL02_AjErr(COMMUN.msgout(83, "", "", ""))
                GoTo LBL_Erreurs
            End If
        End If

        '--- largeur de la platine
        If Vimpose(2) Then
        Else
            bPla = 1.8 * pp_poto.b
            If qval(2, 41) = 1 Then bPla = 2.2 * pp_poto.b
            If lmas <> 0 And bPla > lmas Then bPla = lmas
            bPla = BL2arrondi(bPla + 0.45)
            GoTo LBL_Hauteur
        End If
        bPla = qval(2, 2)

' Shared width check, also reached after the sizing loop has widened the plate. A width beyond a
' given block width ends with error 79.
LBL_VerifLargeur:
        ' Going on to LBL_Hauteur recomputes the starting height, so after a widening the
        ' combination loop restarts from its first combination.
        If Not (lmas <> 0 And bPla > lmas) Then GoTo LBL_Hauteur

LBL_LargeurTrop:
        BL02_AjErr(COMMUN.msgout(79, "", "", ""))
        GoTo LBL_Erreurs

LBL_Hauteur:
        ' Starting height: column depth plus two rod allowances, plus two covers and two more
        ' allowances when rods are used. Example: depth 30, LARGTIGE 2 and enrob 8 give 34, then
        ' 34 + 16 + 4 = 54.
        hPla = tmp_he + 2 * LARGTIGE
        If NE_TIGE = 1 Then hPla = hPla + 2 * enrob + 2 * LARGTIGE
        ' For a base that is not fixed, a start height beyond HPLMAXI is cut to HPLMAXI and
        ' Vimpose(1) is set. The sizing loop then no longer raises the height, and kMas switches
        ' to its imposed-height form. An imposed height above HPLMAXI is error 83.
        If BL2_encas Or rotmax = 0 Then
        ElseIf (hPla > HPLMAXI) And Not Vimpose(1) Then
            hPla = HPLMAXI
            Vimpose(1) = -1
            GoTo LBL_Enrobage
        End If
        If Vimpose(1) Then hPla = qval(2, 1)
        If Not BL2_encas And Not (rotmax = 0) And hPla > HPLMAXI Then
            BL02_AjErr(COMMUN.msgout(83, "", "", ""))
            GoTo LBL_Erreurs
        End If

LBL_Enrobage:
        ' With welds, the cover is measured from the plate edge: weld cover plus the overhang
        ' (hPla - tmp_he) / 2. An imposed qval(2, 15) replaces it only when at least as large. On
        ' this path the iteration counter and ForceAgrandir are also reset.
        If NE_SOUDURE Then
            enrob = enrob_soud + (hPla / 2 - tmp_he / 2)
            If Vimpose(15) And (qval(2, 15) >= enrob) Then enrob = qval(2, 15)
            nbIter = 0
            ForceAgrandir = False
        End If

LBL_BoucleCmb:
        ' Checks each combination against the current plate. Any width change jumps out to
        ' LBL_VerifLargeur and restarts the loop from the first combination. Height or cover
        ' changes go back to LBL_Iteration for the same combination.
        For idx = 1 To NE_CALC
            ' After a forced enlargement from the thickness check, idx is pinned to NE_CALC and
            ' control jumps straight to LBL_Agrandir, so one growth step is applied before the
            ' checks resume.
            If ForceAgrandir Then
                idx = NE_CALC
                GoTo LBL_Agrandir
            End If
            Ry = effCmb(1, idx)
            Mz = Math.Abs(effCmb(3, idx))

LBL_Iteration:
            ' Counts every pass through LBL_Iteration and is reset only on the weld path at
            ' LBL_Enrobage. Reaching 1000 ends the routine before any result of this pass is
            ' written.
            nbIter = nbIter + 1
            If nbIter = 1000 Then
                If NoMsgErr Then Exit Sub
                MsgBox("Nbre itération trop important, arrêt du calcul")
                Exit Sub
            End If

            ' kMas raises the concrete allowable for a plate smaller than its block: 1 + (3 -
            ' bPla/lmas - h/hmas) * Sqrt((1 - bPla/lmas) * (1 - h/hmas)). Example: both ratios 0.5
            ' give 1 + 2 * 0.5 = 2. No block gives 1.5, and a plate reaching the block gives 1.
            If hmas * lmas < 0.0001 Then
                kMas = 1.5
                BL2_KMAS_formule = "{massif non-défini}"
            ElseIf Vimpose(1) Then
                kMas = 1 + (3 - bPla / lmas - hPla / hmas) * Math.Sqrt((1 - bPla / lmas) * (1 - hPla / hmas))
                BL2_KMAS_formule = "1 + (3-" & wbp & "/" & wBb & "-" & whp & "/" & wHb & ")* Rac((1-" & wbp & "/" & wBb & ")*(1 -" & whp & "/" & wHb & "))"
            Else
                txtCoef = ""
                ' Without an imposed height, the formula uses coefHaut times the column depth
                ' instead of hPla. Within the sizing loop coefHaut starts at 3 and only increases.
                ' Once the plate is taller, it becomes Int(hPla / tmp_he) + 1, and that factor
                ' also appears in the report string.
                If coefHaut * tmp_he < hPla Then
                    coefHaut = Int(hPla / tmp_he) + 1
                    txtCoef = whp & "/" & whc & "*"
                End If
                If coefHaut * tmp_he >= hmas Or bPla >= lmas Then
                    kMas = 1
                    BL2_KMAS_formule = "{massif de petites dimensions}"
                Else
                    kMas = 1 + (3 - bPla / lmas - coefHaut * tmp_he / hmas) * Math.Sqrt((1 - bPla / lmas) * (1 - coefHaut * tmp_he / hmas))
                    BL2_KMAS_formule = "1+(3-" & wbp & "/" & wBb & "-" & txtCoef & whc & "/" & wHb & ")*Rac((1-" & wbp & "/" & wBb & ")*(1-" & txtCoef & whc & "/" & wHb & "))"
                End If
            End If
            ' For a base that is not fixed, the factor is divided by 1.5. The report string is
            ' cleared when the result is exactly 1 and wrapped otherwise. Only strings not
            ' starting with { get the leading =.
            If Not BL2_encas Then
                kMas = kMas / 1.5
                If kMas = 1 Then
                    BL2_KMAS_formule = ""
                Else
                    BL2_KMAS_formule = "(" & BL2_KMAS_formule & ")/1.5"
                End If
            End If
            If Not COMMUN.StrLeft(BL2_KMAS_formule, "{", False) Then
                BL2_KMAS_formule = "=" & BL2_KMAS_formule
            End If

            ' hPlaCalc is the positive root of sigBetAdm * bPla * h^2 - Ry * h - 6 * Mz = 0. It is
            ' the height at which Ry / (b h) + 6 Mz / (b h^2) equals the allowable. Example: Ry 0,
            ' Mz 600, sigBetAdm 1 and bPla 1 give Sqrt(14400) / 2 = 60.
            sigBetAdm = ACsurf * kMas
            hPlaCalc = (Ry + Math.Sqrt(Ry * Ry + 24 * sigBetAdm * Mz * bPla)) / 2 / sigBetAdm / bPla
            ' A plate at least as tall as needed is kept. Otherwise the height becomes
            ' Int(hPlaCalc + 1), capped by HPLMAXI for a base that is not fixed. The weld cover is
            ' then refreshed, and the same combination is re-run while the plate stays inside the
            ' block.
            If hPlaCalc < hPla Then
            Else
                If Vimpose(1) Then
                Else
                    hPla = Int(hPlaCalc + 1)
                    If BL2_encas Then
                    Else
                        If hPla < HPLMAXI Then GoTo LBL_EnrobSoud
                        hPla = Int(HPLMAXI)
                        Vimpose(1) = -1
                        GoTo LBL_HauteurMaxi
                    End If
LBL_EnrobSoud:
                    If NE_SOUDURE Then
                        enrob = enrob_soud + (hPla / 2 - tmp_he / 2)
                        If Vimpose(15) And (qval(2, 15) >= enrob) Then enrob = qval(2, 15)
                    End If
                    If hmas = 0 Or hPla < hmas Then GoTo LBL_Iteration
                End If
' When the height cannot grow any more (imposed, capped or reaching the block), the width is
' solved instead from sigBetAdm * b * h^2 = 6 * Mz + Ry * h and rounded to the nearest whole
' value. An imposed width makes this an error.
LBL_HauteurMaxi:
                If Vimpose(2) Then GoTo LBL_LargeurTrop
                If hPla <= 0 Then
                    BL02_AjErr("Hauteur platine nulle")
                    GoTo LBL_Erreurs
                End If
                bPla = (6 * Mz + Ry * hPla) / sigBetAdm / hPla / hPla
                bPla = Int(bPla + 0.5)
                GoTo LBL_VerifLargeur
            End If

            ' The remaining checks apply only to a fixed base under compression with eccentricity
            ' beyond the core, that is Mz / Ry > hPla / 6. Tension cases are left to the rod
            ' design below.
            If Ry < 0 Then Continue For
            If Not BL2_encas Then Continue For
            If Not (hPla * Ry < 6 * Mz) Then Continue For

            ' bras is the distance from the plate centre to the rod line. The rods are treated as
            ' tensioned when even (hPla + 2 * enrob) * Ry does not reach 6 * Mz.
            bras = hPla / 2 - enrob
            If (hPla + 2 * enrob) * Ry < 6 * Mz Then GoTo LBL_TigeTendue

' Triangular bearing without rod force: the compressed length is three times the distance from the
' resultant to the compressed edge, and the peak stress is twice the mean. Example: hPla 60, Ry
' 100 and Mz 1200 give lgComp 3 * (30 - 12) = 54. Too high a peak enlarges the plate.
LBL_Compression:
            lgComp = 3 * (hPla / 2 - Mz / Ry)
            sigCompr = 2 * Ry / lgComp / bPla
            If Not (sigCompr > sigBetAdm) Then Continue For
            GoTo LBL_Agrandir

LBL_TigeTendue:
            ' Compressed length at full allowable stress with the rods in tension, from moment
            ' equilibrium about the rod line. With d = bras + hPla / 2, it is the smaller root of
            ' x^2 - 3 d x + 6 (Ry * bras + Mz) / (bPla * sigBetAdm) = 0. A non-positive
            ' discriminant falls back to triangular bearing. A block reaching the rod line means
            ' the plate must grow.
            coefC = 2.25 * (bras + hPla / 2) * (bras + hPla / 2) - 6 * (Ry * bras + Mz) / bPla / sigBetAdm
            If coefC <= 0 Then GoTo LBL_Compression
            lgComp = 1.5 * (bras + hPla / 2) - Math.Sqrt(coefC)
            If lgComp = 0 Then Continue For
            If lgComp < hPla / 2 + bras Then GoTo LBL_SectionTige

' Grows the height by one step unless imposed, refreshes the weld cover, and retries while the
' plate stays inside the block. Otherwise it grows the width and restarts from the width check.
' With an imposed width it reports a width that is too large.
LBL_Agrandir:
            If Vimpose(1) Then
            Else
                hPla = hPla + pas
                If NE_SOUDURE Then
                    enrob = enrob_soud + (hPla / 2 - tmp_he / 2)
                    If Vimpose(15) And (qval(2, 15) >= enrob) Then enrob = qval(2, 15)
                End If
            End If
            If hmas = 0 Or hPla < hmas Then GoTo LBL_Iteration
            If Vimpose(2) Then GoTo LBL_LargeurTrop
            bPla = bPla + pas
            GoTo LBL_VerifLargeur

' Rod area needed for the compressed length found above, from strain compatibility with the
' modular ratio Eacier * 100 / Ebeton. A zero Ry uses the pure-moment form.
LBL_SectionTige:
            If Ry = 0 Then
            Else
                num = lgComp * lgComp * (lgComp + 3 * (Mz / Ry - hPla / 2))
                den = 6 * (Eacier * 100) / Ebeton / bPla * (bras + Mz / Ry) * (bras + hPla / 2 - lgComp)
                aireTig = num / den
                GoTo LBL_SectionCorr
            End If
            aireTig = lgComp * bPla / 2 * Ebeton / (Eacier * 100) * lgComp / (hPla / 2 - lgComp - enrob)

LBL_SectionCorr:
            ' With both rods and welds the area is shared, so the rods need 1.5 times less. diaMin
            ' is Sqrt(aireTig / pi), taken as 0 for a non-positive area.
            If NE_TIGE + NE_SOUDURE = 2 Then aireTig = aireTig / 1.5
            If aireTig <= 0 Then
                diaMin = 0
            Else
                diaMin = Math.Sqrt(aireTig / 3.14159265358979)
            End If
            ' diaMin of 10 or more goes straight to LBL_Agrandir2. Otherwise a weld-only
            ' attachment goes to LBL_Soudure. Rods pass when twice diaMin fits in the cover and
            ' the column plus two covers plus four diaMin fit in the height. A cover that is too
            ' small and not imposed is increased at LBL_Enrob.
            If diaMin >= 10 Then
            Else
                If NE_TIGE = 0 Then GoTo LBL_Soudure
                If 2 * diaMin < enrob And tmp_he + 2 * enrob + 4 * diaMin < hPla Then Continue For
                If (2 * diaMin > enrob) And Not Vimpose(10) Then GoTo LBL_Enrob
            End If

' Same growth as LBL_Agrandir, except that an imposed width accepts the combination as it stands
' instead of raising an error.
LBL_Agrandir2:
            If Vimpose(1) Then
            Else
                hPla = hPla + pas
                If NE_SOUDURE Then
                    enrob = enrob_soud + (hPla / 2 - tmp_he / 2)
                    If Vimpose(15) And (qval(2, 15) >= enrob) Then enrob = qval(2, 15)
                End If
                If hmas = 0 Or hPla < hmas Then GoTo LBL_Iteration
            End If
            If Vimpose(2) Then Continue For
            bPla = bPla + pas
            GoTo LBL_VerifLargeur

' The cover grows by half a step (0.5). If the column, two covers and three rod allowances still
' fit in the plate, the combination is rechecked; otherwise the plate grows. Example: depth 30,
' LARGTIGE 2 and enrob 10.5 give 57, which fits a 60 plate.
LBL_Enrob:
            enrob = enrob + pas / 2
            If Not (2 * enrob + 3 * LARGTIGE + tmp_he > hPla) Then GoTo LBL_Iteration
            GoTo LBL_Agrandir2

' Weld attachments need the cover to reach the overhang plus the flange thickness plus twice
' diaMin. If it does not, enrob_soud and enrob are reset to exactly that, and the combination is
' rechecked.
LBL_Soudure:
            If enrob >= (hPla - tmp_he) / 2 + pp_poto.tf + 2 * diaMin Then Continue For
            enrob_soud = pp_poto.tf + 2 * diaMin
            enrob = (hPla - tmp_he) / 2 + enrob_soud
            GoTo LBL_Iteration
        Next

        ' Second pass on the final plate. kMas2 uses the real plate height (no coefHaut) and is
        ' divided by 1.5 for a base that is not fixed. The rod forces and required areas of all
        ' combinations are then gathered.
        tMax = 0
        aireNecMax = 0
        effTigeMax = 0
        effTigeA = 0
        effTigeB = 0
        effTigeC = 0
        tractMax = 0
        If hmas * lmas < 0.0001 Then
            kMas2 = 1.5
        ElseIf bPla >= lmas Or hPla >= hmas Then
            kMas2 = 1
        Else
            kMas2 = 1 + (3 - bPla / lmas - hPla / hmas) * Math.Sqrt((1 - bPla / lmas) * (1 - hPla / hmas))
        End If
        sigBetAdm = kMas2 * ACsurf
        If Not BL2_encas Then sigBetAdm = kMas2 * ACsurf / 1.5

        For nCmb = 1 To NE_CALC
            Mz = Math.Abs(effCmb(3, nCmb))
            Ry = effCmb(1, nCmb)
            ' Bearing handles combinations in compression, or in tension smaller than 2 * Mz /
            ' hPla. Only a fixed base with eccentricity beyond the core yields a rod force here.
            ' The largest area, the largest force and the longest compressed length are each kept,
            ' together with the two other values of the same combination.
            If Ry >= 0 Or Math.Abs(Ry) < Mz * 2 / hPla Then
                If Not BL2_encas Or hPla * Ry >= 6 * Mz Then Continue For
                bras = hPla / 2 - enrob
                coefC = 1.5 * (hPla / 2 + bras)
                coefB = coefC * coefC - 6 * (Ry * bras + Mz) / bPla / sigBetAdm
                If coefB <= 0 Then Continue For
                lgComp = coefC - Math.Sqrt(coefB)
                If Ry = 0 Then
                    effTige = lgComp * sigBetAdm * hPla / 2
                    aireNec = effTige * lgComp * Ebeton / (Eacier * 100) / sigBetAdm / (hPla - lgComp - enrob)
                Else
                    ' Rod force from moment equilibrium about the compression resultant, at lgComp
                    ' / 3 from the edge. The required area uses the same compatibility formula as
                    ' LBL_SectionTige.
                    effTige = Ry * (hPla / 2 - lgComp / 3 - Mz / Ry) / (bras + hPla / 2 - lgComp / 3)
                    num = lgComp * lgComp * (lgComp + 3 * (Mz / Ry - hPla / 2))
                    den = 6 * (Eacier * 100) / Ebeton * (bras + Mz / Ry) * (bras + hPla / 2 - lgComp) / bPla
                    aireNec = num / den
                End If
                effTige = Math.Abs(effTige)
                If aireNec > aireNecMax Then
                    aireNecMax = aireNec
                    effAssocNu = effTige
                    tAssocNu = lgComp
                End If
                If effTige > effTigeMax Then
                    effTigeMax = effTige
                    aireAssocEp = aireNec
                    tAssocEp = lgComp
                End If
                If lgComp > tMax Then
                    tMax = lgComp
                    aireAssocT = aireNec
                    effAssocT = effTige
                End If
            Else
                ' Tension-dominated combinations. For a fixed base, three candidate rod forces (Mz
                ' / bras + k * Ry) / 2 with k = 1, 2/3 and 4/5 are tracked, since the attachment
                ' decides which applies. Example: Mz 1200, bras 20 and Ry 30 give 45, 40 and 42.
                ' For a base that is not fixed, only the largest tension is kept.
                Ry = Math.Abs(Ry)
                bras = hPla / 2 - enrob
                If BL2_encas Then
                    valA = (Mz / bras + Ry) / 2
                    valB = (Mz / bras + 2 * Ry / 3) / 2
                    valC = (Mz / bras + 4 * Ry / 5) / 2
                    If valA > effTigeA Then effTigeA = valA
                    If valB > effTigeB Then effTigeB = valB
                    If valC > effTigeC Then effTigeC = valC
                ElseIf Ry > tractMax Then
                    tractMax = Ry
                End If
            End If
        Next

        ' For a base that is not fixed, the rod force is the largest tension, halved with welds,
        ' and any tension without an attachment switches NE_RAID on. For a fixed base, the k = 1
        ' force replaces the bearing value only if larger. With no attachment, NE_RAID is switched
        ' on and the k = 2/3 force is taken.
        If Not BL2_encas Then
            effTigeMax = tractMax
            If effTigeMax > 0 Then
                If Not avecAttache Then NE_RAID = 1
                If NE_SOUDURE = 1 Then effTigeMax = effTigeMax / 2
            End If
        Else
            If effTigeA <= effTigeMax Then
            ElseIf avecAttache <> 0 Then
                effTigeMax = effTigeA
            Else
                NE_RAID = 1
                effTigeMax = effTigeB
                If NE_SOUDURE = 1 And NE_TIGE = 1 Then effTigeMax = effTigeC
            End If
        End If

        ' Without any attachment, no rod is sized: class and diameter are read back from qval(2,
        ' 6) and qval(2, 5), and the stress analysis follows directly.
        If avecAttache = 0 Then
            iClasse = 1
            If Vimpose(6) <> 0 Then iClasse = qval(2, 6)
            diaTige = 0
            If Vimpose(5) <> 0 Then diaTige = qval(2, 5)
            GoTo LBL_Contraintes
        End If

        '--- choix de la classe et du diamètre des tiges
        modeImpos = Math.Abs(Vimpose(6)) + Math.Abs(Vimpose(5)) * 2

LBL_ModeImpos:
        Select Case modeImpos + 1
            Case Is < 0
                Error 5
            Case 2
                GoTo LBL_ClasseImpo
            Case 3
                GoTo LBL_DiaImpo
            Case 4
                GoTo LBL_DiaClasseImpo
        End Select

        ' Automatic choice. The required area is sized with the class at index nTigClas - 2 (at
        ' least 1) and a 1.25 factor on the rod force, raised to aireNecMax when that is larger.
        ' The loop then takes the first class index whose strength covers 1.25 * effTigeMax /
        ' area, ending on nTigClas when none before it does.
        iClasseInit = mdl_pieds.nTigClas - 2
        If iClasseInit <= 0 Then iClasseInit = 1
        aireTigeNec = 1.25 * effTigeMax / (mdl_pieds.TIGCLAS(iClasseInit).sig * 100)
        If aireNecMax > aireTigeNec Then aireTigeNec = aireNecMax
        If aireTigeNec = 0 Then
            iClasse = 1
        Else
            For idx = 1 To mdl_pieds.nTigClas - 1
                If 1.25 * effTigeMax / aireTigeNec <= mdl_pieds.TIGCLAS(idx).sig * 100 Then Exit For
            Next
            iClasse = idx
        End If

' Required rod diameter for 2, 3 and 4 rods: Sqrt(4 A / n / pi) / 0.88 * 10, at least 10. It is
' then divided by 1 + (d - 20) / 0.88 * 0.05 / 60 to follow the kk factor used for effective
' areas. Example: A 12.57 with 2 rods gives 32.14, then about 31.78.
LBL_Diametres:
        effT2 = aireTigeNec / 2 : effT3 = aireTigeNec / 3 : effT4 = aireTigeNec / 4
        dia2Brut = Math.Sqrt(4 * effT2 / 3.14159265358979) / 0.88 * 10
        If dia2Brut < 10 Then dia2Brut = 10
        dia2 = dia2Brut / (1 + (dia2Brut - 20) / 0.88 * 0.05 / 60)
        dia3Brut = Math.Sqrt(4 * effT3 / 3.14159265358979) / 0.88 * 10
        If dia3Brut < 10 Then dia3Brut = 10
        dia3 = dia3Brut / (1 + (dia3Brut - 20) / 0.88 * 0.05 / 60)
        dia4Brut = Math.Sqrt(4 * effT4 / 3.14159265358979) / 0.88 * 10
        If dia4Brut < 10 Then dia4Brut = 10
        dia4 = dia4Brut / (1 + (dia4Brut - 20) / 0.88 * 0.05 / 60)

        ' With rods alone, the count comes from an imposed qval(2, 9): 0 to 2 give 2 rods, and 3
        ' or 4 give themselves. Other values use a ladder that prefers fewer rods: under 40 try 2
        ' then 3, under 60 try 2, 3 then 4, up to 80 try 2 then 3, else 4. Welds or other
        ' attachments always start with 2 rods.
        If NE_SOUDURE + NE_RAID = 0 Then
            If Not Vimpose(9) Then
            Else
                'Si on a rentré à la main le nombre de tiges
                Select Case Math.Round(qval(2, 9) + 1)
                    Case Is < 0
                        Error 5
                    Case 1, 2, 3
                        GoTo LBL_Tiges2
                    Case 4
                        GoTo LBL_Tiges3
                    Case 5
                        GoTo LBL_Tiges4
                End Select
            End If
            If dia2 < 40 Then GoTo LBL_Tiges2
            If dia3 < 40 Then GoTo LBL_Tiges3
            If dia2 < 60 Then GoTo LBL_Tiges2
            If dia3 < 60 Then GoTo LBL_Tiges3
            If dia4 < 60 Then GoTo LBL_Tiges4
            If dia2 <= 80 Then GoTo LBL_Tiges2
            If Not (dia3 <= 80) Then GoTo LBL_Tiges4
            GoTo LBL_Tiges3
        End If

LBL_Tiges2:
        nbTiges = 2
        ' Takes the first catalogue diameter strictly larger than the requirement. The For
        ' variable idx keeps that position for the jump to LBL_Dia2, and running out of sizes goes
        ' to LBL_PasDeDia.
        For idx = 1 To mdl_pieds.ntigdia
            If mdl_pieds.tigbou(idx).diabou > dia2 Then GoTo LBL_Dia2
        Next
        GoTo LBL_PasDeDia

LBL_Dia2:
        diaTige = mdl_pieds.tigbou(idx).diabou
        trouTige = mdl_pieds.tigbou(idx).DiaTrou
        iDiaTige = idx
        ' kk is the ratio of effective to nominal diameter: 0.88 at 20, rising by 0.05 every 60.
        ' Example: 2 rods of 36 give kk about 0.893 and a total area near 16.25.
        kk = 0.88 + (diaTige - 20) / 60 * 0.05
        surfTiges = nbTiges * (kk * diaTige / 10) * (kk * diaTige / 10) * 3.14159265358979 / 4
        GoTo LBL_TigesChoisies

LBL_Tiges3:
        nbTiges = 3
        For idx = 1 To mdl_pieds.ntigdia
            If mdl_pieds.tigbou(idx).diabou > dia3 Then GoTo LBL_Dia3
        Next
        GoTo LBL_PasDeDia

LBL_Dia3:
        diaTige = mdl_pieds.tigbou(idx).diabou
        iDiaTige = idx
        trouTige = mdl_pieds.tigbou(idx).DiaTrou
        kk = 0.88 + (diaTige - 20) / 60 * 0.05
        surfTiges = nbTiges * (kk * diaTige / 10) * (kk * diaTige / 10) * 3.14159265358979 / 4
        GoTo LBL_TigesChoisies

LBL_Tiges4:
        nbTiges = 4
        For idx = 1 To mdl_pieds.ntigdia
            If mdl_pieds.tigbou(idx).diabou > dia4 Then GoTo LBL_Dia4
        Next
        GoTo LBL_PasDeDia

LBL_Dia4:
        iDiaTige = idx
        diaTige = mdl_pieds.tigbou(iDiaTige).diabou
        trouTige = mdl_pieds.tigbou(iDiaTige).DiaTrou
        kk = 0.88 + (diaTige - 20) / 60 * 0.05
        surfTiges = nbTiges * (kk * diaTige / 10) * (kk * diaTige / 10) * 3.14159265358979 / 4
        GoTo LBL_TigesChoisies

LBL_PasDeDia:
        ' No size fits. When the count is not imposed, not yet 4, and at most one attachment type
        ' is used, one more rod is tried (2 to 3, 3 to 4). Otherwise the next class index is tried
        ' and the diameters are recomputed. The last class, or an imposed class, ends with an
        ' error.
        If Vimpose(9) Or (nbTiges = 4) Then
        ElseIf NE_TIGE + NE_SOUDURE + NE_RAID <= 1 Then
            If nbTiges <> 2 Then GoTo LBL_Tiges4
            GoTo LBL_Tiges3
        End If
        If iClasse = mdl_pieds.nTigClas Or modeImpos = 1 Then
            msgTige = "Aucun classe de tige ne convient au probleme"
        Else
            iClasse = iClasse + 1
            aireTigeNec = 1.25 * effTigeMax / (mdl_pieds.TIGCLAS(iClasse).sig * 100)
            If aireNecMax > aireTigeNec Then aireTigeNec = aireNecMax
            GoTo LBL_Diametres
        End If

LBL_ErrClasse:
        BL02_AjErr(COMMUN.msgout(80, "", "", "") & " " & msgTige)
        GoTo LBL_Erreurs

LBL_ClasseImpo:
        ' Looks up the imposed class by its ClasBou value. When it is absent, modeImpos drops by
        ' one and selection restarts at LBL_ModeImpos.
        For idx = 1 To mdl_pieds.nTigClas
            If qval(2, 6) = mdl_pieds.TIGCLAS(idx).ClasBou Then GoTo LBL_ClasseTrouvee
        Next
        modeImpos = modeImpos - 1
        GoTo LBL_ModeImpos

LBL_ClasseTrouvee:
        iClasse = idx
        aireTigeNec = 1.25 * effTigeMax / (mdl_pieds.TIGCLAS(iClasse).sig * 100)
        If aireNecMax > aireTigeNec Then aireTigeNec = aireNecMax
        GoTo LBL_Diametres

LBL_DiaImpo:
        ' Imposed diameter, which must exist in mdl_pieds.tigbou. Classes are tried in table
        ' order, first with 2 rods and, with rods alone, with 3 and 4. Counts differing from an
        ' imposed qval(2, 9) are skipped. For a base that is not fixed, a failed 2-rod test moves
        ' on to the next class. The first sufficient class and count are kept.
        diaTige = qval(2, 5)
        kk = 0.88 + (diaTige - 20) / 60 * 0.05
        aireUneTige = (kk * diaTige / 10) ^ 2 * 3.14159265358979 / 4
        For iDia = 1 To mdl_pieds.ntigdia
            If mdl_pieds.tigbou(iDia).diabou = diaTige Then
                iDiaTige = iDia
                GoTo LBL_DiaTrouve
            End If
        Next
        msgTige = "Le Diamètre " & diaTige & " n'existe pas"
        GoTo LBL_ErrClasse

LBL_DiaTrouve:
        trouTige = mdl_pieds.tigbou(iDiaTige).DiaTrou
        For idx = 1 To mdl_pieds.nTigClas
            aireTigeNec = 1.25 * effTigeMax / (mdl_pieds.TIGCLAS(idx).sig * 100)
            If aireNecMax > aireTigeNec Then aireTigeNec = aireNecMax
            nbTiges = 2
            If Vimpose(9) And (qval(2, 9) <> nbTiges) Then
            Else
                If aireTigeNec < aireUneTige * nbTiges Then GoTo LBL_ClasseDia
                If Not BL2_encas Then Continue For
            End If
            nbTiges = 3
            If NE_SOUDURE + NE_RAID = 0 Then
                If Vimpose(9) And (qval(2, 9) <> nbTiges) Then
                ElseIf aireTigeNec < aireUneTige * nbTiges Then
                    GoTo LBL_ClasseDia
                End If
                nbTiges = 4
                If Vimpose(9) And (qval(2, 9) <> nbTiges) Then Continue For
                If aireTigeNec < aireUneTige * nbTiges Then GoTo LBL_ClasseDia
            End If
        Next
        msgTige = "Aucune classe de tige ne convient au probleme"
        GoTo LBL_ErrClasse

LBL_ClasseDia:
        iClasse = idx
        surfTiges = nbTiges * aireUneTige
        GoTo LBL_TigesChoisies

LBL_DiaClasseImpo:
        ' Class and diameter both imposed. The class must be found, or modeImpos falls back to the
        ' diameter-only search, and the diameter must exist in the catalogue.
        For idx = 1 To mdl_pieds.nTigClas
            If qval(2, 6) = mdl_pieds.TIGCLAS(idx).ClasBou Then GoTo LBL_ClasseTrouvee2
        Next
        modeImpos = modeImpos - 1
        GoTo LBL_ModeImpos

LBL_ClasseTrouvee2:
        iClasse = idx
        diaTige = qval(2, 5)
        kk = 0.88 + (diaTige - 20) / 60 * 0.05
        aireUneTige = kk * diaTige / 10 * (kk * diaTige / 10) * 3.14159265358979 / 4
        aireTigeNec = 1.25 * effTigeMax / (mdl_pieds.TIGCLAS(iClasse).sig * 100)
        If aireNecMax > aireTigeNec Then aireTigeNec = aireNecMax
        For idx = 1 To mdl_pieds.ntigdia
            If mdl_pieds.tigbou(idx).diabou = diaTige Then
                iDiaTige = idx
                GoTo LBL_DiaTrouve2
            End If
        Next
        msgTige = "Le Diamètre " & diaTige & " n'existe pas"
        GoTo LBL_ErrClasse

LBL_DiaTrouve2:
        trouTige = mdl_pieds.tigbou(iDiaTige).DiaTrou
        ' Counts are tried upward from 1, with surfTiges following each attempt. A base that is
        ' not fixed stops after a failed 2-rod test, and 3 or 4 are tried only with rods alone. An
        ' imposed count skips the others.
        nbTiges = 1
        If Vimpose(9) And (qval(2, 9) <> nbTiges) Then
        Else
            surfTiges = aireUneTige * nbTiges
            If aireTigeNec < aireUneTige * nbTiges Then GoTo LBL_TigesChoisies
        End If
        nbTiges = 2
        If Vimpose(9) And (qval(2, 9) <> nbTiges) Then
        Else
            surfTiges = aireUneTige * nbTiges
            If aireTigeNec < aireUneTige * nbTiges Then GoTo LBL_TigesChoisies
            If Not BL2_encas Then GoTo LBL_TigesInsuff
        End If
        nbTiges = 3
        If NE_SOUDURE + NE_RAID = 0 Then
            If Vimpose(9) And (qval(2, 9) <> nbTiges) Then
            Else
                surfTiges = aireUneTige * nbTiges
                If aireTigeNec < aireUneTige * nbTiges Then GoTo LBL_TigesChoisies
            End If
            nbTiges = 4
            If Vimpose(9) And (qval(2, 9) <> nbTiges) Then GoTo LBL_TigesInsuff
            surfTiges = aireUneTige * nbTiges
            If aireTigeNec < aireUneTige * nbTiges Then GoTo LBL_TigesChoisies
        End If

LBL_TigesInsuff:
        msgTige = "nombre de tiges insuffisant"
        GoTo LBL_ErrClasse

LBL_TigesChoisies:
        ' A catalogue hole smaller than the rod is replaced by the diameter plus 2.
        If trouTige < diaTige Then trouTige = diaTige + 2

LBL_Contraintes:
        ' Stress analysis of the final plate with the chosen rods, starting from kMas2 recomputed
        ' on the final plate. For a base that is not fixed, the allowable is divided by 1.5, and
        ' each rod force is halved when rods or welds are used.
        If hmas * lmas < 0.0001 Then
            kMas2 = 1.5
        ElseIf bPla >= lmas Or hPla >= hmas Then
            kMas2 = 1
        Else
            kMas2 = 1 + (3 - bPla / lmas - hPla / hmas) * Math.Sqrt((1 - bPla / lmas) * (1 - hPla / hmas))
        End If
        ' Reset here; from now on it holds the rod force of this analysis, replacing the value
        ' used to choose the rods.
        effTigeMax = 0
        sigMaxAbs = 0
        sigAileMax = 0
        sigMoyMax = 0
        sigBetAdm = ACsurf * kMas2
        divEff = 1
        If Not BL2_encas Then
            sigBetAdm = sigBetAdm / 1.5
            If NE_SOUDURE = 1 Or NE_TIGE = 1 Then divEff = 2
        End If

        For nCmb = 1 To NE_CALC
            Mz = Math.Abs(effCmb(3, nCmb))
            Ry = effCmb(1, nCmb)
            ' With BL2_ToujoursTiges, a near-zero Ry on a base that is not fixed becomes a small
            ' tension, so the rods still receive a force.
            If (Not BL2_encas And Math.Abs(Ry) < 0.001) And BL2_ToujoursTiges Then Ry = -0.001
            ' Tension goes to LBL_Traction. Compression with no moment, or with the resultant
            ' inside the core (hPla * Ry >= 6 * Mz), is fully elastic; beyond the core, bearing is
            ' partial.
            If Ry < 0 Then GoTo LBL_Traction
            If Mz = 0 Then
            ElseIf hPla * Ry < 6 * Mz Then
                GoTo LBL_Partielle
            End If

LBL_Elastique:
            ' Linear bearing over the whole plate: sigMax at the edge, and the column flange
            ' stresses scaled by tmp_he / hPla. Example: Ry 600, Mz 1000, hPla 60, bPla 40 and
            ' depth 30 give a 0.25 mean, sigMax about 0.292, flanges about 0.271 and 0.229, and
            ' sigMoy 0.25.
            sigAile2 = Ry / hPla / bPla - 6 * Mz / bPla / hPla / hPla * tmp_he / hPla
            sigMax = Ry / hPla / bPla + 6 * Mz / bPla / hPla / hPla
            sigAile1 = Ry / hPla / bPla + 6 * Mz / bPla / hPla / hPla * tmp_he / hPla
            effTige = 0
            sigMoy = (sigAile1 + sigAile2) / 2
            GoTo LBL_Cumul

LBL_Partielle:
            ' While Ry·(h + 2·enrob) still reaches 6·Mz the rods stay inactive and triangular
            ' bearing is used.
            If (hPla + 2 * enrob) * Ry < 6 * Mz Then
            Else
                lgComp = 3 * (hPla / 2 - Mz / Ry)
                sigMax = 2 * Ry / lgComp / bPla
                ' Flange stresses follow from the peak by similar triangles. When the far flange
                ' lies outside the compressed length, sigMoy becomes the average over the
                ' compressed part of the column depth only.
                sigAile1 = sigMax * (tmp_he / 2 + lgComp - hPla / 2) / lgComp
                sigAile2 = sigMax * (lgComp - tmp_he / 2 - hPla / 2) / lgComp
                sigMoy = (sigMax + sigAile2) / 2
                If sigAile2 < 0 Then sigMoy = sigAile1 * (lgComp - hPla / 2 + tmp_he / 2) / 2 / tmp_he
                effTige = 0
                GoTo LBL_Cumul
            End If
            If Ry = 0 Then GoTo LBL_MomentPur

LBL_Equation:
            ' Neutral-axis depth with tensioned rods, solved by the secant routine on 0 to hPla:
            ' x^3 + 3 (e - hPla/2) x^2 + 6 n A / b (hPla/2 - enrob + e) x - 6 n A / b (hPla/2 -
            ' enrob + e)(hPla - enrob) = 0. Here e = Mz / Ry and n = Eacier * 100 / Ebeton. A root
            ' reaching the rod line means no rod tension, so the elastic case applies.
            coefA = 1
            coefB = 3 * (Mz / Ry - hPla / 2)
            coefC = 6 * (Eacier * 100) / Ebeton * surfTiges / bPla * (hPla / 2 - enrob + Mz / Ry)
            coefD = -6 * (Eacier * 100) / Ebeton * surfTiges / bPla * (hPla / 2 - enrob + Mz / Ry) * (hPla - enrob)
            lgComp = Math2d.Equation3_MéthodeSécante(coefA, coefB, coefC, coefD, 0, hPla, 0.1, 32000)
            If lgComp >= hPla - enrob Then GoTo LBL_Elastique
            ' Rod force from moment equilibrium about the concrete resultant. The peak concrete
            ' stress follows from strain compatibility between the rods and the compressed edge,
            ' and is 0 when there is no rod area.
            effTige = Ry * (hPla / 2 - lgComp / 3 - Mz / Ry) / (hPla - enrob - lgComp / 3)
            If surfTiges > 0 Then
                sigMax = effTige * lgComp * Ebeton / (Eacier * 100) / surfTiges / (hPla - enrob - lgComp)
            Else
                sigMax = 0
            End If
            If lgComp <> 0 Then
                sigAile1 = sigMax * (tmp_he / 2 + lgComp - hPla / 2) / lgComp
                sigAile2 = sigMax * (lgComp - tmp_he / 2 - hPla / 2) / lgComp
            Else
                sigAile1 = 0
                sigAile2 = 0
            End If
            sigMoy = (sigMax + sigAile2) / 2
            If sigAile2 < 0 Then sigMoy = sigAile1 * (lgComp - hPla / 2 + tmp_he / 2) / 2 / tmp_he
            GoTo LBL_Cumul

LBL_MomentPur:
            ' With Ry = 0, the compressed length is the positive root of x^2 + 2 c x - c (hPla -
            ' enrob) = 0, with c = n * A / b. The peak stress balances Mz with lever hPla - enrob
            ' - x / 3. The rod force equals the concrete resultant sigMax * x * bPla / 2.
            coefLc = Eacier * 100 / Ebeton * surfTiges / bPla
            lgComp = -coefLc + Math.Sqrt(coefLc * coefLc + coefLc * (hPla - enrob))
            sigMax = 2 * Mz / bPla / lgComp / (hPla - enrob - lgComp / 3)
            effTige = sigMax * lgComp * bPla / 2
            sigAile1 = sigMax * (tmp_he / 2 + lgComp - hPla / 2) / lgComp
            sigAile2 = sigMax * (lgComp - tmp_he / 2 - hPla / 2) / lgComp
            sigMoy = (sigMax + sigAile2) / 2
            If sigAile2 < 0 Then sigMoy = sigAile1 * (lgComp - hPla / 2 + tmp_he / 2) / 2 / tmp_he
            GoTo LBL_Cumul

LBL_Traction:
            ' Uplift: without moment, each combination gives its full tension. With a moment
            ' larger than |Ry| * (hPla - enrob), the plate still bears and the cubic is used, with
            ' e then negative.
            effTige = Math.Abs(Ry)
            If Mz = 0 Then
            Else
                If Mz > Math.Abs(Ry) * (hPla - enrob) Then GoTo LBL_Equation
                Ry = Math.Abs(Ry)
                sigMax = 0
                sigAile1 = 0
                sigMoy = 0
                ' Otherwise the plate lifts off and the rod force is 0.5 * (Mz / brasEq + coefN *
                ' |Ry|). coefN is 1, 2/3 with NE_RAID, 0.5 with two attachment types, and 0.4 with
                ' both and NE_RAID. Two types also lengthen the lever by zDec. Example: Mz 2200,
                ' brasEq 22 and Ry 50 with coefN 1 give 75.
                coefN = 1
                brasEq = hPla / 2 - enrob
                If NE_RAID = 1 Then coefN = 2 / 3
                If NE_TIGE + NE_SOUDURE >= 2 Then
                    coefN = 0.5
                    If NE_RAID = 1 Then coefN = 0.4
                    zDec = hPla / 2 - tmp_he / 2 - decal
                    brasEq = (hPla / 2 - enrob) * (1 + zDec / (hPla / 2 - enrob))
                End If
                effTige = 0.5 * (Mz / brasEq + Ry * coefN)
            End If

LBL_Cumul:
            ' All cases end here. Magnitudes only are kept, divided by divEff. The per-combination
            ' rod force is stored for the later rod checks, and running maxima of rod force, peak
            ' stress, flange stress and mean stress are updated.
            effTige = Math.Abs(effTige) / divEff
            effTiges(nCmb) = effTige
            sigMax = Math.Abs(sigMax)
            sigAile1 = Math.Abs(sigAile1)
            sigMoy = Math.Abs(sigMoy)
            If effTige > effTigeMax Then effTigeMax = effTige
            If sigMax > sigMaxAbs Then sigMaxAbs = sigMax
            If sigAile1 > sigAileMax Then sigAileMax = sigAile1
            If sigMoy > sigMoyMax Then sigMoyMax = sigMoy
        Next

        ' With any attachment, the rod stress checks run first; they end by jumping back to
        ' LBL_Ancrage.
        If NE_RAID + NE_SOUDURE + NE_TIGE > 0 Then GoTo LBL_VerifTiges

LBL_Ancrage:
        ' ***************************************************CALCUL D'ANCRAGE
        qval(2, 25) = 0
        ' Anchorage is computed for a fixed base or for any rod force. With no rods chosen, 2 rods
        ' of 20 are assumed. BL2_ToujoursTiges gives a near-zero force a tiny value so this block
        ' still runs.
        If Not BL2_encas And BL2_ToujoursTiges And (Math.Abs(effTigeMax) < 0.001) Then effTigeMax = -0.001
        If nbTiges = 0 Then
            nbTiges = 2
            diaTige = 20
        End If
        If BL2_encas Or Not (effTigeMax = 0) Then
            pied.TIG.coefadh = qval(2, 22)
            ' Bond stress 0.6 * qval(2, 22)^2 * (6 + 0.06 * sigbet); for example, 1.5 and 25 give
            ' 0.6 * 2.25 * 7.5 = 10.125. LGP is the bond force per unit length, perimeter times
            ' bond stress, and each rod carries effTigeMax / nbTiges.
            tauAdh = 0.6 * pied.TIG.coefadh * pied.TIG.coefadh * (6 + 0.06 * sigbet)
            BL2_wtig_ts1 = "=0.6*\symbol y" & RTFindice("s") & "² *(" & RTF_module.valPRSba(60) & "+0.06*f\sub c28 \nosupersub )"
            bL2_wtig_ts2 = "=0.6* " & pied.TIG.coefadh & "² *(" & RTF_module.valPRSba(60) & "+0.06*" & RTF_module.valPRSba(sigbet * 10) & ")"
            qval(2, 25) = tauAdh
            pied.TIG.LGP = 3.14159265358979 * (diaTige / 10) * tauAdh
            effParTige = effTigeMax / nbTiges
            BL2_wL1min_1 = ""
            BL2_wL1min_2 = ""

            ' Straight rods need force / LGP. The two hooked types subtract lengths proportional
            ' to the diameter. The plate type solves LGP * L^2 + C * L + D = 0, switching to a
            ' linear formula when that root is shorter than the cover.
            Select Case pied.TIG.typ
                Case mdl_pieds.e_TypeTige.droite
                    Lg_ancr = effParTige / pied.TIG.LGP
                    BL2_wL1min_1 = "=F1/(\symbol p*dia*\symbol t" & RTFindice("s.adm") & ")"
                    BL2_wL1min_2 = "=" & RTF_module.valEFP(effParTige / 1000, False) & "/(\symbol p*" & diaTige & "*" & RTF_module.valPRSba(tauAdh * 10) & ")"
                Case mdl_pieds.e_TypeTige.crosse2D
                    Lg_ancr = effParTige / pied.TIG.LGP - 20 * (diaTige / 10) + 5 * (diaTige / 10)
                Case mdl_pieds.e_TypeTige.crosse3D
                    Lg_ancr = effParTige / pied.TIG.LGP - 19.200000000000003 * (diaTige / 10) - 7 * (diaTige / 10)
                Case mdl_pieds.e_TypeTige.plaque
                    diaCm = diaTige / 10
                    coefD = -3.0 * ACsurf * 3.14159265358979 * 15.75 * 4 * (diaCm * diaCm * diaCm)
                    coefC = 3 * ACsurf * 3.14159265358979 * 15.75 * (diaCm * diaCm) - effParTige
                    coefB = pied.TIG.LGP
                    Lg_ancr = (-coefC + Math.Sqrt(coefC * coefC - 4 * coefD * coefB)) / 2 / coefB
                    If Lg_ancr < enrob Then
                        Lg_ancr = (effParTige - 3 * ACsurf * 3.14159265358979 * 15.75 * 4 * diaCm * diaCm * (1 - 4 * diaCm / enrob)) / pied.TIG.LGP
                    End If
            End Select

            ' At least five diameters, then Math2d.arrondi with 5. qval(2, 24) keeps this computed
            ' minimum for the final check.
            If Lg_ancr < 5 * diaTige / 10 Then
                Lg_ancr = 5 * diaTige / 10
            End If
            Lg_ancr = Math2d.arrondi(Lg_ancr, 5)
            qval(2, 24) = Lg_ancr
            ' An imposed length below the minimum is an error, and LgD falls back to the minimum.
            ' Without imposition, the lonMINI entry for the rod type wins when it is positive and
            ' larger.
            If Vimpose(23) Then
                If qval(2, 23) < Lg_ancr Then
                    msgAncr = "Longueur d'ancrage imposé trop faible, minimum calculé=" &
                        RTF_module.Format_DIM(Lg_ancr / 100, False, RTF_module.e_ZeroMode.formated)
                    BL02_AjErr(msgAncr)
                    pied.TIG.LgD = qval(2, 24) / 100
                Else
                    pied.TIG.LgD = qval(2, 23) / 100
                End If
            Else
                If Lg_ancr < lonMINI(pied.TIG.typ) / 10 And lonMINI(pied.TIG.typ) > 0 Then
                    qval(2, 23) = lonMINI(pied.TIG.typ) / 10
                Else
                    qval(2, 23) = Lg_ancr
                End If
                pied.TIG.LgD = qval(2, 23) / 100
            End If

            pied.TIG.dia = diaTige / 1000
            pied.BET.fc = ACsurf * 10
            pied.TIG_tauS = tauAdh * 10

            pied.TIG.d1 = 0
            d_larg = 0
            d_haut = 0
            d_raid = 0
            d_soud = 0
            d_tige = 0

            ' Distances from the rods to the block edges, using an imposed cover when given and 8
            ' otherwise. Zero block dimensions leave them at 0.
            If lmas > 0 Then
                enrobMas = 0
                If NE_RAID And Vimpose(21) Then enrobMas = qval(2, 21)
                If NE_TIGE And Vimpose(11) Then
                    enrobMas = Math2d.maxi(qval(2, 11), enrobMas)
                End If
                If NE_SOUDURE And Vimpose(16) Then
                    enrobMas = Math2d.maxi(qval(2, 16), enrobMas)
                End If
                If enrobMas <= 0 Then enrobMas = 8
                d_larg = ((lmas - bPla) / 2 + enrobMas) / 100
                pied.TIG.d1 = d_larg
            End If
            If hmas > 0 Then
                enrobMas = 0
                If NE_TIGE And Vimpose(10) Then
                    enrobMas = Math2d.maxi(qval(2, 10), enrobMas)
                End If
                If NE_SOUDURE And Vimpose(15) Then
                    enrobMas = Math2d.maxi(qval(2, 15), enrobMas)
                End If
                If enrobMas <= 0 Then enrobMas = 8
                d_haut = ((hmas - hPla) / 2 + enrobMas) / 100
            End If

            ' Spacings between rods of each attachment: plate width minus two edge distances. The
            ' spacing is halved for 3 rods; for 4 rods, it is passed to Math2d.MiniNonNul together
            ' with the inner spacing.
            If NE_RAID Then
                NTIGRAID = 2
                pinceRaid = qval(2, 21) / 100
                d_raid = bPla / 100 - 2 * pinceRaid
            End If
            If NE_TIGE Then
                pinceTige = qval(2, 11) / 100
                entraxeTige = qval(2, 12) / 100
                LgTiole = qval(2, 9)
                d_tige = bPla / 100 - 2 * pinceTige
                Select Case LgTiole
                    Case 3
                        d_tige = d_tige / 2
                    Case 4
                        d_tige = Math2d.MiniNonNul((d_tige - entraxeTige) / 2, entraxeTige, 0, 0)
                End Select
            End If
            If NE_SOUDURE Then
                d_soudure = qval(2, 16) / 100
                d_soud = bPla / 100 - 2 * d_soudure
            End If

            ' d1 is the value Math2d.MiniNonNul returns from the edge and spacing distances. The
            ' bond capacity Ld_Nx is divided by (1 + dia / d1)^2, or by 1 when d1 is not positive.
            ' For example, dia 0.02 and d1 0.2 give 1.21.
            d_min = Math2d.MiniNonNul(d_raid, d_soud, d_tige, 0)
            pied.TIG.d1 = Math2d.MiniNonNul(d_larg, d_haut, d_min, 0)
            If pied.TIG.d1 > 0 Then
                pied.TIG.coef_d1 = (1 + pied.TIG.dia / pied.TIG.d1) ^ 2
            Else
                pied.TIG.coef_d1 = 1
            End If

            pied.TIG.Ld_Nx = 3.14159265358979 * pied.TIG.dia * pied.TIG_tauS * pied.TIG.LgD / pied.TIG.coef_d1

            Select Case pied.TIG.typ
                Case mdl_pieds.e_TypeTige.droite

                Case mdl_pieds.e_TypeTige.crosse2D

                Case mdl_pieds.e_TypeTige.crosse3D

                ' Plate-type rods add a bearing capacity Dq_Nx from a plate of twice the rod
                ' diameter. It is limited by the distance dst_v and capped at the rod strength Np
                ' when the catalogue and class indices are set. TIG_dsq_Nadm sums it with the bond
                ' capacity.
                Case mdl_pieds.e_TypeTige.plaque
                    If pied.TIG.d1 > 0 Then
                        pied.TIG.dst_v = Math2d.mini(pied.TIG.LgD, pied.TIG.d1)
                    Else
                        pied.TIG.dst_v = pied.TIG.LgD
                    End If
                    pied.TIG.dsq_r = pied.TIG.dia * 2
                    pied.TIG.dsq_e = pied.TIG.dsq_r * 0.3
                    pied.TIG.Dq_Nx = 3 * pied.BET.fc * 3.14159265358979 * (pied.TIG.dsq_r ^ 2 - pied.TIG.dia ^ 2 / 4) * (1 - pied.TIG.dsq_r / pied.TIG.dst_v)
                    If iDiaTige > 0 And iClasse > 0 Then
                        pied.TIG.Np = mdl_pieds.tigbou(iDiaTige).surf * mdl_pieds.TIGCLAS(iClasse).sig / 1000
                        If pied.TIG.Dq_Nx > pied.TIG.Np Then pied.TIG.Dq_Nx = pied.TIG.Np
                    End If
                    pied.TIG_dsq_Nadm = pied.TIG.Dq_Nx + pied.TIG.Ld_Nx
            End Select
        Else
            ' No anchorage needed: a non-imposed length is cleared.
            If Not Vimpose(23) Then qval(2, 23) = 0
        End If

        '--- effort horizontal et bêche
        effHorizMax = 0
        ' Horizontal force to resist: all of Rx in tension, and in compression only when Rx
        ' exceeds 0.3 * Ry. Example: Ry 100 gives 0 for Rx 25 and 40 for Rx 40. BL2_NoEffHoriz
        ' ignores Rx, and BL2_ToujoursBeche forces a tiny value.
        For nCmb = 1 To NE_CALC
            Ry = effCmb(1, nCmb)
            Rx = Math.Abs(effCmb(2, nCmb))
            If BL2_NoEffHoriz <> 0 Then Rx = 0
            If Ry < 0 Then
                effHoriz = Rx
            ElseIf Rx > 0.3 * Ry Then
                effHoriz = Rx
            Else
                effHoriz = 0
            End If
            If effHoriz > effHorizMax Then effHorizMax = effHoriz
        Next
        If BL2_ToujoursBeche And (effHorizMax <= 0.001) Then effHorizMax = 0.002

        ' A shear key is designed when there is a horizontal force or its length qval(2, 34) is
        ' imposed. The length is scaled by 10 before BL2_CalculBeche and divided by 10 after it,
        ' and the key height comes from pBECHE.
        If effHorizMax > 0.001 Or Not (Vimpose(34) = 0) Then
            avecBeche = 1
            lgBeche = qval(2, 34) * 10
            BL2_CalculBeche(Math.Abs(effHorizMax), ACsurf / 100, Vimpose(34) = 0, lgBeche, resBeche, Vimpose(35) = 0)
            lgBeche = lgBeche / 10
            hBeche = pBECHE.h / 10
        Else
            avecBeche = 0
        End If

        ' *************************************PLAQUE D'ASSISE**********************************************************
        avecRaidL = qval(2, 41)
        avecRaidT = qval(2, 47)
        sigMaxP = sigMaxAbs
        sigAile1P = sigAileMax
        sigAileBrut = sigAileMax
        ' For a base that is not fixed, the bearing stresses are multiplied by 1.5 for the plate
        ' bending checks.
        If Not BL2_encas Then
            sigMaxP = sigMaxP * 1.5
            sigAile1P = sigAile1P * 1.5
        End If
        ep1 = 0
        Mmode1 = 0
        ep2 = 0
        Mmode2 = 0
        ep3 = 0
        Mmode3 = 0
        ep4 = 0
        Mmode4 = 0
        ep5 = 0
        Mmode5 = 0

        ' Thickness modes by stiffening, assuming flags of 0 or 1: case 1 none, 2 longitudinal
        ' only, 3 transverse only, 4 both. Each mode computes a bending moment and a thickness
        ' Sqrt(6 * M / sigPlaAdm / psiac). A negative moment is clamped to 0 with an error.
        Select Case 1 + avecRaidL + 2 * avecRaidT
            Case 1
                ' Mode 1 is the overhang beyond the column depth, loaded by a trapezoid: uniform
                ' flange stress times p^2 / 2 plus the triangular excess times p^2 / 3. Example: p
                ' 15, flange 0.27 and peak 0.29 give 30.375 + 1.5 = 31.875.
                porte = (hPla - tmp_he) / 2
                Mflex = sigAile1P * porte * porte / 2 + (sigMaxP - sigAile1P) * porte * porte / 3
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep1 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode1 = Mflex
                ' Mode 5, fixed base with rods: the rod force on the lever from the column face to
                ' the rod line, spread over the plate width. A non-positive lever only warns and
                ' leaves this mode at 0.
                If BL2_encas And NE_TIGE = 1 Then
                    longPorte = (hPla - tmp_he) / 2 - enrob
                    If longPorte <= 0 Then
                        If Not NoMsgErr Then MsgBox("platine pas assez longue")
                    Else
                        Mflex = effTigeMax * longPorte
                        If Mflex < 0 Then
                            BL02_AjErr("erreur mmax<0")
                            Mflex = 0
                        End If
                        ep5 = Math.Sqrt(6 * Mflex / bPla / sigPlaAdm / psiac)
                        Mmode5 = Mflex
                    End If
                End If
                ' Mode 3 treats the overhang beyond the section width as a span loaded by the peak
                ' stress, M = sigMaxP * (bPla - b)^2 / 8. Mode 4 uses the Interpol_RcTab5
                ' coefficient for the panel between the flanges, scaled by 0.8 for a base that is
                ' not fixed.
                Mflex = sigMaxP * (bPla - pp_poto.b) * (bPla - pp_poto.b) / 8
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep3 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode3 = Mflex
                tab1 = pp_poto.h - 2 * pp_poto.tf
                tab2 = (pp_poto.b - pp_poto.tw) / 2
                tab3 = (bPla - pp_poto.b) / 2
                coefTab = Interpol_RcTab5(tab1, tab2, tab3)
                Mflex = coefTab * sigMoyMax * tab1 * tab1
                If Not BL2_encas Then Mflex = Mflex * 0.8
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep4 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode4 = Mflex
            Case 2
                ' Case 2 replaces the overhang mode with three others, each with a coefficient
                ' from the Interpol tables: the width-overhang span, a panel of section width by
                ' overhang length, and a panel of column depth by half the section width.
                Mflex = sigMaxP * (bPla - pp_poto.b) * (bPla - pp_poto.b) / 8
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep1 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode1 = Mflex
                tab1 = pp_poto.b
                tab2 = (hPla - tmp_he) / 2
                tab3 = 0
                coefTab = Interpol_RcTab5(tab1, tab2, tab3)
                Mflex = coefTab * sigMaxP * tab1 * tab1
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep2 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode2 = Mflex
                tab1 = tmp_he
                tab2 = pp_poto.b / 2
                coefTab = Interpol_RcTab2(tab1, tab2)
                tab4 = tab1
                If tab2 < tab4 Then tab2 = tab4
                Mflex = coefTab * sigMoyMax * tab4 * tab4
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep3 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode3 = Mflex
            Case 3
                ' Case 3 keeps the overhang check of case 1 and adds the rod mode, with the force
                ' divided by the plate width. It also adds a panel of column depth across half the
                ' plate width.
                porte = (hPla - tmp_he) / 2
                Mflex = sigAile1P * porte * porte / 2 + (sigMaxP - sigAile1P) * porte * porte / 3
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep1 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode1 = Mflex
                If BL2_encas And NE_TIGE = 1 Then
                    Mflex = effTigeMax * (hPla / 2 - tmp_he / 2 - enrob) / bPla
                    If Mflex < 0 Then
                        BL02_AjErr("erreur mmax<0")
                        Mflex = 0
                    End If
                    ep5 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                    Mmode5 = Mflex
                End If
                tab1 = tmp_he
                tab2 = bPla / 2
                tab3 = 0
                coefTab = Interpol_RcTab5(tab1, tab2, tab3)
                Mflex = coefTab * sigMoyMax * tab1 * tab1
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep3 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode3 = Mflex
            Case 4
                ' Case 4 uses panel coefficients for each region and a corner panel with moment
                ' sigMaxP * p1^2 * p2^2 / (6 * (p1^2 + p2^2)). The width-overhang panel is scaled
                ' by 1.5 for a base that is not fixed.
                tab2 = tmp_he
                tab1 = pp_poto.b / 2
                coefTab = Interpol_RcTab1(tab1, tab2)
                Mflex = coefTab * sigMoyMax * tab1 * tab1
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep1 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode1 = Mflex
                tab1 = pp_poto.b
                tab2 = (hPla - tmp_he) / 2
                tab3 = 0
                coefTab = Interpol_RcTab5(tab1, tab2, tab3)
                Mflex = coefTab * sigMaxP * tab1 * tab1
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep2 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode2 = Mflex
                tab1 = tmp_he
                tab2 = (bPla - pp_poto.b) / 2
                tab3 = 0
                coefTab = Interpol_RcTab5(tab1, tab2, tab3)
                Mflex = coefTab * sigMoyMax * tab1 * tab1
                If Not BL2_encas Then Mflex = Mflex * 1.5
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep3 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode3 = Mflex
                tab1 = (hPla - tmp_he) / 2
                tab2 = (bPla - pp_poto.b) / 2
                Mflex = sigMaxP * tab1 * tab1 * tab2 * tab2 / 6 / (tab1 * tab1 + tab2 * tab2)
                If Mflex < 0 Then
                    BL02_AjErr("erreur mmax<0")
                    Mflex = 0
                End If
                ep4 = Math.Sqrt(6 * Mflex / sigPlaAdm / psiac)
                Mmode4 = Mflex
        End Select

        ' The governing thickness is the largest mode, and BL2_EpPlaMode records which one; ties
        ' keep the lower mode. With NE_RAID, a pure tension fasou adds mode 6, Sqrt(fasou / 1.017
        ' / sigPlaAdm).
        epPla = ep1
        BL2_EpPlaMode = 1
        If epPla < ep2 Then
            epPla = ep2
            BL2_EpPlaMode = 2
        End If
        If epPla < ep3 Then
            epPla = ep3
            BL2_EpPlaMode = 3
        End If
        If epPla < ep4 Then
            epPla = ep4
            BL2_EpPlaMode = 4
        End If
        If epPla < ep5 Then
            epPla = ep5
            BL2_EpPlaMode = 5
        End If
        If NE_RAID Then
            If fasou >= 0.001 Then
                '---Traction uniquement ---'
                epTraction = Math.Sqrt(fasou / 1.017 / sigPlaAdm)
                If epTraction > epPla Then
                    epPla = epTraction
                    BL2_EpPlaMode = 6
                End If
            End If
        End If

        epPlaBrut = epPla
        ' Rounds up to the next 0.1 unless the value is within about 0.01 above a step. Example:
        ' 2.33 gives 2.4, and 2.30 stays 2.3.
        epPla = CShort(epPla * 10 + 0.49) / 10
        ' If an imposed thickness is smaller than needed, the plate is widened one step (unless
        ' the width is imposed) and sizing restarts through LBL_BoucleCmb, as long as the
        ' unrounded need keeps decreasing. Once it stops decreasing, the minimum thickness is
        ' stored, the plate stress report is prepared, and message 81 ends the run.
        If Not Vimpose(3) Then
        ElseIf epPla <= qval(2, 3) Then
            epPla = qval(2, 3)
        Else
            If epPlaPrec = 0 Or epPlaPrec > epPlaBrut Then
                epPlaPrec = epPlaBrut
                If Vimpose(2) = 0 Then bPla = bPla + pas
                ForceAgrandir = True
                GoTo LBL_BoucleCmb
            End If
            BL2_EpPla_Out = True
            BL2_EpPla_min = epPla * 10
            BL2_Pla_Sigma4_gosub(bPla, Mmode1, Mmode2, Mmode3, Mmode4, Mmode5)
            BL02_AjErr(COMMUN.msgout(81, CStr(qval(2, 3) * 10), CStr(epPla * 10), ""))
            GoTo LBL_Erreurs
        End If

        If Not Vimpose(3) Then
            ' Otherwise the thickness is raised to the first catalogue plate in METAL.EPLAQ
            ' (divided by 10) that is not thinner. Beyond the catalogue it stays as computed.
            For idx = 1 To METAL.nepl
                If epPla <= METAL.EPLAQ(idx) / 10 Then
                    epPla = METAL.EPLAQ(idx) / 10
                    Exit For
                End If
            Next
        End If

        '--- raidisseurs longitudinaux
        If avecRaidL = 0 Then GoTo LBL_RaidT
        If Not Vimpose(44) Then
        Else
            epRaidL = qval(2, 44)
            If epRaidL > 0.5 Then GoTo LBL_RaidL
        End If
        ' Default thickness is the mean of web and flange, cut to 0.1, plus 0.1; for example, 0.71
        ' and 1.07 give 0.8 + 0.1 = 0.9. An imposed value counts only above 0.5.
        epRaidL = (pp_poto.tw + pp_poto.tf) / 2
        epRaidL = Int(epRaidL * 10) / 10 + 0.1

LBL_RaidL:
        porte = (hPla - tmp_he) / 2
        ' Moment of the overhang trapezoid over the whole plate width. The height then follows
        ' from 1.5 * M / (h^2 * ep) reaching psiac * sigPlaAdm, rounded up to a whole value.
        Mflex = sigAile1P * bPla * porte * porte / 2 + (sigMaxP - sigAile1P) * bPla * porte * porte / 3

LBL_RaidLHaut:
        hRaidL = Math.Sqrt(1.5 * Mflex / epRaidL / psiac / sigPlaAdm)
        hRaidL = Int(hRaidL) + 1

LBL_RaidLImpo:
        ' An imposed height that is too small thickens the stiffener by 0.1 and recomputes;
        ' otherwise the imposed height is used as is.
        If Not Vimpose(43) Or (qval(2, 43) < 1) Then
        Else
            If hRaidL > qval(2, 43) Then
                epRaidL = epRaidL + 0.1
                GoTo LBL_RaidLHaut
            End If
            hRaidL = qval(2, 43)
        End If

LBL_RaidLVerif:
        ' Bending and shear (factor 1.54) are both checked. On failure, the height grows when only
        ' the thickness is imposed; otherwise the thickness grows by 0.1.
        sigRaidL = Mflex * 1.5 / hRaidL / hRaidL / epRaidL
        If sigRaidL > psiac * sigPlaAdm Then
        Else
            tauRaidL = (sigMaxP + sigAile1P) / 2 * bPla * porte / 2 / hRaidL / epRaidL
            If tauRaidL * 1.54 <= psiac * sigPlaAdm Then GoTo LBL_RaidLOk
        End If
        If Not Vimpose(44) Or Vimpose(43) Then
        Else
            hRaidL = hRaidL + 1
            GoTo LBL_RaidLImpo
        End If
        epRaidL = epRaidL + 0.1
        GoTo LBL_RaidLImpo

LBL_RaidLOk:
        ' A non-imposed thickness is raised to the next catalogue plate.
        If Not Vimpose(44) Then
            For idx = 1 To METAL.nepl
                If epRaidL <= METAL.EPLAQ(idx) / 10 Then
                    epRaidL = METAL.EPLAQ(idx) / 10
                    Exit For
                End If
            Next
        End If

LBL_RaidT:
        '--- raidisseurs transversaux
        If avecRaidT <> 0 Then
            If Not Vimpose(50) Then
            Else
                epRaidT = qval(2, 50)
                If epRaidT > 0.5 Then GoTo LBL_RaidTEp
            End If
            ' Transverse stiffeners default to the flange thickness cut to 0.1. Their moment is
            ' the peak stress over the width overhang, taken on the plate height.
            epRaidT = pp_poto.tf
            epRaidT = Int(epRaidT * 10) / 10

LBL_RaidTEp:
            porte = (bPla - pp_poto.b) / 2
            Mflex = sigMaxP * hPla * porte * porte / 2
            Do
                hRaidT = Math.Sqrt(1.5 * Mflex / epRaidT / psiac / sigPlaAdm)
                hRaidT = Int(hRaidT) + 1
                If Not Vimpose(49) Or (qval(2, 49) < 1) Then GoTo LBL_RaidTVerif
                If Not (hRaidT > qval(2, 49)) Then Exit Do
                epRaidT = epRaidT + 0.1
            Loop
            hRaidT = qval(2, 49)

LBL_RaidTVerif:
            ' The shear check (factor 1.54) decides here, and sigRaidT is reported with the
            ' results. On failure, the height grows when only the thickness is imposed; otherwise
            ' the thickness grows by 0.1. Past 100, the thickness is rounded and the height
            ' recomputed.
            sigRaidT = Mflex * 1.5 / hRaidT / hRaidT / epRaidT
            tauRaidT = (sigMaxP + sigAile1P) / 2 * bPla * porte / 2 / hRaidT / epRaidT
            If 1.54 * tauRaidT <= psiac * sigPlaAdm Then GoTo LBL_RaidTOk
            If Not Vimpose(50) Or Vimpose(49) Then
            Else
                hRaidT = hRaidT + 1
                GoTo LBL_RaidTVerif
            End If

LBL_RaidTEpPlus:
            epRaidT = epRaidT + 0.1
            If Not (epRaidT >= 100) Then GoTo LBL_RaidTVerif
            epRaidT = Math.Round(epRaidT)
            GoTo LBL_RaidTEp

LBL_RaidTOk:
            ' With both stiffener kinds, a transverse stiffener taller than the longitudinal one
            ' makes the longitudinal height follow and be rechecked. When only the longitudinal
            ' height is imposed, the transverse thickness grows instead.
            If avecRaidL <> 0 Then
                If hRaidT <= hRaidL Then GoTo LBL_RaidTArrondi
                If Not Vimpose(43) Then
                ElseIf Not Vimpose(49) Then
                    GoTo LBL_RaidTEpPlus
                End If
                hRaidL = hRaidT
                GoTo LBL_RaidLVerif
            End If

LBL_RaidTArrondi:
            If Not Vimpose(50) Then
                For idx = 1 To METAL.nepl
                    If epRaidT <= METAL.EPLAQ(idx) / 10 Then
                        epRaidT = METAL.EPLAQ(idx) / 10
                        Exit For
                    End If
                Next
            End If
        End If

        ' gosub_9000 fills the edge distance pince and, for 4 rods, the spacing entraxeQuad from
        ' the chosen attachments and plate. For other counts the spacing is the plate width minus
        ' two edge distances.
        gosub_9000(pince, NE_RAID, NE_TIGE, NE_SOUDURE, aux9000_1, diaTige, nbTiges, aux9000_2, aux9000_3, aux9000_4, enrob, entraxeQuad, avecRaidL, bPla, aux9000_5, pp_poto)
        pince = Math.Round(pince, 1)
        If nbTiges = 4 Then entraxeQuad = Math.Round(entraxeQuad, 1)
        If nbTiges <> 4 Then entraxeQuad = bPla - 2 * pince

        '--- gorges des soudures
        gorgeMin = 0.3
        Select Case epPla
            Case Is > 4.5
                gorgeMin = 1.4
            Case Is > 4
                gorgeMin = 1.2
            Case Is > 3.5
                gorgeMin = 1
            Case Is > 3
                gorgeMin = 0.8
            Case Is > 2.5
                gorgeMin = 0.6
            Case Is > 2
                gorgeMin = 0.5
            Case Is > 1.5
                gorgeMin = 0.4
        End Select
        gorgeAme = Math2d.maxi(gorgeMin, pp_poto.tw / 2)
        gorgeAile = Math2d.maxi(gorgeMin, pp_poto.tf / 2)
        If avecRaidL = 1 Then gorgeRaidL = Math2d.maxi(gorgeMin, epRaidL / 2)
        If avecRaidT = 1 Then gorgeRaidT = Math2d.maxi(gorgeMin, epRaidT / 2)
        If avecBeche = 1 Then
            gorgeBeche = Math2d.maxi(gorgeMin, Math.Abs(effHorizMax) / hBeche / 0.85 / sigPlaAdm)
            gorgeBeche = Int(gorgeBeche * 10 + 0.999) / 10
        End If
        gorgeAme = Int(gorgeAme * 10 + 0.999) / 10
        gorgeAile = Int(gorgeAile * 10 + 0.999) / 10
        gorgeRaidL = Int(gorgeRaidL * 10 + 0.999) / 10
        gorgeRaidT = Int(gorgeRaidT * 10 + 0.999) / 10

        ' Applies to a base that is not fixed whose stiffener dimension is below the column depth.
        ' A plate narrower than the web plus two stiffener widths narrows the stiffeners to fit
        ' and reruns from LCLEXO1, at most once per call.
        If (Not BL2_encas And don2.R_Art.d_ext_raid < poto.h) AndAlso (Not raidRecalc And bPla * 10 < poto.tw + 2 * don2.R_Art.larg_cal) Then
            don2.R_Art.larg_cal = (bPla * 10 - poto.tw) / 2
            pp_poto.b = bPla
            raidRecalc = True
            GoTo LCLEXO1
        End If

        ' An odd rod count on a fixed base resets BL2_ENC_Beche_Pos to 0.
        If (BL2_encas And Not (BL2_ENC_Beche_Pos = 0)) AndAlso nbTiges Mod 2 = 1 Then
            BL2_ENC_Beche_Pos = 0
        End If

        '--- poteau articulé en traction
        If NE_SOUDURE = 0 And NE_TIGE = 0 And NE_RAID = 1 And fasou >= 0.001 Then
            twPoto_m = pp_poto.tw / 100
            tfPoto_m = pp_poto.tf / 100
            hPoto_m = tmp_he / 100
            bPoto_m = pp_poto.b / 100
            pied.PotoArt_s = (bPla - 2 * pince) / 100
            pied.PotoArt_ame_slimit = 0.64 * hPoto_m + twPoto_m - 1.27 * tfPoto_m
            pied.PotoArt_Nt = fasou
            pied.PotoArt_ame_Ntmax = 0
            If pied.PotoArt_s < pied.PotoArt_ame_slimit Then
                pied.PotoArt_ame_Ntmax = pied.Poto_SigAdm * 1000 * twPoto_m * 3.14159265358979 * (pied.PotoArt_s - twPoto_m) / 2
            End If
            art_c = (pied.PotoArt_s - twPoto_m) / 2
            pied.PotoArt_pla_c = art_c
            pied.PotoArt_pla_c_f1 = "(s-" & wtwc & ")/2"
            pied.PotoArt_pla_c_f2 = "(" & RTF_module.valDIM(pied.PotoArt_s, False, False) & "-" & RTF_module.valDIM(twPoto_m, False, False) & ")/2"
            art_a = (hPoto_m - 2 * tfPoto_m) / 2
            pied.PotoArt_pla_a = art_a
            pied.PotoArt_pla_a_f1 = "(" & whc & " -2*" & wtfc & ")/2"
            pied.PotoArt_pla_a_f2 = "(" & RTF_module.valDIM(hPoto_m, False, False) & "-2*" & RTF_module.valDIM(tfPoto_m, False, False) & ")/2"
            art_b = (bPoto_m - twPoto_m) / 2
            pied.PotoArt_pla_b = art_b
            pied.PotoArt_pla_b_f1 = "(" & wbc & " -" & wtwc & ")/2"
            pied.PotoArt_pla_b_f2 = "(" & RTF_module.valDIM(bPoto_m, False, False) & "-" & RTF_module.valDIM(twPoto_m, False, False) & ")/2"
            If don2.R_Art.larg_cal > 0 And art_b > don2.R_Art.larg_cal / 1000 Then
                art_b = don2.R_Art.larg_cal / 1000
                pied.PotoArt_pla_b_f1 = "mini(" & pied.PotoArt_pla_b_f1 & ",b" & RTFindice("raid") & ")"
                pied.PotoArt_pla_b_f2 = "mini(" & pied.PotoArt_pla_b_f2 & "," & RTF_module.valDIM(art_b, False, False) & ")"
                pied.PotoArt_pla_b = art_b
            End If
            ' An imposed thickness is checked once and flagged as mode 7 when it fails or when
            ' mode 6 governed. Otherwise catalogue thicknesses are tried in order until the
            ' capacity exceeds the force. A thicker result, or any result after mode 6, becomes
            ' the plate thickness with mode 7.
            If art_c > 0 Then
                If Vimpose(3) Then
                    epPlaTest = epPla / 100
                    BL2_PotoArt_Traction_VérifPla(epPlaTest, art_a, art_b, art_c, hPla / 100, pp_poto.h / 100, tfPoto_m, twPoto_m)
                    If pied.PotoArt_Nt / pied.PotoArt_pla_Ntmax > 1 Or BL2_EpPlaMode = 6 Then
                        BL2_EpPlaMode = 7
                    End If
                Else
                    For idx = 1 To METAL.nepl
                        epPlaTest = METAL.EPLAQ(idx) / 1000
                        BL2_PotoArt_Traction_VérifPla(epPlaTest, art_a, art_b, art_c, hPla / 100, pp_poto.h / 100, tfPoto_m, twPoto_m)
                        If pied.PotoArt_pla_Ntmax > 0 AndAlso pied.PotoArt_Nt / pied.PotoArt_pla_Ntmax < 1 Then Exit For
                    Next
                    epPlaTest = epPlaTest * 100
                    If epPlaTest > epPla Or BL2_EpPlaMode = 6 Then
                        epPla = epPlaTest
                        BL2_EpPlaMode = 7
                    End If
                End If
            Else
                pied.PotoArt_pla_Ntmax = 0
            End If
        End If

        ' The minimum thicknesses for the weldability check are fetched only when
        ' pied.Verif_PLA_soudable is set. Zero disables the later comparison.
        If pied.Verif_PLA_soudable Then
            METAL.Q_T1T2min(epPla * 10, pied.tp_t1min, pied.tp_t2min)
        Else
            pied.tp_t1min = 0
            pied.tp_t2min = 0
        End If

        '--- résultats
        BETON_Platine_SigmaAdm = sigBetAdm / 100
        BL2_BETON_KMAS = kMas
        ' Results go back into the qval(2, n) slots that also carry imposed inputs, so later reads
        ' see them wherever Vimpose is set. Attachment-specific slots are written only for the
        ' attachments in use.
        qval(2, 1) = hPla
        qval(2, 2) = bPla
        qval(2, 3) = epPla
        qval(2, 4) = sigMaxP
        qval(2, 5) = diaTige
        qval(2, 26) = trouTige
        qval(2, 6) = mdl_pieds.TIGCLAS(iClasse).ClasBou
        qval(2, 7) = effTigeMax
        qval(2, 8) = NE_TIGE
        If NE_TIGE = 1 Then
            qval(2, 9) = nbTiges
            qval(2, 10) = enrob
            qval(2, 11) = pince
            qval(2, 12) = bPla - 2 * pince
            If nbTiges = 4 Then qval(2, 12) = entraxeQuad
        End If
        qval(2, 13) = NE_SOUDURE
        If NE_SOUDURE = 1 Then
            qval(2, 14) = nbTiges
            qval(2, 15) = enrob
            qval(2, 16) = pince
            qval(2, 17) = bPla - 2 * pince
        End If
        qval(2, 18) = NE_RAID
        If NE_RAID = 1 Then
            qval(2, 19) = nbTiges
            qval(2, 20) = hPla / 2
            qval(2, 21) = pince
        End If

        qval(2, 41) = avecRaidL
        BL2_Enc_RaidL_SigmaVonMises = 0
        ' Work ratios: bending against psiac times the plate allowable, while shear and the Von
        ' Mises stress of sigma / psiac with tau are measured against the plain allowable. The
        ' largest is stored.
        sigRaidAdm = psiac * Plats_sigmaAdm
        If avecRaidL <> 0 Then
            qval(2, 42) = hPla
            qval(2, 43) = hRaidL
            qval(2, 44) = epRaidL
            qval(2, 45) = sigRaidL
            qval(2, 46) = tauRaidL
            BL2_Enc_RaidL_SigmaVonMises = COMMUN.VonMises(sigRaidL / psiac, tauRaidL, 0)
            tx1 = qval(2, 45) / 100 / sigRaidAdm
            tx2 = qval(2, 46) / 100 / Plats_sigmaAdm
            tx3 = BL2_Enc_RaidL_SigmaVonMises / 100 / Plats_sigmaAdm
            pied.ENC_RAIDL_txtrv = Math2d.maxis(tx1, tx2, tx3, -939393, -939393, -939393, -939393)
        ElseIf Not BL2_encas And poto.typ = METAL.e_SectionForm.K Then
            BL02_AjErr("Les tubes rectangulaires doivent être encastrés avec des raidisseurs")
        End If

        qval(2, 47) = avecRaidT
        BL2_Enc_RaidT_SigmaVonMises = 0
        If avecRaidT <> 0 Then
            qval(2, 48) = (bPla - pp_poto.b) / 2
            If avecRaidL <> 0 Then qval(2, 48) = qval(2, 48) - epRaidL
            qval(2, 49) = hRaidT
            qval(2, 50) = epRaidT
            qval(2, 51) = sigRaidT
            qval(2, 52) = tauRaidT
            BL2_Enc_RaidT_SigmaVonMises = COMMUN.VonMises(sigRaidT / psiac, tauRaidT, 0)
            tx1 = qval(2, 51) / 100 / sigRaidAdm
            tx2 = qval(2, 52) / 100 / Plats_sigmaAdm
            tx3 = BL2_Enc_RaidT_SigmaVonMises / 100 / Plats_sigmaAdm
            pied.ENC_RAIDT_txtrv = Math2d.maxis(tx1, tx2, tx3, -939393, -939393, -939393, -939393)
        End If

        ' Imposed throats, held at ten times the throat scale, override the computed ones only
        ' when larger. All are then written back in that scale.
        If Vimpose(53) <> 0 AndAlso qval(2, 53) > 10 * gorgeAme Then gorgeAme = qval(2, 53) / 10
        If Vimpose(54) <> 0 AndAlso qval(2, 54) > 10 * gorgeAile Then gorgeAile = qval(2, 54) / 10
        If Vimpose(55) <> 0 AndAlso qval(2, 55) > 10 * gorgeBeche Then gorgeBeche = qval(2, 55) / 10
        If Vimpose(56) <> 0 AndAlso qval(2, 56) > 10 * gorgeRaidL Then gorgeRaidL = qval(2, 56) / 10
        If Vimpose(57) <> 0 AndAlso qval(2, 57) > 10 * gorgeRaidT Then gorgeRaidT = qval(2, 57) / 10.0
        qval(2, 53) = gorgeAme * 10
        qval(2, 54) = gorgeAile * 10
        qval(2, 55) = gorgeBeche * 10
        qval(2, 56) = gorgeRaidL * 10
        qval(2, 57) = gorgeRaidT * 10

        qval(2, 28) = vertimax
        qval(2, 29) = horizmax
        qval(2, 30) = MomenMax
        qval(2, 27) = -fasou

        pied.Beche_Lng = lgBeche / 100
        ' A computed key length is reported; an imposed one is read back. Either way it is checked
        ' against the geometric limits: at least 6, at most 1.5 times the key height, and for a
        ' base that is not fixed, a key height within 0.4 times the column depth.
        If Vimpose(34) = 0 Then
            qval(2, 34) = lgBeche
        Else
            lgBeche = qval(2, 34)
        End If
        If Not Beche_NoVerif_DIM AndAlso (lgBeche > 0 And hBeche > 0) Then
            If lgBeche < 6 Then
                BL02_AjErr("#111# : #-654# " & RTF_module.valDIM(lgBeche / 100, False, False) & "< " & RTF_module.Format_DIM(0.06, False, RTF_module.e_ZeroMode.formated))
            End If
            If lgBeche > 1.5 * hBeche Then
                BL02_AjErr("#111# : #-654#=" & RTF_module.Format_DIM(lgBeche / 100, False, RTF_module.e_ZeroMode.formated) & " > 1.5*Hq=" & RTF_module.Format_DIM(1.5 * hBeche / 100, False, RTF_module.e_ZeroMode.formated))
            End If
            If Not BL2_encas AndAlso hBeche * 10 > 0.4 * poto.h + 0.1 Then
                BL02_AjErr("#111# : Hq=" & RTF_module.Format_DIM(hBeche / 100, False, RTF_module.e_ZeroMode.formated) & " > 0.4*Hc=" & RTF_module.Format_DIM(0.4 * poto.h / 1000, False, RTF_module.e_ZeroMode.formated))
            End If
        End If
        qval(2, 35) = hBeche
        qval(2, 36) = effHorizMax
        qval(2, 37) = resBeche
        qval(2, 38) = lgBeche * hBeche
        qval(2, 33) = avecBeche

        ' A fixed base whose plate exceeds BL2_EpMaxPlaEncNoRaid without stiffeners triggers this
        ' once per call. The thickness is imposed at that limit, both stiffener kinds and 3 rods
        ' are requested, and the whole design restarts.
        If (BL2_encas And epPla > BL2_EpMaxPlaEncNoRaid / 10 And avecRaidL = 0 And avecRaidT = 0) And Not dejaForce Then
            qval(2, 3) = BL2_EpMaxPlaEncNoRaid / 10
            Vimpose(3) = -1
            dejaForce = -1
            qval(2, 41) = 1
            qval(2, 47) = 1
            qval(2, 9) = 3
            GoTo LCLEXO
        End If

        ' The oblique stiffener check uses the larger magnitude of fasou and vertimax.
        If Encorps_d_ext_raid Then
            BL2_CalculRaidArt(Math.Abs(Math2d.MaxiAbs(fasou, vertimax)))
        End If

        ' RcTxTrv fills the steel and concrete work ratios in BOLERO1, and the base is accepted
        ' only when both are below 1. The checks below can still clear okass.
        ArTige = SurfTige * 100
        BL2_Pla_Sigma4_gosub(bPla, Mmode1, Mmode2, Mmode3, Mmode4, Mmode5)
        RcTxTrv()
        BOLERO1.okass = BOLERO1.txtrvACIER < 1 And BOLERO1.txTrvBeton < 1

        DiaTrou(valTmp, trouTige)
        valTmp = qval(2, 5) / 1000
        ' Washer dimension from the rod diameter in qval(2, 5): a ratio, an added clearance, or a
        ' fixed diameter, depending on Plaquette_Dim_Mode.
        Select Case pied.Plaquette_Dim_Mode
            Case COMMUN.e_TrouMode.Rapport
                pied.Plaquette_Dim_ValCal = valTmp * pied.Plaquette_Dim_ModeVal
            Case COMMUN.e_TrouMode.Jeu
                pied.Plaquette_Dim_ValCal = valTmp + pied.Plaquette_Dim_ModeVal
            Case COMMUN.e_TrouMode.Diamètre
                pied.Plaquette_Dim_ValCal = pied.Plaquette_Dim_ModeVal
        End Select
        pied.Plaquette_Trou = qval(2, 26) / 1000

        ' A thickness returned by TWmin_àsouder_TP below either weldability minimum fails the base
        ' and records message 117.
        valTmp = TWmin_àsouder_TP("")
        tpInsuff = False
        If pied.tp_t1min > 0 AndAlso valTmp < pied.tp_t1min Then
            BOLERO1.okass = False
            tpInsuff = True
        End If
        If pied.tp_t2min > 0 AndAlso valTmp < pied.tp_t2min Then
            BOLERO1.okass = False
            tpInsuff = True
        End If
        If tpInsuff Then
            BL02_AjErr("#116# : " & COMMUN.msgout(117, RTF_module.Format_DIM(epPla / 100, False, RTF_module.e_ZeroMode.formated), "", ""))
        End If

        ' An imposed anchorage shorter than the computed minimum qval(2, 24) fails the base.
        If Vimpose(23) And (qval(2, 23) < qval(2, 24)) Then
            BOLERO1.okass = False
            BL02_AjErr("#-896# : #-654# " & RTF_module.Format_DIM(qval(2, 23) / 100, False, RTF_module.e_ZeroMode.formated) & "< mini=" & RTF_module.Format_DIM(qval(2, 24) / 100, False, RTF_module.e_ZeroMode.formated))
        End If
        Exit Sub

LBL_VerifTiges:
        ' *********************************************  TIGE SOUMISE A CISAILLEMENT ET TRACTION ****************************************
        sigTigeMaxLoc = 0
        If iDiaTige <> 0 Then
            SurfTige = mdl_pieds.tigbou(iDiaTige).surf / 100
            nbTigesCis = 0
            If NE_TIGE = 1 Then
                nbTigesCis = 2 * qval(2, 9)
                nbTiges = qval(2, 9)
            End If
            If NE_SOUDURE = 1 Then
                nbTigesCis = nbTigesCis + 4
                nbTiges = 2
            End If
            If NE_RAID = 1 Then
                nbTigesCis = nbTigesCis + 2
                nbTiges = 2
            End If
            If Not (nbTigesCis = 0 Or nbTiges = 0) Then GoTo LBL_ContrTiges
        End If
        ' No usable rods: a default attachment is forced (rods for a fixed base, NE_RAID
        ' otherwise) and the design reruns from LBL_TypeAttache. The tigesForcees flag allows this
        ' once; after that, anchorage is computed directly.
        If BL2_encas Then
            qval(2, 8) = 2
            NE_TIGE = 1
            Vimpose(8) = -1
        Else
            qval(2, 18) = 2
            NE_RAID = 1
            Vimpose(18) = -1
        End If
        If tigesForcees = -1 Then GoTo LBL_Ancrage
        tigesForcees = -1
        GoTo LBL_TypeAttache

LBL_ContrTiges:
        txtA = "A"
        txtSurf = RTF_module.FormatSEC(SurfTige / 10000)
        ' For each combination, the largest of tension 1.25 * N / A, shear 1.54 * V / A and
        ' combined Sqrt(N^2 + 2.36 V^2) / A is tracked with its formula texts and combination
        ' index. Shear terms count only when pied.PRE_e > 0. Example: N 10000, V 2000 and A 2.45
        ' give 5102 in tension and about 4270 combined.
        For nCmb = 1 To NE_CALC
            Ry = effCmb(1, nCmb)
            Rx = Math.Abs(effCmb(2, nCmb))
            Mz = Math.Abs(effCmb(3, nCmb))
            ' With PRE_NoShear and a positive PRE_e, the horizontal force is ignored for the rods.
            If pied.PRE_e > 0 And pied.TIG.PRE_NoShear Then Rx = 0
            If Mz = 0 Then GoTo LBL_SansMoment
            If Not (effTiges(nCmb) > 0) Then GoTo LBL_Cisaillement
            effCisTige = Rx / nbTigesCis
            txtH = "(Rx/" & nbTigesCis & ")"
            effTrac = effTiges(nCmb) / nbTiges
            txtV = "(V/" & nbTiges & ")"

LBL_ContrCalc:
            txtEffH = RTF_module.FormatEFP(effCisTige / 1000, RTF_module.e_ZeroMode.formated)
            txtEffT = RTF_module.FormatEFP(effTrac / 1000, RTF_module.e_ZeroMode.formated)
            sigTrac = 1.25 * effTrac / SurfTige
            f1Trac = "1.25*" & txtV & "/" & txtA
            f2Trac = "1.25*" & txtEffT & "/" & txtSurf
            If pied.PRE_e > 0 Then
                sigCis = 1.54 * effCisTige / SurfTige
                f1Cis = "1.54*" & txtH & "/" & txtA
                f2Cis = "1.54*" & txtEffH & "/" & txtSurf
                sigComb = Math.Sqrt(effTrac ^ 2 + 2.36 * effCisTige ^ 2) / SurfTige
                f1Comb = "\symbol Ö[" & txtV & "²+2.36*" & txtH & "²]/" & txtA
                f2Comb = "\symbol Ö[" & txtEffT & "²+2.36*" & txtEffH & "²]/" & txtSurf
            Else
                sigCis = 0
                f1Cis = ""
                f2Cis = ""
                sigComb = 0
                f1Comb = ""
                f2Comb = ""
            End If
            If sigTrac > sigTigeMaxLoc Then
                sigTigeMaxLoc = sigTrac
                sigmTigeMax_f1 = f1Trac
                sigmTigeMax_f2 = f2Trac
                sigmTigeMax_numax = nCmb
            End If
            If sigCis > sigTigeMaxLoc Then
                sigTigeMaxLoc = sigCis
                sigmTigeMax_f1 = f1Cis
                sigmTigeMax_f2 = f2Cis
                sigmTigeMax_numax = nCmb
            End If
            If sigComb > sigTigeMaxLoc Then
                sigTigeMaxLoc = sigComb
                sigmTigeMax_f1 = f1Comb
                sigmTigeMax_f2 = f2Comb
                sigmTigeMax_numax = nCmb
            End If
            Continue For

LBL_Cisaillement:
            If Not (pied.PRE_e > 0) Then Continue For
            effCisTige = Rx / nbTigesCis
            txtH = "(H/" & nbTigesCis & ")"
            txtEffH = RTF_module.FormatEFP(effCisTige / 1000, RTF_module.e_ZeroMode.formated)
            sigCis = 1.54 * effCisTige / SurfTige
            f1Cis = "1.54*" & txtH & "/" & txtA
            f2Cis = "1.54*" & txtEffH & "/" & txtSurf
            If sigCis > sigTigeMaxLoc Then
                sigTigeMaxLoc = sigCis
                sigmTigeMax_f1 = f1Cis
                sigmTigeMax_f2 = f2Cis
                sigmTigeMax_numax = nCmb
            End If
            Continue For

' Without moment, tension is spread over nbTigesCis like the shear. In compression, the shear is
' reduced by 0.3 * Ry, never below 0.
LBL_SansMoment:
            If Ry < 0 Then
                effCisTige = Rx / nbTigesCis
                txtH = "(Rx/" & nbTigesCis & ")"
                effTrac = -Ry / nbTigesCis
                txtV = "(-Ry/" & nbTigesCis & ")"
                GoTo LBL_ContrCalc
            End If
            If pied.PRE_e > 0 Then
                effCisTige = Math2d.maxi(Rx - 0.3 * Ry, 0) / nbTigesCis
                txtH = "max(Rx-0.3*Ry;0)/" & nbTigesCis
                txtEffH = "max(" & RTF_module.FormatEFP(Rx / 1000, RTF_module.e_ZeroMode.formated) & "-0.3*" & RTF_module.FormatEFP(Ry / 1000, RTF_module.e_ZeroMode.formated) & ")/" & nbTigesCis
                sigCis = 1.54 * effCisTige / SurfTige
                f1Cis = "1.54*" & txtH & "/" & txtA
                f2Cis = "1.54*" & txtEffH & "/" & txtSurf
                If sigCis > sigTigeMaxLoc Then
                    sigTigeMaxLoc = sigCis
                    sigmTigeMax_f1 = f1Cis
                    sigmTigeMax_f2 = f2Cis
                    sigmTigeMax_numax = nCmb
                End If
            End If
        Next

        ' Work ratio of the rods: peak stress divided by 100, against the class strength.
        ' Exceeding it records message 70.
        sigmTigeMax = sigTigeMaxLoc / 100
        sigmTigeAdm = mdl_pieds.TIGCLAS(iClasse).sig
        pied.Tige_TxMax = sigmTigeMax / sigmTigeAdm
        pied.Tige_TxMaxAdd80 = False
        pied.Tige_Add80_TxMax = 0
        pied.TIG.dia = qval(2, 5) / 1000
        If sigmTigeMax > sigmTigeAdm Then
            BL02_AjErr(COMMUN.msgout(70, CStr(Math.Round(sigmTigeMax, 2)), CStr(Math.Round(sigmTigeAdm, 2)), ""))
        End If

        '--- tige en flexion (calage)
        excTxt = ""
        ' Rod bending from shear on a lever set by FlexionMode: Calage_Ep, optionally plus plate
        ' and Plaquette_Ep thickness, for combinations flagged in BOLERO1.iCmbMax. Plastic
        ' capacities come from the shear area, and the moment capacity is reduced for axial force
        ' as (1 - (N/Np)^2) * Mpl. It is reduced further for shear when V / Vp + 0.2 N / Np
        ' exceeds 0.3; above 1, that sum itself is the ratio.
        If (pied.TIG.FlexionMode > 0) And Not BL2_NoEffHoriz And (pied.PRE_e > 0) Then
            epPla_m = qval(2, 3) / 100
            pied.Tige_Add80 = True
            Select Case pied.TIG.FlexionMode
                Case 0
                    excTige = 0
                    excTxt = ""
                Case 1
                    excTige = pied.Calage_Ep
                    excTxt = "Ep_calage"
                Case 2
                    excTige = pied.Calage_Ep + epPla_m
                    excTxt = "Ep_calage+Ep_Platine"
                Case 3
                    excTige = pied.Calage_Ep + epPla_m + pied.Plaquette_Ep
                    excTxt = "Ep(calage+Platine+Plaquette)"
            End Select
            pied.Tige_SigAdm = sigmTigeAdm * 1000
            aireCis = SurfTige * 100 / 1000 / 1000
            pied.TIG.DiaCis = Math.Sqrt(aireCis * 4 / 3.14159265358979)
            VpTige = 0.58 * aireCis * pied.Tige_SigAdm
            NpTige = aireCis * pied.Tige_SigAdm
            WplTige = METAL.WplCer(pied.TIG.DiaCis)
            MplTige = WplTige * pied.Tige_SigAdm
            If excTxt > "" Then
                COMMUN.his(" ex=" & excTxt, False, False)
            End If
            pied.Tige_Add80_TxMax = 0
            For nCmb = 1 To NE_CALC
                If BOLERO1.iCmbMax(nCmb).Base <> 0 Then
                    Ry = effCmb(1, nCmb) / 1000
                    Rx = Math.Abs(effCmb(2, nCmb)) / 1000
                    Mz = Math.Abs(effCmb(3, nCmb)) / 1000 / 100
                    NxTige = 0
                    VyTige = Rx / nbTigesCis
                    If pied.TIG.PRE_NoShear Then VyTige = 0
                    If Mz <> 0 Then
                        If effTiges(nCmb) > 0 Then NxTige = effTiges(nCmb) / nbTiges / 1000
                    ElseIf Ry < 0 Then
                        NxTige = Ry / nbTigesCis
                    End If
                    VyTige = Math.Abs(VyTige)
                    NxTige = Math.Abs(NxTige)
                    Mtige = VyTige * excTige
                    Mu = (1 - (NxTige / NpTige) ^ 2) * MplTige
                    rapVN = VyTige / VpTige + 0.2 * NxTige / NpTige
                    If rapVN <= 0.3 Then
                        txFlex = Mtige / Mu
                        Muv = 0
                    ElseIf rapVN <= 1 Then
                        Muv = 1.05 * (Mu - (VyTige / VpTige) ^ 2 * MplTige) / Math.Sqrt(1 - (VyTige / VpTige) ^ 2)
                        txFlex = Mtige / Muv
                    Else
                        txFlex = rapVN
                    End If
                    If txFlex > pied.Tige_Add80_TxMax Then
                        pied.Tige_Add80_TxMax = txFlex
                        pied.Tige_TxMaxAdd80 = True
                        pied.Tige_Add80_rapVN = rapVN
                        pied.Tige_Add80_Mu = Mu
                        pied.Tige_Add80_Muv = Muv
                        pied.Tige_Add80_nucmbmax = BOLERO1.iCmbMax(nCmb)
                        pied.Tige_Add80_nucmbmax_nupos = BOLERO1.iPosMax(nCmb)
                        pied.Tige_Add80_nucmbmax_Ry = Ry
                        pied.Tige_Add80_nucmbmax_Rx = Rx
                        pied.Tige_Add80_nucmbmax_Mz = Mz
                        pied.Tige_Add80_Vy = VyTige
                        pied.Tige_Add80_Nx = NxTige
                        pied.Tige_Add80_Mz = Mtige
                    End If
                End If
            Next
            ' The bending ratio replaces the tension-shear ratio when larger.
            If pied.Tige_TxMax < pied.Tige_Add80_TxMax Then
                pied.Tige_TxMax = pied.Tige_Add80_TxMax
                pied.Tige_TxMaxAdd80 = True
            End If
            pied.Tige_Add80_Ap = aireCis
            pied.TIG.VP = VpTige
            pied.TIG.Np = NpTige
            pied.TIG.Wpl = WplTige
            pied.TIG.MP = MplTige
            pied.TIG.exc = excTige
            pied.TIG.exc_F2 = excTxt
        End If

        '--- pression diamétrale
        If Not BL2_NoEffHoriz And (pied.PRE_e > 0) And (nbTigesCis > 0) Then
            RxMax = 0
            For nCmb = 1 To NE_CALC
                If BOLERO1.iCmbMax(nCmb).Base <> 0 Then
                    RxMax = Math2d.maxi(RxMax, Math.Abs(effCmb(2, nCmb)) / 1000)
                End If
            Next
            RxMax = RxMax / nbTigesCis
            pied.PRE_Pdia_tx = RxMax / (pied.PRE_e / 100 * pied.TIG.dia) / (3 * Materiau(nuMatAcier).fy)
        End If
        ' Rod checks done; control returns to the anchorage step and then runs to the normal end.
        GoTo LBL_Ancrage

    End Sub

End Module
