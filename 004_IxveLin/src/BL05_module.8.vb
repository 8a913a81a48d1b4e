' Performs and reports the plate and bolt check of a bracing connection, keeping the working
' values in the shared record don5. Verif5_pla runs in two passes. A call with fedition False
' fills don5 with dimensions and defaults, stores the weld thickness eq and the bolt figure ci in
' module fields, then runs the rectangular-plate bolt computation. A later call with fedition True
' only prints, so it depends on eq and ci from the earlier pass. SavBou, set_d and print_N1total
' serve the bolt layout and the result tables.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Math2d
Imports METAL

Imports EF
Imports COMMUN
Imports RDM
Imports OSSATURE
Imports CONSTANT
Imports DATAGEO

Partial Module BL05_module

    ' verifications :
    ' Epaisseur plat
    '
    Private ci As Single
    ''' <summary>
    ''' Largest web thickness tw among the diagonals; it is printed as the weld thickness and widens
    ''' the automatic plate width by 2*eq.
    ''' </summary>
    Private eq As Single

    ''' <summary>
    ''' Appends a combination to lstcmb(1..R5_NbMax) unless its base is undefined or SameNewNuCmb
    ''' finds it already stored, so the list holds no duplicates.
    ''' </summary>
    Private Sub stockcmb(ByRef nucmb As CmbAuto_Module.t_NewNuCmb)
        Dim i As Short
        If nucmb.Base = e_typcombi.NONDEFINI Then Exit Sub
        For i = 1 To R5_NbMax
            If SameNewNuCmb(lstcmb(i), nucmb) Then Exit Sub
        Next
        R5_NbMax = R5_NbMax + 1
        lstcmb(R5_NbMax) = nucmb
    End Sub


    ''' <summary>
    ''' The printing pass reads values set by an earlier computing pass. In that computing pass,
    ''' each "_ini" input is copied again before defaults apply, so rerunning gives the same result.
    ''' Zero means "automatic", and a negative value is a multiple of a reference size.
    ''' </summary>
    Public Sub Verif5_pla(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByRef fedition As Boolean = False)
        ' The printing branch returns before any computation, on both the table and the paragraph
        ' path.
        If fedition Then
            If uRTF Then
                RTFTab_LineStart(rtf, 414, False, True, 4, 2, "-320", 7)
                RTFTab_LineDIM(rtf, "Epaisseur soudure", eq / 1000, "", 0)
                RTFTab_LineDIM(rtf, "Jeu rondelle/soudure", O5_jeu_ecrou_soud / 1000, "", 0)
                RTFTab_LineDIM(rtf, "Rayon rondelle", ci / 2 / 1000, "", 0)
                RTFtab_end(rtf, False)
                RTFTab_LineStart(rtf, 419, False, True, 4, 2, "-320", 7)
                RTFTab_LineDIM(rtf, "diamétre trou boulon (\symbol f" & RTFindice("tr") & ")", don5.Bou_dtr / 1000, "", 0)
                RTFtab_end(rtf, False)
                ' The gusset block is printed only when a gusset exists. Its heading and last line
                ' are flagged when the bolt distance to the gusset is below its minimum.
                If don5.gous_e > 0 Then
                    RTFTab_LineStart(rtf, 468, don5.d_bou_gous < don5.d_bou_gous_min, True, 4, 2, "-320", 7)
                    RTFTab_LineDIM(rtf, "Epaisseur soudure", don5.gous_asoud / 1000, "", 0)
                    RTFTab_LineDIM(rtf, "Jeu rondelle/soudure", O5_jeu_ecrou_soud / 1000, "", 0)
                    RTFTab_LineDIM(rtf, "Rayon rondelle", ci / 2 / 1000, "", 0)
                    RTFTab_LineDIM(rtf, "--> valeur minimum", don5.d_bou_gous_min / 1000, "", 2)
                    RTFTab_LineDIM(rtf, "d boulons/gousset", don5.d_bou_gous / 1000, IIf(don5.d_bou_gous < don5.d_bou_gous_min, "!!!!!", ""), 0)
                    RTFtab_end(rtf, False)
                    Exit Sub
                End If
            Else
                rtfPimag(rtf, 414, True, 0, 0, 0)
                rtfPusinV(rtf, 415, eq, 0, 0, 0)
                rtfPusinV(rtf, 416, O5_jeu_ecrou_soud, 0, 0, 0)
                rtfPusinV(rtf, 469, ci / 2, 0, 0, 0)
                rtfPimag(rtf, 419, True, 0, 0, 0)
                rtfPusinS1V2(rtf, 420, "dtr", don5.Bou_dtr)
                If don5.gous_e > 0 Then
                    rtf.SetBold(True)
                    rtfPimag(rtf, 468, True, 0, 0, 0)
                    rtf.SetBold(False)
                    rtfPusinV(rtf, 415, don5.gous_asoud, 0, 0, 0)
                    rtfPusinV(rtf, 416, O5_jeu_ecrou_soud, 0, 0, 0)
                    rtfPusinV(rtf, 469, ci / 2, 0, 0, 0)
                    rtfPusinV(rtf, 470, don5.d_bou_gous_min, 0, 0, 0)
                    rtfPusinV1S2(rtf, 471, don5.d_bou_gous, IIf(don5.d_bou_gous < don5.d_bou_gous_min, "!!!!!", ""))
                End If
            End If
            Exit Sub
        End If


        BL05_ini_Plntrv_diags()
        Dim I, j As Short
        ' on retient l'acier du plat
        '
        j = don5.Plat_numat
        If j = 0 Then j = don5.diag(1).numat
        ' Steel choice: the plate material, else the first diagonal's, else a fixed 24.
        If j = 0 Then
            don5.Plat_SigmaAdm = 24
        Else
            don5.Plat_SigmaAdm = Materiau(j).fy / 1000
        End If

        ' diametre des boulons centraux ou sur le poteau
        ' donne surface du boulon, dtrou, sigma admissible
        BL5_bou_dia(don5.BOU_Dia, don5.Bou_dtr, don5.Bou_surf, ci)
        BL5_cls_SigAdm(don5.bou_cls, don5.bou_SigmaAdm)

        eq = 0
        For I = 1 To don5.nbre_diag
            eq = maxi(eq, don5.diag(I).section.pro.tw)
        Next I

        ' initialisation
        ' Plat
        '
        Dim profil_plat_att As Tprof
        ' profil_nul stays at its default, so a ridge attachment contributes zero web, root and
        ' flange sizes to the spacing and stiffener defaults below.
        Dim profil_nul As Tprof
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_faitage
                profil_plat_att = profil_nul
            Case e5_typatt.e5_att_plat_poteau
                profil_plat_att = don5.prim_section.pro
        End Select


        don5.Plat_E = don5.Plat_E_ini
        don5.Plat_B = don5.Plat_B_ini


        ' The plate type is forced to rectangular here, so every PlatRect test below holds and
        ' only the rectangular case runs.
        don5.TypPla = e5_typpla.PlatRect
        If don5.Plat_E = 0 And don5.TypPla = e5_typpla.PlatRect Then
            If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
                don5.Plat_E = O5_EDef_Plat_Fai
            Else
                don5.Plat_E = O5_EDef_Plat_Pot
            End If
            If don5.Plat_E = 0 Then don5.Plat_E = 20
        End If

        don5.BridR_Bou_Nb = don5.BridR_Bou_NbIni
        If don5.BridR_Bou_Nb = 0 Then don5.BridR_Bou_Nb = 2
        If don5.gous_e > 0 And don5.TypPla = e5_typpla.PlatRect Then
            don5.gous_b = don5.gous_b_ini
            ' A gusset width of 0 becomes -2. A negative width is a multiple of the larger plate
            ' overhang, e.g. overhangs 60 and 80 give 2*80 = 160.
            If don5.gous_b = 0 Then don5.gous_b = -2
            If don5.gous_b < 0 Then
                don5.gous_b = -don5.gous_b * maxi(don5.Plat_débord_inf, don5.Plat_débord_sup)
            End If
            don5.gous_asoud = cal_asoud(don5.gous_asoud_ini, don5.gous_e)
            ' Smallest allowed distance from the gusset face to a bolt axis: weld throat, nut
            ' clearance and washer radius.
            don5.d_bou_gous_min = don5.gous_asoud + O5_jeu_ecrou_soud + ci / 2
        End If
        don5.RaidPlaBouCent.asoud = cal_asoud(don5.RaidPlaBouCent.asoud_ini, don5.RaidPlaBouCent.e)
        don5.RaidPlaInf.asoud = cal_asoud(don5.RaidPlaInf.asoud_ini, don5.RaidPlaInf.e)
        don5.RaidPlaSup.asoud = cal_asoud(don5.RaidPlaSup.asoud_ini, don5.RaidPlaSup.e)

        don5.Bou_dy = don5.Bou_dy_ini
        Select Case don5.Bou_dy
            Case 0
                ' Automatic spacing is 3 bolt holes per gap, e.g. hole 18 with 2 bolts gives 54.
                ' With a gusset it becomes 2*d_min + gusset thickness rounded to 0.1, e.g. 2*25 +
                ' 10 = 60.
                don5.Bou_dy = 3 * don5.Bou_dtr * (don5.BridR_Bou_Nb - 1)
                If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then don5.Bou_dy = maxi(don5.Bou_dy, profil_plat_att.tw + profil_plat_att.r + ci)
                If don5.gous_e > 0 And don5.TypPla = e5_typpla.PlatRect Then
                    don5.Bou_dy = CInt((2 * don5.d_bou_gous_min + don5.gous_e) * 10) / 10
                End If
            Case Is < 0
                don5.Bou_dy = -don5.Bou_dy * don5.Bou_dtr
        End Select
        If don5.BridR_Bou_Nb > 1 Then
            ' Gap from the gusset face to each bolt: half the spacing per gap minus the gusset
            ' thickness, e.g. (60/1 - 10)/2 = 25. In the automatic gusset case this equals
            ' d_bou_gous_min.
            don5.d_bou_gous = Math.Round((don5.Bou_dy / (don5.BridR_Bou_Nb - 1) - don5.gous_e) / 2, 1)
        Else
            don5.d_bou_gous = 0
        End If
        ' 999 asks for the column flange width on a column attachment; elsewhere it falls back to
        ' the automatic search.
        If don5.Plat_B = 999 Then
            If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
                don5.Plat_B = don5.prim_section.pro.b
            Else
                don5.Plat_B = 0
            End If
        End If
        If don5.Plat_B = 0 Then
            ' recherche plat
            ' recherche largeur diagonale max
            '
            Dim DBprD As Single = 0
            Dim b_diag As Single
            For I = 1 To don5.nbre_diag
                With don5.diag(I)
                    ' A rotated K section presents its depth h instead of its width b.
                    If (.tourne And (.section.pro.typ = e_SectionForm.K)) Then
                        b_diag = .section.pro.h
                    Else
                        b_diag = .section.pro.b
                    End If
                End With
                DBprD = maxi(DBprD, b_diag)
            Next I
            ' Width must cover the widest diagonal plus a weld on each side, and the bolt group
            ' plus 1.5 holes of edge distance each side.
            don5.Plat_B = maxi(DBprD + 2 * eq, don5.Bou_dy + 3 * don5.Bou_dtr)
        End If
        ' Widest bolt spacing that still keeps 1.5 holes of edge distance on each side.
        don5.bou_dy_max = don5.Plat_B - 3# * don5.Bou_dtr

        If don5.Plat_H_ini = 0 Then
            don5.Plat_H = don5.Pla_Hmin + don5.Plat_débord_sup + don5.Plat_débord_inf
        Else
            don5.Plat_H = don5.Plat_H_ini
        End If

        ' caracteristiques de la raidisseur du poteau
        If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
            don5.RaidPot.b = don5.RaidPot.b_ini
            ' Default stiffener width is one flange outstand, (b - tw)/2.
            If don5.RaidPot.b = 0 Then don5.RaidPot.b = (profil_plat_att.b - profil_plat_att.tw) / 2
            don5.RaidPot.h = don5.RaidPot.H_ini
            Dim hmax As Single
            ' Clear web depth between flanges; it caps the stiffener height.
            hmax = don5.prim_section.pro.h - 2 * don5.prim_section.pro.tf
            Select Case don5.RaidPot.h
                Case 0
                    don5.RaidPot.h = hmax
                Case Is < 0
                    ' A negative height is a fraction of the clear depth, e.g. -0.5 gives half of
                    ' hmax.
                    don5.RaidPot.h = -hmax * don5.RaidPot.h
            End Select
            don5.RaidPot.h = mini(don5.RaidPot.h, hmax)
            don5.RaidPot.asoud = cal_asoud(don5.RaidPot.asoud_ini, don5.RaidPot.e)
            don5.RaidPlaBouCent.asoud = cal_asoud(don5.RaidPlaBouCent.asoud_ini, don5.RaidPlaBouCent.e)
        Else
            ' Without a column, the column stiffener is zeroed so later steps see no stiffener.
            don5.RaidPot.b = 0
            don5.RaidPot.h = 0
            don5.RaidPot.e = 0
        End If

        don5.bou_pince_sup = don5.bou_psup_ini
        ' Negative end distances are multiples of the hole diameter, e.g. -1.5 with hole 18 gives
        ' 27.
        If don5.bou_pince_sup < 0 Then don5.bou_pince_sup = -don5.bou_pince_sup * don5.Bou_dtr
        don5.bou_pince_inf = don5.bou_pinf_ini
        If don5.bou_pince_inf < 0 Then don5.bou_pince_inf = -don5.bou_pince_inf * don5.Bou_dtr

        don5.nuDiagInf = 1
        don5.nuDiagSup = 1
        ' With two diagonals, the second one is taken as the lower diagonal when it lies below the
        ' first, otherwise as the upper one. With one diagonal, both indices point to it.
        If don5.nbre_diag = 2 Then
            If don5.pos_diag2_1 = e_alignt_vertical.DESSOUS Then
                don5.nuDiagInf = 2
            Else
                don5.nuDiagSup = 2
            End If
        End If
        Dim e, alpha, hauteur As Single

        Select Case don5.TypPla
            Case e5_typpla.PlatRect
                With res5.barre(don5.nuDiagSup)
                    e = .LARGEUR
                    hauteur = .hauteur
                    ' The angle is measured from the normal to the plate. The default stiffener
                    ' height below spans the bar depth along that slope, minus the part cut off by
                    ' the stiffener thickness. For example, alpha 30°, depth 100 and thickness 10
                    ' give 200 - 17.3 = 182.7.
                    alpha = ang_diag_prim(don5.nuDiagSup) - PI / 2
                End With
                don5.RaidPlaSup.b = don5.RaidPlaSup.b_ini
                If don5.RaidPlaSup.b = 0 Then
                    If don5.PosRaidPlaSup = 0 Then
                        ' Default width fills the plate from the bar (or from the gusset when
                        ' PosRaidPlaSup is set) to the edge.
                        don5.RaidPlaSup.b = (don5.Plat_B - e) / 2
                    Else
                        don5.RaidPlaSup.b = (don5.Plat_B - don5.gous_e) / 2
                    End If
                End If
                don5.RaidPlaSup.h = don5.RaidPlaSup.H_ini
                If don5.RaidPlaSup.h = 0 Then
                    don5.RaidPlaSup.h = Math.Abs(hauteur / Math.Sin(alpha)) - Math.Abs(don5.RaidPlaSup.e / Math.Tan(alpha))
                End If
                ' A negative height is a multiple of the stiffener width.
                If don5.RaidPlaSup.h < 0 Then don5.RaidPlaSup.h = -don5.RaidPlaSup.h * don5.RaidPlaSup.b

                With res5.barre(don5.nuDiagInf)
                    e = .LARGEUR
                    hauteur = .hauteur
                    alpha = ang_diag_prim(don5.nuDiagInf) - PI / 2
                End With
                ' The lower stiffener is sized only when it has a thickness; e and hauteur now
                ' hold the lower diagonal's values.
                If don5.RaidPlaInf.e > 0 Then
                    don5.RaidPlaInf.b = don5.RaidPlaInf.b_ini
                    If don5.RaidPlaInf.b = 0 Then
                        If don5.PosRaidPlaInf = 0 Then
                            don5.RaidPlaInf.b = (don5.Plat_B - res5.barre(don5.nuDiagInf).LARGEUR) / 2
                        Else
                            don5.RaidPlaInf.b = (don5.Plat_B - don5.gous_e) / 2
                        End If
                    End If
                    don5.RaidPlaInf.h = don5.RaidPlaInf.H_ini
                    If don5.RaidPlaInf.h = 0 Then
                        don5.RaidPlaInf.h = Math.Abs(hauteur / Math.Sin(alpha)) - Math.Abs(don5.RaidPlaInf.e / Math.Tan(alpha))
                    End If
                    If don5.RaidPlaInf.h < 0 Then don5.RaidPlaInf.h = -don5.RaidPlaInf.h * don5.RaidPlaInf.b
                End If

                If don5.RaidPlaBouCent.e > 0 Then
                    don5.RaidPlaBouCent.b = don5.RaidPlaBouCent.b_ini
                    If don5.RaidPlaBouCent.b = 0 Then
                        don5.RaidPlaBouCent.b = (don5.Plat_B - don5.gous_e) / 2
                    End If
                    don5.RaidPlaBouCent.h = don5.RaidPlaBouCent.H_ini
                    ' The default height is twice the width. It is then limited to the gusset
                    ' width gous_b.
                    If don5.RaidPlaBouCent.h = 0 Then don5.RaidPlaBouCent.h = don5.RaidPlaBouCent.b * 2
                    If don5.RaidPlaBouCent.h < 0 Then don5.RaidPlaBouCent.h = -don5.RaidPlaBouCent.b * don5.RaidPlaBouCent.h
                    If don5.gous_b < don5.RaidPlaBouCent.h Then don5.RaidPlaBouCent.h = don5.gous_b
                End If

                ' Central-bolt column stiffener: width defaults to the flange outstand and height
                ' to twice the width, capped at the clear web depth.
                If don5.TypAtt = e5_typatt.e5_att_plat_poteau AndAlso don5.RaidPotBouCent.e > 0 Then
                    Dim bp As Single ' demi profondeur poteau : BP/2
                    Dim hmax As Single
                    don5.RaidPotBouCent.b = don5.RaidPotBouCent.b_ini
                    bp = (don5.prim_section.pro.b - don5.prim_section.pro.tw) / 2
                    hmax = don5.prim_section.pro.h - 2 * don5.prim_section.pro.tf
                    If don5.RaidPotBouCent.b = 0 Then don5.RaidPotBouCent.b = bp
                    don5.RaidPotBouCent.h = don5.RaidPotBouCent.H_ini
                    If don5.RaidPotBouCent.h = 0 Then don5.RaidPotBouCent.h = don5.RaidPotBouCent.b * 2
                    If don5.RaidPotBouCent.h < 0 Then don5.RaidPotBouCent.h = -don5.RaidPotBouCent.h * don5.RaidPotBouCent.b
                    don5.RaidPotBouCent.h = mini(don5.RaidPotBouCent.h, hmax)
                End If

                Dim test As Boolean = False
                ' Sizing is complete; the bolt and plate computation runs with test False.
                BL05_calcul_PlatRect_Bou(rtf, test)
            Case e5_typpla.PlatCirc

        End Select

    End Sub



    ''' <summary>
    ''' Inserts Y into YY(1..bou_nb), kept ascending, and raises bou_nb. A value within 0.4 of a
    ''' stored one is dropped. Example: {10, 50} with 30 becomes {10, 30, 50}, and 50.3 is ignored.
    ''' YY needs room for index bou_nb+1.
    ''' </summary>
    Private Sub SavBou(ByRef YY() As Single, ByRef Y As Single)
        Dim i, j As Short
        For i = 1 To don5.bou_nb
            If Math.Abs(YY(i) - Y) < 0.4 Then Exit Sub
            If Y < YY(i) Then
                ' The shift runs from the top down so that no element is overwritten before it is
                ' moved.
                For j = don5.bou_nb To i Step -1
                    YY(j + 1) = YY(j)
                Next
                YY(i) = Y
                don5.bou_nb = don5.bou_nb + 1
                Exit Sub
            End If
        Next
        don5.bou_nb = don5.bou_nb + 1
        YY(don5.bou_nb) = Y
    End Sub
    ''' <summary>
    ''' Spacing i comes from bou_centraux_dist, else the previous spacing, else 3 holes. d_previous
    ''' is updated so successive calls carry values forward, e.g. {0, 70, 0} with hole 18 gives 54,
    ''' 70, 70.
    ''' </summary>
    Private Sub set_d(ByRef d As Single, ByRef d_previous As Single, ByVal i As Short)
        d = don5.bou_centraux_dist(i)
        If d = 0 Then d = d_previous
        If d = 0 Then d = 3 * don5.Bou_dtr
        d_previous = d
    End Sub
    ''' <summary>
    ''' Result row: v(2) and v(3) are two efforts and v(4) the allowable. The ratio uses the larger
    ''' effort, e.g. 120000 against 150000 gives 80%. Zero efforts print blank, figures are shown
    ''' divided by 1000, and any value over the allowable is bold.
    ''' </summary>
    Private Sub print_N1total(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef w As String, nucolU As Short, nucolA As Short, nucolR As Short)
        v(5) = maxi(v(2), v(3)) / v(4) * 100
        s(6) = IIf(v(5) > 100, " !!!!!!!", "")
        If uRTF Then
            RTFtab_text(1) = s(1)
            If v(2) <> 0 Then RTFtab_text(2) = FormatEFP(v(2) / 1000, e_ZeroMode.formated) Else RTFtab_text(2) = ""
            RTFtab_set_bold(v(2) > v(4), 2, 0)
            If v(3) <> 0 Then RTFtab_text(3) = FormatEFP(v(3) / 1000, e_ZeroMode.formated) Else RTFtab_text(3) = ""
            RTFtab_set_bold(v(3) > v(4), 3, 0)
            RTFtab_text(nucolU) = Unit_EFP()
            RTFtab_text(nucolA) = FormatEFP(v(4) / 1000, e_ZeroMode.formated)
            RTFtab_text(nucolR) = Math.Round(v(5)) & "%" & s(6)
            RTFtab_WriteLine(rtf, False, False, True, 0, False)
        Else
            ' Plain-text output goes to file Nued, formatted by usin from the pattern w.
            PrintLine(Nued, usin(w))
        End If
    End Sub
End Module
