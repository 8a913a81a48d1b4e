' Builds a shell-and-beam model of a column base and writes it through DO4_Export, and draws plate
' contours in elevation or side view. BL02_saveDo4 derives every dimension from qval, pied, poto,
' pBECHE and don2.R_Art, then works in a fixed order: init, material selection, stacking of groups
' and sections, list writes, element declarations, polygon geometry, rod geometry, 2D forms and
' close. Element numbers link each declaration to its geometry: rods are 2000 + 100·rod + segment,
' bars 300+, stiffeners 100+, washers 400+ and anchor plates 500+. BL02_saveDo4_tige runs once per
' rod file and carries the running rod index and the bar base across calls by reference.
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module BL02_module_PIEDS

    ' View a plate contour is drawn in (TPlatContour.plan, as DessinPlatCote reads it): elevation,
    ' side view, plan.
    Public Enum e_plan_AnEl
        Elev = 0
        An = 1
        Plan = 2
    End Enum

    ''' <summary>
    ''' Writes the model to file f. Groups, materials and sections are stacked before their lists
    ''' are written, and every element is declared before its geometry is written under the same
    ''' number.
    ''' </summary>
    Sub BL02_saveDo4(ByRef f As String)
        'Export des NC au format "Do4"
        'Ajout Coques PRE

        Dim i00 As Short
        Dim EP_PLAT_PRE As Single

        Dim ip_platine As Short, ip_beche As Short
        Dim iSec As Short
        Dim Calage_ep As Single

        Dim Sect_Pstr As METAL.t_section
        Dim Tge_100 As New TTige(0), Tge_500 As New TTige(0), Tge_D As New TTige(0)

        Dim imat_Poto As Short
        Dim imat_pla As Short
        Dim imat_pla_tige As Short

        ' Plate thickness fc and plan sizes fy and fz are qval values scaled by 1/100. f_Y and f_Z
        ' are half-sizes, so the plate rectangle is centred on the column axis.
        Dim fc As Single = qval(2, 3) / 100
        Dim fy As Single = qval(2, 2) / 100
        Dim fz As Single = qval(2, 1) / 100

        Dim f_Y As Single = fy / 2
        Dim f_Z As Single = fz / 2
        Dim Dshear As Single


        ' Dshear is scaled by 1/1000 and shifts the plate, key and stiffeners along the second
        ' plan axis. ip_platine and ip_beche are later compared with −1 and +1 to pick stiffener
        ' sides, and with 0 to pick the stiffener run.
        BL02_DxPlatine(Dshear, ip_platine, ip_beche)
        Dshear = Dshear / 1000

        Calage_ep = pied.Calage_Ep

        ' Tig_Dmax is 0.6 × qval(2,5) / 1000. It gives the anchor-plate shell thickness and is
        ' passed to BL02_saveDo4_tige as PLQe.
        Dim Tig_Dmax As Single = (0.6 * qval(2, 5)) / 1000.0#

        DO4_Export.DO4_init(f)

        imat_Poto = BL01_module.poto_numat
        DO4_Export.DO4_SelMat(imat_Poto) = True
        imat_pla = Pied_numat
        ' A plate material of 0 falls back to the column material.
        If imat_pla = 0 Then imat_pla = imat_Poto
        DO4_Export.DO4_SelMat(Beche_numat) = True
        DO4_Export.DO4_SelMat(imat_pla) = True


        EP_PLAT_PRE = pied.PRE_e / 100

        Dim Lgt As Single

        Init_TigesFiles(Tge_100, Tge_500, Tge_D, 0.001, Lgt)
        ' Files 100 and 500 are mirrored to both sides, so their rods count twice, while the
        ' centred file D counts once. For example, 2, 2 and 1 rods give n500 = 9, the value the
        ' running rod index iTG reaches over the three BL02_saveDo4_tige calls.
        Dim n500 As Short = CShort((Tge_100.n + Tge_500.n) * 2 + Tge_D.n)

        Dim z_ENC As Single = 0
        ' With fixity, the key centre moves by xg × BL2_ENC_Beche_Pos, taken from the first file
        ' with an even, non-zero rod count. For example, n = 2, xg = 150 and a position of 0.5
        ' give z_ENC = 75, so Z_Enr = Dshear + 0.075.
        If BL2_encas Then
            If Tge_100.n Mod 2 = 0 And Tge_100.n > 0 Then
                z_ENC = Tge_100.xg * BL2_ENC_Beche_Pos
            ElseIf Tge_500.n Mod 2 = 0 And Tge_500.n > 0 Then
                z_ENC = Tge_500.xg * BL2_ENC_Beche_Pos
            End If
        End If
        Dim Z_Enr As Single = Dshear + z_ENC / 1000

        Dim zb_bech As Single = qval(2, 34) / 100

        ' The top of the pre-set plate is at level 0 and its underside at −EP_PLAT_PRE. The key
        ' bottom lies zb_bech lower, while the column and rods start at bxTigetop, on top of the
        ' grout and base plate.
        Dim z_PLaq As Single = -EP_PLAT_PRE
        Dim z_bech_S As Single = z_PLaq - zb_bech
        Dim poto_tf As Single = poto.tf / 1000
        Dim poto_tf_2 As Single = poto_tf / 2
        Dim poto_z_m0 As Single = poto.h / 1000
        Dim poto_z_max As Single = poto_z_m0 / 2
        Dim poto_bw As Single = poto.tw / 1000
        Dim poto_bw_2 As Single = poto_bw / 2
        Dim poto_bf_max As Single = poto.b / 1000
        Dim poto_bf_max_2 As Single = poto_bf_max / 2
        ' Hgous is half the clear web height between the flanges. It bounds the horizontal
        ' stiffener plates in Y.
        Dim Hgous As Single = (poto_z_m0 - 2 * poto_tf) / 2


        Dim pOBL_dy As Single, pOBL_z0 As Single

        Dim bar_ep As Single = pBECHE.b / 1000
        Dim bar_z_m0 As Single = pBECHE.h / 2 / 1000
        Dim barE_bw As Single = pBECHE.tw / 1000
        Dim barE_tf As Single = pBECHE.tf / 1000

        Dim ety_Plaquet0 As Single = pied.Plaquette_Ep
        Dim dimEtyPla As Single = pied.Plaquette_Dim_ValCal
        ' A non-positive washer size zeroes the thickness. The washer group, elements and geometry
        ' are then all skipped, because each is gated on ety_Plaquet0 > 0 or on both sizes being
        ' positive.
        If dimEtyPla <= 0 Then ety_Plaquet0 = 0

        ' The washer mid-plane sits half its thickness above the top of the base plate.
        Dim bx_ETY_Plaquet As Single = Calage_ep + fc + ety_Plaquet0 / 2
        Dim bxTigetop As Single = Calage_ep + fc

        Dim Pz0 As Short = 100, estStatic As Boolean
        Dim POBL_dimP2 As Single
        Dim POBL_ep As Single

        ' Stiffeners are modelled only when their extent lies strictly inside the column depth
        ' (both values unscaled) and there is no fixity.
        estStatic = (0 < don2.R_Art.d_ext_raid_cal And don2.R_Art.d_ext_raid_cal < poto.h) And BL2_encas = False
        pOBL_z0 = Math2d.D2R(don2.R_Art.ang)

        POBL_dimP2 = don2.R_Art.d_ext_raid_cal / 1000
        ' If the key side or the plate side is 0, the stiffener run is the whole depth left over;
        ' otherwise it is half. For example, h = 0.4, d = 0.2 and tf = 0.02 give 0.18 against
        ' 0.08.
        If ip_beche = 0 Or ip_platine = 0 Then
            pOBL_dy = (poto_z_m0 - POBL_dimP2) - poto_tf
        Else
            pOBL_dy = (poto_z_m0 - POBL_dimP2) / 2 - poto_tf
        End If
        POBL_ep = don2.R_Art.ep_obliq / 1000
        Dim POBL_epH As Single = don2.R_Art.ep_horiz / 1000

        Dim POBL_hr As Single = don2.R_Art.haut_cal / 1000
        Dim POBL_br As Single = don2.R_Art.larg_cal / 1000
        ' The gusset chamfer is a quarter of the smaller of width and height. The horizontal-plate
        ' corner radius is the column root radius, but never below 0.01.
        Dim RaccGousset As Single = Math2d.mini(POBL_br, POBL_hr) / 4
        Dim POBL_R As Single = Math2d.maxi(BL01_module.poto.r / 1000, 0.01)

        Dim estAIL As Boolean = qval(2, 41) <> 0
        Dim DO4_Ailes_Ty, DO4_Ailes_tf, po_ail_y0, po_ail_zm0 As Single
        If estAIL Then
            DO4_Ailes_Ty = qval(2, 43) / 100
            DO4_Ailes_tf = qval(2, 44) / 100
            ' The wing chamfer is capped at half the wing height and at a quarter of the plate
            ' overhang beyond the column depth. The wing mid-plane sits half its thickness outside
            ' the flange tip.
            po_ail_zm0 = Math2d.mini(DO4_Ailes_Ty / 2, (fz - poto_z_m0) / 4)
            po_ail_y0 = poto_bf_max_2 + DO4_Ailes_tf / 2
        End If

        Dim SuprFilet As Boolean = qval(2, 47) <> 0
        Dim sup_h, sup_ep, sup_l, sup_dy, sup_x0, sup_z0 As Single
        If SuprFilet Then
            sup_h = qval(2, 49) / 100
            sup_ep = qval(2, 50) / 100
            ' sup_l fills the space from the flange tip, plus the wing thickness, to the plate
            ' edge. The wing thickness stays 0 when estAIL is false, because the Single starts at
            ' zero. For example, fy = 0.5 and b = 0.3 with no wings give 0.1.
            sup_l = (fy - poto_bf_max - 2 * DO4_Ailes_tf) / 2
            sup_x0 = poto_bf_max_2 + DO4_Ailes_tf
            sup_dy = Math2d.mini(sup_h, sup_l) / 4
            sup_z0 = poto_z_max - poto_tf_2 + sup_ep / 2
        End If

        ' Group handles are referenced by the elements below. The key group exists only when
        ' zb_bech > 0, the bar or anchor-plate group only for the matching rod type, and otherwise
        ' the handle stays 0.
        Dim GRP_poto As Short = DO4_Export.DO4_Empile_GrpSUR("#-645#''Poteau", "COQUE", 0)
        Dim GRP_pla_EP As Short = DO4_Export.DO4_Empile_GrpSUR("#-656#''Platine", "COQUE", 0)
        Dim GRP_Tiges As Short = DO4_Export.DO4_Empile_GrpFIL("tiges", "POUTRE", 0)
        Dim GRP_pla As Short = DO4_Export.DO4_Empile_GrpSUR("platine préscellée", "COQUE", 0)
        Dim GRP_beche As Short
        If zb_bech > 0 Then GRP_beche = DO4_Export.DO4_Empile_GrpSUR("bêche", "COQUE", 0)
        Dim GRP_raid As Short = DO4_Export.DO4_Empile_GrpSUR("raidisseurs", "COQUE", 0)

        Dim Gp_Ebarres As Short, Gp_Plaqtiges As Short
        Select Case pied.TIG.typ
            Case Is = e_TypeTige.crosse2D, e_TypeTige.crosse3D
                Gp_Ebarres = DO4_Export.DO4_Empile_GrpFIL("barres", "POUTRE", 0)
            Case Is = e_TypeTige.plaque
                Gp_Plaqtiges = DO4_Export.DO4_Empile_GrpSUR("plaques d'ancrage", "COQUE", 0)
        End Select
        Dim Gp_Eplaq300 As Short
        If ety_Plaquet0 > 0 Then
            Gp_Eplaq300 = DO4_Export.DO4_Empile_GrpSUR("plaquettes", "COQUE", 0)
        End If

        ' The rod section is a round of diameter qval(2,5) / 1000, with 20 used when that value is
        ' 0. The bar section is 1.5 times larger, so 20 gives 0.02 and 0.03.
        Dim POBL_l As Single = qval(2, 5)
        If POBL_l = 0 Then POBL_l = 20
        METAL.CarGeoO(Sect_Pstr.car, POBL_l / 1000, 0.0#) : Sect_Pstr.pro.typ = METAL.e_SectionForm.O : Sect_Pstr.pro.h = POBL_l / 1000
        iSec = DO4_Export.DO4_Empile_Sec(Sect_Pstr)

        POBL_l = POBL_l * 1.5
        Dim Sect_Tg_ep As METAL.t_section
        METAL.CarGeoO(Sect_Tg_ep.car, POBL_l / 1000, 0.0#) : Sect_Tg_ep.pro.typ = METAL.e_SectionForm.O : Sect_Tg_ep.pro.h = POBL_l / 1000
        Dim iSecTg_ep As Short = DO4_Export.DO4_Empile_Sec(Sect_Tg_ep)

        DO4_Export.DO4_Write_LstGrp()
        DO4_Export.DO4_Write_LstMat()

        ' Beam elements use the material name "Q" followed by qval(2,6).
        Dim m_Raid As String = "Q" & qval(2, 6)
        DO4_Export.DO4_Write_LinMatBOU(m_Raid)

        DO4_Export.DO4_Write_LstSec()

        Dim m_Pl1000 As String = m_Raid
        imat_pla_tige = imat_pla

        Dim ipSIG As Short = DO4_Export.DO4_Empile_att_ART("", "")
        DO4_Export.DO4_Write_LstAtt()


        ' Each rod is declared as ten beam elements numbered 2000 + 100·rod + segment, matching
        ' the 1 + 8 + 1 segments BL02_saveDo4_tige writes with CROSS_nbseg = 8. For example, rod
        ' 3, segment 10 is element 2310.
        For ip_Y As Short = 1 To n500
            For ip_X As Short = 1 To 10
                DO4_Export.DO4_Write_EltFIL(2000 + 100 * ip_Y + ip_X, GRP_Tiges, m_Raid, iSec, e_pos_z.mil, e_pos_z.mil, 1, 1, 0.0#)
            Next
        Next ip_Y
        Select Case pied.TIG.typ
            Case Is = e_TypeTige.crosse2D, e_TypeTige.crosse3D
                ' One bar is written per pass of BL02_saveDo4_tige: two for each mirrored file and
                ' one for file D. They are numbered from 301.
                Dim DO4_NbTigTot As Short = 0
                If Tge_D.n > 0 Then DO4_NbTigTot += 1
                If Tge_100.n > 0 Then DO4_NbTigTot += 2
                If Tge_500.n > 0 Then DO4_NbTigTot += 2
                For DO4_Idx As Short = 1 To DO4_NbTigTot
                    DO4_Export.DO4_Write_EltFIL(CShort(300 + DO4_Idx), Gp_Ebarres, m_Pl1000, iSecTg_ep, e_pos_z.mil, e_pos_z.mil, 1, 1, 0.0#)
                Next
        End Select

        Dim i As Short
        Dim ipot_LONG_2 As Short, ipot_LHT_long As Short, ipot_LHT_trans As Short
        Dim iTp_platine As Short, iPRE As Short
        Dim iBechLong_2 As Short, iBechSup As Short, iBechLHT_long As Short
        ' Shell numbers are handed out in sequence from 1, and optional shells take the next
        ' number only when present. The geometry writes below reuse these same variables.
        i = 0
        i += 1 : ipot_LONG_2 = i
        i += 1 : ipot_LHT_long = i
        i += 1 : ipot_LHT_trans = i


        DO4_Export.DO4_Write_EltSRF(ipot_LONG_2, GRP_poto, imat_Poto, poto_bf_max)
        DO4_Export.DO4_Write_EltSRF(ipot_LHT_long, GRP_poto, imat_Poto, poto_bw)
        DO4_Export.DO4_Write_EltSRF(ipot_LHT_trans, GRP_poto, imat_Poto, poto_bf_max)
        i += 1 : iTp_platine = i
        DO4_Export.DO4_Write_EltSRF(iTp_platine, GRP_pla_EP, imat_pla, fc)
        'Coque PRE
        If EP_PLAT_PRE > 0 Then
            i += 1 : iPRE = i
            DO4_Export.DO4_Write_EltSRF(iPRE, GRP_pla, imat_pla, EP_PLAT_PRE)
        End If


        If zb_bech > 0 Then
            i += 1 : iBechLong_2 = i
            i += 1 : iBechSup = i
            i += 1 : iBechLHT_long = i

            DO4_Export.DO4_Write_EltSRF(iBechLong_2, GRP_beche, Beche_numat, bar_ep)
            DO4_Export.DO4_Write_EltSRF(iBechSup, GRP_beche, Beche_numat, barE_bw)
            DO4_Export.DO4_Write_EltSRF(iBechLHT_long, GRP_beche, Beche_numat, bar_ep)
        End If

        ' Stiffener shells start after Pz0 = 100: 101–104 for the oblique or gusset pairs and
        ' 105–106 for the horizontal plates. The fillet and wing options reuse 101–104 and
        ' 105–106.
        Dim Ic As Short
        If estStatic Then
            Ic = 0
            For bSup As Short = -1 To 1 Step 2
                ' A side gets a stiffener pair when its sign, −1 or +1, equals ip_platine or
                ' ip_beche.
                If bSup = ip_platine Or bSup = ip_beche Then
                    For bDr As Short = -1 To 1 Step 2
                        Ic += 1
                        DO4_Export.DO4_Write_EltSRF(Pz0 + Ic, GRP_raid, imat_pla, POBL_ep)
                    Next
                End If
            Next
            ' Horizontal plates are declared under the same test that later writes their geometry:
            ' angle below 90° and a positive thickness.
            If (pOBL_z0 < 3.14159265358979 / 2) And POBL_epH > 0 Then
                DO4_Export.DO4_Write_EltSRF(Pz0 + 5, GRP_raid, imat_pla, POBL_epH)
                DO4_Export.DO4_Write_EltSRF(Pz0 + 6, GRP_raid, imat_pla, POBL_epH)
            End If
        End If
        If SuprFilet Then
            For Ic = 1 To 4
                DO4_Export.DO4_Write_EltSRF(Pz0 + Ic, GRP_raid, imat_pla, sup_ep)
            Next
        End If
        If estAIL Then
            DO4_Export.DO4_Write_EltSRF(Pz0 + 5, GRP_raid, imat_pla, DO4_Ailes_tf)
            DO4_Export.DO4_Write_EltSRF(Pz0 + 6, GRP_raid, imat_pla, DO4_Ailes_tf)
        End If

        If ety_Plaquet0 > 0 Then
            'Ajout des plaquettes
            For i00 = 1 To 8
                DO4_Export.DO4_Write_EltSRF(400 + i00, Gp_Eplaq300, imat_pla, ety_Plaquet0)
            Next
        End If
        If pied.TIG.typ = e_TypeTige.plaque Then
            For i00 = 1 To 8
                DO4_Export.DO4_Write_EltSRF(500 + i00, Gp_Plaqtiges, imat_pla, Tig_Dmax)
            Next
        End If
        Dim Ppt(10) As g3d.point3d, npt As Short
        Dim dx_ppp As Single = 0.5
        ' Each RECT helper fills Ppt with four corners. They are written as the three column
        ' shells, numbered as declared above.
        g3d.LstP3D_RECTyz_X(0, poto_z_max, dx_ppp, poto_z_max - poto_tf, bxTigetop, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(ipot_LONG_2, 4, Ppt)
        g3d.LstP3D_RECTyz_X(0, -(poto_z_max - poto_tf), dx_ppp, poto_z_max - poto_tf, bxTigetop, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(ipot_LHT_long, 4, Ppt)
        g3d.LstP3D_RECTyz_X(0, -poto_z_max, dx_ppp, -(poto_z_max - poto_tf), bxTigetop, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(ipot_LHT_trans, 4, Ppt)
        ' The base plate is placed at its mid-thickness, Calage_ep + fc/2, and shifted by Dshear.
        g3d.LstP3D_RECTxy_z(Calage_ep + fc / 2, -f_Y, -f_Z + Dshear, f_Y, f_Z + Dshear, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(iTp_platine, 4, Ppt)

        If EP_PLAT_PRE > 0 Then
            g3d.LstP3D_RECTxy_z(-EP_PLAT_PRE / 2, -f_Y, -f_Z + Dshear, f_Y, f_Z + Dshear, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(iPRE, 4, Ppt)
        End If
        If zb_bech > 0 Then
            ' The key is modelled as two flanges and a web, running from z_bech_S up to the plate
            ' underside and centred on Z_Enr.
            g3d.LstP3D_RECTyz_X(0, Z_Enr + bar_z_m0, z_bech_S, Z_Enr + bar_z_m0 - barE_tf, z_PLaq, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(iBechLong_2, 4, Ppt)
            g3d.LstP3D_RECTyz_X(0, Z_Enr - (bar_z_m0 - barE_tf), z_bech_S, Z_Enr + bar_z_m0 - barE_tf, z_PLaq, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(iBechSup, 4, Ppt)
            g3d.LstP3D_RECTyz_X(0, Z_Enr - bar_z_m0, z_bech_S, Z_Enr - (bar_z_m0 - barE_tf), z_PLaq, Ppt, npt) : DO4_Export.DO4_Write_PGone3D_LstP3D(iBechLHT_long, 4, Ppt)
        End If
        If estStatic Then
            If (pOBL_z0 < 3.14159265358979 / 2) Then
                ' EP_P and Lg_LoBtBAS_P are the vertical and horizontal projections of the
                ' inclined plate thickness. The plate rises pOBL_dy·tan(angle) over a run of
                ' pOBL_dy away from the column centre, so at 45° a run of 0.08 rises 0.08.
                Dim EP_P As Single = COS(pOBL_z0) * POBL_ep
                Dim Lg_LoBtBAS_P As Single = SIN(pOBL_z0) * POBL_ep
                Ic = 0
                For bSup As Short = -1 To 1 Step 2
                    If bSup = ip_platine Or bSup = ip_beche Then
                        For bDr As Short = -1 To 1 Step 2
                            Ic += 1
                            Ppt(1).X = poto_bw_2 * bDr
                            Ppt(1).Y = (POBL_dimP2 / 2 - Lg_LoBtBAS_P / 2) * bSup
                            Ppt(1).Z = bxTigetop + EP_P / 2
                            Ppt(2).X = Ppt(1).X
                            Ppt(2).Y = Ppt(1).Y + pOBL_dy * bSup
                            Ppt(2).Z = Ppt(1).Z + pOBL_dy * Tan(pOBL_z0)
                            Ppt(3).X = Ppt(1).X + POBL_br * bDr
                            Ppt(3).Y = Ppt(2).Y
                            Ppt(3).Z = Ppt(2).Z
                            Ppt(4).X = Ppt(3).X
                            Ppt(4).Y = Ppt(1).Y
                            Ppt(4).Z = Ppt(1).Z
                            ' All four corners take the same Dshear shift as the base plate.
                            For j As Short = 1 To 4 : Ppt(j).Y += Dshear : Next
                            DO4_Export.DO4_Write_PGone3D_LstP3D(Pz0 + Ic, 4, Ppt)
                        Next
                    End If
                Next
                If POBL_epH > 0 Then
                    ' The horizontal plate rests on the top end of the inclined stiffener: start
                    ' level + EP_P + rise + half its own thickness.
                    Dim z_raidH As Single = bxTigetop + EP_P + pOBL_dy * Tan(pOBL_z0) + POBL_epH / 2
                    Ic = 4
                    npt = 6
                    For bDr As Short = -1 To 1 Step 2
                        ' The hexagon runs from the outer edge at POBL_br to the web face. Its
                        ' inner corners are cut by POBL_R at ±Hgous, and the Y values are
                        ' mirrored.
                        Ppt(1).X = (poto_bw_2 + POBL_br) * bDr
                        Ppt(1).Y = Hgous
                        Ppt(2).X = (poto_bw_2 + POBL_R) * bDr
                        Ppt(2).Y = Hgous
                        Ppt(3).X = poto_bw_2 * bDr
                        Ppt(3).Y = Hgous - POBL_R
                        Ppt(4).X = Ppt(3).X
                        Ppt(4).Y = -Ppt(3).Y
                        Ppt(5).X = Ppt(2).X
                        Ppt(5).Y = -Ppt(2).Y
                        Ppt(6).X = Ppt(1).X
                        Ppt(6).Y = -Ppt(1).Y
                        For j As Short = 1 To npt
                            Ppt(j).Z = z_raidH
                        Next
                        Ic += 1
                        DO4_Export.DO4_Write_PGone3D_LstP3D(Pz0 + Ic, npt, Ppt)
                    Next
                End If
            Else
                ' At 90° or more, a vertical gusset pentagon is drawn in plane Y = Sz. It is
                ' POBL_br wide and POBL_hr high, with the outer top corner chamfered by
                ' RaccGousset.
                Ic = 0
                For bSup As Short = -1 To 1 Step 2
                    If bSup = ip_platine Or bSup = ip_beche Then
                        Dim Sz As Single = POBL_dimP2 / 2 * bSup + Dshear

                        For bDr As Short = -1 To 1 Step 2
                            Ic += 1
                            Ppt(1).X = (poto_bw / 2) * bDr
                            Ppt(1).Z = bxTigetop
                            Ppt(2).X = Ppt(1).X + POBL_br * bDr
                            Ppt(2).Z = Ppt(1).Z
                            Ppt(3).X = Ppt(2).X
                            Ppt(3).Z = Ppt(2).Z + POBL_hr - RaccGousset
                            Ppt(4).X = Ppt(3).X - RaccGousset * bDr
                            Ppt(4).Z = Ppt(2).Z + POBL_hr
                            Ppt(5).X = Ppt(1).X
                            Ppt(5).Z = Ppt(4).Z

                            For j As Short = 1 To 5 : Ppt(j).Y = Sz : Next
                            DO4_Export.DO4_Write_PGone3D_LstP3D(Pz0 + Ic, 5, Ppt)
                        Next
                    End If
                Next
            End If
        End If

        If (estAIL) Then
            npt = 6
            Ic = 4
            For bDr As Short = -1 To 1 Step 2
                ' Each wing is a hexagon at X = ±po_ail_y0. It spans the full plate length ±f_Z
                ' and rises DO4_Ailes_Ty, with both top corners chamfered.
                Ppt(1).Y = f_Z
                Ppt(1).Z = bxTigetop
                Ppt(2).Y = Ppt(1).Y
                Ppt(2).Z = Ppt(1).Z + DO4_Ailes_Ty - po_ail_zm0
                Ppt(3).Y = Ppt(1).Y - po_ail_zm0
                Ppt(3).Z = Ppt(1).Z + DO4_Ailes_Ty
                Ppt(4).Y = -Ppt(3).Y
                Ppt(4).Z = Ppt(3).Z
                Ppt(5).Y = -Ppt(2).Y
                Ppt(5).Z = Ppt(2).Z
                Ppt(6).Y = -Ppt(1).Y
                Ppt(6).Z = Ppt(1).Z
                For j As Short = 1 To npt
                    Ppt(j).X = po_ail_y0 * bDr
                Next
                Ic += 1
                DO4_Export.DO4_Write_PGone3D_LstP3D(Pz0 + Ic, npt, Ppt)
            Next

        End If

        If (SuprFilet) Then 'Supr Filet Qx 
            npt = 5
            Ic = 0
            ' Four pentagons are drawn, one for each pair of side bDr and sign bSup. They stand at
            ' Y = ±sup_z0, half the stiffener thickness outside the flange mid-plane.
            For bDr As Short = -1 To 1 Step 2
                For bSup As Short = -1 To 1 Step 2
                    Ic += 1
                    Ppt(1).X = sup_x0 * bDr
                    Ppt(1).Z = bxTigetop
                    Ppt(2).X = Ppt(1).X + sup_l * bDr
                    Ppt(2).Z = Ppt(1).Z
                    Ppt(3).X = Ppt(2).X
                    Ppt(3).Z = Ppt(1).Z + sup_h - sup_dy
                    Ppt(4).X = Ppt(2).X - sup_dy * bDr
                    Ppt(4).Z = Ppt(1).Z + sup_h
                    Ppt(5).X = Ppt(1).X
                    Ppt(5).Z = Ppt(4).Z
                    For j As Short = 1 To npt
                        Ppt(j).Y = sup_z0 * bSup
                    Next
                    DO4_Export.DO4_Write_PGone3D_LstP3D(Pz0 + Ic, npt, Ppt)
                Next
            Next
        End If

        ' iDo is the running rod index shared by the three calls. Each call advances iBar0 by the
        ' number of bars it wrote.
        Dim iDo As Short = 0
        Dim iBar0 As Short = 300

        ' Washers use base 400 and anchor plates base 500, and Tig_Dmax sets the anchor-plate
        ' level.
        BL02_saveDo4_tige(Tge_100, 2000, iDo, False, 8, iBar0, Lgt, 400, dimEtyPla, bx_ETY_Plaquet, 500, Tig_Dmax)
        BL02_saveDo4_tige(Tge_500, 2000, iDo, False, 8, iBar0, Lgt, 400, dimEtyPla, bx_ETY_Plaquet, 500, Tig_Dmax)
        BL02_saveDo4_tige(Tge_D, 2000, iDo, True, 8, iBar0, Lgt, 400, dimEtyPla, bx_ETY_Plaquet, 500, Tig_Dmax)

        ' 2D forms are written only when sections were stacked. DO4_Close comes last.
        If DO4_Export.DO4_nbsec > 0 Then DO4_Export.DO4_Write_LstForme2D()
        DO4_Export.DO4_Close()

    End Sub
    ''' <summary>
    ''' Writes the shank, hook or anchor plate, washer and distribution bar for each rod of one
    ''' file. All arguments are ByRef, so the updated iTG and BAR_nuelt0 carry over to the next
    ''' call.
    ''' </summary>
    Private Sub BL02_saveDo4_tige(ByRef TG_File As TTige, ByRef TG_nuelt00 As Short, ByRef iTG As Short,
                                  ByRef FileCen As Boolean,
                                  ByRef CROSS_nbseg As Short, ByRef BAR_nuelt0 As Short, ByRef BAR_lng As Single,
                                  ByRef PLQT_nuelt0 As Short, ByRef PLQT_b As Single, ByRef PLQT_z As Single,
                                  ByRef PLQ_nuelt0 As Short, ByRef PLQe As Single)

        Dim ep2 As Single, iTigeX As Short,
        iTigeY As Short,
        iTigePlq As Short,
        iy As Short, iseg As Short,
        ip300nb As Short,
        i500 As Short,
        i500nb As Short

        Dim ItigeX_inc As Short, ItigeY_inc As Short
        Dim Pt(20) As g3d.point3d

        Dim r_Plq As Single = PLQT_b / 2
        Dim A As Single, PA As g3d.point3d, PB As g3d.point3d
        Dim nP As Short = 18, dA As Single = 3.14159265358979 / nP * 2

        ' A file with no rods, or a hook radius qval(2,23) of 0, writes nothing and leaves iTG and
        ' BAR_nuelt0 unchanged.
        If TG_File.n = 0 Or qval(2, 23) = 0 Then Exit Sub

        Dim cross_rayon As Single = qval(2, 23) / 100

        ' A centred file makes one pass with itX = 1. Otherwise itX runs −1 then 1 (step 2), which
        ' mirrors Tige_PosX.
        If FileCen Then
            ItigeX_inc = 1 : ItigeY_inc = 1 : iTigePlq = 1
        Else
            ItigeX_inc = -1 : ItigeY_inc = 1 : iTigePlq = 2
        End If
        ' Each hook is split into CROSS_nbseg arcs over a half turn, so 8 gives 22.5° per arc.
        A = 3.14159265358979 / CROSS_nbseg

        Dim Tige_Lgt As Single = TG_File.Lsup
        ' The shank stops below the pre-set plate, lower by the hook radius.
        Dim Tige_LgtBC As Single = -pied.PRE_e / 100 - cross_rayon
        Dim ep As Single
        Dim cross_par As Single = 0
        Dim cross_per As Single = 0
        Dim Plaque_Ep As Single = 0
        Dim Plaque_Z As Single = 0
        Dim itY_Yc As Single = 0

        ' ep is the rod radius and ep2 its diameter. For a 2D hook, a diameter of 20 gives ep2 =
        ' 0.02, a leg of 0.033 and a bend radius of cross_par + ep2/2 = 0.05.
        ep = TG_File.d / 2 / 1000
        ep2 = ep * 2
        Select Case pied.TIG.typ
            Case Is = e_TypeTige.crosse2D

                cross_per = 5 * ep2 / 3
                cross_par = 2 * ep2
            Case Is = e_TypeTige.crosse3D
                cross_per = 2 * ep2
                cross_par = 3 * ep2
            Case Is = e_TypeTige.plaque

                ' The anchor disc has a radius of twice the rod diameter and sits PLQe·2 above the
                ' shank end.
                Plaque_Ep = 2 * ep2
                Plaque_Z = Tige_LgtBC + PLQe * 2
        End Select
        Dim Tige_rayoncollet As Single = cross_par + ep2 / 2
        Dim sx As Short = pied.TIG.SensCrosses
        ' The bar level is 1.25 diameters above the lowest point of the hook (Tige_LgtBC −
        ' radius).
        Dim Cross_Lext_Tigy As Single = Tige_LgtBC - Tige_rayoncollet + ep2 / 2 + ep2 / 2 * 1.5
        iTigeY = 0
        Dim itX_Yc As Single
        For itX As Short = ItigeX_inc To ItigeY_inc Step iTigePlq
            Dim Tige_PosX As Single = TG_File.xg / 1000 * itX
            For iTigeX = 1 To TG_File.n
                iTG += 1
                itX_Yc = TG_File.zg(iTigeX)
                iy = 1
                ' Segment3D receives coordinates in X, vertical, Y order throughout. Segment 1 is
                ' the shank from Lsup down to Tige_LgtBC.
                DO4_Export.DO4_Write_Segment3D(TG_nuelt00 + 100 * iTG + iy, itX_Yc, Tige_Lgt, Tige_PosX, itX_Yc, Tige_LgtBC, Tige_PosX)
                Select Case pied.TIG.typ
                    Case Is = e_TypeTige.droite
                    Case Is = e_TypeTige.crosse2D, e_TypeTige.crosse3D
                        ' The hook centre sits one radius from the shank along Y, on the side
                        ' given by itX·sx, so mirrored rods hook the mirrored way. At i = 4 the
                        ' arc reaches Tige_LgtBC − R. At i = 8, cos = −1 puts the end 2R from the
                        ' shank, back at Tige_LgtBC.
                        itY_Yc = Tige_PosX + Tige_rayoncollet * itX * sx
                        Pt(0).X = itX_Yc
                        Pt(0).Z = Tige_LgtBC
                        Pt(0).Y = Tige_PosX
                        Pt(1).X = itX_Yc
                        For i As Short = 1 To CROSS_nbseg
                            Pt(1).Y = itY_Yc - COS(A * i) * Tige_rayoncollet * itX * sx
                            Pt(1).Z = Tige_LgtBC - SIN(A * i) * Tige_rayoncollet
                            iy = iy + 1
                            DO4_Export.DO4_Write_Segment3D(TG_nuelt00 + 100 * iTG + iy, Pt(0).X, Pt(0).Z, Pt(0).Y, Pt(1).X, Pt(1).Z, Pt(1).Y)
                            Pt(0) = Pt(1)
                        Next
                        ' The last segment is an upright leg of length cross_per ending at the
                        ' hook tip. This makes 1 + 8 + 1 = 10 segments per rod.
                        Pt(0).Z = Pt(0).Z + cross_per
                        iy = iy + 1
                        DO4_Export.DO4_Write_Segment3D(TG_nuelt00 + 100 * iTG + iy, Pt(0).X, Pt(0).Z, Pt(0).Y, Pt(1).X, Pt(1).Z, Pt(1).Y)

                    Case Is = e_TypeTige.plaque
                        ip300nb = iTG
                        ' The disc is an 18-point polygon with vertices 20° apart, numbered
                        ' PLQ_nuelt0 + iTG.
                        For iseg = 1 To nP
                            Pt(iseg).X = itX_Yc + Plaque_Ep * COS(dA * iseg)
                            Pt(iseg).Y = Tige_PosX + Plaque_Ep * SIN(dA * iseg)
                            Pt(iseg).Z = Plaque_Z
                        Next
                        DO4_Export.DO4_Write_PGone3D_LstP3D(PLQ_nuelt0 + ip300nb, nP, Pt)
                End Select

                ' Square washer of side PLQT_b, centred on the rod axis at height PLQT_z. It is
                ' skipped when PLQT_b or the washer thickness is zero or negative, as the caller
                ' then declares no washer.
                If PLQT_b > 0 And pied.Plaquette_Ep > 0 Then
                    i500nb = iTG
                    g3d.LstP3D_RECTxy_z(PLQT_z, itX_Yc - r_Plq, Tige_PosX - r_Plq, itX_Yc + r_Plq, Tige_PosX + r_Plq, Pt, i500)

                    DO4_Export.DO4_Write_PGone3D_LstP3D(PLQT_nuelt0 + i500nb, i500, Pt)

                End If
            Next
            ' Only hooked rods get a distribution bar; every other type jumps to the next pass.
            Select Case pied.TIG.typ
                Case Is = e_TypeTige.crosse2D
                Case Is = e_TypeTige.crosse3D
                Case Else : GoTo suiv_tige
            End Select
            ' The bar runs along X, the rod-row coordinate, with length BAR_lng centred on 0. It
            ' lies at the Y of the last hook centre in the pass and at level Cross_Lext_Tigy.
            PA.X = BAR_lng / 2
            PA.Y = itY_Yc
            PA.Z = Cross_Lext_Tigy
            PB.X = -PA.X
            PB.Y = itY_Yc
            PB.Z = Cross_Lext_Tigy
            iTigeY += 1
            DO4_Export.DO4_Write_Segment3D(BAR_nuelt0 + iTigeY, PA.X, PA.Z, PA.Y, PB.X, PB.Z, PB.Y)
