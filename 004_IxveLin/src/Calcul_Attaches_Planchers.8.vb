Imports IxveLin.Acier_m
Imports P = IxveLin.Platine
Imports COMMUN = IxveLin.Commun
Imports METAL = IxveLin.Section_Acier
Imports IxveLin.Calcul_Assemblage_Boulonne
Imports BOLERO1 = MetalLib.ML1_BOLERO

Partial Module Calcul_Attaches_Planchers


#Region "Edition RTF"

    ''' <summary>
    ''' The r parameter is not read here; everything printed comes from a and the module's shared
    ''' state.
    ''' </summary>
    Public Sub At3_Ed_Cmn(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
                             ByRef a As t_At3_don, ByRef r As t_Att3_res, _
                             Optional ByVal Ed_DetailPROF As Boolean = True)

        Dim ToutIdentique, GrugEdite As Boolean

        Dim n As Short
        Dim ColPince As Short
        Dim entete As String = ""

        ' Under rac "BL" a title line is written first, and the detailed block below is forced on
        ' whatever sys(20) holds.
        If COMMUN.rac = "BL" Then
            RTF_module.rtfPtitre(rtf, -44, "", False, False, False, False, False, False)
        End If

        If COMMUN.sys(20) = 1 Or COMMUN.rac = "BL" Then

            If uRTF Then

                RTFtab_TabSec_ini(rtf, "", 4, False)

                If Ed_DetailPROF Then
                    RTFtab_TabSec_lin(rtf, IIf(a.P_typ = BOLERO1.TypObjetML.POT, -42, -43), a.P_SEC, a.P_numat, False, 1)
                    RTFtab_TabSec_lin(rtf, -45, a.S_sec, a.S_numat, False, 1)
                End If

                RTFtab_set_Align(2, 1, 1)

                ' GrugEdite goes by reference to all three notch calls, so the bottom, top and
                ' side calls share one flag across them.
                At3_EdGrug(rtf, a.grug_inf, "bas", GrugEdite)
                At3_EdGrug(rtf, a.grug_sup, "haut", GrugEdite)
                At3_EdGrug(rtf, a.grug_lat, "latéraux", GrugEdite)

                RTFtab_set_Align(1, 1, 1)

                RTFtab_init_Text()
                RTFtab_text(1) = IIf(a.c_pos = METAL.e_pos_elt_connec.ensemble, "2 connecteurs", "1 connecteur")

                RTFtab_text(2) = METAL.LibelléSection(a.C_Sec, False, 1, 1000, False, -1)

                RTFtab_val(3, a.C_Sec.pro.h, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_val(4, a.C_Sec.pro.tw, 0, False, RTF_module.e_ZeroMode.formated)
                ' Flange width, flange thickness and radius are left blank when b equals tw, which
                ' the code treats as a profile without a distinct flange.
                If a.C_Sec.pro.b <> a.C_Sec.pro.tw Then
                    RTFtab_val(5, a.C_Sec.pro.b, 0, False, RTF_module.e_ZeroMode.formated)
                    RTFtab_val(6, a.C_Sec.pro.tf, 0, False, RTF_module.e_ZeroMode.formated)
                    RTFtab_val(7, a.C_Sec.pro.r, 0, False, RTF_module.e_ZeroMode.formated)
                End If
                ' Material columns stay empty when C_numat is 0, so index 0 is never looked up in
                ' Materiau.
                If a.C_numat > 0 Then
                    RTFtab_text(8) = COMMUN.NomMateriau(a.C_numat)
                    RTFtab_val(9, COMMUN.Materiau(a.C_numat).fy, 0, False, RTF_module.e_ZeroMode.formated)
                End If
                RTFtab_WriteLine(rtf, False, False, False, 0, False)

                ' The length row is added only for a computed connector (a.cal); the same flag
                ' gates the length line in the text layout.
                If a.cal Then
                    RTFtab_init_Text()
                    RTFtab_set_Align(2, 1, 1)
                    RTFtab_text(1) = "Longueur"
                    RTFtab_val(3, a.C_lng, 0, False, RTF_module.e_ZeroMode.formated)
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                    RTFtab_set_Align(1, 1, 1)
                End If

                RTFtab_end(rtf, False)

            Else
                If Ed_DetailPROF Then

                    ' When all three members use the same material, it is printed once here and
                    ' the per-section material lines below are skipped. A zero material number
                    ' prints nothing.
                    ToutIdentique = a.S_numat = a.P_numat And a.S_numat = a.C_numat
                    If ToutIdentique Then
                        n = a.P_numat
                        ' fy is divided by 1000 for the text layout only; the table layout passes
                        ' fy unscaled.
                        If n <> 0 Then rtfPusinS1V2(rtf, -41, COMMUN.NomMateriau(n), COMMUN.Materiau(n).fy / 1000)
                        stl()
                    End If

                    Pimag(IIf(a.P_typ = BOLERO1.TypObjetML.POT, -42, -43), True)

                    '##SECTION
                    If a.P_SEC.nuprf <> 0 Then PusinS(-29, METAL.LibelléSection(a.P_SEC, False, 1, 1000, False, -1), "", "")

                    ImprDim_m(a.P_SEC.pro)
                    If Not ToutIdentique Then
                        n = a.P_numat
                        If n <> 0 Then rtfPusinS1V2(rtf, -41, COMMUN.NomMateriau(n), COMMUN.Materiau(n).fy / 1000)
                    End If

                    Pimag(-45, True)

                    If a.S_sec.nuprf <> 0 Then PusinS(-29, METAL.LibelléSection(a.S_sec, False, 1, 1000, False, -1), "", "")

                    ' Carried-section dimensions are skipped only when both sections share the
                    ' same nonzero catalogue profile number. A zero nuprf always prints the
                    ' dimensions.
                    If a.S_sec.nuprf = 0 Or a.S_sec.nuprf <> a.P_SEC.nuprf Then ImprDim_m(a.S_sec.pro)

                    If Not ToutIdentique Then
                        n = a.S_numat
                        If n <> 0 Then rtfPusinS1V2(rtf, -41, COMMUN.NomMateriau(n), COMMUN.Materiau(n).fy / 1000)
                    End If
                    stl()
                End If
            End If

            If uRTF Then

                RTFTab_LineStart(rtf, "", False, True, 4, 2, "-320", 7)
                RTFTab_LineEFP(rtf, "Effort Ty Maximum", a.MaxAbsRy, "", 0)
                RTFTab_LineTX(rtf, "", a.txtrv, "", 0)

            Else

                PusinV(-21, a.MaxAbsRy, 0, 0, 0)

                ' The -22 index reaches P_TxTrv as a numeric string, so P_TxTrv looks up the
                ' matching text entry.
                P_TxTrv(rtf, -22, a.txtrv)
                stl()

                At3_EdGrug(rtf, a.grug_inf, imagex(-18, 1), GrugEdite)
                At3_EdGrug(rtf, a.grug_sup, imagex(-18, 3), GrugEdite)
                At3_EdGrug(rtf, a.grug_lat, imagex(-18, 4), GrugEdite)
            End If

            ' The offset line is written only for a nonzero dz. The text layout prints dz * 1000,
            ' the table layout dz as stored.
            If a.dz Then
                If uRTF Then
                    RTFTab_LineDIM(rtf, "Décalage", a.dz, "", 0)
                Else
                    PusinV(-23, a.dz * 1000, 0, 0, 0)
                End If
            End If

            If uRTF Then

                RTFTab_Line(rtf, -26, "", "", "", 0, "")

                RTFtab_set_Align(2, 1, 1)

                ' The angle row is omitted when |angle| ≤ 0.0001, so a connection that is square
                ' within rounding shows only the gap.
                If Math.Abs(a.angle) > 0.0001 Then RTFTab_LineROT(rtf, "angle", a.angle, "", 0)
                RTFTab_LineDIM(rtf, "jeu", a.jeu, "", 0)

                RTFtab_set_Align(1, 1, 1)
                RTFtab_end(rtf, True)
            Else

                Pimag(-26, True)

                ' v(1) must be filled before usin builds the angle line below, which adds the
                ' flange or web label only for a POT carrier.
                v(1) = Math2d.R2D(a.angle)
                If a.P_typ = BOLERO1.TypObjetML.POT Then
                    If a.face_prof_porteur = METAL.e_face_profil.aile Then
                        entete = imagex(-51, 2)
                    Else
                        entete = imagex(-51, 1)
                    End If
                    entete = " (" & entete & ")"

                End If
                COMMUN.PrintLine(Nued, usin(imag(-24, False, False) & entete))

                PusinV(-25, a.jeu * 1000, 0, 0, 0)

            End If

        Else
            ToutIdentique = False
        End If

        ' In the text layout the connector block is printed here. In the table layout it was
        ' written in the header table, so it is missing when that block is skipped.
        If Not uRTF Then

            rtfPimag(rtf, -27, True, 0, 0, 0)
            rtfPusinS(rtf, -29, IIf(a.c_pos = METAL.e_pos_elt_connec.ensemble, "2", "") & METAL.LibelléSection(a.C_Sec, False, 1, 1000, False, -1), "", "", "")
            If a.cal Then rtfPusinV(rtf, -30, a.C_lng * 1000, 0, 0, 0)

            n = a.C_numat
            If n <> 0 Then rtfPusinS1V2(rtf, -41, COMMUN.NomMateriau(n), COMMUN.Materiau(n).fy / 1000)

        End If

        If uRTF Then

            RTFtab_Raz()

            RTFtab_inicol(1, "Eléments", 3, "", "", 1, "G", 5)
            RTFtab_inicol_DIM(2, "Diam", 2)
            RTFtab_inicol_DIM(3, "Trusq", 2)
            RTFtab_inicol_DIM(4, "Pince V", 2)
            RTFtab_inicol(5, "Nbr V", 2, "", "", 1, "D", 5)
            ' The Dist H column exists only if either bolt group has a positive Dist_H_cal, and
            ' that shifts the edge-warning column. With Dist H it is column 7, without it column
            ' 6.
            If a.P_BOU.Dist_H_cal > 0 Or a.S_bou.Dist_H_cal > 0 Then RTFtab_inicol_DIM(6, "Dist H", 2)

            ColPince = CShort(IIf(a.P_BOU.Dist_H_cal > 0 Or a.S_bou.Dist_H_cal > 0, 7, 6))
            If a.P_BOU.pb_pince Or a.S_bou.pb_pince Then RTFtab_inicol(ColPince, "", 3, "", "", 1, "G", 5)


            ' The title text holds RTF control words that subscript the stress symbol. The stress
            ' is scaled by 1000 before valPRS formats it with Unit_PRS.
            Dim titre As String = "#-613# - #-615# " & ChgComma(a.Classe_bou, "", "", "", "", "", "") & " (\symbol s\sub red \nosupersub =" & _
                                    valPRS(a.sigmared_bou * 1000) & Unit_PRS() & ")"
            RTFtab_Start(rtf, titre, True, True, Ed_Unit <> 0, 0)

            RTFtab_init_Text()
            RTFtab_text(1) = "Porteur"

            ' A diameter of 0 marks a welded side: only "Soudure" is shown and the bolt cells stay
            ' empty. Otherwise the diameter is shown divided by 1000.
            If a.P_BOU.dia = 0 Then
                RTFtab_text(2) = "Soudure"
            Else
                RTFtab_val(2, a.P_BOU.dia / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_val(3, a.P_BOU.trusq_cal, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_val(4, a.P_BOU.pince_cal, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_text(5) = a.P_BOU.nbre_cal
                If a.P_BOU.Dist_H_cal > 0 Then
                    RTFtab_val(6, a.P_BOU.Dist_H_cal, 0, False, RTF_module.e_ZeroMode.formated)
                End If
            End If
            ' The warning is written into ColPince, which was declared above only when at least
            ' one of the two pb_pince flags is set.
            If a.P_BOU.pb_pince Then RTFtab_text(ColPince) = "Pince!!!"
            RTFtab_WriteLine(rtf, False, False, False, 0, False)

            RTFtab_text(1) = "Porté"
            If a.S_bou.dia = 0 Then
                RTFtab_text(2) = "Soudure"
            Else
                RTFtab_val(2, a.S_bou.dia / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_val(3, a.S_bou.trusq_cal, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_val(4, a.S_bou.pince_cal, 0, False, RTF_module.e_ZeroMode.formated)
                RTFtab_text(5) = a.S_bou.nbre_cal
                If a.S_bou.Dist_H_cal > 0 Then
                    RTFtab_val(6, a.S_bou.Dist_H_cal, 0, False, RTF_module.e_ZeroMode.formated)
                End If
            End If
            If a.S_bou.pb_pince Then RTFtab_text(ColPince) = "Pince!!!"
            RTFtab_WriteLine(rtf, False, False, False, 0, False)

            RTFtab_end(rtf, True)

        Else
            ' The text layout prints the bolt class and reduced stress, then one description line
            ' per side built from LibelléBouAtt and LibelléBouAtt2.
            rtfPimag(rtf, -37, True, 0, 0, 0)
            rtfPusinV(rtf, -54, a.Classe_bou, a.sigmared_bou, 0, 0)
            rtfPusinS(rtf, -39, LibelléBouAtt(a.P_BOU) & LibelléBouAtt2(a.P_BOU), "", "", "")
            rtfPusinS(rtf, -40, LibelléBouAtt(a.S_bou) & LibelléBouAtt2(a.S_bou), "", "", "")
        End If

        ' These closing notes are independent, so both can be printed, with the -61 note before
        ' the -60 note.
        If a.DeformationGenante Then
            rtfPimag(rtf, -61, True, 0, 0, 0)
        End If
        If a.FiletageNoCis Then
            rtfPimag(rtf, -60, True, 0, 0, 0)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' img is either a numeric string, used as an index into imag, or literal text used as is. The
    ''' optional Comment is appended after a space.
    ''' </summary>
    Private Sub P_TxTrv(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal img As String, ByVal tx As Single, Optional ByRef Comment As String = "")

        ' The ratio is stored as a percentage in the shared slot v(1) before usin formats the
        ' line. For example, tx = 0.85 gives 85.
        v(1) = tx * 100
        If IsNumeric(img) Then
            img = imag(CShort(Val(img)), False, False)
        End If
        ' A ratio above 1 gets a row of exclamation marks. For example, tx = 1.2 stores 120 and is
        ' flagged, while exactly 1 is not.
        rtfPRINT(rtf, usin(img) & IIf(tx > 1, "  !!!!!!!!!!!!!", "") & " " & Comment, True, False, False)

    End Sub

#End Region


End Module
