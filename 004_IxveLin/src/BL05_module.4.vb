' Writes the plate joint's input data and check result as text blocks in the user file, builds the
' note lines for plates, bolts, gussets and stiffeners, and draws the plate, bolts, gusset and
' stiffeners. All routines read the shared don5 record, and the drawing routines also read
' sgn_yl(1) for the side and p_ang_rad for the rotation. ini_OA fills OA, which BOULONS and
' Raidisseur read for the axis and weld options. BL05_cal_lng_bar sets h_max and lng_bar and
' returns H2, which Gousset and RaidPla use as the offset from the axis. G5_Nota_Plat fills
' COMMUN.xac with text and COMMUN.xai with over-limit flags, and returns the last line used in j.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Module BL05_module



    ''' <summary>
    ''' Removes the blocks whose names match the "???_ASS." pattern for the current joint, then
    ''' appends a new data block and a result block, so saving twice leaves one copy.
    ''' </summary>
    Sub BL05_SaveUTI()

        Dim bou(10) As BL04_module_AttCORN_Gousset.t_bl4_bou
        Dim i As Short
        Dim nufil As Short
        Dim nulin As Short
        Dim v As String

        ' Nothing is written when the user file does not exist yet.
        If Not COMMUN.FichierExiste(COMMUN.ficlia, False) Then Exit Sub

        'DELETION BLOC "ASS"
        UTI.delBlocUTI(COMMUN.ficlia, "???_ASS." & COMMUN.assUTI, 0)

        nufil = FreeFile()
        ' Append mode puts the new blocks at the end of the file, after the old ones have been
        ' deleted.
        FileOpen(nufil, COMMUN.ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)

        'ECRITURE DU BLOC "ASS"

        nulin = 16
        ' The block header carries the row count, so nulin must stay equal to the number of data
        ' rows written below (1 to 16).
        WriteLine(nufil, "DON_ASS." & COMMUN.assUTI, 0, nulin, 2, 4)

        ' Every row has the same shape: row number, keyword, one text field, then four numbers.
        ' Unused slots are padded with "" or 0.
        WriteLine(nufil, 1, "DIM", "", don5.Plat_E_ini, don5.Plat_B_ini, don5.Plat_H_ini, 0)
        WriteLine(nufil, 2, "DEBORD", "", don5.Plat_débord_sup, don5.Plat_débord_inf, don5.Plat_numat, don5.excentr)
        WriteLine(nufil, 3, "BOU_1", METAL.libbou, don5.bou_cls, don5.BOU_Dia, don5.Bou_dy_ini, don5.NRaidPot)
        WriteLine(nufil, 4, "BOU_2", METAL.ficbou, don5.bou_pinf_ini, don5.bou_psup_ini, 0, 0)

        ' Stiffener rows go through BL05_SaveUTI_Raid, which writes e, b_ini, H_ini and asoud_ini
        ' in the four numeric slots.
        BL05_SaveUTI_Raid(nufil, 5, "RAID_POT", don5.RaidPot)
        WriteLine(nufil, 6, "BOU_CNTR", "", don5.bou_centraux_ajust, don5.bou_centraux_nb, don5.bou_centraux_dx, 0)
        ' The central bolt distances are joined into one text field, each with a leading space.
        ' For example, two distances 40 and 60 give " 40 60", and zero bolts give "".
        v = ""
        For i = 1 To don5.bou_centraux_nb
            v = v & " " & don5.bou_centraux_dist(i)
        Next i
        WriteLine(nufil, 7, "BOU_CNTR_DIST", v, 0, 0, 0, 0)

        ' Row 8 is written empty so the row numbering stays continuous.
        WriteLine(nufil, 8, "", "", 0, 0, 0, 0)

        WriteLine(nufil, 9, "GOUSSET", "", don5.gous_e, don5.gous_b_ini, 0, 0)
        WriteLine(nufil, 10, "G_COINS", "", don5.G_Coin_inf_x, don5.G_Coin_inf_y, don5.G_Coin_sup_x, don5.G_Coin_sup_y)

        BL05_SaveUTI_Raid(nufil, 11, "RAID_PLA_SUP", don5.RaidPlaSup)
        BL05_SaveUTI_Raid(nufil, 12, "RAID_PLA_INF", don5.RaidPlaInf)

        ' When no weld material is set, row 13 is still written, empty, so the block keeps its 16
        ' rows.
        If don5.Soud_numat > 0 Then
            WriteLine(nufil, 13, "SOUDURE", COMMUN.NomMateriau(don5.Soud_numat), don5.gous_asoud_ini, 0, 0, 0)
        Else
            WriteLine(nufil, 13, "", "", 0, 0, 0, 0)
        End If

        BL05_SaveUTI_Raid(nufil, 14, "RAID_PLA_BOU_CENTR", don5.RaidPlaBouCent)
        BL05_SaveUTI_Raid(nufil, 15, "RAID_POT_BOU_CENTR", don5.RaidPotBouCent)

        WriteLine(nufil, 16, "POS_RAID", "", don5.PosRaidPlaInf, don5.PosRaidPlaSup, don5.PosRaidPotInf, don5.PosRaidPotSup)

        'ECRITURE DU BLOC "RES" "ASS"

        WriteLine(nufil, "RES_ASS." & COMMUN.assUTI, 0, 1, 2, 4)

        ' CShort of a Boolean gives -1 for True and 0 for False, so the flag is stored as -1 when
        ' CodeVerif is 0.
        WriteLine(nufil, 1, "TX_TRV", "", res5.TauxDeTravail, CShort(res5.CodeVerif = 0), 0, 0)

        FileClose(nufil)
        FileClose(nufil)

    End Sub

    Private Sub BL05_SaveUTI_Raid(ByRef nufil As Short, ByRef nulin As Short, ByRef nom As String, ByRef r As t5_raid)

        WriteLine(nufil, nulin, nom, "", r.e, r.b_ini, r.H_ini, r.asoud_ini)

    End Sub

    ''' <summary>
    ''' Groups stiffeners by their size label. A label already among the first NbRaidDiff entries
    ''' gets its count added. A new label is appended and NbRaidDiff grows by one. For example,
    ''' "100x200x10" with 4, then the same label with 4 again, gives one entry of 8. G5_Nota_Plat
    ''' makes at most five calls, which stays within its 10-element arrays.
    ''' </summary>
    Private Sub SavRaid(ByRef NbRaidDiff As Short, ByRef Raid_Nb As Short, ByRef Raid_Nom As String, ByRef Nb_Raid() As Short, ByRef Nom_Raid() As String)
        Dim i As Short
        For i = 1 To NbRaidDiff
            If (Raid_Nom = Nom_Raid(i)) Then
                Nb_Raid(i) = Nb_Raid(i) + Raid_Nb
                Exit Sub
            End If
        Next

        NbRaidDiff = NbRaidDiff + 1
        Nom_Raid(NbRaidDiff) = Raid_Nom
        Nb_Raid(NbRaidDiff) = Raid_Nb
    End Sub

    Sub G5_Nota_Plat(ByRef j As Short)

        Dim inbr As Short
        Dim i As Short
        Dim iraid As Short
        Dim Raid_Nb(10) As Short, Raid_Dx As Short
        Dim Raid_Nom(10) As String
        Dim s As String

        If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
            COMMUN.xac(1) = "2 Platines   :"
        Else
            COMMUN.xac(1) = "1 Platine    :"
        End If
        ' CShort rounds the width and height to whole numbers, while the thickness is kept as
        ' stored.
        COMMUN.xac(1) = COMMUN.xac(1) & CShort(don5.Plat_B) & "x" & CShort(don5.Plat_H) & "x" & don5.Plat_E
        ' The percentage is only added when the admissible stress is positive, which avoids
        ' dividing by zero. For example, 150 against 200 shows "75%".
        If (don5.Plat_SigmaAdm > 0) Then COMMUN.xac(1) = COMMUN.xac(1) & " " & VB6.Format(don5.Bride_Sigma / don5.Plat_SigmaAdm, "0%")

        'BLOULONS
        COMMUN.xac(2) = (don5.BridR_Bou_Nb * don5.bou_nb) & " Boulons    :" & don5.BOU_Dia & METAL.libbou & COMMUN.Uformat(don5.bou_cls) & " " & VB6.Format(don5.Bou_txtrv, "0%")
        ' The bolt line is flagged when the bolt utilisation is above 100%.
        COMMUN.xai(2) = don5.Bou_txtrv > 1

        If (don5.Plat_SigmaAdm > 0) Then COMMUN.xai(1) = don5.Bride_Sigma > don5.Plat_SigmaAdm
        COMMUN.xac(3) = "  Diam Trous :" & don5.Bou_dtr

        ' The three fixed lines are done, and every later line is added by incrementing j first.
        j = 3

        'RAIDISSEURS
        If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
            ' Column stiffeners count twice NRaidPot. A zero count falls back to 4, so NRaidPot =
            ' 1 gives 2 and NRaidPot = 0 gives 4.
            Raid_Dx = don5.NRaidPot * 2
            If Raid_Dx = 0 Then Raid_Dx = 4
            s = Int(don5.RaidPot.b) & "x" & Int(don5.RaidPot.h) & "x" & don5.RaidPot.e
            SavRaid(iraid, Raid_Dx, s, Raid_Nb, Raid_Nom)
        End If

        ' The applied force is only shown for non-rectangular plates with a nonzero force, divided
        ' by 1000, after a blank line.
        If Not (don5.TypPla = e5_typpla.PlatRect) And don5.diag(1).MaxEff.MaxFx <> 0 Then
            j = j + 1
            COMMUN.xac(j) = ""
            j = j + 1
            COMMUN.xac(j) = "Effort applique :" & Format_EFP(don5.diag(1).MaxEff.MaxFx / 1000, False, RTF_module.e_ZeroMode.formated)
        End If

        ' A gusset line is only written for a rectangular plate whose gusset has a positive
        ' thickness and width.
        If don5.TypPla = e5_typpla.PlatRect And don5.gous_e > 0 And don5.gous_b > 0 Then
            'GOUSSETS
            j = j + 1
            If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
                COMMUN.xac(j) = "2 Goussets   :"
            Else
                COMMUN.xac(j) = "1 Gousset    :"
            End If
            COMMUN.xac(j) = COMMUN.xac(j) & CShort(don5.Plat_H) & "x" & CShort(don5.gous_e) & "x" & CShort(don5.gous_b)
            If (don5.Plat_SigmaAdm > 0) Then COMMUN.xac(j) = COMMUN.xac(j) & " " & VB6.Format(don5.gous_sigma / don5.Plat_SigmaAdm, "0%")
            COMMUN.xai(j) = (don5.Plat_SigmaAdm > 0) And (don5.gous_sigma > don5.Plat_SigmaAdm)
        End If

        ' Each plate stiffener entry counts inbr*2: 2 for a column joint, 4 otherwise.
        inbr = IIf(don5.TypAtt = e5_typatt.e5_att_plat_poteau, 1, 2)    'nb de raid par abz

        'RAIDISSEURS platine inf
        If don5.RaidPlaInf.e > 0 And don5.RaidPlaInf.b > 0 And don5.RaidPlaInf.h > 0 Then
            Raid_Dx = inbr * 2
            s = Int(don5.RaidPlaInf.b) & "x" & Int(don5.RaidPlaInf.h) & "x" & don5.RaidPlaInf.e
            SavRaid(iraid, Raid_Dx, s, Raid_Nb, Raid_Nom)
        End If

        'RAIDISSEURS platine sup
        If don5.RaidPlaSup.e > 0 And don5.RaidPlaSup.b > 0 And don5.RaidPlaSup.h > 0 Then
            Raid_Dx = inbr * 2
            s = Int(don5.RaidPlaSup.b) & "x" & Int(don5.RaidPlaSup.h) & "x" & don5.RaidPlaSup.e
            SavRaid(iraid, Raid_Dx, s, Raid_Nb, Raid_Nom)
        End If

        'RAIDISSEURS boulons centraux
        If don5.TypPla = e5_typpla.PlatRect And don5.bou_centraux_nb = 2 Then

            'RAIDISSEURS platine boulons centraux
            If don5.RaidPlaBouCent.e > 0 And don5.RaidPlaBouCent.b > 0 And don5.RaidPlaBouCent.h > 0 Then
                Raid_Dx = inbr * 2
                s = Int(don5.RaidPlaBouCent.b) & "x" & Int(don5.RaidPlaBouCent.h) & "x" & don5.RaidPlaBouCent.e
                SavRaid(iraid, Raid_Dx, s, Raid_Nb, Raid_Nom)
            End If

            'RAIDISSEURS poteau boulons centraux
            If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
                If don5.RaidPotBouCent.e > 0 And don5.RaidPotBouCent.b > 0 And don5.RaidPotBouCent.h > 0 Then
                    Raid_Dx = inbr * 2
                    s = Int(don5.RaidPotBouCent.b) & "x" & Int(don5.RaidPotBouCent.h) & "x" & don5.RaidPotBouCent.e
                    SavRaid(iraid, Raid_Dx, s, Raid_Nb, Raid_Nom)
                End If
            End If


        End If


        ' Grouped stiffeners are written only after all have been merged. Counts above one get a
        ' plural "s".
        For i = 1 To iraid
            j = j + 1
            COMMUN.xac(j) = Raid_Nb(i) & " Raidisseur" & IIf(Raid_Nb(i) > 1, "s", "") & ":" & Raid_Nom(i)
        Next

    End Sub

    Private Sub BL05_cal_lng_bar(Optional ByRef H2 As Single = 0)
        Dim i As Short

        'Longueur maxi des diagonales
        If (don5.TypAtt = e5_typatt.e5_att_plat_faitage) Then
            h_max = 0
            H2 = 0
        Else
            h_max = don5.prim_section.pro.h

            Select Case don5.prim_section.pro.typ
                Case METAL.e_SectionForm.K
                    H2 = IIf(don5.prim_tourne, don5.prim_section.pro.b, don5.prim_section.pro.h)
                Case METAL.e_SectionForm.O
                    H2 = don5.prim_section.pro.h
                Case METAL.e_SectionForm.I
                    H2 = IIf(don5.prim_tourne, don5.prim_section.pro.tw, don5.prim_section.pro.h)
            End Select
            H2 = H2 / 2
        End If

        If don5.TypAtt = e5_typatt.e5_att_plat_poteau Or don5.TypAtt = e5_typatt.e5_att_plat_faitage Then H2 = H2 + don5.Plat_E_ini

        For i = 1 To don5.nbre_diag
            With don5.diag(i)
                h_max = Math2d.maxi(h_max, .section.pro.h)
            End With
        Next i

        For i = 1 To don5.nbre_diag
            lng_bar(i) = h_max * 2
        Next i

    End Sub

    Private Sub ini_OA()

        ' Must run before BOULONS and Raidisseur, which read OA.Axe and OA.Gen_Wld.
        OA = CMN_PTQ_ATT.OptAffAtt(5)
        BL_ini_OA(COMMUN.e_JType.Tube)

    End Sub

    ''' <summary>
    ''' The plate contour is shifted in the local frame first and rotated by p_ang_rad afterwards.
    ''' Swapping the two steps would move it about a different point.
    ''' </summary>
    Private Sub Platine(ByRef c As t_contour, ByRef Epla As Single)

        'Construction et dessin de la platine
        c = formR2Contour(don5.Plat_H, Epla, 0, 0)
        Contour_ChangeRepere(c, -don5.Plat_H / 2 + don5.Pla_XLmax + don5.Plat_débord_sup, yl_pla, 0)
        Contour_ChangeRepere(c, 0, 0, p_ang_rad)
        Gcontour(c)

    End Sub

    ''' <summary>
    ''' Bolt contours are mirrored in X, shifted, then turned by p_ang_rad minus a quarter turn
    ''' (π/2). Because c is ByRef, the caller's contour is left transformed.
    ''' </summary>
    Private Sub gbou(ByRef c As t_contour)
        'Construction et dessin des boulons
        c = Contour_Sym_X(c)
        Contour_ChangeRepere(c, 0, -don5.Plat_H + don5.Pla_XLmax + don5.Plat_débord_sup, 0)
        Contour_ChangeRepere(c, 0, 0, p_ang_rad - 1.570796326794895)
        Gcontour(c)

    End Sub

    ''' <summary>
    ''' Builds outline and axis contours for every bolt at the bou_x positions. Since gbou
    ''' transforms c in place, the axes are copied into c from the untransformed c2 before being
    ''' drawn. The draw style is set back to solid afterwards.
    ''' </summary>
    Private Sub BOULONS(ByRef c As t_contour, ByRef c2 As t_contour, ByRef Y As Single, ByRef r As Single, ByRef nubou As Short)

        'construction des boulons
        Contour_Reset(c)
        Contour_Reset(c2)

        For nubou = 1 To don5.bou_nb
            Y = don5.bou_x(nubou)
            Contour_AjBou(c, xbou0, xbou1, Y, r)
            Contour_AjAxeBou(c2, xbou0, xbou1, Y, r)
        Next nubou

        'Dessin des boulons
        PEN_set(COMMUN.penBOU, BL_out, False)
        gbou(c)
        If OA.Axe Then
            PEN_set(COMMUN.penAXE, False, False)
            c.setFrom(c2)
            gbou(c)
            GDrawStyle(COMMUN.e_drawstyle.plein)
        End If

    End Sub

    ''' <summary>
    ''' The gusset is coloured by its stress ratio. Which rectangle corners get chamfers depends on
    ''' the side sign: corners 4 and 3 below, 2 and 1 above. Each chamfer is limited by the plate
    ''' overhang and the gusset width.
    ''' </summary>
    Private Sub Gousset(ByRef c As t_contour, ByRef H2 As Single)
        'Construction et dessin du premier gousset (ou seulement gousset d'une manière générale)
        If don5.Plat_SigmaAdm > 0 Then TraitTx(don5.gous_sigma / don5.Plat_SigmaAdm, BL_GRAPH.PlaTrait, False)
        c = formR2Contour(don5.Plat_H, don5.gous_b, 0, 0)
        If sgn_yl(1) < 0 Then
            If don5.G_Coin_inf_x > 0 Then c = Contour_AjChamfrein(c, 4, Math2d.mini(don5.Plat_débord_inf, don5.G_Coin_inf_y), Math2d.mini(don5.gous_b, don5.G_Coin_inf_x), 1)
            If don5.G_Coin_sup_x > 0 Then c = Contour_AjChamfrein(c, 3, Math2d.mini(don5.gous_b, don5.G_Coin_sup_x), Math2d.mini(don5.Plat_débord_sup, don5.G_Coin_sup_y), 1)
        Else
            If don5.G_Coin_sup_x > 0 Then c = Contour_AjChamfrein(c, 2, Math2d.mini(don5.Plat_débord_sup, don5.G_Coin_sup_y), Math2d.mini(don5.gous_b, don5.G_Coin_sup_x), 1)
            If don5.G_Coin_inf_x > 0 Then c = Contour_AjChamfrein(c, 1, Math2d.mini(don5.gous_b, don5.G_Coin_inf_x), Math2d.mini(don5.Plat_débord_inf, don5.G_Coin_inf_y), 1)
        End If
        ' The gusset centre is placed H2 + gous_b/2 from the axis on the side given by sgn_yl(1).
        ' For example, H2 = 170 and gous_b = 100 give ±220.
        Contour_ChangeRepere(c, -don5.Plat_H / 2 + don5.Pla_XLmax + don5.Plat_débord_sup, (H2 + don5.gous_b / 2) * sgn_yl(1), 0)
        Contour_ChangeRepere(c, 0, 0, p_ang_rad)
        Gcontour(c)

    End Sub


    ''' <summary>
    ''' The stiffener contour is shifted to (y_raid, d_raid) first and rotated by p_ang_rad
    ''' afterwards, like the plate.
    ''' </summary>
    Private Sub Graid(ByRef c As t_contour, ByRef y_raid As Single, ByRef d_raid As Single)

        Contour_ChangeRepere(c, y_raid, d_raid, 0)
        Contour_ChangeRepere(c, 0, 0, p_ang_rad)
        Gcontour(c)

    End Sub

    ''' <summary>
    ''' Plate stiffeners start at the plate limits, move outward by the overhang when their position
    ''' flag is 1, then move inward by half their thickness. For example, XLmin 0, overhang 50, e 10
    ''' gives -50 + 5 = -45. Each is drawn only when its thickness is positive.
    ''' </summary>
    Private Sub RaidPla(ByRef c As t_contour, ByRef y_raid As Single, ByRef d_raid As Single, ByRef H2 As Single)

        Gtrait(BL_GRAPH.PlaTrait)

        ' raidisseurs des platines
        y_raid = don5.Pla_XLmin
        If don5.PosRaidPlaInf = 1 Then y_raid = y_raid - don5.Plat_débord_inf
        If don5.RaidPlaInf.e > 0 Then
            Contour_Reset(c)
            c = formR2Contour(don5.RaidPlaInf.e, don5.RaidPlaInf.h, 0, 0)
            y_raid = y_raid + don5.RaidPlaInf.e / 2
            d_raid = (H2 + don5.RaidPlaInf.h / 2) * sgn_yl(1)
            Graid(c, y_raid, d_raid)
        End If

        y_raid = don5.Pla_XLmax
        If don5.PosRaidPlaSup = 1 Then y_raid = y_raid + don5.Plat_débord_sup
        If don5.RaidPlaSup.e > 0 Then
            Contour_Reset(c)
            c = formR2Contour(don5.RaidPlaSup.e, don5.RaidPlaSup.h, 0, 0)
            y_raid = y_raid - don5.RaidPlaSup.e / 2
            d_raid = (H2 + don5.RaidPlaSup.h / 2) * sgn_yl(1)
            Graid(c, y_raid, d_raid)
        End If

        'raidisseurs platines boul cent
        If don5.TypPla = e5_typpla.PlatRect And don5.bou_centraux_nb = 2 Then
            If don5.RaidPlaBouCent.e > 0 Then
                Contour_Reset(c)
                c = formR2Contour(don5.RaidPlaBouCent.e, don5.RaidPlaBouCent.h, 0, 0)
                y_raid = Ybou_centraux
                d_raid = (H2 + don5.RaidPlaBouCent.h / 2) * sgn_yl(1)
                Graid(c, y_raid, d_raid)
            End If
        End If

    End Sub



    ''' <summary>
    ''' d_raid centres the stiffener in the clear depth between flanges. For example, h 300, tf 15,
    ''' raid_h 250 gives (300 - 30 - 250)/2 = 10 on the side sign. The weld segments reuse c, so
    ''' polygons are cleared first.
    ''' </summary>
    Private Sub Raidisseur(ByRef c As t_contour, ByRef sprm As Tprof,
      ByRef y_raid As Single, ByRef d_raid As Single, ByRef xraid As Single,
      ByRef raid_e As Single, ByRef raid_h As Single, ByRef er2 As Single)


        d_raid = (sprm.h - 2 * sprm.tf - raid_h) / 2 * sgn_yl(1)

        Gtrait(BL_GRAPH.PlaTrait)

        c = formR2Contour(raid_e, raid_h, 0, 0)
        Graid(c, y_raid, d_raid)

        If OA.Gen_Wld Then

            PEN_set(COMMUN.penWLD, False, False)
            c.Npolygones = 0
            c.Nsegments = 2
            c.Lignes(1).Deb.x = xraid
            c.Lignes(1).Deb.y = y_raid + er2 + don5.RaidPot.asoud
            c.Lignes(1).fin.x = xraid + don5.RaidPot.asoud
            c.Lignes(1).fin.y = y_raid + er2
            c.Lignes(2).Deb.x = xraid
            c.Lignes(2).Deb.y = y_raid - er2 - don5.RaidPot.asoud
            c.Lignes(2).fin.x = xraid + don5.RaidPot.asoud
            c.Lignes(2).fin.y = y_raid - er2
            ' When the stiffener fills the clear depth to within 1, it touches both flanges, so
            ' welds are also drawn at -xraid.
            If Math.Abs(sprm.h - 2 * sprm.tf - raid_h) < 1 Then
                c.Nsegments = 4
                c.Lignes(3).Deb.x = -xraid
                c.Lignes(3).Deb.y = y_raid + er2 + don5.RaidPot.asoud
                c.Lignes(3).fin.x = -xraid - don5.RaidPot.asoud
                c.Lignes(3).fin.y = y_raid + er2
                c.Lignes(4).Deb.x = -xraid
                c.Lignes(4).Deb.y = y_raid - er2 - don5.RaidPot.asoud
                c.Lignes(4).fin.x = -xraid - don5.RaidPot.asoud
                c.Lignes(4).fin.y = y_raid - er2
            End If
            If sgn_yl(1) < 0 Then c = Contour_Sym_X(c)
            Contour_ChangeRepere(c, 0, 0, p_ang_rad - 1.570796326794895)
            Gcontour(c)

        End If

    End Sub


    ''' <summary>
    ''' xraid is the inner face of a flange, at -(h/2 - tf). One stiffener is placed midway between
    ''' the plate limits. Otherwise two are placed at the limits (moved by the overhang when their
    ''' flag is 1) and pulled inward by er2, which the caller supplies.
    ''' </summary>
    Private Sub RaidPot(ByRef c As t_contour, ByRef sprm As Tprof,
      ByRef y_raid As Single, ByRef d_raid As Single, ByRef xraid As Single,
      ByRef raid_e As Single, ByRef raid_h As Single, ByRef er2 As Single)
        Gtrait(BL_GRAPH.PlaTrait)

        raid_e = don5.RaidPot.e
        raid_h = don5.RaidPot.h
        xraid = -(sprm.h / 2 - sprm.tf)

        'raidisseurs du poteau
        If don5.NRaidPot = 1 Then
            y_raid = (don5.Pla_XLmax + don5.Pla_XLmin) / 2
            Raidisseur(c, sprm, y_raid, d_raid, xraid, raid_e, raid_h, er2)
        Else
            y_raid = don5.Pla_XLmax
            If don5.PosRaidPotSup = 1 Then y_raid = y_raid + don5.Plat_débord_sup
            y_raid = y_raid - er2
            Raidisseur(c, sprm, y_raid, d_raid, xraid, raid_e, raid_h, er2)
            y_raid = don5.Pla_XLmin
            If don5.PosRaidPotInf = 1 Then y_raid = y_raid - don5.Plat_débord_inf
            y_raid = y_raid + er2
            Raidisseur(c, sprm, y_raid, d_raid, xraid, raid_e, raid_h, er2)
        End If


        'raidisseurs du poteau extremites boulons centraux
        If don5.RaidPotBouCent.e > 0 Then
            raid_e = don5.RaidPotBouCent.e
            raid_h = don5.RaidPotBouCent.h
            y_raid = Ybou_centraux
            Raidisseur(c, sprm, y_raid, d_raid, xraid, raid_e, raid_h, er2)
        End If


    End Sub

End Module