suiv_tige:
        Next
        ' The base advances by the number of bars written, so a mirrored file moves it from 300 to
        ' 302.
        BAR_nuelt0 += iTigeY

    End Sub
    ''' <summary>
    ''' Translates each contour point by (x0, y0) and draws the polyline. The arrays go up to index
    ''' 10, so at most ten points are drawn.
    ''' </summary>
    Private Sub DessinPlatElev(ByRef x0 As Single, ByRef y0 As Single,
                               ByRef PLAT As BL_GRAPH.TPlatContour)
        Dim PX(10) As Single, PY(10) As Single
        For I As Short = 1 To PLAT.n
            PX(I) = PLAT.X(I) + x0
            PY(I) = PLAT.Y(I) + y0
        Next
        GRAPH.Gpolyline(PLAT.n, PX, PY, True)
    End Sub
    ''' <summary>
    ''' Draws the plate as a thickness band of width PLAT.e across the extent of its X coordinates;
    ''' the Y coordinates are not used.
    ''' </summary>
    Private Sub DessinPlatDessus(ByRef x0 As Single, ByRef y0 As Single,
                                 ByRef PLAT As BL_GRAPH.TPlatContour)

        Dim d_oui As Single = PLAT.e / 2
        Dim I As Short, X As Single, Xi As Single

        Dim DMX As Single
        'limite recherchee pour avoir 
        'le trace mini des limes bas et haut
        Dim FMM, X2 As Single
        ' DMX and FMM are the largest and smallest contour X values, which bound the band.
        DMX = PLAT.X(1) : FMM = PLAT.X(1)
        For I = 2 To PLAT.n
            DMX = Math2d.maxi(DMX, PLAT.X(I))
            FMM = Math2d.mini(FMM, PLAT.X(I))
        Next

        Select Case PLAT.plan
            Case e_plan_AnEl.Elev
                'Realisation du trace cote haut
                'C'est uniquement un dessin laterale
                X = 0
                ' j picks where the band lies: −1 gives [−e, 0], 0 gives [−e/2, e/2] and 1 gives
                ' [0, e]. For example, e = 10 with j = 0 gives −5 to 5.
                Select Case PLAT.j
                    Case -1 : X2 = X - PLAT.e
                    Case 0 : X2 = X - d_oui : X = d_oui
                    Case 1 : X2 = X : X += PLAT.e
                End Select
                GRAPH.Grectangle(x0 + DMX, x0 + FMM, y0 + X2, y0 + X, 0, 0)
                For I = 1 To PLAT.n
                    Xi = PLAT.X(I)
                    ' Only vertices strictly inside the extent get a cross line, because the end
                    ' vertices fall on the rectangle edges.
                    If FMM < Xi And Xi < DMX Then GRAPH.GLine(x0 + Xi, y0 + X2, x0 + Xi, y0 + X)
                Next


            Case e_plan_AnEl.An
                'maquette enveloppe Suivant XX
                X = 0
                Select Case PLAT.j
                    Case -1 : X2 = X - PLAT.e
                    Case 0 : X2 = X - d_oui : X = d_oui
                    Case 1 : X2 = X : X += PLAT.e
                End Select
                ' The side view draws the same band with its axes swapped: thickness horizontal,
                ' extent vertical.
                GRAPH.Grectangle(x0 + X, x0 + X2, y0 + FMM, y0 + DMX, 0, 0)
                For I = 1 To PLAT.n
                    Xi = PLAT.X(I)
                    If FMM < Xi And Xi < DMX Then GRAPH.GLine(x0 + X2, y0 + Xi, x0 + X, y0 + Xi)
                Next

            ' The plan view draws nothing.
            Case e_plan_AnEl.Plan

        End Select

    End Sub
End Module
