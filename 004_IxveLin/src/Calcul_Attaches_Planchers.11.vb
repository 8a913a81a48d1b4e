' Writes the DO4 analysis file for a joist fixed to a beam or a column through angles, and
' computes the 2D drawing limits of that attachment. BL03_saveDo4 drives the export in a fixed
' order. It opens the file and pushes the surface groups, the bolt group, the materials and the
' circular bolt sections. It then writes the lists, the bolt wire elements and the shell elements,
' and finally their 3D outlines and bolt segments before closing. BL03_S_Plats builds the joist
' flange and web outlines from the setback the caller passes and from the notches.
' BL03_LimStr_Pers is independent: it projects the corners of a box around the attachment to get
' screen limits.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module Calcul_Attaches_Planchers

    ''' <summary>
    ''' Element numbers come in fixed blocks: 1 to 3 for the beam or column plates, 11 to 13 for the
    ''' joist plates, 21 to 24 for the angle legs, 101 upward for bolts into the beam or column, and
    ''' 201 upward for bolts into the joist. The outlines and segments written after the lists reuse
    ''' these same numbers.
    ''' </summary>
    Public Sub BL03_saveDo4(ByRef f As String, ByRef att As t_At3_don)

        '=======================================================================================
        'Cree le fichier DO4 de l'attache en assemblage Solive / Cornieres / Poutre ou Poteau
        '   Ajout des fixations
        '=======================================================================================
        Dim P_b, b As Single
        Dim kp1, kp2 As Short
        Dim CppInf_sec As New METAL.t_section
        Dim CppInf_mat As Short
        Dim S_b As Single
        Dim CppSup_sec_ As Short
        Dim CppSup_sec As New METAL.t_section
        '-----------------------------------------------------------------------
        ' DO4_init avant la description de la bilbiotheque
        '-----------------------------------------------------------------------
        DO4_Init(f)

        Dim ss As Single
        Dim Mat_BOU As String
        Dim igFIL, Jc1, Jc2, igSUR_C, C_numat As Short
        Dim c_pro As METAL.Tprof
        Dim C_b As Single
        Dim kp5, kp6 As Short
        Dim C_tf As Single
        Dim kp3, kp4 As Short
        Dim C_h, C_zinf, C_zsup, P_diaSect, S_diaSect, P_h, P_h2, S_h As Single
        Dim nbr, kx As Short
        Dim bou_L1 As Single
        Dim kp, dci, nbou, npAME, np, npINF, npSUP, atDat As Short
        Dim T3dD() As g3d.point3d
        Dim ib_haut, J3, J1, J2, igSUR_P As Short
        Dim T3dA() As g3d.point3d
        Dim T2d() As Math2d.point2D
        Dim T3dF(), T3dG() As g3d.point3d
        Dim J7_Bous, J5_Bous, J6_Bous, igSUR_S As Short
        Dim P_pro As METAL.Tprof
        Dim P_numat As Short
        Dim S_pro As METAL.Tprof
        Dim S_numat As Short
        Dim i As Short
        Dim P_tf, P_tf2, P_tw, P_ame, S_tf, S_tf2, S_tw, S_ame As Single
        Dim xref, zs1, xs1, x2, x1 As Single
        Dim ss2, ss3 As String

        P_pro = att.P_SEC.pro
        P_numat = att.P_numat
        ' The beam, joist and angle materials are flagged in DO4_SelMat before DO4_Write_LstMat
        ' runs further down.
        DO4_SelMat(P_numat) = True
        S_pro = att.S_sec.pro
        S_numat = att.S_numat
        DO4_SelMat(S_numat) = True
        c_pro = att.C_Sec.pro
        C_numat = att.C_numat
        DO4_SelMat(C_numat) = True

        '--- groupe Poutre ou Poteau ---
        P_tf = P_pro.tf
        ' Halves are taken once here: P_ame is half the web thickness, used later as the joist
        ' setback and bolt offset when the joist bears on a web.
        P_tf2 = P_tf / 2
        P_h = P_pro.h
        P_h2 = P_h / 2
        P_tw = P_pro.tw
        P_ame = P_pro.tw / 2
        P_b = P_pro.b
        b = P_b

        '--- groupe Solive ---
        S_tf = S_pro.tf
        S_tf2 = S_tf / 2
        S_tw = S_pro.tw
        S_h = S_pro.h
        S_ame = S_pro.tw / 2
        S_b = S_pro.b / 2

        ' The carried member's group is igSUR_S in both cases. On a column it is labelled as a
        ' beam rather than a joist.
        If att.P_typ = BOLERO1.TypObjetML.POU Then
            igSUR_P = DO4_Empile_GrpSUR("#-644#''Poutre", "COQUE", 0)
            igSUR_S = DO4_Empile_GrpSUR("#-638#''solive", "COQUE", 0)
        Else
            igSUR_P = DO4_Empile_GrpSUR("#-645#''Poteau", "COQUE", 0)
            igSUR_S = DO4_Empile_GrpSUR("#-644#''Poutre", "COQUE", 0)
        End If
        igSUR_C = DO4_Empile_GrpSUR("#-718#''Cornières", "COQUE", 0)
        igFIL = DO4_Empile_GrpFIL("#-613#''Boulons", "POUTRE", 0)

        ' sections des boulons
        P_diaSect = att.P_BOU.dia
        ' The bolt diameter is divided by 1000 for the circular section, so 20 gives 0.02. The
        ' section is pushed even when the diameter is zero.
        If P_diaSect > 0 Then 'poutre
            METAL.CarGeoO(CppInf_sec.car, P_diaSect / 1000, 0)
            CppInf_sec.pro.typ = METAL.e_SectionForm.O
            CppInf_sec.pro.h = P_diaSect / 1000
        End If
        CppInf_mat = DO4_Empile_Sec(CppInf_sec)

        S_diaSect = att.S_bou.dia
        ' When both bolt sets share one diameter, the first section index is reused and no second
        ' section is pushed. If the joist diameter is zero and the beam diameter is not,
        ' CppSup_sec_ keeps its default 0.
        If P_diaSect = S_diaSect Then
            CppSup_sec_ = CppInf_mat
            CppSup_sec = CppInf_sec
        ElseIf S_diaSect > 0 Then
            METAL.CarGeoO(CppSup_sec.car, S_diaSect / 1000, 0)
            CppSup_sec.pro.typ = METAL.e_SectionForm.O
            CppSup_sec.pro.h = S_diaSect / 1000
            CppSup_sec_ = DO4_Empile_Sec(CppSup_sec)
        End If
        '-----------------
        DO4_Write_LstGrp()

        DO4_Write_LstMat()

        Mat_BOU = "Q" & att.Classe_bou
        DO4_Write_LinMatBOU(Mat_BOU)

        DO4_Write_LstSec()
        '---------------------------
        ss2 = ""
        ss3 = ""
        atDat = DO4_Empile_att_ART(ss2, ss3)
        DO4_Write_LstAtt()

        ' Bolt wire elements are numbered from kp1+1 for the beam or column side and kp2+1 for the
        ' joist side. The bolt segments written at the end use the same numbering.
        kp1 = 100
        kp2 = 200

        ' points
        kp = kp1
        ' With angles on both sides, each beam bolt row counts twice, and a nonzero Dist_H doubles
        ' it again. For example, nbre_cal 3 with both sides and Dist_H set writes 12 elements, 101
        ' to 112.
        If att.c_pos = METAL.e_pos_elt_connec.ensemble Then
            ib_haut = 2
        Else
            ib_haut = 1
        End If
        If att.P_BOU.dia > 0 Then 'poutre
            If att.P_BOU.Dist_H <> 0 Then
                dci = 2
            Else
                dci = 1
            End If
            For nbr = 1 To att.P_BOU.nbre_cal * ib_haut * dci
                kp = kp + 1
                DO4_Write_EltFIL(kp, igFIL, Mat_BOU, CppInf_mat, COMMUN.e_pos_z.mil, COMMUN.e_pos_z.mil, 1, 1, 0)
            Next nbr
        End If

        kp = kp2
        'points
        If att.S_bou.dia > 0 Then 'solive
            If att.S_bou.Dist_H <> 0 Then
                dci = 2
            Else
                dci = 1
            End If
            ' Joist bolts are not multiplied by ib_haut: one element per bolt, doubled only when
            ' Dist_H is nonzero.
            For nbr = 1 To att.S_bou.nbre_cal * dci
                kp = kp + 1
                DO4_Write_EltFIL(kp, igFIL, Mat_BOU, CppSup_sec_, COMMUN.e_pos_z.mil, COMMUN.e_pos_z.mil, 1, 1, 0)
            Next nbr
        End If

        '--------------------------------------
        'Les elements surfaciques
        '----------------------------------

        '**** groupe Poutre ou Poteau
        nbr = 0
        ' J1 and J3 are the two flanges and J2 the web, which is why J2 alone takes thickness
        ' P_tw.
        nbr = nbr + 1
        J1 = nbr

        nbr = nbr + 1
        J2 = nbr

        nbr = nbr + 1
        J3 = nbr

        DO4_Write_EltSRF(J1, igSUR_P, P_numat, P_tf)
        DO4_Write_EltSRF(J2, igSUR_P, P_numat, P_tw)
        DO4_Write_EltSRF(J3, igSUR_P, P_numat, P_tf)

        '**** groupe Solive
        nbr = 10
        nbr = nbr + 1
        J5_Bous = nbr

        nbr = nbr + 1
        J6_Bous = nbr

        nbr = nbr + 1
        J7_Bous = nbr

        DO4_Write_EltSRF(J5_Bous, igSUR_S, S_numat, S_tf)
        DO4_Write_EltSRF(J6_Bous, igSUR_S, S_numat, S_tw)
        DO4_Write_EltSRF(J7_Bous, igSUR_S, S_numat, S_tf)

        'Groupe Cornieres
        kp3 = 21
        kp4 = 22
        kp5 = 23
        kp6 = 24
        C_tf = c_pro.tf
        C_h = c_pro.h
        C_b = c_pro.b

        C_zsup = att.dz - att.C_dz_sup
        C_zinf = C_zsup - att.C_lng

        ' Elements 21 and 22 exist only when an angle sits on the GAUCHE side or on both sides,
        ' and 23 and 24 only on the DROITE side or on both. The outline blocks below follow the
        ' same tests.
        If att.c_pos <> METAL.e_pos_elt_connec.DROITE Then
            DO4_Write_EltSRF(kp3, igSUR_C, C_numat, C_tf)
            DO4_Write_EltSRF(kp4, igSUR_C, C_numat, C_tf)
        End If
        If att.c_pos <> METAL.e_pos_elt_connec.GAUCHE Then
            DO4_Write_EltSRF(kp5, igSUR_C, C_numat, C_tf)
            DO4_Write_EltSRF(kp6, igSUR_C, C_numat, C_tf)
        End If

        ' The 2D form list is written only when at least one section was pushed.
        If DO4_nbsec > 0 Then
            DO4_Write_LstForme2D()
        End If

        ' Index 10 leaves room for the largest flange outline from BL03_S_Plats, which has 8
        ' points starting at index 1.
        ReDim T3dD(10)
        ReDim T3dF(10)
        ReDim T3dG(10)
        ReDim T3dA(10)
        bou_L1 = BL03_LngSol_Coupe
        ' bou_L1 is the half length of the supporting member shown. Zero and the listed special
        ' value fall back to 0.1. A negative value is a multiple of the beam depth, so -1.5 with
        ' P_h 0.3 gives 0.45.
        Select Case bou_L1
            Case 0, -2147484.0!
                bou_L1 = 0.1
            Case Is < 0
                bou_L1 = -bou_L1 * P_h
        End Select
        ' For a beam, the three plates span -bou_L1 to bou_L1 lengthwise, with depth bands 0 to
        ' -P_tf, -P_tf to -P_h+P_tf, and -P_h to -P_h+P_tf. The top of the beam lies at z 0.
        If att.P_typ = BOLERO1.TypObjetML.POU Then
            xref = P_ame
            Call g3d.LstP3D_RECTxz_y(0.0#, -bou_L1, 0.0#, bou_L1, -P_tf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(J1, 4, T3dD)
            Call g3d.LstP3D_RECTxz_y(0.0#, -bou_L1, -P_tf, bou_L1, -P_h + P_tf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(J2, 4, T3dD)
            Call g3d.LstP3D_RECTxz_y(0.0#, -bou_L1, -P_h, bou_L1, -P_h + P_tf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(J3, 4, T3dD)
        Else
            ' For a column, the plates run from bou_L1 down to bou_L1 below the joist bottom (dz -
            ' S_h). At 90 degrees they lie in the xz plane and the joist bears on the web.
            ' Otherwise they lie in the yz plane and the setback becomes half the column depth, so
            ' the joist bears on the flange.
            xs1 = bou_L1
            zs1 = att.dz - S_h - bou_L1
            If Math2d.R2D(att.angle) = 90 Then
                xref = P_ame
                Call g3d.LstP3D_RECTxz_y(0.0#, P_h2, xs1, P_h2 - P_tf, zs1, T3dD, np)
                DO4_Write_PGone3D_LstP3D(J1, 4, T3dD)
                Call g3d.LstP3D_RECTxz_y(0.0#, -(P_h2 - P_tf), xs1, P_h2 - P_tf, zs1, T3dD, np)
                DO4_Write_PGone3D_LstP3D(J2, 4, T3dD)
                Call g3d.LstP3D_RECTxz_y(0.0#, -P_h2, xs1, -(P_h2 - P_tf), zs1, T3dD, np)
                DO4_Write_PGone3D_LstP3D(J3, 4, T3dD)
            Else
                xref = P_h / 2

                Call g3d.LstP3D_RECTyz_X(0.0#, P_h2, xs1, P_h2 - P_tf, zs1, T3dD, np)
                DO4_Write_PGone3D_LstP3D(J1, 4, T3dD)
                Call g3d.LstP3D_RECTyz_X(0.0#, -(P_h2 - P_tf), xs1, P_h2 - P_tf, zs1, T3dD, np)
                DO4_Write_PGone3D_LstP3D(J2, 4, T3dD)
                Call g3d.LstP3D_RECTyz_X(0.0#, -P_h2, xs1, -(P_h2 - P_tf), zs1, T3dD, np)
                DO4_Write_PGone3D_LstP3D(J3, 4, T3dD)
            End If
        End If

        ' ecriture des elements surfacique solives
        '----------------------------------------------
        BL03_S_Plats(att, xref, npINF, T3dF, npAME, T3dA, npSUP, T3dG)

        ' The top flange goes to J5, the bottom flange to J7 and the web to J6. Each takes the
        ' point count, 4 to 8, returned by BL03_S_Plats.
        DO4_Write_PGone3D_LstP3D(J5_Bous, npSUP, T3dG)
        DO4_Write_PGone3D_LstP3D(J7_Bous, npINF, T3dF)
        DO4_Write_PGone3D_LstP3D(J6_Bous, npAME, T3dA)

        ' ss is the extra length added at each end of a bolt segment, beyond the plates it
        ' crosses.
        ss = 0.008
        ReDim T2d(100)
        If att.P_typ = BOLERO1.TypObjetML.POT And att.angle = 0 Then
            x1 = P_h2 + ss + C_tf
            x2 = P_h2 - P_tf - ss
        Else
            x1 = P_ame + ss + C_tf
            x2 = -(P_ame + ss)
        End If

        kp = kp1
        'Cornieres
        If att.c_pos <> METAL.e_pos_elt_connec.GAUCHE Then
            ' i mirrors the angle across the joist web. One leg lies against the supporting face
            ' at -(xref + C_tf/2) and spans S_ame to S_ame + C_b. The other lies against the joist
            ' web and runs from -(xref + C_tf) to -(xref + C_h). Both span C_zinf to C_zsup, that
            ' is C_lng downward from dz - C_dz_sup.
            i = 1
            Jc1 = kp5
            Jc2 = kp6

            Call g3d.LstP3D_RECTxz_y(-(xref + C_tf / 2), S_ame * i, C_zsup, (S_ame + C_b) * i, C_zinf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(Jc1, 4, T3dD)

            Call g3d.LstP3D_RECTyz_X((S_ame + C_tf / 2) * i, -(xref + C_tf), C_zsup, -(xref + C_h), C_zinf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(Jc2, 4, T3dD)
        End If

        If att.c_pos <> METAL.e_pos_elt_connec.DROITE Then
            i = -1
            Jc1 = kp3
            Jc2 = kp4

            Call g3d.LstP3D_RECTxz_y(-(xref + C_tf / 2), S_ame * i, C_zsup, (S_ame + C_b) * i, C_zinf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(Jc1, 4, T3dD)

            Call g3d.LstP3D_RECTyz_X((S_ame + C_tf / 2) * i, -(xref + C_tf), C_zsup, -(xref + C_h), C_zinf, T3dD, np)
            DO4_Write_PGone3D_LstP3D(Jc2, 4, T3dD)
        End If

        ' A joist bolt crosses the joist web plus one angle thickness on each side that has an
        ' angle. For example, S_ame 0.004 with angles on both sides and C_tf 0.008 gives x1 0.02
        ' and x2 -0.02.
        x1 = S_ame + ss
        x2 = -(S_ame + ss)
        If att.c_pos <> METAL.e_pos_elt_connec.GAUCHE Then
            x1 = x1 + C_tf
        End If
        If att.c_pos <> METAL.e_pos_elt_connec.DROITE Then
            x2 = x2 - C_tf
        End If

        ' BL03_Bou2_P2D returns nbou bolt positions in T2d. Each is written as a segment along the
        ' first axis, with T2d.y as the second coordinate and -T2d.x as the third.
        BL03_Bou2_P2D(att, 1, xref, nbou, T2d)

        'Boulons solive
        For kx = 1 To nbou
            DO4_Write_Segment3D(kp2 + kx, x1, T2d(kx).y, -T2d(kx).x, x2, T2d(kx).y, -T2d(kx).x)
        Next kx

        ' Beam or column bolts cross the flange face when the column angle is 0, and the web
        ' otherwise, each time adding the angle thickness C_tf and the margin ss.
        If att.P_typ = BOLERO1.TypObjetML.POT And att.angle = 0 Then
            x1 = -P_h2 + (P_tf + ss)
            x2 = -P_h2 - ss - c_pro.tf
        Else
            x1 = -(P_ame + ss + c_pro.tf)
            x2 = P_ame + ss
        End If

        ' nbou is overwritten here with the count from BL03_Bou1_P2D. These segments keep the
        ' fixed pair of coordinates and vary along the third axis from x1 to x2.
        BL03_Bou1_P2D(att, nbou, T2d)

        'Boulons poutre
        For kx = 1 To nbou
            DO4_Write_Segment3D(kp1 + kx, -T2d(kx).x, T2d(kx).y, x1, -T2d(kx).x, T2d(kx).y, x2)
        Next kx

        DO4_Close()

    End Sub

    ''' <summary>
    ''' Fills the three joist plate outlines, running toward negative Y from the end gap to the far
    ''' cut at Z002. Flanges lie on their mid-planes and the web on X = 0. Each outline has 4
    ''' points, or more when notches apply. The arrays must already hold at least 9 entries.
    ''' </summary>
    Private Sub BL03_S_Plats(ByRef att As t_At3_don, ByRef xS As Single, ByRef npINF As Short, ByRef pINF() As g3d.point3d, ByRef npAME As Short, ByRef pAME() As g3d.point3d,
                ByRef npSUP As Short, ByRef pSUP() As g3d.point3d)
        Dim b_, h_inf, grugePrI, h_grugeP, l_grugeP, h_, grugePrS As Single
        Dim h_ame As Single
        Dim i, j As Short
        Dim h_tf, b_tf As Single
        Dim Z001, Z002, jeuI, jeuS As Single
        Dim dz As Single
        Dim jeu As Single

        ' solive
        h_ame = att.S_sec.pro.h
        b_ = att.S_sec.pro.b / 2
        h_tf = att.S_sec.pro.tf
        b_tf = att.S_sec.pro.tf / 2

        '-----------------------------------------
        ' Decalage par rapport a la solive
        jeu = xS + att.jeu        ' xS: retrait solive
        ' grugeage superieur
        h_ = att.grug_sup.h
        ' All three end distances start from the setback plus att.jeu, then add their own notch
        ' length. For example, xS 0.005, gap 0.01 and a top notch 0.08 long give jeu 0.095.
        grugePrS = att.grug_sup.l
        If grugePrS > 0 Then
            jeu = jeu + grugePrS
        End If

        ' grugeage inferieur
        jeuI = xS + att.jeu
        h_inf = att.grug_inf.h
        grugePrI = att.grug_inf.l
        If grugePrI > 0 Then
            jeuI = jeuI + grugePrI
        End If

        ' grugeage lateral
        jeuS = xS + att.jeu
        h_grugeP = att.grug_lat.h
        l_grugeP = att.grug_lat.l
        If l_grugeP > 0 Then
            jeuS = jeuS + l_grugeP
        End If

        ' Z001 is the web end where no notch applies, and Z002 is the far end, the setback plus
        ' Solive_Xcoup.
        Z001 = xS + att.jeu
        dz = att.dz
        Z002 = xS + Solive_Xcoup(att)

        'semelle superieure
        '--------------------
        j = 1
        ' With a lateral notch, the flange steps in by h_grugeP at distance jeuS on each edge
        ' before reaching its end at jeu, giving 8 points. Without one, it is a plain 4-point
        ' rectangle.
        pSUP(j).X = -b_
        pSUP(j).Y = -Z002

        If l_grugeP > 0 Then
            j = j + 1
            pSUP(j).X = -b_
            pSUP(j).Y = -jeuS

            j = j + 1
            pSUP(j).X = (-b_ + h_grugeP)
            pSUP(j).Y = -jeuS

            j = j + 1
            pSUP(j).X = (-b_ + h_grugeP)
            pSUP(j).Y = -jeu
        Else
            j = j + 1
            pSUP(j).X = -b_
            pSUP(j).Y = -jeu
        End If
        If l_grugeP > 0 Then
            j = j + 1
            pSUP(j).X = (b_ - h_grugeP)
            pSUP(j).Y = -jeu

            j = j + 1
            pSUP(j).X = (b_ - h_grugeP)
            pSUP(j).Y = -jeuS

            j = j + 1
            pSUP(j).X = (b_)
            pSUP(j).Y = -jeuS
        Else
            j = j + 1
            pSUP(j).X = b_
            pSUP(j).Y = -jeu
        End If

        j = j + 1
        pSUP(j).X = (b_)
        pSUP(j).Y = -Z002

        ' The top flange is placed on its mid-plane, half a flange thickness below dz.
        For i = 1 To j
            pSUP(i).Z = att.dz - b_tf
        Next i
        npSUP = j

        'semelle inferieure
        '--------------------
        j = 1
        ' The bottom flange follows the same outline but ends at jeuI, and its mid-plane sits at
        ' dz - h + tf/2.
        pINF(j).X = -b_
        pINF(j).Y = -Z002

        If l_grugeP > 0 Then
            j = j + 1
            pINF(j).X = -b_
            pINF(j).Y = -jeuS

            j = j + 1
            pINF(j).X = (-b_ + h_grugeP)
            pINF(j).Y = -jeuS

            j = j + 1
            pINF(j).X = (-b_ + h_grugeP)
            pINF(j).Y = -jeuI
        Else
            j = j + 1
            pINF(j).X = -b_
            pINF(j).Y = -jeuI
        End If
        If l_grugeP > 0 Then
            j = j + 1
            pINF(j).X = (b_ - h_grugeP)
            pINF(j).Y = -jeuI

            j = j + 1
            pINF(j).X = b_ - h_grugeP
            pINF(j).Y = -jeuS

            j = j + 1
            pINF(j).X = b_
            pINF(j).Y = -jeuS
        Else
            j = j + 1
            pINF(j).X = b_
            pINF(j).Y = -jeuI
        End If

        j = j + 1
        pINF(j).X = (b_)
        pINF(j).Y = -Z002

        For i = 1 To j
            pINF(i).Z = att.dz - h_ame + b_tf
        Next i
        npINF = j

        'ame
        '-------------------
        j = 1
        ' The web runs between the inner flange faces. A top notch cuts a step to depth h_ at
        ' distance jeu, and a bottom notch cuts a step of height h_inf at jeuI. Unnotched corners
        ' stay at Z001.
        pAME(1).X = 0
        pAME(1).Y = -Z002
        pAME(1).Z = dz - h_tf

        If grugePrS > 0 Then
            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -jeu
            pAME(j).Z = dz - h_tf

            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -jeu
            pAME(j).Z = dz - h_

            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -Z001
            pAME(j).Z = dz - h_
        Else
            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -Z001
            pAME(j).Z = dz - h_tf
        End If
        If grugePrI > 0 Then
            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -Z001
            pAME(j).Z = dz - h_ame + h_inf

            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -jeuI
            pAME(j).Z = dz - h_ame + h_inf

            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -jeuI
            pAME(j).Z = dz - h_ame + h_tf
        Else
            j = j + 1
            pAME(j).X = 0
            pAME(j).Y = -Z001
            pAME(j).Z = dz - h_ame + h_tf
        End If

        j = j + 1
        pAME(j).X = 0
        pAME(j).Y = -Z002
        pAME(j).Z = dz - h_ame + h_tf
        npAME = j

    End Sub


    ''' <summary>
    ''' Returns the 2D screen extents, in Xmin to Ymax, of a box enclosing the supporting member,
    ''' the joist and the angles. The box is projected through g3d.G3D_Point3DtoPoint2D.
    ''' </summary>
    Public Sub BL03_LimStr_Pers(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, ByRef att As t_At3_don)

        '** Partie cornieres
        Dim C_Sec As METAL.Tprof

        Dim w, ss, ylarg As Single
        Dim homol As Boolean
        Dim nx, ny, nz As Short
        Dim Max_dep_bou_Z As Single
        Dim point2D As Math2d.point2D
        Dim point3D3 As g3d.point3d

        '** Partie Poutre
        Dim P_Sec As METAL.Tprof = att.P_SEC.pro

        '** Partie solive
        Dim S_Sec As METAL.Tprof = att.S_sec.pro
        C_Sec = att.C_Sec.pro

        ' Max_dep_bou_Z is the largest of the three notch lengths. For a beam it can extend the
        ' box past the angles.
        Max_dep_bou_Z = Math2d.maxis(att.grug_inf.l, att.grug_sup.l, att.grug_lat.l, -939393, -939393, -939393, -939393)

        Dim xsol, xfin, xdeb, jeux, zdeb0, zmax, zmin As Single
        Select Case att.P_typ
            Case BOLERO1.TypObjetML.POT
                ' For a column, xfin keeps its default 0, so the x range runs from -P_h/2 to 0.
                xdeb = -P_Sec.h / 2
                ylarg = Math2d.maxi(S_Sec.b, P_Sec.h) / 2 + 0.1
                zmax = att.dz + 0.2
                zmin = att.dz - S_Sec.h - 0.4

            Case BOLERO1.TypObjetML.POU
                ' For a beam, xfin reaches the web face plus the gap plus the larger of the angle
                ' size and the longest notch, then adds a 0.1 margin.
                xdeb = -P_Sec.b / 2
                jeux = P_Sec.tw / 2 + att.jeu
                xfin = Math2d.maxis(-P_Sec.b / 2, jeux + Math2d.maxi(C_Sec.h, C_Sec.b), jeux + Max_dep_bou_Z, -939393, -939393, -939393, -939393) + 0.1
                zmax = Math2d.maxi(0, att.dz)
                zmin = Math2d.mini(-P_Sec.h, att.dz - S_Sec.h)
                ylarg = S_Sec.b / 2 + 0.1
        End Select

        '-------------------------------
        '**arrondi des mins et des max
        w = (xfin - xdeb) / 2 * 1.2

        ' The x and z ranges are each widened by 20% about their centre. For example, zmax 0 and
        ' zmin -0.3 give a centre of -0.15 and a half-height of 0.18, so -0.33 to 0.03.
        xsol = (xfin + xdeb) / 2

        ss = (zmax - zmin) / 2 * 1.2

        zdeb0 = (zmax + zmin) / 2

        '-----------------------------------
        homol = False

        ' The eight box corners take the z range as their second coordinate and ±ylarg as their
        ' third.
        For nx = -1 To 1 Step 2
            For ny = -1 To 1 Step 2
                For nz = -1 To 1 Step 2

                    point3D3 = g3d.XYZ_Point3D(xsol + w * nx, zdeb0 + ss * ny, ylarg * nz)
                    point2D = g3d.G3D_Point3DtoPoint2D(point3D3)
                    ' The first projected corner sets all four limits, and each later corner only
                    ' widens them through Math2d.maxmin.
                    If (homol = False) Then
                        Xmin = point2D.x
                        Xmax = point2D.x
                        Ymin = point2D.y
                        Ymax = point2D.y

                        homol = True
                    Else

                        Math2d.maxmin(point2D.x, Xmax, Xmin, True)
                        Math2d.maxmin(point2D.y, Ymax, Ymin, True)
                    End If
                Next nz

            Next ny

        Next nx
    End Sub


End Module
