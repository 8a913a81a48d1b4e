Imports IxveLin.BL06_module_Eclissage
Imports IxveLin.METAL
Imports IxveLin.Math2d
Imports IxveLin.RTF_module

Partial Module BL06_module_Eclissage

    '
    '
#Region "FonctionsPÄblaÄCalculs"
    '
    Public Sub BL06_calcul()

        '_______________________________________________________________________
        '-----------------------------------------------------------------------
        '               Déclarations
        '-----------------------------------------------------------------------

        Dim n_DiaTrou As Single
        ' CouvJointZone1 and CouvJointZone2 start False. Each is set True on the first pass of its
        ' plate-length loop, so the loop regenerates bolts at most once with the recomputed
        ' length.
        Dim CouvJointZone1 As Boolean
        Dim CouvJointZone2 As Boolean
        Dim nbPlans As Single
        ' SommeX_NBre counts bolts. It is first used as zero for the mean Y of the positive-side
        ' flange bolts, and later reset for each half-flange.
        Dim SommeX_NBre As Short
        Dim PinceXmax As Single
        Dim ri_ame As Single
        Dim ri_eae As Single
        Dim ri_ail As Single
        Dim ri_eai As Single
        Dim SommeY As Single

        Dim AvecAiles As Boolean
        Dim b_semelle As Single
        Dim e_flex As Single
        Dim Bou1_e As Single
        Dim Tx_tmp As Single
        Dim EpAil As Single
        Dim HPla As Single
        Dim d_max As Single
        Dim Eff_N As Single
        Dim Eff_M As Single
        Dim e_flexAil As Single
        Dim nuBOU As Short
        Dim ErrMomentUnBoulon As Boolean
        Dim semelle As Short
        Dim I As Short
        Dim kPdia As Single
        Dim kPince As Single
        Dim LongEclAil As Single
        Dim Lp As Single
        Dim NbPlanCis As Short
        Dim Mz_bou As Single
        Dim NbDepass As Short
        Dim Eff_x As Single, Eff_x2 As Single
        Dim I_Att As Short
        Dim J_Bar As Short
        Dim b As Short
        Dim U As Short
        ' Holds the combination reference of each stacked extreme while looping over
        ' Eclisse.MaxNfo; the shear loops only read it.
        Dim nuCmb As CmbAuto_Module.t_NewNuCmb
        Dim PLARACG2D_Y0 As Boolean
        Dim PLCOUVID As Boolean
        Dim BoulonsListe As String
        Dim PlisseListeAil As String = ""
        Dim BoulonsListeAil As String = ""
        Dim PmincY As Single
        Dim V_frot As Single
        Dim QuotePart As Single
        Dim TolerancePourCollisionProfiles As Single
        Dim Sec_cis As Single
        Dim Eff_y As Single
        Dim kl As Single
        Dim Vadm As Single, VMaxi As Single
        Dim Vx As Single, VxMz As Single, VxNx As Single
        Dim Vy As Single, VyMz As Single, VyTy As Single
        Dim SansNom As String = ""
        Dim PinceXmax_Str As String = ""
        Dim e2 As Single
        Dim Y0 As Single, Y1 As Single
        Dim Txmax_nubou As Short, Txmax_numax As Short

        '-----------------------------------------------------------------------
        'Initialisation des différentes caractéristiques des profils 

        BL06_sections_mmTOm()

        '-------------------------------------------------------------------------
        '                           Combinaisons
        '-------------------------------------------------------------------------
        Dim Nxa As New CmbAuto_Module.t_NewNuCmb
        ' These combination holders receive, from BOLERO1.calculCMB, the combination numbers
        ' behind each extreme row, so the winning combination can be kept with its value.
        Dim VtalonMaxi_Q As New CmbAuto_Module.t_NewNuCmb
        Dim vNxa As New CmbAuto_Module.t_NewNuCmb
        Dim vtalon1 As New CmbAuto_Module.t_NewNuCmb
        Dim VtalonMaxi As New CmbAuto_Module.t_NewNuCmb
        Dim Nbtalon2 As New CmbAuto_Module.t_NewNuCmb

        'Extremismes
        Dim Max_totalAme_Mz As New BOLERO1.t_MaxNfo
        ' Each t_MaxNfo keeps one running extreme across all attachments and bars, with the
        ' combination that produced it. Its nom is set before use, and only non-zero ones are
        ' stacked.
        Dim Min_totalame_Mz As New BOLERO1.t_MaxNfo
        Dim MaxNxAile_Q As New BOLERO1.t_MaxNfo
        Dim MinNxAile_Q As New BOLERO1.t_MaxNfo
        Dim MaxiL3d As New BOLERO1.t_MaxNfo
        Dim MiniL3d As New BOLERO1.t_MaxNfo
        Dim Moment_NxPrinc As New BOLERO1.t_MaxNfo
        Dim Moment_NxPrinc_Q As New BOLERO1.t_MaxNfo

        Dim nuMaxNxAile3 As New CmbAuto_Module.t_NewNuCmb
        Dim nuMaxNxAile As New CmbAuto_Module.t_NewNuCmb
        Dim nuMinNxAile As New CmbAuto_Module.t_NewNuCmb
        Dim nuMinNxAile3 As New CmbAuto_Module.t_NewNuCmb
        Dim nuMaxMzCDG3 As New CmbAuto_Module.t_NewNuCmb
        Dim nuMaxMzCDG As New CmbAuto_Module.t_NewNuCmb
        Dim nuMinMzCDG As New CmbAuto_Module.t_NewNuCmb
        Dim nuMinMzCDG3 As New CmbAuto_Module.t_NewNuCmb

        '-------------------------------------------------------------------------
        '--                           valeurs extremums des efforts 
        Dim Max_BoulAmeMz As New BOLERO1.t_MaxNfo
        ' Extremes of the moment at the web bolt centroid, including the shear times the centroid
        ' offset.
        Dim Min_BoulAmeMz As New BOLERO1.t_MaxNfo

        '------------------------------------------------------------------------------
        Dim EffoCmbAuto(80, 3) As Double
        Dim Eff(80, 3) As Double

        '_______________________________________________________________________
        '----------------------------------------------------------------------
        '                       Initialisation des variables
        '----------------------------------------------------------------------
        Dim ReqN(50) As t6_ResBou
        Dim ReqN_nb(50) As Short

        ' Edge-distance factor applied to the hole diameter: 2 when kPVs is positive and the class
        ' is Soignée, otherwise 1.5. With a 22 mm hole this gives 0.044 m or 0.033 m.
        kPince = IIf(METAL.kPVs > 0 And Eclisse.ClasseAttHR = e_ClasseAtt.Soignée, 2, 1.5)

        Dim ame_fy As Single = COMMUN.Materiau(Eclisse.POU_numat).fy
        Dim ame_tw As Single = Eclisse.POU_sec.pro.tw
        Dim ame_tf As Single = Eclisse.POU_sec.pro.tf
        Dim eppm_fy As Single = COMMUN.Materiau(Eclisse.PLA_numat).fy
        Dim eppm_tw As Single = Eclisse.PLa_sec.pro.tw

        ' nbPlans multiplies the friction resistance at the later Vadm step: 1 for Courante, 1.1
        ' for Soignée. Any other class leaves it at 0.
        Select Case Eclisse.ClasseAttHR
            Case e_ClasseAtt.Courante
                nbPlans = 1

            Case e_ClasseAtt.Soignée
                nbPlans = 1.1
        End Select
        ' The error count and the collision flags are cleared here because the checks below only
        ' ever set the flags to True.
        Eclisse.nberr = 0

        Eclisse.POU_pb_colli = False
        Eclisse.PLa_pb_colli = False
        Eclisse.PLe_pb_colli = False
        Eclisse.PLi_pb_colli = False

        ' Working web plate length: an initial length of 0 or -2147484 falls back to 2.0. The
        ' length loop further down may replace it.
        Eclisse.PLa_long_cal = Eclisse.PLA_long_ini
        If Eclisse.PLA_long_ini = 0 Or Eclisse.PLA_long_ini = -2147484.0F Then Eclisse.PLa_long_cal = 2.0#

        ' The outer flange plate takes its own length when given, otherwise the inner plate's
        ' given positive length, otherwise 2.0.
        If Eclisse.PLe Then
            Eclisse.PLe_long_cal = Eclisse.PLe_long_ini
            If Eclisse.PLe_long_ini = 0 Or Eclisse.PLe_long_ini = -2147484.0F Then
                If Eclisse.PLi And Eclisse.PLi_long_ini > 0 Then
                    Eclisse.PLe_long_cal = Eclisse.PLi_long_ini
                Else
                    Eclisse.PLe_long_cal = 2.0#
                End If
            End If
        End If


        '------------------------------------------------------------------------------------------
        '               VERIFICATION DES CONTRAINTES DES DIFFERENTS BOULONS  
        '------------------------------------------------------------------------------------------


        '---------------------------------------------
        'Lecture du fichier boulon et assignation de la classe boulon

        LireFicBou(Eclisse.BouFic, False)

        ' LireFicBou must run first, since BouCls2nuCLS and BouDia2nuBOU search the table it
        ' loads. A non-positive index means no match, and the result field is then left unchanged.
        nuBOU = BouCls2nuCLS(Eclisse.BouCls, False)
        If 0 < nuBOU Then Eclisse.RESBOU_Cls = Clas(nuBOU)

        'Choix du boulon 
        nuBOU = BouDia2nuBOU(Eclisse.BouAme_Dia, False)

        ' When the web bolt diameter is not found, n_DiaTrou stays 0. Bou1_e and every edge
        ' distance derived from it below are then zero.
        If 0 < nuBOU Then
            Eclisse.RESBOU_BouAme = bou(nuBOU)

            'TROU OVALISE
            Dim ExcessMM As Single = Eclisse.BouAme_Jeu
            ' Hole diameter in mm: the table hole for -2147484, the bare bolt diameter for a
            ' negative clearance, otherwise diameter plus clearance × 1000 (the clearance is in
            ' metres). Example: 20 mm with 0.002 gives a 22 mm hole.
            Select Case ExcessMM
                Case -2147484.0F
                    n_DiaTrou = bou(nuBOU).DiaTrou
                Case Is < 0
                    n_DiaTrou = Eclisse.BouAme_Dia
                Case Else
                    n_DiaTrou = Eclisse.BouAme_Dia + Eclisse.BouAme_Jeu * 1000
            End Select

            Eclisse.RESBOU_BouAme.DiaTrou = n_DiaTrou

        End If


        '------------------------------------------------------------------------------------------
        'Cas d'un profilé en I avec éclisses d'ailes
        '------------------------------------------------------------------------------------------
        AvecAiles = pousec.pro.typ = e_SectionForm.I And (Eclisse.PLi Or Eclisse.PLe)
        If AvecAiles Then
            If Eclisse.PLi Then
                ri_ail = COMMUN.Materiau(Eclisse.PLi_numat).fy
                ri_eai = Eclisse.PLi_sec.pro.tw
            End If
            If Eclisse.PLe Then
                ri_ame = COMMUN.Materiau(Eclisse.PLe_numat).fy
                ri_eae = Eclisse.PLe_sec.pro.tw
            End If

            BoulonsListeAil = "Eclisses" & IIf(Eclisse.PLi, " ext", "") & " d'ailes"
            PlisseListeAil = "Eclisses" & IIf(Eclisse.PLe, " int", "") & " d'ailes"
            BoulonsListe = "Eclisses d'ame"
        Else
            BoulonsListe = "Eclisses"

        End If

        ' Position 0 is handled as a double web plate: two thicknesses in the pack, two shear
        ' planes and twice the plate bearing.
        PLARACG2D_Y0 = (Eclisse.PLa_pos = 0)

        ' HPla is the thinner of beam web and web plate. It is passed to the layout and to the
        ' maximum edge-distance calculation.
        HPla = Math2d.mini(ame_tw, eppm_tw)

        '-------------------------------------------------------------------------------------
        '               Contrainte CDG -> bords eclisse
        '----------------------------------------------------------------------------------------
        Bou1_e = n_DiaTrou / 1000
        ' Bou1_e is the hole diameter in metres, and PmincY here holds the minimum X edge
        ' distance. Example: 22 mm hole × 1.5 = 0.033 m.
        PmincY = kPince * Bou1_e
        Eclisse.BouAme_Cal.Pmin_x = PmincY

        ' Maximum bolt spacing, from the plate height less edge zones (and channel flanges for C),
        ' then clamped. Example: R plate h = 0.2, d0 = 0.022, edge 0.033 gives 0.2 − 0.066 =
        ' 0.134, inside [0.066, 0.22], so 0.134 is kept.
        d_max = 0.1
        Select Case plasec.pro.typ
            Case e_SectionForm.C
                d_max = plasec.pro.h - 2 * (plasec.pro.tf + PmincY)
            Case e_SectionForm.R
                d_max = plasec.pro.h - 2 * PmincY
        End Select

        'd max entre 3d0 et 10d0
        d_max = Math2d.mini(Math2d.maxi(d_max, 3 * Bou1_e), 10 * Bou1_e)

        '--------------------------
        'Boulons d'Ame 

        'Cette parenthèse est parcourue deux fois
        Do
            ' Generates the web bolt list and its centroid data in BouAme_Cal for half the current
            ' plate length. The second pass reuses the length computed at the end of the first
            ' pass.
            BL06_GenLstBou("AME", Eclisse.BouAme_NbGrp, Eclisse.BouAME, Eclisse.RESBOU_BouAme, _
                           Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, Eclisse.BouAme_Cal, _
                           Eclisse.PLa_long_cal / 2, Eclisse.BouAME_SymX, _
                           PLARACG2D_Y0, _
                           HPla, kPince, d_max, 1)

            ' Leaves after the first pass when the plate length was given. Leaves after the second
            ' pass because CouvJointZone1 is then True.
            If Not ((Eclisse.PLA_long_ini = 0 Or Eclisse.PLA_long_ini = -2147484.0F) And Not CouvJointZone1) Then Exit Do

            CouvJointZone1 = True

            ' The plate length is rebuilt from the X extent of the bolts plus an end allowance
            ' (dX, or the edge distance plus half the joint gap) and the edge distance at each
            ' end. Example, MilieuJoint: extent 0.2, edge 0.033, gap 0.01 gives Lp = 0.238 and 2 ×
            ' (0.238 + 0.033) = 0.542 before rounding to a 0.05 step.
            Lp = Eclisse.BouAme_Cal.Xmax - Eclisse.BouAme_Cal.Xmin
            Select Case Eclisse.BouAME(1).PosP0
                Case e6_PosBou.MilieuMoitiéEclisse
                    Exit Do
                Case e6_PosBou.MilieuJoint
                    If Eclisse.BouAME(1).dX = 0 Or Eclisse.BouAME(1).dX = -2147484.0F Then
                        Lp += PmincY + Eclisse.jeu / 2
                    Else
                        Lp += Eclisse.BouAME(1).dX
                    End If
                    Eclisse.PLa_long_cal = Math2d.arrondi_excés(2 * (Lp + PmincY), 0.05F)
                Case e6_PosBou.CoupePoutre, e6_PosBou.ExtrémitéEclisse
                    If Eclisse.BouAME(1).dX = 0 Or Eclisse.BouAME(1).dX = -2147484.0F Then
                        Lp += PmincY
                    Else
                        Lp += Eclisse.BouAME(1).dX
                    End If
                    ' For positions measured from the beam cut or the plate end, the joint gap is
                    ' added once to the full length instead of inside Lp.
                    Eclisse.PLa_long_cal = Math2d.arrondi_excés(2 * (Lp + PmincY) + Eclisse.jeu, 0.05F)
                Case Else
                    Exit Do
            End Select
        Loop

        ' Pack thickness is the beam web plus one or two plate thicknesses, depending on the plate
        ' position.
        Eclisse.BouAme_Cal.ep = ame_tw + eppm_tw * IIf(Eclisse.PLa_pos <> 0, 1, 2)

        'test de position vis à vis des bords
        'Extremite X>0
        kl = Eclisse.PLa_long_cal / 2 - PmincY
        ' Bolts must stay within ±(half plate length − edge distance) in X. The next call checks
        ' the beam side, where a bolt must be at least half the gap plus the edge distance from
        ' the joint axis.
        Call BL06_VerifPince(COMMUN.e_sens.x, -kl, kl, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", BoulonsListe, PmincY)

        Call BL06_VerifPince(COMMUN.e_sens.x, Eclisse.jeu / 2 + PmincY, 10000, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", "POUTRE", PmincY)

        'Pince maxi
        Call BL06_ValPinceXmax(Bou1_e, HPla, PLARACG2D_Y0, PinceXmax, PinceXmax_Str)
        ' PinceXmax is computed with the plate-position flag for the beam side and with False for
        ' the plate side. Both checks are skipped when NoTest_MaxEdgeX is set.
        If Not Eclisse.NoTest_MaxEdgeX Then Call BL06_VerifPinceXmax(Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, PinceXmax, Eclisse.jeu / 2, "AME", "POUTRE", "=" & PinceXmax_Str)

        Call BL06_ValPinceXmax(Bou1_e, HPla, False, PinceXmax, PinceXmax_Str)
        If Not Eclisse.NoTest_MaxEdgeX Then Call BL06_VerifPinceXmax(Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, PinceXmax, Eclisse.PLa_long_cal / 2, "AME", BoulonsListe, "=" & PinceXmax_Str)


        '---------------------------------------------------------------------------------------------------------
        'Pince Y

        PmincY = -1.5
        ' A negative PmincY means a multiple of the hole diameter, so the Y edge distance becomes
        ' 1.5 × d0 (0.033 m for a 22 mm hole).
        If PmincY < 0 Then PmincY = -PmincY * n_DiaTrou / 1000


        Eclisse.BouAme_Cal.Pmin_y = PmincY
        ' In Y the bolts must lie inside the plate height and the beam height, each less the edge
        ' distance.
        kl = plasec.pro.h / 2 - PmincY
        Call BL06_VerifPince(COMMUN.e_sens.y, -kl, kl, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", SansNom, PmincY)

        kl = pousec.pro.h / 2 - PmincY
        Call BL06_VerifPince(COMMUN.e_sens.y, -kl, kl, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", "POUTRE", PmincY)


        '-------------------------------------------------------------------------------------------
        '               VERIF COLLISION PROFILE POUTRE / ECLISSE
        '-------------------------------------------------------------------------------------------

        TolerancePourCollisionProfiles = Eclisse.ProfilesCollisionTolerance

        ' Clearance radius around a bolt: the largest of hole diameter, DiaCle and DiaRond,
        ' converted to metres and halved.
        PmincY = Math2d.maxi(n_DiaTrou, Eclisse.RESBOU_BouAme.DiaCle)
        PmincY = Math2d.maxi(PmincY, Eclisse.RESBOU_BouAme.DiaRond)
        PmincY = PmincY / 1000 / 2

        If pousec.pro.typ = e_SectionForm.I Then

            Y0 = pousec.pro.h / 2
            ' Example: h = 0.3, tf = 0.0107, r = 0.015, tolerance 0.002, clearance 0.012 give Y1 =
            ' 0.15 − 0.0107 − 0.013 − 0.012 = 0.1143.
            Y1 = pousec.pro.h / 2 - pousec.pro.tf - Math2d.maxi(Math.Abs(pousec.pro.r) - TolerancePourCollisionProfiles, 0) - PmincY
            Call BL06_VerifColli(COMMUN.e_sens.y, -Y0, -Y1, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", "POUTRE", Eclisse.POU_pb_colli)
            Call BL06_VerifColli(COMMUN.e_sens.y, Y0, Y1, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", "POUTRE", Eclisse.POU_pb_colli)


            ' The same limit without bolt clearance is compared with the plate half-height. A
            ' plate taller than the flat web marks both plate and beam as colliding.
            Y1 = pousec.pro.h / 2 - pousec.pro.tf - Math2d.maxi(Math.Abs(pousec.pro.r) - TolerancePourCollisionProfiles, 0)
            If plasec.pro.h / 2 > Y1 Then
                Eclisse.PLa_pb_colli = True
                Eclisse.POU_pb_colli = True
                BL06_AjErr(BoulonsListe, "Collision avec Poutre")

            End If


        End If


        ' For a channel-shaped plate, bolts must also clear the plate's own flanges and root
        ' radius.
        If plasec.pro.typ = e_SectionForm.C Then

            Y0 = plasec.pro.h / 2
            Y1 = plasec.pro.h / 2 - plasec.pro.tf - Math2d.maxi(Math.Abs(plasec.pro.r) - TolerancePourCollisionProfiles, 0) - PmincY
            Call BL06_VerifColli(COMMUN.e_sens.y, -Y0, -Y1, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", SansNom, Eclisse.PLa_pb_colli)
            Call BL06_VerifColli(COMMUN.e_sens.y, Y0, Y1, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, "AME", SansNom, Eclisse.PLa_pb_colli)


        End If


        '---------------------------------------------------------------------------------------------------------
        '--- Boulons Pour les Ailes
        If AvecAiles Then

            ' Flange bolts use their own diameter and clearance with the same hole rule as the
            ' web. n_DiaTrou is overwritten, so the web hole value is no longer available after
            ' this point.
            nuBOU = BouDia2nuBOU(Eclisse.BouAil_Dia, False)
            If 0 < nuBOU Then Eclisse.RESBOU_BouAil = bou(nuBOU)

            'TROU OVALISE
            Dim ExcessMM As Single = Eclisse.BouAil_Jeu
            Select Case ExcessMM
                Case -2147484.0F
                    n_DiaTrou = bou(nuBOU).DiaTrou
                Case Is < 0
                    n_DiaTrou = Eclisse.BouAil_Dia
                Case Else
                    n_DiaTrou = Eclisse.BouAil_Dia + Eclisse.BouAil_Jeu * 1000
            End Select

            Eclisse.RESBOU_BouAil.DiaTrou = n_DiaTrou

            '__________________________________________________________________________________

            PLARACG2D_Y0 = Eclisse.PLi And Eclisse.PLe
            ' HPla for flanges is the thickest of beam flange and present plates. PLARACG2D_Y0 is
            ' True only when both inner and outer plates exist.
            HPla = ame_tf
            If Eclisse.PLi And HPla < ri_eai Then HPla = ri_eai
            If Eclisse.PLe And HPla < ri_eae Then HPla = ri_eae

            ' Flange X edge distance, with the same factor as the web: kPince × flange hole
            ' diameter.
            Bou1_e = n_DiaTrou / 1000
            PmincY = kPince * Bou1_e

            'Cette parenthèse est parcourue deux fois
            Do
                ' Flange length for the layout: the given inner plate length, or else the outer
                ' plate's working length or 2.0; it is then combined with the outer length through
                ' Math2d.MiniNonNul.
                LongEclAil = 0
                If Eclisse.PLi Then LongEclAil = IIf(Eclisse.PLi_long_ini = 0 Or Eclisse.PLi_long_ini = -2147484.0F, IIf(Eclisse.PLe, Eclisse.PLe_long_cal, 2.0#), Eclisse.PLi_long_ini)
                If Eclisse.PLe Then LongEclAil = Math2d.MiniNonNul(LongEclAil, Eclisse.PLe_long_cal, 0, 0)

                '---------------------------------
                'écartement des boulons 
                b_semelle = Math2d.mini(pousec.pro.b, PLeSec.pro.h)
                ' Flange spacing limit starts from the smaller of beam flange width and outer
                ' plate height, less 3 d0. Example: width 0.15, d0 = 0.022 gives 0.084, inside
                ' [0.066, 0.22].
                d_max = b_semelle - 3 * Bou1_e
                d_max = Math2d.mini(Math2d.maxi(d_max, 3 * Bou1_e), 10 * Bou1_e)

                ' At least one bolt group is requested for the flanges.
                If Eclisse.BouAil_NbGrp = 0 Then Eclisse.BouAil_NbGrp = 1

                '-----------------------------------------------------------
                BL06_GenLstBou("AILES", Eclisse.BouAil_NbGrp, Eclisse.BouAIL, Eclisse.RESBOU_BouAil, _
                                Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, Eclisse.BouAil_cal, _
                                LongEclAil / 2, Eclisse.BouAIL_SymX, _
                                PLARACG2D_Y0, _
                                HPla, kPince, d_max, 2)

                ' A second pass happens only with an outer plate whose length was not given. Its
                ' working length PLe_long_cal is rebuilt the same way as the web plate's.
                If Not (Eclisse.PLe And (Eclisse.PLe_long_ini = 0 Or Eclisse.PLe_long_ini = -2147484.0F) And Not CouvJointZone2) Then Exit Do

                CouvJointZone2 = True

                Lp = Eclisse.BouAil_cal.Xmax - Eclisse.BouAil_cal.Xmin
                Select Case Eclisse.BouAIL(1).PosP0
                    Case e6_PosBou.MilieuMoitiéEclisse
                        Exit Do
                    Case e6_PosBou.MilieuJoint
                        If Eclisse.BouAIL(1).dX = 0 Or Eclisse.BouAIL(1).dX = -2147484.0F Then
                            Lp += PmincY + Eclisse.jeu / 2
                        Else
                            Lp += Eclisse.BouAIL(1).dX
                        End If
                        Eclisse.PLe_long_cal = Math2d.arrondi_excés(2 * (Lp + PmincY), 0.05F)
                    Case e6_PosBou.CoupePoutre, e6_PosBou.ExtrémitéEclisse
                        If Eclisse.BouAIL(1).dX = 0 Or Eclisse.BouAIL(1).dX = -2147484.0F Then
                            Lp += PmincY
                        Else
                            Lp += Eclisse.BouAIL(1).dX
                        End If
                        Eclisse.PLe_long_cal = Math2d.arrondi_excés(2 * (Lp + PmincY) + Eclisse.jeu, 0.05F)
                    Case Else
                        Exit Do
                End Select
            Loop

            ' The flange bolt layout must be symmetric about the beam axis; a centroid Y beyond
            ' 0.0001 is reported.
            If Math.Abs(Eclisse.BouAil_cal.cdg_y) > 0.0001 Then
                Call BL06_AjErr("AILES", "Le cdg des boulons n'est pas nul")
            End If

            'Epaisseur du paquet
            EpAil = ame_tf
            ' Flange pack thickness is the beam flange plus each present plate.
            If Eclisse.PLi Then EpAil += ri_eai
            If Eclisse.PLe Then EpAil += ri_eae
            Eclisse.BouAil_cal.ep = EpAil

            ' Stored X edge distance; the first check below is the beam-side limit from the joint
            ' axis.
            Eclisse.BouAil_cal.Pmin_x = PmincY

            'Extremite X>0
            Call BL06_VerifPince(COMMUN.e_sens.x, Eclisse.jeu / 2 + PmincY, 10000, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", "POUTRE", PmincY)

            'Pince maxi
            Call BL06_ValPinceXmax(Bou1_e, HPla, PLARACG2D_Y0, PinceXmax, PinceXmax_Str)
            ' Beam-side maximum X edge distance for the flange bolts, skipped when NoTest_MaxEdgeX
            ' is set.
            If Not Eclisse.NoTest_MaxEdgeX Then Call BL06_VerifPinceXmax(Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, PinceXmax, Eclisse.jeu / 2, "AILES", "POUTRE", "=" & PinceXmax_Str)

            '-------------------------------------------------------------------
            'Extremite X<0
            If Eclisse.PLe Then

                ' Outer plate ends: bolts must stay within ±(half outer length − edge distance).
                kl = Eclisse.PLe_long_cal / 2 - PmincY
                Call BL06_VerifPince(COMMUN.e_sens.x, -kl, kl, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", BoulonsListeAil, PmincY)


                Call BL06_ValPinceXmax(Bou1_e, HPla, False, PinceXmax, PinceXmax_Str)
                If Not Eclisse.NoTest_MaxEdgeX Then Call BL06_VerifPinceXmax(Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, PinceXmax, Eclisse.PLe_long_cal / 2, "AILES", BoulonsListeAil, "=" & PinceXmax_Str)


            End If

            '====================================================================
            If Eclisse.PLi Then
                ' Inner plate working length: the given value, else the outer working length, else
                ' 2.
                Eclisse.PLi_long_cal = Eclisse.PLi_long_ini
                If Eclisse.PLi_long_ini = 0 Or Eclisse.PLi_long_ini = -2147484.0F Then
                    If Eclisse.PLe Then
                        Eclisse.PLi_long_cal = Eclisse.PLe_long_cal
                    Else
                        Eclisse.PLi_long_cal = 2
                    End If
                End If
            End If
            '====================================================================
            PLCOUVID = Eclisse.PLi And Eclisse.PLe And Eclisse.PLe_long_cal = Eclisse.PLi_long_cal

            ' When both plates exist with equal lengths, PLCOUVID skips the inner plate X checks,
            ' which would repeat the outer ones.
            If Eclisse.PLi Then
                '-------------------------------------------------------------------
                'pince X
                kl = Eclisse.PLi_long_cal / 2 - PmincY
                ' At this point PmincY still holds the X edge distance kPince × d0, and it is also
                ' used for the beam flange width check below.
                If Not PLCOUVID Then Call BL06_VerifPince(COMMUN.e_sens.x, -kl, kl, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", PlisseListeAil, PmincY)

                kl = Eclisse.POU_sec.pro.b / 2

                Call BL06_VerifPince(COMMUN.e_sens.y, -kl, kl, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", "POUTRE", PmincY)


                'Mise a jour des coordonnees X des plisses
                For nuBOU = 1 To Eclisse.BouAil_Nb
                    ' PLI_x is the mean Y of the bolts on the positive side, used as the centre
                    ' line of each inner plate. Example: bolts at 0.04 and 0.05 give 0.045; with
                    ' none on that side it is 0.
                    If Eclisse.BouAil_Lst(nuBOU).Y > 0 Then
                        SommeY += Eclisse.BouAil_Lst(nuBOU).Y
                        SommeX_NBre = SommeX_NBre + 1
                    End If
                Next nuBOU

                If SommeX_NBre > 0 Then
                    Eclisse.PLI_x = SommeY / SommeX_NBre
                Else
                    Eclisse.PLI_x = 0
                End If

                'Collision

                Y1 = pousec.pro.tw / 2 + pousec.pro.r
                ' Web-root limit tw/2 + r; the tolerance is subtracted only when it lies between 0
                ' and r. Example: tw = 0.0071, r = 0.015, tolerance 0.002 give 0.01655.
                If 0 < TolerancePourCollisionProfiles And TolerancePourCollisionProfiles <= pousec.pro.r Then
                    Y1 = Y1 - TolerancePourCollisionProfiles
                End If
                ' The inner plate's edge nearest the web, PLI_x − h/2, must not fall inside the
                ' root limit. Example: 0.045 − 0.025 = 0.02 passes against 0.01655.
                If Eclisse.PLI_x - PLiSec.pro.h / 2 < Y1 Then
                    Eclisse.PLi_pb_colli = True
                    Eclisse.POU_pb_colli = True
                    BL06_AjErr(PlisseListeAil, "Collision avec Poutre")

                End If

                '---------------------------------------------------------------------------------------------
                'Pince X maxi
                If Not PLCOUVID And Not Eclisse.NoTest_MaxEdgeX Then
                    Call BL06_ValPinceXmax(Bou1_e, HPla, False, PinceXmax, PinceXmax_Str)
                    Call BL06_VerifPinceXmax(Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, PinceXmax, Eclisse.PLi_long_cal / 2, "AILES", PlisseListeAil, "=" & PinceXmax_Str)
                End If
            End If

            '------------------------------------------------------------------------------------------------------------
            'Pince ailes
            '-------------------------
            PmincY = -1.5
            ' Flange Y edge distance becomes 1.5 × d0, as for the web.
            If PmincY < 0 Then PmincY = -PmincY * n_DiaTrou / 1000
            Eclisse.BouAil_cal.Pmin_y = PmincY

            ' Outer plate: bolts must stay within ±(plate height/2 − edge distance).
            If Eclisse.PLe Then
                kl = PLeSec.pro.h / 2 - PmincY
                Call BL06_VerifPince(COMMUN.e_sens.y, -kl, kl, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", BoulonsListeAil, PmincY)
            End If

            If Eclisse.PLi Then

                ' Inner plates are checked per half-flange around ±PLI_x. A half-height below the
                ' edge distance leaves no valid band, so every flange bolt is flagged.
                kl = Eclisse.PLi_sec.pro.h / 2
                If kl < PmincY Then
                    For I = 1 To Eclisse.BouAil_Nb
                        Eclisse.BouAil_Lst(I).pb_pince = True
                    Next I
                Else
                    'verification par demi-semelle
                    For semelle = -1 To 1 Step 2
                        ' For each side (−1, then +1), the bolts on that side are gathered into
                        ' ReqN. The band from PLI_x − kl + edge to PLI_x + kl − edge is checked,
                        ' and flags are copied back through ReqN_nb. Example: PLI_x = 0.045, kl =
                        ' 0.05, edge 0.033 gives 0.028 to 0.062.
                        SommeX_NBre = 0
                        For I = 1 To Eclisse.BouAil_Nb

                            ' Flags of earlier entries are cleared before the list is refilled, so
                            ' the previous side's flags are not copied back.
                            ReqN(I).pb_pince = False
                            If Eclisse.BouAil_Lst(I).Y * semelle > 0 Then

                                SommeX_NBre = SommeX_NBre + 1
                                ReqN(SommeX_NBre).Y = Eclisse.BouAil_Lst(I).Y
                                ReqN_nb(SommeX_NBre) = I
                            End If
                        Next I

                        Call BL06_VerifPince(COMMUN.e_sens.y, (Eclisse.PLI_x - kl + PmincY) * semelle, (Eclisse.PLI_x + kl - PmincY) * semelle, SommeX_NBre, ReqN, "AILES", SansNom, PmincY)
                        For I = 1 To SommeX_NBre
                            If ReqN(I).pb_pince Then
                                Eclisse.BouAil_Lst(ReqN_nb(I)).pb_pince = True
                            End If
                        Next I
                    Next semelle
                End If
            End If

            ' Every flange bolt must stay within the beam flange width less the edge distance.
            kl = pousec.pro.b / 2 - PmincY
            Call BL06_VerifPince(COMMUN.e_sens.y, -kl, kl, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", "POUTRE", PmincY)


            '------------------------------------------------------------------------------------------------------------
            'Verif collision des boulons d'ailes avec la poutre

            TolerancePourCollisionProfiles = Eclisse.ProfilesCollisionTolerance
            ' Flange bolts collide with the web and its root when within ±Y0, where Y0 = tw/2 +
            ' max(|r| − tolerance, 0) + clearance radius. The call passes −Y0 and −Y1 = Y0 as the
            ' band.
            PmincY = Math2d.maxi(n_DiaTrou, Eclisse.RESBOU_BouAil.DiaCle)
            PmincY = Math2d.maxi(PmincY, Eclisse.RESBOU_BouAil.DiaRond)
            PmincY = PmincY / 1000 / 2
            Y0 = pousec.pro.tw / 2 + Math2d.maxi(Math.Abs(pousec.pro.r) - TolerancePourCollisionProfiles, 0) + PmincY
            Y1 = -Y0

            Call BL06_VerifColli(COMMUN.e_sens.y, -Y0, -Y1, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, "AILES", "POUTRE", Eclisse.POU_pb_colli)

        Else
            ' Without flange plates the flange bolt count is zeroed, so the flange shear block
            ' further down is skipped.
            Eclisse.BouAil_Nb = 0
            Eclisse.BouAil_cal.NbBou_OutLimit = False
            Eclisse.BouAil_cal.ep = 0

        End If

        '--------------------------------------------------------------------------------------------------------------------------------
        '   Efforts extremes par combinaison
        '--------------------------------------------------------------------------------------------------------------------------------

        Max_totalAme_Mz.nom = "MaxFx"
        ' These names label the stacked extremes.
        Min_totalame_Mz.nom = "MinFx"

        MaxNxAile_Q.nom = "MaxFy"
        MinNxAile_Q.nom = "MinFy"

        MaxiL3d.nom = "MaxMz"
        MiniL3d.nom = "MinMz"

        Dim MaxNoeudPrinc As New CmbAuto_Module.t_NewNuCmb
        Dim lMaxNoeudAme_Q As New CmbAuto_Module.t_NewNuCmb
        Dim lMinNoeudAme_Q As New CmbAuto_Module.t_NewNuCmb

        ' The list of stacked extremes is rebuilt from empty. A zero bar count per attachment is
        ' replaced by 2.
        Eclisse.MaxNb = 0
        If BOLERO1.ATT_nbbar = 0 Then BOLERO1.ATT_nbbar = 2

        'Calcul des efforts de chaque combinaison
        For I_Att = 1 To BOLERO1.nbAtt
            ' For every attachment and bar, components 1 and 3 of each load case are combined.
            ' Rows 1 and 2 of column 1 and rows 5 and 4 of column 3 feed the running minima and
            ' maxima together with their combination numbers.
            For J_Bar = 1 To BOLERO1.ATT_nbbar

                For b = 1 To CMN_CM.nbcas
                    For U = 1 To 3 Step 2
                        Eff(b, U) = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, U)
                    Next U
                Next b


                BOLERO1.calculCMB(Eff, EffoCmbAuto, vNxa, vtalon1, MaxNoeudPrinc, Nxa, Nbtalon2)
                BOLERO1.Max_MinGRP(Min_totalame_Mz, EffoCmbAuto(1, 1), vtalon1, I_Att, J_Bar)
                BOLERO1.Max_MaxGRP(Max_totalAme_Mz, EffoCmbAuto(2, 1), vNxa, I_Att, J_Bar)

                BOLERO1.Max_MinGRP(MiniL3d, EffoCmbAuto(5, 3), Nbtalon2, I_Att, J_Bar)
                BOLERO1.Max_MaxGRP(MaxiL3d, EffoCmbAuto(4, 3), Nxa, I_Att, J_Bar)


                '-----------------------------------------
                For b = 1 To CMN_CM.nbcas
                    ' Component 2 is placed in column 1, so rows 1 and 2 after combination give
                    ' its minimum and maximum.
                    Eff(b, 1) = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, 2)
                Next b

                BOLERO1.calculCMB(Eff, EffoCmbAuto, VtalonMaxi, VtalonMaxi_Q, MaxNoeudPrinc, lMaxNoeudAme_Q, lMinNoeudAme_Q)
                BOLERO1.Max_MinGRP(MinNxAile_Q, EffoCmbAuto(1, 1), VtalonMaxi_Q, I_Att, J_Bar)
                BOLERO1.Max_MaxGRP(MaxNxAile_Q, EffoCmbAuto(2, 1), VtalonMaxi, I_Att, J_Bar)
            Next J_Bar
        Next I_Att

        ' Only non-zero extremes are appended to Eclisse.MaxNfo, with MaxNb counting them.
        If Min_totalame_Mz.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, Min_totalame_Mz)
        If Max_totalAme_Mz.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, Max_totalAme_Mz)
        If MinNxAile_Q.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, MinNxAile_Q)
        If MaxNxAile_Q.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, MaxNxAile_Q)
        If MiniL3d.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, MiniL3d)
        If MaxiL3d.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, MaxiL3d)


        '----------------------------------------------------------------------------------------------------------------
        'Efforts dans les ailes
        '----------------------------------------------------------------------------------------------------------------
        If Eclisse.PLi Or Eclisse.PLe Then
            'quote part de N reprise par une aile

            Eclisse.QuotePartNx_1Aile = pousec.pro.b * pousec.pro.tf / pousec.car.a
            ' Share of the axial force taken by one flange is b·tf/A, and the web gets the rest.
            ' Example: b = 0.15, tf = 0.0107, A = 0.00538 give 0.298 per flange and 0.403 for the
            ' web.
            Eclisse.QuotePartNx_Ame = 1 - 2 * Eclisse.QuotePartNx_1Aile

            ' Lever arm between flange centre lines, used to turn the moment into opposite flange
            ' forces.
            e_flex = pousec.pro.h - pousec.pro.tf

            Moment_NxPrinc.nom = "MaxNxAile"
            Moment_NxPrinc_Q.nom = "MinNxAile"

            QuotePart = Eclisse.QuotePartNx_1Aile

            For I_Att = 1 To BOLERO1.nbAtt
                For J_Bar = 1 To BOLERO1.ATT_nbbar
                    For b = 1 To 80
                        ' Flange force = N × share ± M / lever arm, in columns 1 and 3 for the two
                        ' flanges. Example: N = 100, M = 30, lever 0.289 give 29.8 ± 103.8, that
                        ' is 133.6 and −74.0.
                        Eff_x = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, 1) * QuotePart
                        Eff_x2 = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, 3) / e_flex
                        Eff(b, 1) = Eff_x + Eff_x2
                        Eff(b, 3) = Eff_x - Eff_x2
                    Next b

                    BOLERO1.calculCMB(Eff, EffoCmbAuto, nuMaxNxAile, nuMinNxAile, MaxNoeudPrinc, nuMaxNxAile3, nuMinNxAile3)
                    ' The smaller minimum of the two flange columns is kept together with the
                    ' combination number from the column that produced it; the maximum is chosen
                    ' the same way below.
                    Tx_tmp = EffoCmbAuto(1, 1)
                    If EffoCmbAuto(5, 3) < Tx_tmp Then
                        nuMinNxAile = nuMinNxAile3
                        Tx_tmp = EffoCmbAuto(5, 3)
                    End If

                    BOLERO1.Max_MinGRP(Moment_NxPrinc_Q, Tx_tmp, nuMinNxAile, I_Att, J_Bar)

                    Tx_tmp = EffoCmbAuto(2, 1)
                    If EffoCmbAuto(4, 3) > Tx_tmp Then
                        nuMaxNxAile = nuMaxNxAile3
                        Tx_tmp = EffoCmbAuto(4, 3)
                    End If

                    BOLERO1.Max_MaxGRP(Moment_NxPrinc, Tx_tmp, nuMaxNxAile, I_Att, J_Bar)
                Next J_Bar
            Next I_Att

            ' Flange force extremes join the same stacked list used for all bolt checks.
            If Moment_NxPrinc_Q.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, Moment_NxPrinc_Q)
            If Moment_NxPrinc.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, Moment_NxPrinc)

            ' With flange plates the web bolts take no moment share; without them they take all of
            ' N and Mz.
            Eclisse.QuotePartMz_Ame = 0
        Else
            Eclisse.QuotePartNx_Ame = 1
            Eclisse.QuotePartMz_Ame = 1
        End If

        '-----Boulons d'ame
        Max_BoulAmeMz.nom = "MaxMzCDG"
        Min_BoulAmeMz.nom = "MinMzCDG"

        ' e2 is the X offset of the web bolt centroid, so the shear adds ±V × e2 to the moment at
        ' the bolts.
        e2 = Eclisse.BouAme_Cal.cdg_x

        QuotePart = Eclisse.QuotePartMz_Ame

        For I_Att = 1 To BOLERO1.nbAtt
            For J_Bar = 1 To BOLERO1.ATT_nbbar
                For b = 1 To 80
                    Eff_y = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, 2) * e2

                    ' Column 1 and column 3 carry the two signs of the eccentric shear moment, so
                    ' both feed the extreme search.
                    Eff(b, 1) = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, 3) * QuotePart + Eff_y
                    Eff(b, 3) = BOLERO1.ATT_info(I_Att).eff(J_Bar, b, 3) * QuotePart - Eff_y
                Next b

                BOLERO1.calculCMB(Eff, EffoCmbAuto, nuMaxMzCDG, nuMinMzCDG, MaxNoeudPrinc, nuMaxMzCDG3, nuMinMzCDG3)
                Tx_tmp = EffoCmbAuto(1, 1)
                If EffoCmbAuto(5, 3) < Tx_tmp Then
                    nuMinMzCDG = nuMinMzCDG3
                    Tx_tmp = EffoCmbAuto(5, 3)
                End If

                BOLERO1.Max_MinGRP(Min_BoulAmeMz, Tx_tmp, nuMinMzCDG, I_Att, J_Bar)

                Tx_tmp = EffoCmbAuto(2, 1)
                If EffoCmbAuto(4, 3) > Tx_tmp Then
                    nuMaxMzCDG = nuMaxMzCDG3
                    Tx_tmp = EffoCmbAuto(4, 3)
                End If

                BOLERO1.Max_MaxGRP(Max_BoulAmeMz, Tx_tmp, nuMaxMzCDG, I_Att, J_Bar)

            Next J_Bar
        Next I_Att

        ' Web bolt moment extremes are appended last.
        If Min_BoulAmeMz.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, Min_BoulAmeMz)
        If Max_BoulAmeMz.v <> 0 Then Call BOLERO1.Max_Empile_nuCmb(Eclisse.MaxNb, Eclisse.MaxNfo, Max_BoulAmeMz)


        ' Fills Eclisse.MaxEff, with one row per stacked extreme. Columns 1, 2 and 3 are read
        ' below as axial force, shear and moment.
        Call BOLERO1.Max_CalculEff(Eclisse.MaxNb, Eclisse.MaxNfo, Eclisse.MaxEff, 3)

        '------------------------------------------------------------------------------
        'Resistances : cisaillement et pression diametrale
        '------------------------------------------------------------------------------
        If METAL.kPVs > 0 Then
            ' Bearing factor: 4 when kPVs is positive, otherwise 2 when DeformationGenante is set,
            ' else 3.
            kPdia = 4
        Else
            kPdia = IIf(Eclisse.DeformationGenante, 2, 3)
        End If

        ' Two shear planes for the double web plate at position 0, one otherwise.
        NbPlanCis = IIf(Eclisse.PLa_pos = 0, 2, 1)
        ' When kPVs is positive, the friction resistance kPVs × area × sig / 1000 is multiplied by
        ' the planes, the friction coefficient and nbPlans. A coefficient of zero or below is
        ' replaced by 0.3 and written back to Eclisse.
        If METAL.kPVs > 0 Then
            Sec_cis = Eclisse.RESBOU_BouAme.surf
            V_frot = METAL.kPVs * Sec_cis * Eclisse.RESBOU_Cls.sig / 1000
            If Eclisse.coef_frot <= 0 Then Eclisse.coef_frot = 0.3
            Vadm = V_frot * NbPlanCis * Eclisse.coef_frot * nbPlans
        Else
            ' Otherwise the shear section is the full shank area when Filetage_NoCis is set, else
            ' surf. Example: 245 × 600 / 1.54 / 1000 = 95.45 per plane, 190.9 for two planes.
            Sec_cis = IIf(Eclisse.Filetage_NoCis, 3.14159265358979 * Eclisse.RESBOU_BouAme.diabou ^ 2 / 4, Eclisse.RESBOU_BouAme.surf)
            Vadm = Sec_cis * Eclisse.RESBOU_Cls.sig / 1.54 * NbPlanCis / 1000
        End If

        ' Per-bolt maxima are reset, because only larger resultants overwrite them below.
        For I = 1 To Eclisse.BouAme_Nb
            Eclisse.BouAme_Lst(I).VMax = 0
            Eclisse.BouAme_Lst(I).Vmax_numax = 0
        Next I

        ErrMomentUnBoulon = False
        For nuBOU = 1 To Eclisse.MaxNb
            ' For each stacked extreme, the web takes its axial share, the full shear and its
            ' moment share. ±V × centroid offset is added, and the larger magnitude is kept as the
            ' moment on the group.
            nuCmb = Eclisse.MaxNfo(nuBOU).nucmb
            Eff_N = Eclisse.MaxEff(nuBOU, 1) * Eclisse.QuotePartNx_Ame
            Eff_y = Eclisse.MaxEff(nuBOU, 2)
            Mz_bou = Eclisse.MaxEff(nuBOU, 3) * Eclisse.QuotePartMz_Ame
            kl = Eff_y * Eclisse.BouAme_Cal.cdg_x
            Mz_bou = Math2d.MaxiAbs(Mz_bou + kl, Mz_bou - kl)
            ' A non-zero moment on a single bolt is reported once per run.
            If Mz_bou <> 0 And Eclisse.BouAme_Nb = 1 And Not ErrMomentUnBoulon Then
                BL06_AjErr(BoulonsListe, CStr(-175))
                ErrMomentUnBoulon = True
            End If

            ' Axial and shear forces are split equally between the bolts. With no bolts the error
            ' is logged and the bolt loop does nothing.
            If Eclisse.BouAme_Nb > 0 Then
                VyTy = Eff_y / Eclisse.BouAme_Nb
                VxNx = Eff_N / Eclisse.BouAme_Nb
            Else
                VyTy = Eff_y
                VxNx = Eff_N
                BL06_AjErr("AME", "aucun boulon")
            End If

            ' Each bolt adds its moment share through the Tx_kMz and Ty_kMz coefficients stored in
            ' its entry, and the resultant is the vector sum. Example: 4 bolts, N = 40, V = 20, M
            ' = 0 give 10 and 5, resultant 11.18.
            For I = 1 To Eclisse.BouAme_Nb
                VxMz = Mz_bou * Eclisse.BouAme_Lst(I).Tx_kMz
                Vx = VxNx + VxMz
                VyMz = Mz_bou * Eclisse.BouAme_Lst(I).Ty_kMz
                Vy = VyTy + VyMz
                kl = Math.Sqrt(Vx * Vx + Vy * Vy)
                If kl > Eclisse.BouAme_Lst(I).VMax Then
                    Eclisse.BouAme_Lst(I).VMax = kl
                    ' Keeps the components of the governing extreme for reporting; the extreme
                    ' index is stored as a Byte.
                    Eclisse.BouAme_Lst(I).Vmax_numax = CByte(nuBOU)
                    Eclisse.BouAme_Lst(I).VxNx = VxNx
                    Eclisse.BouAme_Lst(I).VxMz = VxMz
                    Eclisse.BouAme_Lst(I).VyTy = VyTy
                    Eclisse.BouAme_Lst(I).VyMz = VyMz
                End If
            Next I
        Next nuBOU

        ' The ratios rounded to two decimals count the overloaded bolts. The bolt with the
        ' strictly largest VMax, the first one on ties, gives VMaxi and its extreme index.
        NbDepass = 0
        VMaxi = 0
        Txmax_nubou = 0
        Txmax_numax = 0
        For I = 1 To Eclisse.BouAme_Nb
            Eclisse.BouAme_Lst(I).tx = Math.Round(Eclisse.BouAme_Lst(I).VMax / Vadm, 2)
            If Eclisse.BouAme_Lst(I).tx > 1 Then NbDepass = NbDepass + 1
            If VMaxi < Eclisse.BouAme_Lst(I).VMax Then
                VMaxi = Eclisse.BouAme_Lst(I).VMax
                Txmax_nubou = I
                Txmax_numax = Eclisse.BouAme_Lst(I).Vmax_numax
            End If
        Next I

        If NbDepass > 0 Then
            BL06_AjErr("Boulons ame", NbDepass & " Boulons dépassent le cisaillement admissible =" & RTF_module.Format_EFP(Vadm, False, RTF_module.e_ZeroMode.formated))
        End If

        ' Beam web bearing resistance = fy × tw × kPdia × bolt diameter in metres. Example: 235 ×
        ' 0.0071 × 3 × 0.02 = 0.1001.
        Eclisse.POUame_VPdia_adm = ame_fy * ame_tw * kPdia * (Eclisse.BouAme_Dia / 1000)
        Eclisse.POUame_tx = VMaxi / Eclisse.POUame_VPdia_adm
        If Eclisse.POUame_tx > 1 Then
            BL06_AjErr("Poutre", "Pression diamétrale boulons d'ame trop forte : Vmax=" & RTF_module.FormatEFP(VMaxi, RTF_module.e_ZeroMode.formated) & " > " & RTF_module.Format_EFP(Eclisse.POUame_VPdia_adm, False, RTF_module.e_ZeroMode.formated))
        End If

        ' Plate bearing is doubled for the double plate. A zero resistance with non-zero load sets
        ' the ratio to 2, so the error below is raised.
        Eclisse.PLA_VPdia_adm = eppm_fy * eppm_tw * kPdia * (Eclisse.BouAme_Dia / 1000) * IIf(Eclisse.PLa_pos = 0, 2, 1)
        If Eclisse.PLA_VPdia_adm > 0 Then
            Eclisse.PLA_tx = VMaxi / Eclisse.PLA_VPdia_adm
        ElseIf VMaxi <> 0 Then
            Eclisse.PLA_tx = 2
        End If
        If Eclisse.PLA_tx > 1 Then
            BL06_AjErr(BoulonsListe, "Pression diamétrale boulons trop forte : Vmax=" & RTF_module.FormatEFP(VMaxi, RTF_module.e_ZeroMode.formated) & " > " & RTF_module.Format_EFP(Eclisse.PLA_VPdia_adm, False, RTF_module.e_ZeroMode.formated))
        End If

        ' Web bolt summary; the shear section is converted from mm² to m² by the factor 1e-6.
        Eclisse.BouAme_Cal.Nplan_cis = CByte(NbPlanCis)
        Eclisse.BouAme_Cal.Vadm = Vadm
        Eclisse.BouAme_Cal.VMax = VMaxi
        Eclisse.BouAme_Cal.Txmax_nubou = CByte(Txmax_nubou)
        Eclisse.BouAme_Cal.Txmax_numax = Txmax_numax
        Eclisse.BouAme_Cal.txMAX = VMaxi / Vadm
        Eclisse.BouAme_Cal.Sec_cis = Sec_cis * 0.000001

        ' Gross and net section checks of the web plate use the plate length and bolt data
        ' computed above.
        BL06_Calcul_PLA_SectionBrute()
        BL06_Calcul_PLA_SectionNette()

        ' The minimum end-distance checks run only without friction or for class Courante. The
        ' beam side uses the half gap and direction 1, the plate side the half plate length and
        ' direction −1, with doubled thickness for the double plate.
        If METAL.kPVs = 0 Or Eclisse.ClasseAttHR = e_ClasseAtt.Courante Then
            BL06_VerifPinceXmin_Q1(ame_tw, ame_fy, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, Eclisse.jeu / 2, "BOULONS_AME", "POUTRE", 1, 1)
            BL06_VerifPinceXmin_Q1(eppm_tw * IIf(Eclisse.PLa_pos = 0, 2, 1), eppm_fy, Eclisse.BouAme_Nb, Eclisse.BouAme_Lst, Eclisse.PLa_long_cal / 2, "BOULONS_AME", BoulonsListe, -1, 1)
        End If

        '------------------------------------------------------------------------------
        'Boulons d'ailes
        '------------------------------------------------------------------------------
        Eclisse.BouAil_cal.Nplan_cis = 0
        ' Flange results are zeroed first, so they stay at zero and do not raise the overall ratio
        ' when there are no flange bolts.
        Eclisse.BouAil_cal.Vadm = 0
        Eclisse.BouAil_cal.VMax = 0
        Eclisse.BouAil_cal.txMAX = 0
        Eclisse.BouAil_cal.Sec_cis = 0
        Eclisse.POUail_VPdia_adm = 0
        Eclisse.POUail_tx = 0
        Eclisse.PLE_VPdia_adm = 0
        Eclisse.PLE_tx = 0
        Eclisse.PLI_VPdia_adm = 0
        Eclisse.PLI_tx = 0

        ' Per-bolt maxima of the flange bolts are cleared for the same reason as for the web.
        For I = 1 To Eclisse.BouAil_Nb
            Eclisse.BouAil_Lst(I).VMax = 0
            Eclisse.BouAil_Lst(I).Vmax_numax = 0
        Next I

        ' The flange block runs only with flange bolts, which also guarantees a non-zero divisor
        ' for the equal split below.
        If Eclisse.BouAil_Nb > 0 Then
            ' Flange lever arm h − tf, the same as used for the flange force extremes.
            e_flexAil = Eclisse.POU_sec.pro.h - Eclisse.POU_sec.pro.tf
            ' Two shear planes when both inner and outer flange plates exist.
            NbPlanCis = IIf(Eclisse.PLe And Eclisse.PLi, 2, 1)
            ' The friction coefficient was already defaulted in the web branch under the same kPVs
            ' condition.
            If METAL.kPVs > 0 Then
                Sec_cis = Eclisse.RESBOU_BouAil.surf
                V_frot = METAL.kPVs * Sec_cis * Eclisse.RESBOU_Cls.sig / 1000
                Vadm = V_frot * NbPlanCis * Eclisse.coef_frot * nbPlans
            Else
                Sec_cis = IIf(Eclisse.Filetage_NoCis, 3.14159265358979 * Eclisse.RESBOU_BouAil.diabou ^ 2 / 4, Eclisse.RESBOU_BouAil.surf)
                Vadm = Sec_cis * Eclisse.RESBOU_Cls.sig / 1.54 / 1000 * NbPlanCis
            End If

            VMaxi = 0
            ' Flange bolt force per extreme is the larger magnitude of N × flange share ± M /
            ' lever arm. There is no transverse shear, and the moment N × cdg_y vanishes for a
            ' centred layout.
            For nuBOU = 1 To Eclisse.MaxNb
                nuCmb = Eclisse.MaxNfo(nuBOU).nucmb
                Eff_M = Eclisse.MaxEff(nuBOU, 3) / e_flexAil
                Eff_N = Eclisse.MaxEff(nuBOU, 1) * Eclisse.QuotePartNx_1Aile
                Eff_N = Math2d.MaxiAbs(Eff_N + Eff_M, Eff_N - Eff_M)
                Eff_y = 0
                Mz_bou = Eff_N * Eclisse.BouAil_cal.cdg_y
                VyTy = Eff_y / Eclisse.BouAil_Nb
                VxNx = Eff_N / Eclisse.BouAil_Nb
                For I = 1 To Eclisse.BouAil_Nb
                    VxMz = Mz_bou * Eclisse.BouAil_Lst(I).Tx_kMz
                    Vx = VxNx + VxMz
                    VyMz = Mz_bou * Eclisse.BouAil_Lst(I).Ty_kMz
                    Vy = VyTy + VyMz
                    kl = Math.Sqrt(Vx * Vx + Vy * Vy)
                    If kl > Eclisse.BouAil_Lst(I).VMax Then
                        Eclisse.BouAil_Lst(I).VMax = kl
                        Eclisse.BouAil_Lst(I).Vmax_numax = CByte(nuBOU)
                        Eclisse.BouAil_Lst(I).VxNx = VxNx
                        Eclisse.BouAil_Lst(I).VxMz = VxMz
                        Eclisse.BouAil_Lst(I).VyTy = VyTy
                        Eclisse.BouAil_Lst(I).VyMz = VyMz
                    End If
                Next I
            Next nuBOU

            ' Same ratio and governing-bolt search as for the web, but over the flange bolts.
            VMaxi = 0
            NbDepass = 0
            For I = 1 To Eclisse.BouAil_Nb
                Eclisse.BouAil_Lst(I).tx = Math.Round(Eclisse.BouAil_Lst(I).VMax / Vadm, 2)
                If Eclisse.BouAil_Lst(I).tx > 1 Then NbDepass = NbDepass + 1
                If VMaxi < Eclisse.BouAil_Lst(I).VMax Then
                    VMaxi = Eclisse.BouAil_Lst(I).VMax
                    Txmax_nubou = I
                    Txmax_numax = Eclisse.BouAil_Lst(I).Vmax_numax
                End If
            Next I

            If NbDepass > 0 Then
                BL06_AjErr("Boulons ailes", NbDepass & " Boulons dépassent le cisaillement admissible =" & RTF_module.Format_EFP(Vadm, False, RTF_module.e_ZeroMode.formated))
            End If

            ' Beam flange bearing uses the beam yield stress with the flange thickness instead of
            ' the web thickness.
            Eclisse.POUail_VPdia_adm = ame_fy * ame_tf * kPdia * (Eclisse.BouAil_Dia / 1000)
            Eclisse.POUail_tx = VMaxi / Eclisse.POUail_VPdia_adm
            If Eclisse.POUail_tx > 1 Then
                BL06_AjErr("Poutre", "Pression diamétrale boulons d'aile trop forte : Vmax=" & RTF_module.FormatEFP(VMaxi, RTF_module.e_ZeroMode.formated) & " > " & RTF_module.Format_EFP(Eclisse.POUail_VPdia_adm, False, RTF_module.e_ZeroMode.formated))
            End If

            ' Outer plate bearing uses the PLe yield stress and thickness, doubled when both
            ' plates share the load. A zero resistance gives ratio 2 under load and 0 otherwise.
            ' The plate's net section is then checked.
            If Eclisse.PLe Then
                Eclisse.PLE_VPdia_adm = ri_ame * ri_eae * kPdia * (Eclisse.BouAil_Dia / 1000) * IIf(Eclisse.PLe And Eclisse.PLi, 2, 1)
                If Eclisse.PLE_VPdia_adm <> 0 Then
                    Eclisse.PLE_tx = VMaxi / Eclisse.PLE_VPdia_adm
                Else
                    Eclisse.PLE_tx = IIf(VMaxi <> 0, 2, 0)
                End If
                If Eclisse.PLE_tx > 1 Then
                    BL06_AjErr(BoulonsListeAil, "Pression diamétrale boulons trop forte : Vmax=" & RTF_module.FormatEFP(VMaxi, RTF_module.e_ZeroMode.formated) & " > " & RTF_module.Format_EFP(Eclisse.PLE_VPdia_adm, False, RTF_module.e_ZeroMode.formated))
                End If
                BL06_Calcul_PLE_SectionNette(BoulonsListeAil)
            End If

            If Eclisse.PLi Then
                ' Inner plate bearing follows the same rule with the PLi yield stress and
                ' thickness, followed by its net section check.
                Eclisse.PLI_VPdia_adm = ri_ail * ri_eai * kPdia * (Eclisse.BouAil_Dia / 1000) * IIf(Eclisse.PLe And Eclisse.PLi, 2, 1)
                If Eclisse.PLI_VPdia_adm <> 0 Then
                    Eclisse.PLI_tx = VMaxi / Eclisse.PLI_VPdia_adm
                Else
                    Eclisse.PLI_tx = IIf(VMaxi <> 0, 2, 0)
                End If
                If Eclisse.PLI_tx > 1 Then
                    BL06_AjErr(PlisseListeAil, "Pression diamétrale boulons trop forte : Vmax=" & RTF_module.FormatEFP(VMaxi, RTF_module.e_ZeroMode.formated) & " > " & RTF_module.Format_EFP(Eclisse.PLI_VPdia_adm, False, RTF_module.e_ZeroMode.formated))
                End If
                BL06_Calcul_PLI_SectionNette(PlisseListeAil)
            End If

            ' Flange bolt summary, with an extra error when the governing bolt exceeds the
            ' admissible shear.
            Eclisse.BouAil_cal.Nplan_cis = CByte(NbPlanCis)
            Eclisse.BouAil_cal.Vadm = Vadm
            Eclisse.BouAil_cal.VMax = VMaxi
            Eclisse.BouAil_cal.txMAX = VMaxi / Vadm
            Eclisse.BouAil_cal.Txmax_nubou = CByte(Txmax_nubou)
            Eclisse.BouAil_cal.Txmax_numax = Txmax_numax
            If Eclisse.BouAil_cal.txMAX > 1 Then
                BL06_AjErr("Boulons ailes", "Cisaillement trop fort : Vmax=" & RTF_module.FormatEFP(Eclisse.BouAil_cal.VMax, RTF_module.e_ZeroMode.formated) & " > " & RTF_module.Format_EFP(Eclisse.BouAil_cal.Vadm, False, RTF_module.e_ZeroMode.formated))
            End If
            ' Flange shear section is converted from mm² to m².
            Eclisse.BouAil_cal.Sec_cis = Sec_cis * 0.000001
        End If

        ' Minimum end-distance checks for the flange bolts, under the same friction and class rule
        ' as the web. The last argument drops to 0.5 for a flange plate when the other flange
        ' plate is also present.
        If AvecAiles And (METAL.kPVs = 0 Or Eclisse.ClasseAttHR = e_ClasseAtt.Courante) Then
            BL06_VerifPinceXmin_Q1(ame_tf, ame_fy, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, Eclisse.jeu / 2, "BOULONS_AILES", "POUTRE", 1, 1)
            If Eclisse.PLe Then
                BL06_VerifPinceXmin_Q1(ri_eae, ri_ame, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, Eclisse.PLe_long_cal / 2, "BOULONS_AILES", BoulonsListeAil, -1, IIf(Eclisse.PLi, 0.5, 1))
            End If
            If Eclisse.PLi Then
                BL06_VerifPinceXmin_Q1(ri_eai, ri_ail, Eclisse.BouAil_Nb, Eclisse.BouAil_Lst, Eclisse.PLi_long_cal / 2, "BOULONS_AILES", PlisseListeAil, -1, IIf(Eclisse.PLe, 0.5, 1))
            End If
        End If

        ' The overall ratio is the largest of the bolt shear ratios and the bearing ratios for the
        ' beam, the web plate and the flange plates.
        Eclisse.txtrv = Math2d.maxi(Eclisse.PLA_tx, Math2d.maxis(Eclisse.POUame_tx, Eclisse.POUail_tx, Eclisse.BouAme_Cal.txMAX, Eclisse.BouAil_cal.txMAX, Eclisse.PLE_tx, Eclisse.PLI_tx, -939393))

    End Sub

#End Region


End Module
