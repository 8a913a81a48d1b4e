' Classifies each bou coordinate from BL07_LstBou_Tri against the AileCAL ranges, once for the
' upper side (BOUsup) and once for the lower side (BOUinf), as Extérieur, Intérieur or Central,
' and fills its dAILE, dAME and nuAilCAL before NiEff_* and BL07_Bou_MaxEff run on it. It then
' finds the upper and lower pivots from the plate limits and validates them, leaving the routine
' at the first failing group of checks. Valid pivots feed BL07_Calcul_BOU_PIV, the area and NcAdm,
' the lever arms Y, Nadm91, the two BL07_Calcul_BOU_MOM calls, the symmetric-traction flag and
' N0adm. Last, BL07_Calcul_Verif runs for each stored MaxEff case and each ELU case of each
' attachment. All results live in pou and pla, passed ByRef, so each step reads what the steps
' before it wrote.
Imports System.Math


Partial Module BL07_Module_EncPouPou

    ''' <summary>
    ''' coté = -1 makes "PouG" the error prefix and any other value makes "PouD"; nubar is the first
    ''' index into ATT_info(...).eff in the attachment loop at the end.
    ''' </summary>
    Private Sub BL07_Calcul_BOU(ByRef pou As IxveLin.BL07_Module_EncPouPou.t07_Poutre,
                                ByRef pla As IxveLin.BL07_Module_EncPouPou.t07_Platine,
                                ByRef coté As Short,
                                ByRef nubar As Short)

        Dim e As Single
        Dim p0 As Single
        Dim dist As Single
        Dim err0 As Boolean
        Dim i As Single
        Dim dm As Single
        Dim nu0, nu1, nu, i0, ixx As Short
        ' bou holds bou numbers in sorted order and bouba the matching coordinates, both from
        ' index 1; bb receives bou in reverse order before the second moment call.
        Dim bou(101) As Short, bb(100) As Short
        Dim NiEFF As Single
        Dim emax As Single
        Dim eMz As Single
        Dim inf As Single
        Dim se As Single
        Dim tampon As Single
        Dim E0 As Single
        Dim bouba(101) As Single
        Dim P0dessus As Single
        Dim r0dessus As Single
        Dim b As Single
        Dim c As Single
        Dim d As Single
        Dim eSoud As Single
        Dim h0 As Single
        Dim id As Short
        Dim ir As Short
        Dim ir1 As Short
        Dim is1 As Short
        Dim nu_1 As Short
        Dim nbbou As Short
        Dim ia As Short
        Dim iCAL As Short
        Dim dy As Single
        Dim MZtotal As Single
        Dim h1 As Single
        Dim h2 As Single
        Dim nuCAL As Short
        Dim MzA As Single
        Dim E0barres As Single
        Dim ic As Short
        Dim iba As Short
        Dim ica As Short
        Dim ModEla As Single
        Dim angencast As Single
        Dim DEPErr As String
        Dim err As String
        Dim Mz As Single
        Dim Nx As Single


        Dim a As Single          ' aire totale
        Dim identique As Boolean

        ' An index of 0 leaves its limit at 0; after the swap P0dessus is the lower limit, e.g. X
        ' values 300 and 100 give P0dessus = 100 and r0dessus = 300.
        If pla.iPA0 > 0 Then P0dessus = a07_PA(pla.iPA0).X
        If pla.iPA1 > 0 Then r0dessus = a07_PA(pla.iPA1).X
        If P0dessus > r0dessus Then
            Math2d.Swap(P0dessus, r0dessus)
        End If

        E0barres = pla.b
        DEPErr = IIf(coté = -1, "PouG", "PouD")

        ' The spacing se in the central passes is the coordinate of the earlier entry minus the
        ' later one, so it is positive only when this list runs from the highest coordinate down.
        Call BL07_LstBou_Tri(nbbou, bou, bouba, -1)

        Dim NSUP As Short = pou.NbAileCAL

        e = pla.e
        ' e = 0.02 gives p0 = 20.
        p0 = e * 1000
        E0 = a07_VAL.FileV_DistInt

        For iCAL = 1 To NSUP
            pou.AileCAL(iCAL).nuBOU_ext = 0
            pou.AileCAL(iCAL).nuBOU_int = 0
        Next iCAL


        ' on commence par initialiser tous les bou


        For nu = 1 To nbbou
            ' Reset so that the central passes only pick entries whose type was not already set by
            ' the exterior and interior passes of this call.
            pou.BOUsup(nu) = Nothing
            pou.BOUinf(nu) = Nothing
        Next


        ' -----------------------
        ' Analyse DES BOUS HAUTS
        ' -----------------------


        ir = 0
        ' Keeps the bou closest above the top of AileCAL(1); ir stores the bou number, not the
        ' list index, e.g. Xsup = 500 and bouba = 580, 540, 300 gives distances 80 and 40, so ir =
        ' bou(2) and dm = 40.
        For nu_1 = 1 To nbbou
            nu = bou(nu_1)
            If (bouba(nu_1) > pou.AileCAL(1).Xsup) Then
                dist = bouba(nu_1) - pou.AileCAL(1).Xsup
                If (ir = 0) Or (dist < dm) Then
                    dm = dist
                    ir = nu
                End If
            End If
        Next nu_1

        If ir > 0 Then
            'extérieur 1id
            id = ir
            pou.BOUsup(id).nuAilCAL = 1
            pou.BOUsup(id).type = e07_BOU_type.e07_BOU_Extérieur
            pou.BOUsup(id).dAILE = dm
            h1 = dm
            i0 = 1
            b = pou.AileCAL(i0).b
            ' h1 is the clear distance to the flange face and h2 the same distance reduced by the
            ' upper weld size Esoud_sup.
            h2 = h1 - pou.AileCAL(i0).Esoud_sup

            For ia = 1 To pou.NbAile
                ' When a raw Aile shares the face coordinate, its width b replaces the computed
                ' one.
                If pou.AileCAL(i0).Xsup = pou.Aile(ia).Xsup Then b = pou.Aile(ia).b : Exit For
            Next

            dy = pou.RenBouExtSup.e
            ' c and d are refreshed only when dy > 0; otherwise NiEff_BouExt receives the values
            ' they last held (zero on this first use).
            If dy > 0 Then
                pou.BOUsup(id).dAME = (E0 - dy) / 2
                d = pou.BOUsup(id).dAME
                ' The weld size is a_cal times √2, e.g. a_cal = 5 gives eSoud ≈ 7.07, and with d =
                ' 40 the value c ≈ 32.93.
                eSoud = pla.WldW(pou.RenBouExtSup.nuWLD_d).a_cal * Sqrt(2)
                c = d - eSoud
            End If
            err = "evh"
            Call NiEff_BouExt(NiEFF, b, DEPErr, err, e, p0, E0, dy, c, d, h2, h1)
            Call BL07_Bou_MaxEff(pou.BOUsup(id))

        End If

        ' ---------------------------------------
        ' ame extérieure coté court
        ' ---------------------------------------

        ir1 = 0
        iCAL = 1
        For nu_1 = 1 To nbbou
            nu = bou(nu_1)

            ' Only bou strictly between the underside of AileCAL(1) and the top of AileCAL(2)
            ' qualify; the ir1 = 0 test forces the first match to overwrite the dm left over from
            ' the previous pass.
            If (bouba(nu_1) < pou.AileCAL(iCAL).Xinf) And (bouba(nu_1) > pou.AileCAL(iCAL + 1).Xsup) Then
                dist = pou.AileCAL(iCAL).Xinf - bouba(nu_1)
                If (ir1 = 0) Or (dist < dm) Then
                    dm = dist
                    ir1 = nu
                End If
            End If
        Next nu_1


        If ir1 > 0 Then
            ' extérieur 1id
            id = ir1
            pou.BOUsup(id).nuAilCAL = iCAL
            pou.BOUsup(id).type = e07_BOU_type.e07_BOU_Intérieur
            pou.BOUsup(id).dAILE = dm

            dy = pou.Ame(iCAL).e
            pou.BOUsup(id).dAME = (E0 - dy) / 2

            h1 = dm

            i0 = iCAL
            b = pou.AileCAL(i0).b
            ' On this side the lower weld size Esoud_inf of the flange is subtracted.
            h2 = h1 - pou.AileCAL(i0).Esoud_inf
            For ia = 1 To pou.NbAile
                If pou.AileCAL(iCAL).Xinf = pou.Aile(ia).Xinf Then b = pou.Aile(ia).b : Exit For
            Next ia

            d = pou.BOUsup(id).dAME
            eSoud = pla.WldW(pou.Ame(1).nuWLD_d).a_cal * Sqrt(2)
            c = d - eSoud

            err = "evh"
            Call NiEff_BouInt(ir, c, d, h2, h1, p0, err, e, b, NiEFF, DEPErr)

            Call BL07_Bou_MaxEff(pou.BOUsup(id))

        End If


        ' ---------------------------------------
        ' Analyse AME centrales haut
        ' ---------------------------------------

        For nu_1 = 1 To nbbou

            nu = bou(nu_1)
            ' Bou already typed Intérieur by the previous pass are skipped here.
            If (pou.BOUsup(nu).type = e07_BOU_type.e07_BOU_Inconnu) Then
                For nuCAL = 2 To NSUP

                    ' The first gap between consecutive AileCAL entries that contains the
                    ' coordinate wins, and dAILE is measured down from the underside of the upper
                    ' flange of that gap.
                    If (bouba(nu_1) < pou.AileCAL(nuCAL - 1).Xinf) And (bouba(nu_1) > pou.AileCAL(nuCAL).Xsup) Then
                        dist = pou.AileCAL(nuCAL - 1).Xinf - bouba(nu_1)
                        id = nu
                        pou.BOUsup(id).nuAilCAL = nuCAL - 1
                        pou.BOUsup(id).dAILE = dist
                        dy = pou.Ame(nuCAL - 1).e
                        pou.BOUsup(id).dAME = (E0 - dy) / 2

                        pou.BOUsup(id).type = e07_BOU_type.e07_BOU_Central

                        d = pou.BOUsup(id).dAME
                        eSoud = pla.WldW(pou.Ame(nuCAL - 1).nuWLD_d).a_cal * Sqrt(2)
                        c = d - eSoud
                        se = 0
                        ' se is the spacing to the previous bou in the list; the first bou gets 0.
                        If nu_1 > 1 Then se = bouba(nu_1 - 1) - bouba(nu_1)
                        h0 = pou.Ame(nuCAL - 1).fy
                        Call NiEff_BouCen(c, d, se, h0, p0, e, dy)
                        Call BL07_Bou_MaxEff(pou.BOUsup(nu))

                        Exit For
                    End If
                Next

            End If

        Next nu_1

        ' -----------------------
        ' Analyse DES BOUS BAS
        ' -----------------------

        ' ---------------------------------------
        ' aile extérieure coté long
        ' ---------------------------------------

        ir = 0
        For nu_1 = 1 To nbbou
            nu = bou(nu_1)
            ' Mirror of the upper exterior pass: the bou closest below the underside of the last
            ' flange AileCAL(NSUP), using Esoud_inf and RenBouExtInf.
            If (bouba(nu_1) < pou.AileCAL(NSUP).Xinf) Then
                dist = pou.AileCAL(NSUP).Xinf - bouba(nu_1)
                If (ir = 0) Or (dist < dm) Then
                    dm = dist
                    ir = nu
                End If
            End If
        Next nu_1

        If ir > 0 Then
            'extérieur 1id
            id = ir
            pou.BOUinf(id).nuAilCAL = NSUP
            pou.BOUinf(id).type = e07_BOU_type.e07_BOU_Extérieur
            pou.BOUinf(id).dAILE = dm

            h1 = dm
            i0 = NSUP
            b = pou.AileCAL(i0).b
            h2 = h1 - pou.AileCAL(i0).Esoud_inf

            dy = pou.RenBouExtInf.e
            For ia = 1 To pou.NbAile
                If pou.AileCAL(i0).Xinf = pou.Aile(ia).Xinf Then b = pou.Aile(ia).b : Exit For
            Next ia
            If dy > 0 Then
                pou.BOUinf(id).dAME = (E0 - dy) / 2
                d = pou.BOUinf(id).dAME
                eSoud = pla.WldW(pou.RenBouExtInf.nuWLD_d).a_cal * Sqrt(2)
                c = d - eSoud
            End If
            err = "evh"
            Call NiEff_BouExt(NiEFF, b, DEPErr, err, e, p0, E0, dy, c, d, h2, h1)
            Call BL07_Bou_MaxEff(pou.BOUinf(id))

        End If


        ' ---------------------------------------
        ' ame extérieure coté long
        ' ---------------------------------------

        ir1 = 0
        iCAL = NSUP
        For nu_1 = 1 To nbbou
            nu = bou(nu_1)

            ' Bou between the last two flanges; here the distance is measured up from the top of
            ' AileCAL(NSUP), and the weld size comes from Ame(NSUP - 1).
            If (bouba(nu_1) < pou.AileCAL(iCAL - 1).Xinf) And (bouba(nu_1) > pou.AileCAL(iCAL).Xsup) Then
                dist = bouba(nu_1) - pou.AileCAL(iCAL).Xsup
                If (ir1 = 0) Or (dist < dm) Then
                    dm = dist
                    ir1 = nu
                End If
            End If
        Next nu_1


        If ir1 > 0 Then
            ' extérieur 1id
            id = ir1
            pou.BOUinf(id).nuAilCAL = iCAL
            pou.BOUinf(id).type = e07_BOU_type.e07_BOU_Intérieur
            pou.BOUinf(id).dAILE = dm

            dy = pou.Ame(iCAL - 1).e
            pou.BOUinf(id).dAME = (E0 - dy) / 2

            h1 = dm
            i0 = iCAL
            b = pou.AileCAL(i0).b
            h2 = h1 - pou.AileCAL(i0).Esoud_sup
            For ia = 1 To pou.NbAile
                If pou.AileCAL(iCAL).Xsup = pou.Aile(ia).Xsup Then b = pou.Aile(ia).b : Exit For
            Next ia

            d = pou.BOUinf(id).dAME
            eSoud = pla.WldW(pou.Ame(NSUP - 1).nuWLD_d).a_cal * Sqrt(2)
            c = d - eSoud

            err = "evh"
            Call NiEff_BouInt(ir, c, d, h2, h1, p0, err, e, b, NiEFF, DEPErr)

            Call BL07_Bou_MaxEff(pou.BOUinf(id))

        End If

        ' ---------------------------------------
        ' Analyse AME centrales BAs
        ' ---------------------------------------

        For nu_1 = 1 To nbbou
            nu = bou(nu_1)
            If (pou.BOUinf(nu).type = e07_BOU_type.e07_BOU_Inconnu) Then
                For nuCAL = 2 To NSUP

                    ' In the lower pass dAILE is measured up from the top of the lower flange of
                    ' the gap, and nuAilCAL points to that lower flange.
                    If (bouba(nu_1) < pou.AileCAL(nuCAL - 1).Xinf) And (bouba(nu_1) > pou.AileCAL(nuCAL).Xsup) Then
                        dist = bouba(nu_1) - pou.AileCAL(nuCAL).Xsup
                        id = nu
                        pou.BOUinf(id).nuAilCAL = nuCAL
                        pou.BOUinf(id).dAILE = dist
                        dy = pou.Ame(nuCAL - 1).e
                        pou.BOUinf(id).dAME = (E0 - dy) / 2
                        pou.BOUinf(id).type = e07_BOU_type.e07_BOU_Central
                        d = pou.BOUinf(id).dAME
                        eSoud = pla.WldW(pou.Ame(nuCAL - 1).nuWLD_d).a_cal * Sqrt(2)
                        c = d - eSoud
                        se = 0
                        ' se is the spacing to the next bou in the list; the last bou gets 0.
                        If nu_1 < nbbou Then se = bouba(nu_1) - bouba(nu_1 + 1)
                        h0 = pou.Ame(nuCAL - 1).fy
                        Call NiEff_BouCen(c, d, se, h0, p0, e, dy)

                        Call BL07_Bou_MaxEff(pou.BOUinf(nu))

                        Exit For
                    End If
                Next

            End If



        Next nu_1

        ' ----------------------------------------
        ' Verification des positions
        ' ----------------------------------------

        Call Verif_PLA_soudable(pou, pla)

        '-----------
        ' calcul du pivot
        '-----------
        pou.PIVsup = Nothing : pou.PIVinf = Nothing

        ' pivot supérieur
        For nuCAL = 1 To pou.NbAileCAL
            ' Upper pivot: the first flange from the top whose underside lies below r0dessus; its
            ' thickness is clipped at r0dessus, e.g. Xinf = 480, Xsup = 500 and r0dessus = 490
            ' give es = 10.
            If pou.AileCAL(nuCAL).Xinf < r0dessus Then
                pou.PIVsup.X = pou.AileCAL(nuCAL).Xinf
                pou.PIVsup.es = Math2d.mini(pou.AileCAL(nuCAL).Xsup, r0dessus) - pou.AileCAL(nuCAL).Xinf
                pou.PIVsup.b = pou.AileCAL(nuCAL).b
                pou.PIVsup.nuAME = nuCAL
                pou.PIVsup.ea = pou.Ame(nuCAL).e
                pou.PIVsup.nuAILE = nuCAL
                Exit For
            End If
        Next

        ' pivot inférieur

        For nuCAL = pou.NbAileCAL To 2 Step -1
            ' Lower pivot: searched from the last flange upward, stopping at index 2, so
            ' AileCAL(1) is never the lower pivot; the thickness is clipped at P0dessus, and the
            ' web is the one above that flange.
            If pou.AileCAL(nuCAL).Xsup > P0dessus Then
                pou.PIVinf.X = pou.AileCAL(nuCAL).Xsup
                pou.PIVinf.es = pou.AileCAL(nuCAL).Xsup - Math2d.maxi(pou.AileCAL(nuCAL).Xinf, P0dessus)

                pou.PIVinf.b = pou.AileCAL(nuCAL).b
                pou.PIVinf.nuAME = nuCAL - 1
                pou.PIVinf.ea = pou.Ame(nuCAL - 1).e
                pou.PIVinf.nuAILE = nuCAL
                Exit For
            End If
        Next

        ' Zeroed before the checks so that an early exit leaves PIV_hp and a at 0.
        pou.PIV_hp = 0 : pou.a = 0

        ' All checks in a group run before the exit, so every fault in that group is logged; a
        ' pivot that was not found keeps es, ea and b at 0 and fails here.
        If pou.PIVsup.es <= 0 Then
            err = "pivot sup"
            BL07_AjErr(err, "épaisseur aile de pivot <0")
            err0 = True
        End If
        If pou.PIVinf.es <= 0 Then
            err = "pivot inf"
            BL07_AjErr(err, "épaisseur aile de pivot <0")
            err0 = True
        End If
        If pou.PIVsup.ea <= 0 Then
            err = "pivot sup"
            BL07_AjErr(err, "épaisseur ame  de pivot <0")
            err0 = True
        End If
        If pou.PIVinf.ea <= 0 Then
            err = "pivot inf"
            BL07_AjErr(err, "épaisseur ame  de pivot <0")
            err0 = True
        End If
        If pou.PIVinf.X > pou.PIVsup.X Then
            err = "pivots"
            BL07_AjErr(err, "pivot inf > pivot sup")
            err0 = True
        End If
        If err0 Then Exit Sub

        If pou.PIVsup.b <= 0 Then
            err = "pivot sup"
            BL07_AjErr(err, "largeur aile de pivot <0")
            err0 = True
        End If
        If pou.PIVinf.b <= 0 Then
            err = "pivot inf"
            BL07_AjErr(err, "largeur aile de pivot <0")
            err0 = True
        End If
        If pou.PIVinf.nuAILE = 0 Then
            err = "pivot inf"
            BL07_AjErr(err, "aile comprimée non trouvée")
            err0 = True
        End If
        If pou.PIVsup.nuAILE = 0 Then
            err = "pivot sup"
            BL07_AjErr(err, "aile comprimée non trouvée")
            err0 = True
        End If

        If err0 Then Exit Sub

        ' Lever arm between the axes of the two pivot flanges, e.g. Xaxe 490 and 10 give 480.
        pou.PIV_hp = pou.AileCAL(pou.PIVsup.nuAILE).Xaxe - pou.AileCAL(pou.PIVinf.nuAILE).Xaxe

        If pou.PIV_hp <= 0 Then
            err = "calcul"
            BL07_AjErr(err, "distance entre centre ailes extrémes <0")
            err0 = True
        End If
        If err0 Then Exit Sub


        ' __________________________________
        '  calcul des Bou Hauts et bas
        '  
        ' ___________________________________

        nuCAL = pou.PIVinf.nuAILE : is1 = nuCAL - 1
        ' The web index passed is the one above the lower pivot flange (nuAILE - 1) and the one
        ' below the upper pivot flange (nuAILE), the same webs whose thickness became ea.
        Call BL07_Calcul_BOU_PIV(pou, pou.PIVinf, nuCAL, is1)

        nuCAL = pou.PIVsup.nuAILE : is1 = nuCAL
        Call BL07_Calcul_BOU_PIV(pou, pou.PIVsup, nuCAL, is1)



        'aire et Nc adm

        MZtotal = 0

        For nuCAL = 1 To pou.NbAileCAL
            ' Flanges add b*e to the area and b*e*fy to MZtotal; a 200 × 10 flange with fy = 235
            ' adds 2000 and 470000.
            a = a + pou.AileCAL(nuCAL).b * pou.AileCAL(nuCAL).e
            MZtotal = MZtotal + pou.AileCAL(nuCAL).b * pou.AileCAL(nuCAL).e * pou.AileCAL(nuCAL).fy
        Next
        ' ames
        For is1 = 1 To pou.NbAme
            ' Web height is Xsup - Xinf, multiplied by the thickness e.
            i = pou.Ame(is1).Xsup - pou.Ame(is1).Xinf
            a = a + (pou.Ame(is1).e * i)
            MZtotal = MZtotal + (pou.Ame(is1).e * i * pou.Ame(is1).fy)
        Next
        pou.a = a

        pou.NcAdm = MZtotal

        ' emax spans from the top of the upper pivot flange to the underside of the lower pivot
        ' flange.
        emax = pou.AileCAL(pou.PIVsup.nuAILE).Xsup - pou.AileCAL(pou.PIVinf.nuAILE).Xinf

        ' With no bou, pou.a and NcAdm are set but nothing after this line runs, including the
        ' verification cases.
        If nbbou = 0 Then Exit Sub   ' dans le cas ou il n'y a pas de BOU

        For nu_1 = 1 To nbbou

            nu = bou(nu_1)
            ' Upper lever arms are measured up from the lower pivot and lower ones down from the
            ' upper pivot, e.g. PIVinf.X = 10, PIVsup.X = 490 and bouba = 400 give 390 and 90.
            pou.BOUsup(nu).Y = bouba(nu_1) - pou.PIVinf.X
            pou.BOUinf(nu).Y = pou.PIVsup.X - bouba(nu_1)

        Next



        ' ***************************************************
        '     limites des Effort dues aux boulons
        ' ***************************************************

        ixx = nbbou
        ' The bou count is multiplied by the number of rows when NbFileV is not 0, e.g. 6 bou in 2
        ' rows gives 12.
        If a07_VAL.NbFileV <> 0 Then ixx = ixx * a07_VAL.NbFileV

        ' The two strings record the formula and its numbers for display, and the value below
        ' computes the same expression.
        pou.Nadm91_f1 = "0.15*mini(A*fy,NbBou*Pv)"
        pou.Nadm91_f2 = "0.15*mini(" & valEFP(MZtotal, False) & "," & ixx & "*" & valEFP(a07_VAL.BOU_PV, False) & ")"
        ' MZtotal = 1000000, ixx = 12 and BOU_PV = 50000 give 0.15 × 600000 = 90000.
        pou.Nadm91 = 0.15 * mini(MZtotal, ixx * a07_VAL.BOU_PV)


        ' Calcul Ni dans le cas ou Ni Mz max sur la Platine > 0 ou N0 > 0 (traction)

        pla.SymTraction = False : pla.N0max = 0 : pla.N0txtrv = 0

        '____________________________________________________________
        ' calcul des Nias et Miaos

        Call BL07_Calcul_BOU_MOM(pou.PIVinf, pou.BOUsup, nbbou, bou, emax)

        ' on renumérote bou_bas pour avoir le même ordre que sup
        For nu_1 = 1 To nbbou
            ' E.g. nbbou = 3 and bou = (4, 7, 2) give bb = (2, 7, 4).
            bb(nbbou + 1 - nu_1) = bou(nu_1)
        Next
        Call BL07_Calcul_BOU_MOM(pou.PIVsup, pou.BOUinf, nbbou, bb, emax)

        ' cas symétrique de traction

        ang = D2R(a07_BAR.angPLA - pou.ang)

        ' The traction case counts as symmetric only when the relative angle is 90° within 0.0001
        ' rad.
        If Abs(ang - PI / 2) < 0.0001 Then

            pla.SymTraction = True

            For nu_1 = 1 To nbbou
                nu1 = bou(nu_1)
                nu0 = bb(nu_1)
                ' Pairs entry k of bou with entry k of bb; the middle entry of an odd count pairs
                ' with itself and is skipped, and any pair whose Y or Ni differ beyond the
                ' tolerances clears the flag.
                If nu0 <> nu1 Then
                    If Abs(pou.BOUinf(nu0).Y - pou.BOUsup(nu1).Y) > 0.00001 Then
                        pla.SymTraction = False : Exit For
                    End If
                    If Abs(pou.BOUinf(nu0).Ni - pou.BOUsup(nu1).Ni) > 0.0001 Then
                        pla.SymTraction = False : Exit For
                    End If
                End If

            Next nu_1

        End If

        ' calcul du Nadm global pal

        inf = 0

        ' Each Ni of the first half of bou counts twice and the middle one of an odd count once,
        ' and the whole is doubled; e.g. with Ni 10, 8, 6 the sum is 20 + 8 = 28 and N0adm = 56.
        For nu_1 = 1 To (nbbou \ 2)
            nu1 = bou(nu_1)
            inf = inf + pou.BOUsup(nu1).Ni * 2
        Next
        If nbbou Mod 2 = 1 Then
            nu_1 = nbbou \ 2 + 1
            nu1 = bou(nu_1)
            inf = inf + pou.BOUsup(nu1).Ni
        End If
        inf = inf * 2
        pla.N0adm = inf

        ' __________________________________________
        ' normal limite aux bou au axe de fibre neutre
        ' __________________________________________

        inf = 0

        For nu_1 = 1 To nbbou
            nu = bou(nu_1)
            ' BouAxe(nu).Ni starts at 0 so the lower-side test below compares against the upper
            ' value only when the upper side was Extérieur or Intérieur.
            pou.BouAxe(nu).Ni = 0
            Select Case pou.BOUsup(nu).type
                Case e07_BOU_type.e07_BOU_Extérieur, e07_BOU_type.e07_BOU_Intérieur
                    Call BouSup_BouAxe(pou, nu)
            End Select
            Select Case pou.BOUinf(nu).type
                Case e07_BOU_type.e07_BOU_Extérieur, e07_BOU_type.e07_BOU_Intérieur
                    ' The lower side is taken only when its Ni is larger than what BouAxe already
                    ' holds.
                    If pou.BouAxe(nu).Ni < pou.BOUinf(nu).Ni Then Call BouInf_BouAxe(pou, nu)
            End Select

            If pou.BOUinf(nu).type = e07_BOU_type.e07_BOU_Central And pou.BOUsup(nu).type = e07_BOU_type.e07_BOU_Central Then
                pou.BouAxe(nu).type = e07_BOU_type.e07_BOU_Central
                ' When both sides are Central, BouSup_BouAxe is called if the upper Ni is the
                ' smaller, BouInf_BouAxe otherwise.
                If pou.BOUsup(nu).Ni < pou.BOUinf(nu).Ni Then
                    Call BouSup_BouAxe(pou, nu)
                Else
                    Call BouInf_BouAxe(pou, nu)

                End If
            End If

            inf = inf + pou.BouAxe(nu).Ni
        Next
        ' The sum over all bou is doubled to give N0adm.
        inf = inf * 2

        pla.N0adm = inf

        ' Pivot Mz values are cleared before the case loops, and identique starts False and goes
        ' to every BL07_Calcul_Verif call.
        pou.PIVinf.MzCAL = 0
        pou.PIVinf.MzCAL_numax = 0
        pou.PIVsup.MzCAL = 0
        pou.PIVsup.MzCAL_numax = 0
        identique = False

        For ic = 1 To a07_VAL.MaxNb
            ' Columns 1, 2 and 3 of a stored case are Mz, eMz and Nx; ic is a positive case
            ' number.
            Mz = a07_VAL.MaxEff(ic, 1)
            eMz = a07_VAL.MaxEff(ic, 2)
            Nx = a07_VAL.MaxEff(ic, 3)
            Call BL07_Calcul_Verif(pou, pla, nbbou, DEPErr, Nx, angencast, tampon, Mz, MzA, eMz, ModEla, ic, identique, coté)

        Next
        ' cas rencontré dans les Attaches

        For iba = 1 To BOLERO1.nbAtt
            For ica = 1 To CMN_CM.nbcas  ' cas de charges
                If CMN_CM.nat(ica) = COMMUN.e_CaseType.ELU Then
                    ' Only ELU load cases are checked, and ic = -ica makes them negative so they
                    ' differ from the stored MaxEff cases.
                    ic = -ica

                    Mz = BOLERO1.ATT_info(iba).eff(nubar, ica, 1)
                    eMz = BOLERO1.ATT_info(iba).eff(nubar, ica, 2)
                    Nx = BOLERO1.ATT_info(iba).eff(nubar, ica, 3)

                    Call BL07_Calcul_Verif(pou, pla, nbbou, DEPErr, Nx, angencast, tampon, Mz, MzA, eMz, ModEla, ic, identique, coté)

                End If
            Next
        Next

        ' A nonzero Nmax91 after the checks logs it against Nadm91.
        If pou.Nmax91 <> 0 Then
            BL07_AjErr(DEPErr, "Fx hors norme=" & valEFP(pou.Nmax91, False) & ">" & valEFP(pou.Nadm91, False) & Unit_EFP())
        End If


        If pla.N0max > 0 And pla.N0adm > 0 Then
            ' E.g. N0max = 45 and N0adm = 90 give N0txtrv = 0.5; a load here also logs an error
            ' when the symmetric flag is False.
            pla.N0txtrv = pla.N0max / pla.N0adm
            If pla.SymTraction = False Then BL07_AjErr(DEPErr, "Un encastrement sans Mz doit être symétrique")

        End If

    End Sub



End Module
