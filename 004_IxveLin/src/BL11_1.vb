Partial Module BL11_Module_AttTUBE_Soudés

    ''' <summary>
    ''' Every check in this module reads these chord values, so they must be set before any check
    ''' runs. Verif258_64213 reassigns t0.
    ''' </summary>
    Private r0 As Single, b0 As Single, h0 As Single, t0 As Single, tw As Single, fe0 As Single, ee0 As Single

    Public Att11 As t_att11
    Private Sub VerifDomaineValid258()
        'Cette procédure sert à contrôler les limites du domaine de validité de l'Eurocode 3 partie 1.8
        '
        'Utilisée lorsque Root.VerifDomaineValid = TRUE
        'En principe VRAI.  S'il vous arrivait de devoir mettre FALSE voir DOC
        '*************************************************************************************************************

        'Déclérations des variables
        Dim Angle As Single, Angle1 As Single
        Dim i As Short, nuMsg As Short, h As Single, L As Single
        Dim valeur As Single, valeur1 As Single
        Dim Chaine1 As String, Chaine2 As String

        '---------------------------------------------------------------------------------------------------------------------------------------

        'Vérifications des dimensions de la membrure

        'h0/t0<=40
        'b0/t0<=40   Pour assurer que les tubes possèdent une rigidité suffisante qui permette un comportement satisfaisant en analyse globale lors de la ruine de
        '            la structure
        'hot-rolled  cold-formed

        'Ces conditions sont assurées par les minimum de notre catalogue

        '*******************************************************************************
        'b0<=400mm  h0<=400mm

        If (h0 > 0.4) Then
            Chaine1 = "sec0"
            nuMsg = 105
            Chaine2 = COMMUN.msgout(nuMsg, valDIM(h0), valDIM(0.4), "")
            BL11_AjErr(Chaine1, Chaine2, "6.3.1.1")
        End If

        If (b0 > 0.4) Then
            Chaine1 = "sec0"
            nuMsg = 106
            Chaine2 = COMMUN.msgout(nuMsg, valDIM(b0), valDIM(0.4), "")
            BL11_AjErr(Chaine1, Chaine2, "6.3.1.1")
        End If

        '***********************************************************************************
        '3<=b0/t0=<50
        valeur = b0 / t0
        If (valeur > 50) Then
            Chaine1 = "sec0"
            nuMsg = 97
            Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur), CStr(50), "")
            ' Messages 97, 98 and 104 are shared with the brace checks. The first argument of
            ' BL11_AjErr names the member concerned.
            BL11_AjErr(Chaine1, Chaine2, "6.3.1.1")
        End If

        'h0/t0<=50
        valeur = h0 / t0
        If (valeur > 50) Then
            Chaine1 = "sec0"
            nuMsg = 98
            Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur), CStr(50), "")
            BL11_AjErr(Chaine1, Chaine2, "6.3.1.1")
        End If

        'h0/2<=b0<=2h0
        valeur = b0 / h0
        If (valeur < 0.5 Or valeur > 2) Then
            Chaine1 = "sec0"
            nuMsg = 104
            Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur), "0.5", CStr(2))
            BL11_AjErr(Chaine1, Chaine2, "6.3.1.1")
        End If

        'Ces vérifications se font également dans le calcul du Kc (critère espacement)

        'b0<=25t0 et  25t0-b0>=2exc0 si exc0=ex2-ex1>0 
        'b0<=35t0 et  35t0-b0>=3exc0 si exc0=ex2-ex1<0

        '----------------------------------------------------------------------------------------------------------------------------------------

        'Vérification du recouvrement

        If (Att11.nbdiag > 1) Then

            'exc0/h0<=0.5 avec la convention de coupe en rectangle
            valeur = System.Math.Round(Att11.exc_ini / h0, 2)
            ' The ratio is rounded to two decimals first, so 0.504 passes and 0.51 is reported.
            ' The sign of the eccentricity does not matter.
            If (Math.Abs(valeur) > 0.5) Then
                Chaine1 = "sec0"
                nuMsg = 103
                Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur), "0.5", "")
                BL11_AjErr(Chaine1, Chaine2, "6.3")
            End If

            'Conformément à l'annexe nationale de la norme 

            '0.67<=(b1/b2)<= 1.50

            valeur = Att11.barre(1).LARGEUR / Att11.barre(2).LARGEUR
            ' Checked only with at least two braces, and only between brace 1 and brace 2.
            If (valeur < 0.67 Or valeur > 1.5) Then
                Chaine1 = "sec1&2"
                nuMsg = 108
                Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur), "0.67", "1.5")
                BL11_AjErr(Chaine1, Chaine2, "6.3.1.2")
            End If

        End If

        '----------------------------------------------------------------------------------------------------------------------------------------

        'Vérification des barres

        Angle = 3.14159265358979 / 6   'car si on y déroge -> cela signifieque l'on peut passer sous la virole d'une barre

        ' From here on, valeur holds the brace wall thickness, and the slenderness ratios below
        ' divide by it. A brace wall thicker than t0 is reported.
        For i = 1 To Att11.nbdiag

            'Si il y a recouvrement des barres, et diagonales différentes alors même épaisseur de paroi
            '

            valeur = Att11.diag(i).sec.pro.tw

            '-------------------------------------------------------------

            If (valeur > t0) Then
                Chaine1 = "bar" & CStr(i)
                nuMsg = 102
                Chaine2 = COMMUN.msgout(nuMsg, valDIM(valeur), valDIM(t0) & Unit_DIM(), "")
                BL11_AjErr(Chaine1, Chaine2, "6.3.1.2")
            End If

            Angle1 = Math.Abs(Att11.barre(i).AngleMembrure)
            ' Takes pi off an angle between pi and 2 pi, so a brace pointing the other way is
            ' checked against the same band.
            If (Angle1 > 3.14159265358979) Then Angle1 = Angle1 - 3.14159265358979

            ' Angles below 30 degrees or above 150 degrees are reported.
            If (Angle1 < Angle Or Angle1 > 3.14159265358979 - Angle) Then
                Chaine1 = "bar" & CStr(i)
                nuMsg = 101
                Chaine2 = COMMUN.msgout(nuMsg, CStr(R2D(Angle1)), CStr(R2D(Angle)), "")
                BL11_AjErr(Chaine1, Chaine2, "6.3")
            End If
            '
            L = Att11.barre(i).LARGEUR
            ' The height ratios apply only to K-type sections. b1/t1 and b1/b0 apply to every
            ' brace.
            If (Att11.diag(i).sec.pro.typ = METAL.e_SectionForm.K) Then

                h = Att11.barre(i).hauteur
                valeur1 = h / valeur   'h/t1<=40

                If (valeur1 > 40) Then
                    Chaine1 = "bar" & CStr(i)
                    nuMsg = 98
                    Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur1), CStr(40), "")
                    BL11_AjErr(Chaine1, Chaine2, "6.3.1.2")
                End If

                valeur1 = L / h   '0.5<=b1/h1<=2

                If (valeur1 < 0.5 Or valeur1 > 2) Then
                    Chaine1 = "bar" & CStr(i)
                    nuMsg = 104
                    Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur1), "0.5", CStr(2))
                    BL11_AjErr(Chaine1, Chaine2, "6.3.1.2")
                End If
            End If

            '----------------------------------------------------------------  

            valeur1 = L / valeur   'b1/t1<=40

            If (valeur1 > 40) Then
                Chaine1 = "bar" & CStr(i)
                nuMsg = 97
                Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur1), CStr(40), "")
                BL11_AjErr(Chaine1, Chaine2, "6.3.1.2")
            End If

            valeur1 = L / b0   '0.4<=b1/b0<=1

            If (valeur1 < 0.4 Or valeur1 > 1) Then
                Chaine1 = "bar" & CStr(i)
                nuMsg = 100
                Chaine2 = COMMUN.msgout(nuMsg, CStr(valeur1), CStr(0.4), CStr(1))
                BL11_AjErr(Chaine1, Chaine2, "6.3.1.3")
            End If

        Next i

        '--------------------------------------------------------------------------------------------------------

        If (Att11.TypeAssemblage = t_type_assemblage.K Or Att11.TypeAssemblage = t_type_assemblage.N) Then

            ' Only K and N joints get this further check.
            VerifDomaineValidXXXVy(h0, 0.4)


        End If

    End Sub


    ''' <summary>
    ''' Tension resistance of one brace. The force is the largest tension found by rechNmaxTraction.
    ''' </summary>
    Private Sub Verif258_64512(ByRef nudiag As Short)

        'Cette procèdure vérifie la résistance ultime en traction

        'INPUT: nudiag (numéro de la barre à vérifier)

        Dim w As Short
        Dim Angle As Single
        Dim h As Single, F_max As Single
        Dim cas As Short

        '***************************************************************************************************************************
        w = 3
        ' Angle is the brace angle.
        Angle = Att11.barre(nudiag).AngleMembrure

        '*****************************************************************************

        F_max = 0

        Call rechNmaxTraction(Att11.barre(nudiag), F_max, cas)

        'Pour le 8x100x100x5 fy=400 Nmax=72,8
        'Pour le 8x100x100x4 fy=235 Nmax=34,68

        'Numéro d'article associé
        Att11.NuArticle(w) = 64512

        'Calcul de la ruine associée
        h = Att11.barre(nudiag).hauteur

        With Att11.diag(nudiag)
            .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
            .ResRuineBarre.ValRuine(w) = F_max
            .ResRuineBarre.CasRuine(w) = cas
            .ResRuineBarre.ValMaxRuine(w) = 2 * h * t0 * fe0 / car(Math.Sin(Angle))
        End With

    End Sub

    Private Sub Verif258Y(ByRef nudiag As Short)


        'Cette procèdure vérifie la résistance ultime d'une barre diagonale d'un treillis de poutre en I
        'Assemblage en Y

        Dim x As Short, cas As Short, F_max As Single

        '***************************************************************************************************************************


        '(10.3.1)(111 mau)
        x = 1
        ' -1 makes Verif258_64411 scan every load case.
        cas = -1
        Call Verif258_64411(x, cas)

        ' Each following call gets 1 as the brace number through cas, and 0 as dvyp through F_max.
        cas = 1
        F_max = 0
        '(10.3.1)(112)
        Call Verif258_64112(cas, F_max)

        cas = 1
        F_max = 0
        '(10.3.1)(113)
        Call Verif258_64113(cas, F_max)

        cas = 1
        '(10.3.1)(413)
        Call Verif258_64413(cas)

        cas = 1
        F_max = 0
        '(10.3.1)(512 min 10.3.2(4))
        Call Verif258_64114(cas, F_max)

    End Sub
    Private Sub Verif258am_ruine2(ByRef dvyp As Single)
        'verif 51.2 associée à la modif norme 5.2.2 page 34

        Dim i As Short
        Dim aa As Single, b1 As Single, b2 As Single, h1 As Single, h2 As Single, alpha As Single, beta As Single
        Dim Chaine_c As e_mode_ruine
        Dim x As Single, n1 As Single, n2 As Single, p1 As Single, alpha_r As Single, sin_alpha_r As Single, Cm As Single
        Dim b As Single, L As Single, v As Single, m As Single, p As Single, Qu As Single, Qf As Single, MaxQf As Single

        Chaine_c = e_mode_ruine.cisailt_membrure
        '*************************************************unite m, KN*********************************

        alpha = Att11.barre(1).AngleMembrure
        b1 = Att11.barre(1).LARGEUR
        h1 = Att11.barre(1).hauteur
        beta = Att11.barre(2).AngleMembrure
        b2 = Att11.barre(2).LARGEUR
        h2 = Att11.barre(2).hauteur

        Cm = mini((b1 + h1 + b2 + h2) / (4 * b0), 1)
        m = Att11.ResRuineMemb.Np
        p = Att11.ResRuineMemb.MP

        aa = Att11.P_SEC.car.a
        MaxQf = 0
        '
        For i = 1 To Att11.MaxNb
            If Att11.VerifK(i) = t_type_assemblage.K Then
                'ref grande section
                v = Att11.memb.EffortNormal(i)
                L = Att11.memb.moment(i)
                n1 = (System.Math.Abs(Att11.barre(1).EffortNormal(i)))
                n2 = (System.Math.Abs(Att11.barre(2).EffortNormal(i)))
                '

                p1 = System.Math.Abs(n1 * Math.Sin(alpha))
                Qu = System.Math.Abs(n2 * Math.Sin(beta))

                'cisaillement de membrure par screw
                '
                If p1 > Qu Then
                    Qf = p1
                    alpha_r = alpha
                    b = b1
                    x = n2 * Math.Cos(beta)
                Else
                    Qf = Qu
                    alpha_r = beta
                    b = b2
                    x = n1 * Math.Cos(alpha)
                End If

                '
                If Att11.barre(1).EffortNormal(i) < 0 And Att11.barre(2).EffortNormal(i) > 0 Then
                    alpha_r = alpha
                    b = b1
                End If
                If Att11.barre(2).EffortNormal(i) < 0 And Att11.barre(1).EffortNormal(i) > 0 Then
                    alpha_r = beta
                    b = b2
                End If

                sin_alpha_r = Math.Sin(alpha_r)
                ' 0.58 is close to 1/sqrt(3), the factor from yield stress to shear yield. dvyp
                ' adds the overlap shear when there is one.
                Qu = 0.58 * fe0 * t0 * (h0 + 5 * t0) * Math.Sqrt(b / h0) * (1 + sin_alpha_r) + dvyp

                x = Qf / Qu
                'valeur retenu pour la vérification
                If x > MaxQf Then
                    MaxQf = x
                    Att11.NuArticle(Chaine_c) = 0
                    With Att11.ResRuineMemb
                        .fRuine(Chaine_c) = t_fRuine.fr_v
                        .ValRuine(Chaine_c) = Qf
                        .CasRuine(Chaine_c) = i
                        .ValMaxRuine(Chaine_c) = Qu
                    End With
                End If
            End If
        Next i

    End Sub

    Private Sub Verif258am_ruine1(ByRef dvyp As Single)
        'verif 411.1 associée à la modif norme 41.1 page 33

        Dim i As Short
        Dim a1 As Single, a2 As Single, h1 As Single, h2 As Single, alpha As Single, beta As Single, alpha_r As Single
        Dim Chaine As e_mode_ruine
        Dim x As Single, Cm As Single, Ci As Single, J As Single
        Dim n As Single, m As Single, p As Single, Qf As Single, MP_ As Single, MaxQf As Single, Qu As Single
        Dim n1 As Single, n2 As Single, p1 As Single, p2 As Single

        Chaine = e_mode_ruine.plastif_paroisup_membrure

        '****************************unite m, MN**************************************************************************************************

        alpha = Att11.barre(1).AngleMembrure
        a1 = Att11.barre(1).LARGEUR
        h1 = Att11.barre(1).hauteur

        beta = Att11.barre(2).AngleMembrure
        a2 = Att11.barre(2).LARGEUR
        h2 = Att11.barre(2).hauteur

        Cm = mini((a1 + h1 + a2 + h2) / (4 * b0), 1)
        p = Att11.ResRuineMemb.Np
        MP_ = Att11.ResRuineMemb.MP
        MaxQf = 0
        '
        For i = 1 To Att11.MaxNb
            If Att11.VerifK(i) = t_type_assemblage.K Then
                Att11.NuArticle(Chaine) = 0
                Att11.ResRuineMemb.fRuine(Chaine) = t_fRuine.fr_n
                n = Att11.memb.EffortNormal(i)
                m = Att11.memb.moment(i)

                'membrure comprimée, calcul de la charge admissible dans la cas d'une plastification par scort
                'calcul de J
                'remarque en x il n'y a pas le moment obtenu par le screw par contre on a un facteur correctif qui
                'tient compte du simple screw
                n1 = Math.Abs(Att11.barre(1).EffortNormal(i))
                n2 = Math.Abs(Att11.barre(2).EffortNormal(i))
                ' J is the chord moment minus the moment of the horizontal brace components over
                ' h0/4. It is floored at zero, so the brace forces can at most cancel it.
                J = maxi((Math.Abs(m) - (Math.Abs(n1 * Math.Cos(alpha)) + Math.Abs(n2 * Math.Cos(beta))) * h0 / 4), 0)
                '
                x = mini(1.0 - 0.8 * (J / MP_ - n / p), 1)

                ' A negative reduction factor flags fr_AssBug and leaves the procedure, so no
                ' later load case is checked for this mode.
                If x < 0 Then
                    Att11.ResRuineMemb.fRuine(Chaine) = t_fRuine.fr_AssBug
                    Att11.ResRuineMemb.CasRuine(Chaine) = i
                    Exit Sub
                End If
                p1 = Math.Abs(n1 * Math.Sin(alpha))
                p2 = Math.Abs(n2 * Math.Sin(beta))
                ' The brace with the larger vertical component governs. Qf keeps that brace's full
                ' axial force, which is why Qu is divided by its sine below.
                If p1 > p2 Then
                    Qf = Math.Abs(n1)
                    alpha_r = alpha
                Else
                    Qf = Math.Abs(n2)
                    alpha_r = beta
                End If
                Ci = System.Math.Sin(alpha_r)
                Qu = (3.45 * fe0 * t0 * t0 * Math.Sqrt(b0 / t0) * (1 + Ci) * Cm * x + dvyp) / Ci

                x = Qf / Qu
                'valeur retenu pour la vérification
                If x > MaxQf Then
                    MaxQf = x
                    Att11.ResRuineMemb.ValRuine(Chaine) = Qf
                    Att11.ResRuineMemb.CasRuine(Chaine) = i
                    Att11.ResRuineMemb.ValMaxRuine(Chaine) = Qu
                End If
            End If
        Next i

    End Sub

    Private Sub Verif258_64111(ByRef dvyp As Single)
        'verif 411.1 associée à la modif norme 41.1 page 33

        Dim i As Short
        Dim Ct As Single, Cm As Single, J As Single, x As Single
        Dim n As Single, n0 As Single, m1 As Single, n1 As Single, n2 As Single, Qf As Single, MP_ As Single, MaxQf As Single, Qu As Single
        Dim b1 As Single, b2 As Single, h1 As Single, h2 As Single, alpha As Single, beta As Single, alpha_r As Single
        Dim Chaine_c As e_mode_ruine

        Chaine_c = e_mode_ruine.plastif_paroisup_membrure
        '****************************unite CGS**************************************************************************************************
        '--------------------------------------------------------------------------------------------------------------------------------------
        alpha = Att11.barre(1).AngleMembrure
        b1 = Att11.barre(1).LARGEUR
        h1 = Att11.barre(1).hauteur

        beta = Att11.barre(2).AngleMembrure
        b2 = Att11.barre(2).LARGEUR
        h2 = Att11.barre(2).hauteur

        Ct = mini(Math.Sqrt(h0 / b1), 1)
        ' Cm is capped at 1. Example: four brace sides of 0.1 on a chord with b0 = 0.2 give
        ' 0.4/0.8 = 0.5.
        Cm = mini((b1 + h1 + b2 + h2) / (4 * b0), 1)

        n = Att11.ResRuineMemb.Np
        MP_ = Att11.ResRuineMemb.MP
        MaxQf = 0

        '
        For i = 1 To Att11.MaxNb
            If Att11.VerifK(i) = t_type_assemblage.K Then
                Att11.NuArticle(Chaine_c) = 64111
                Att11.ResRuineMemb.fRuine(Chaine_c) = t_fRuine.fr_v
                'membrure comprimée, calcul de la charge admissible dans la cas d'une plastification par scort
                'calcul de J
                'remarque en x il n'y a pas le moment obtenu par le screw par contre on a un facteur correctif qui
                'tient compte du simple screw
                n0 = Att11.memb.EffortNormal(i)
                m1 = Att11.memb.moment(i)
                n1 = Math.Abs(Att11.barre(1).EffortNormal(i))
                n2 = Math.Abs(Att11.barre(2).EffortNormal(i))
                J = maxi((Math.Abs(m1) - (Math.Abs(n1 * Math.Cos(alpha)) + Math.Abs(n2 * Math.Cos(beta))) * h0 / 4), 0)
                '
                x = mini(1.0 - 0.8 * (J / MP_ - n0 / n), 1)
                If x < 0 Then
                    Att11.ResRuineMemb.fRuine(Chaine_c) = t_fRuine.fr_AssBug
                    Att11.ResRuineMemb.CasRuine(Chaine_c) = i
                    Exit Sub
                End If
                ' n1 and n2 are overwritten with their vertical components only after J has used
                ' the axial values. Moving these lines above J would change J.
                n1 = Math.Abs(n1 * Math.Sin(alpha))
                n2 = Math.Abs(n2 * Math.Sin(beta))
                If n1 > n2 Then
                    Qf = (n1)
                    alpha_r = alpha
                Else
                    Qf = (n2)
                    alpha_r = beta
                End If

                ' Unlike Verif258am_ruine1, Qf here is a vertical component, so Qu is not divided
                ' by the sine. Ct drops below 1 only when b1 exceeds h0.
                Qu = 3.45 * fe0 * t0 * t0 * Math.Sqrt(b0 / t0) * (1 + Math.Sin(alpha_r)) * Ct * Cm * x + dvyp

                x = Qf / Qu

                'valeur retenu pour la vérification
                If x > MaxQf Then
                    MaxQf = x
                    Att11.ResRuineMemb.ValRuine(Chaine_c) = Qf
                    Att11.ResRuineMemb.CasRuine(Chaine_c) = i
                    Att11.ResRuineMemb.ValMaxRuine(Chaine_c) = Qu
                End If
            End If
        Next i

    End Sub

    Private Sub Verif258_64112(ByRef nudiag As Short, ByRef dvyp As Single)

        'Cette procèdure vérifie la résistance ultime d'effort de coupure

        'INPUT: Cas de charge
        '       nudiag (numéro de la barre à vérifier)

        Dim j As Short, w As Short
        Dim H As Single, Angle As Single
        Dim V As Single, Vmax As Single



        '*****************************************************************************
        '-----------------------------------------------------------------------------
        '0-0

        w = 3

        Att11.NuArticle(w) = 64112
        ' H receives the brace angle and Angle the brace height, and the resistance formula below
        ' uses them that way.
        H = Att11.barre(nudiag).AngleMembrure
        Angle = Att11.barre(nudiag).hauteur

        With Att11.diag(nudiag)
            ' The resistance is set before the scan. fRuine, ValRuine and CasRuine stay unwritten
            ' if no load case qualifies.
            .ResRuineBarre.ValMaxRuine(w) = 2 * Angle * t0 * fe0 / car(Math.Sin(H)) + dvyp / Math.Sin(H)
            For j = 1 To Att11.MaxNb
                V = Att11.barre(nudiag).EffortNormal(j)
                ' A load case counts when h0/t0 <= sqrt(ee0/fe0) or when the brace force is
                ' positive. Vmax starts at zero on each call.
                If (h0 / t0 <= Math.Sqrt(ee0 / fe0)) Or V > 0 Then
                    If Math.Abs(V) > Vmax Then
                        Vmax = Math.Abs(V)
                        .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
                        .ResRuineBarre.ValRuine(w) = V
                        .ResRuineBarre.CasRuine(w) = j
                    End If
                End If
            Next j

        End With

    End Sub


    Private Sub Verif258_64113(ByRef nudiag As Short, ByRef dvyp As Single)

        'Cette procèdure vérifie la résistance ultime sur plateau plastique

        'INPUT: Cas de charge
        '       nudiag (numéro de la barre à vérifier)

        Dim b As Single, h As Single, Angle As Single, Moment As Single
        Dim Res As Single, cas As Short
        Dim barre As t_barre_treillis
        Dim w As Short

        '*******************************************************************************
        barre = New t_barre_treillis(0)

        w = 4

        barre.setFrom(Att11.barre(nudiag))
        Angle = barre.AngleMembrure

        Att11.NuArticle(w) = 64113

        With barre
            '65.3.2
            Select Case .TypeProfil
                Case 3
                    'pour tot 2 t1 fy 1/(sqrt(3) sin_angle) * [h1/sin_angle+b1]        =1.15 pour 785x785x20 sur XXX10-200-459-27.878  alias ben oublie
                    b = .LARGEUR
                    h = .hauteur
                    Moment = 2 * fe0 * t0 / (Math.Sqrt(3) * Math.Sin(Angle)) * (h / Math.Sin(Angle) + b)

                Case 4
                    'pour t1a t1s (cas 4) 1-sin_angle/sin2_angle pi/sqrt(3)t1*min(b1,largeurefficace)(65B.22)  =7.47 pour 785x785x20 alias ben oublie
                    '=t1.FY.XXX1.PI()/sqrt(3).D18*MIN(XXX10,XXX6+2.XXX8)
                    h = Att11.diag(nudiag).sec.pro.h
                    Moment = 3.14159265358979 * fe0 / Math.Sqrt(3) * t0 * h * ((1 + Math.Sin(Angle)) / 2 / car(Math.Sin(Angle)))

                    'pour ton1 (cas2) 1-sin_angle/sin2_angle  2/sqrt(3)*fy^2t1b1 

                    'pour cdt (cascomposé tubulaire) 2*fy*(h1+e^(3/2))*t1           =recouvrement+porte à faux

                Case Else
                    ' With no matching profile type, the resistance reduces to the overlap term
                    ' alone.
                    Moment = 0

            End Select

            cas = -1

            With Att11.diag(nudiag)
                .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
                .ResRuineBarre.ValMaxRuine(w) = Moment + dvyp / Math.Sin(Angle)

                'Le recouvrement a-t-il été traité avant 

                Call rechNmaxAbs(barre, Res, cas)

                .ResRuineBarre.ValRuine(w) = Res
                .ResRuineBarre.CasRuine(w) = cas
            End With

        End With

    End Sub

    ''' <summary>
    ''' Compression check for every brace, applied only when there is an overlap.
    ''' </summary>
    Private Sub Verif258_64213(ByRef dvyp As Single)

        'Cette procèdure vérifie la résistance ultime en compression halfsectiondiw plaque flambement local

        'input cas charge
        'INPUT: Nvt affichage


        Dim nudiag As Short, w As Short
        Dim b As Single, Nmax As Single, h As Single
        Dim cas As Short

        'recuperation
        t0 = Att11.memb.epaisseur
        '***************************************************************************************************************************

        w = 7
        Att11.NuArticle(w) = 64213
        '1.25Npl[a0t0^3/a1t1^2]^(1/4)
        'Pour une barre 40x40x4  -  Ats=5.287 et Nply=100.5 toujours en daN 
        '(à mapper en euro pour avoir 1.25*10.05*10^-2*KN=1.25Npl en dan)
        For nudiag = 1 To Att11.nbdiag
            h = Att11.barre(nudiag).epaisseur
            b = Att11.barre(nudiag).LARGEUR

            Call rechNmaxComp(Att11.barre(nudiag), Nmax, cas)

            ' Only a negative, that is compressive, governing force is recorded. Nmax is then
            ' reused to hold Np.
            If Nmax < 0 Then
                With Att11.diag(nudiag)
                    .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
                    .ResRuineBarre.ValRuine(w) = Nmax
                    .ResRuineBarre.CasRuine(w) = cas
                    Nmax = .ResRuineBarre.Np
                    ' Here h is the brace wall thickness. Example: t0 = 4, b = 40 and h = 4 give
                    ' (64/640)^0.25, about 0.56, so the resistance is about 0.70*Np.
                    .ResRuineBarre.ValMaxRuine(w) = 1.25 * Nmax * ((t0 ^ 3 / b / h ^ 2) ^ 0.25)
                End With
            End If

        Next nudiag


    End Sub

    Private Sub Verif258_64413(ByRef nudiag As Short)

        'Cette procèdure vérifie la résistance ultime en traction
        'Plaque plastification par cisaillement

        'INPUT: Cas de charge
        '       nudiag (numéro de la barre à vérifier)

        Dim w As Short, Vmax As Single
        Dim b As Single, h As Single, t As Single, V As Single, E As Single, Angle As Single
        Dim cas As Short, n As Single

        '***************************************************************************************************************************

        w = 5

        b = Att11.barre(nudiag).LARGEUR
        Angle = Math.Abs(Att11.barre(nudiag).AngleMembrure)

        Vmax = 0
        cas = -1

        Call rechNmaxTraction(Att11.barre(nudiag), Vmax, cas)

        h = Att11.barre(nudiag).hauteur

        'Numéro d'article associé

        Att11.NuArticle(w) = 64413

        t = Att11.barre(nudiag).epaisseur
        ' V starts as the ratio t0*fe0/(t*Fe). Below 1 the mode is flagged fr_AssBug and no
        ' resistance is computed.
        V = t0 * fe0 / t / Att11.barre(nudiag).Fe
        With Att11.diag(nudiag)
            If V < 1 Then
                .ResRuineBarre.fRuine(w) = t_fRuine.fr_AssBug
            Else
                ' V becomes 0.68*(t0/b0)*ratio*sqrt(ee0/fe0), the reduction used in the width term
                ' below.
                V = 0.68 * t0 / b0 * V * Math.Sqrt(ee0 / fe0)

                .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
                ' ValRuine takes the tensile force here, before Vmax is reused below for the
                ' reduction term. Moving this line later would store that term instead.
                .ResRuineBarre.ValRuine(w) = Vmax
                .ResRuineBarre.CasRuine(w) = cas

                n = .ResRuineBarre.Np
                E = n * (h / Math.Sin(Angle) + b) / (h + b)
                Vmax = 2 * Att11.barre(nudiag).Fe * (1 - V) * b * t
                ' Resistance is (E - 2*Fe*(1-V)*b*t)/sin(Angle). E scales Np by the ratio (h/sin +
                ' b)/(h + b).
                .ResRuineBarre.ValMaxRuine(w) = 1 / Math.Sin(Angle) * (E - Vmax)
            End If
        End With

    End Sub


    Private Sub Verif258_64514(ByRef nudiag As Short)

        'Cette procèdure vérifie la résistance ultime en Compression

        'INPUT: Cas de charge
        '       nudiag (numéro de la barre à vérifier)

        Dim w As Short
        Dim L As Single
        Dim i As Single, Nmax As Single, h As Single, Angle As Single
        Dim cas As Short


        '***************************************************************************************************************************


        Nmax = 0
        cas = -1

        Call rechNmaxComp(Att11.barre(nudiag), Nmax, cas)
        w = 6
        Att11.NuArticle(w) = 64514
        ' Only a negative, that is compressive, governing force produces a result. Otherwise slot
        ' 6 keeps its earlier contents.
        If (Nmax < 0) Then

            h = Att11.barre(nudiag).hauteur
            ' Example: t0/h0 = 0.05 gives i = 0.0016*ee0. The capacity below falls as (fe0/i)^0.6.
            i = 0.64 * ee0 * (t0 / h0) ^ 2

            Angle = Math.Abs(Att11.barre(nudiag).AngleMembrure)

            ' The loaded length is never shorter than h0.
            L = maxi(h0, h / Math.Sin(Angle))

            With Att11.diag(nudiag)

                .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
                .ResRuineBarre.ValRuine(w) = Nmax
                .ResRuineBarre.CasRuine(w) = cas

                .ResRuineBarre.ValMaxRuine(w) = 2 * L * t0 * fe0 / (Math.Sin(Angle) * (fe0 / i) ^ 0.6)

            End With
        End If

    End Sub

    ''' <summary>
    ''' Chord face check for one brace in a Y-type configuration. It keeps the load case with the
    ''' largest |N|/Qu.
    ''' </summary>
    Private Sub Verif258_64411(ByRef nudiag As Short, ByRef verif_cas As Short)

        'Cette procèdure vérifie la résistance ultime d'effort de coupure

        'input verif_total = cas_Y (affichage)


        Dim j As Short, w As Short, cas As Short
        Dim P As Single, b As Single, b0b1 As Single
        Dim F As Single, m As Single, Nmax As Single, N As Single, M1 As Single, MP_ As Single, Angle As Single
        Dim h As Single, Qu As Single, C1 As Single, N_barre As Single

        w = 1


        Nmax = 0
        cas = -1

        '*********************************************************************************
        b = Att11.barre(nudiag).LARGEUR


        Att11.NuArticle(w) = 64411

        b0b1 = b / b0
        ' The calculation only runs for b/b0 up to 0.85. That keeps 1 - b/b0 at 0.15 or more, so
        ' the division below cannot hit zero. Above 0.85 nothing is written for this mode.
        If b0b1 > 0.85 Then
        Else
            '************************plus facile au niveau calculatoire
            N = Att11.ResRuineMemb.Np
            MP_ = Att11.ResRuineMemb.MP

            P = 0
            F = 0
            Angle = Math.Abs(Att11.barre(nudiag).AngleMembrure)
            h = Att11.barre(nudiag).hauteur

            '1.5 représente 60x60
            '64411.mau   '1.5*(b1-(x)^1/2-h1*m/4=64411t0^2 (sin_angle-(1-b1/b0)sin2_angle)
            With Att11.diag(nudiag)
                .ResRuineBarre.fRuine(w) = t_fRuine.fr_n

                '**********************************************************************
                ' calcul de qultime
                Qu = 4 * fe0 * t0 ^ 2 / ((1 - b / b0) * Math.Sin(Angle))
                ' Inside this branch b is always less than b0, so the factor always applies.
                ' Example: b/b0 = 0.5 and a 90 degree brace give Qu = 8*fe0*t0^2, which is then
                ' multiplied by h/(2*b0) + 0.707.
                If b < b0 Then Qu = Qu * (h / (2 * b0 * Math.Sin(Angle)) + Math.Sqrt(1 - b / b0))
                '**********************************************************************
                '

                For j = 1 To Att11.MaxNb
                    ' verif_cas = -1 scans every load case. Any other value keeps only the cases
                    ' classified Y; Verif258K passes 0.
                    If (verif_cas = -1 Or Att11.VerifK(j) = t_type_assemblage.Y) Then
                        m = Att11.memb.EffortNormal(j)
                        M1 = Att11.memb.moment(j)
                        '**********************************************************************
                        ' mynouvQf
                        C1 = mini(1.0 - (1.1 - b / b0) * (M1 / MP_ - m / N), 1)
                        '**************************************************************************************************************
                        ' nouvmyQu
                        '-------------------------------------------------------------------------------------------
                        N_barre = Att11.barre(nudiag).EffortNormal(j)

                        ' C1 is capped at 1. A negative C1 flags fr_AssBug for that case, and that
                        ' case is not compared.
                        If C1 < 0 Then
                            .ResRuineBarre.fRuine(w) = t_fRuine.fr_AssBug
                            .ResRuineBarre.CasRuine(w) = j
                        Else
                            P = Math.Abs(N_barre) / Qu
                            If P > F Then
                                F = P
                                .ResRuineBarre.ValRuine(w) = N_barre       'Vy
                                .ResRuineBarre.ValMaxRuine(w) = Qu * C1

                                .ResRuineBarre.CasRuine(w) = j
                            End If
                        End If
                    End If
                Next j
            End With
        End If
    End Sub

    ''' <summary>
    ''' Compression resistance of one brace over the load cases where it is compressed. It keeps the
    ''' case with the largest |N|/D.
    ''' </summary>
    Private Sub Verif258_64114(ByRef nudiag As Short, ByRef dvyp As Single)

        'Cette procèdure vérifie la résistance ultime d'effort de compression

        'INPUT: nudiag  pertinent  pour  une barre diagnose étudié séparément

        Dim j As Short, w As Short
        Dim L As Single, D As Single, N As Single
        Dim Ncr As Single, c As Single, Angle As Single, h As Single

        Dim lambda As Single                     'élancement réduit
        Dim barre As t_barre_treillis

        w = 6
        barre = New t_barre_treillis(0)

        barre.setFrom(Att11.barre(nudiag))

        With barre
            lambda = ee0 * (t0 / h0) ^ 2

            Angle = barre.AngleMembrure
            h = barre.hauteur
            L = Math2d.maxi(h0, h / Math.Sin(Angle))


            '0 nouvel ecarte2 toujours pour 40x40x4 et pour 40x30x2
            D = 2 * L * t0 * fe0 / (Math.Sin(barre.AngleMembrure) * (fe0 / lambda) ^ 0.6) + dvyp / Math.Sin(Angle)

            c = 0


            For j = 1 To Att11.MaxNb
                N = barre.EffortNormal(j)
                ' Only compressive forces, which are negative here, are compared. When no case is
                ' compressive, neither NuArticle nor slot 6 is written.
                If N < 0 Then
                    Ncr = Math.Abs(N) / D
                    If Ncr > c Then
                        c = Ncr

                        Att11.NuArticle(w) = 64114

                        With Att11.diag(nudiag)

                            .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
                            .ResRuineBarre.ValMaxRuine(w) = D
                            .ResRuineBarre.ValRuine(w) = N
                            .ResRuineBarre.CasRuine(w) = j
                        End With
                    End If
                End If
            Next j

        End With

    End Sub

    ''' <summary>
    ''' Checks a K joint: chord checks first, then each brace check for brace 2 and brace 1, with
    ''' the overlap term dvyp where it applies.
    ''' </summary>
    Private Sub Verif258K()

        'Cette procèdure appelle les vérifications prévues par l'EnvXXX10 3

        'input cas charge
        'INPUR rien
        '----COMMENTAIRES

        Dim dvyp As Single
        'Vy = Max(P1,P2)cos(alpha)

        Dim w As Short, jdiag As Short

        jdiag = 2
        w = 1

        '    (10.3.1)(111)
        'Pour le 8x100x100x5 fy=400 Vply=64.5;
        'Pour le 8x100x100x4 fy=235 Vply=37.9;

        If Att11.LongRecouvrement < 0 Then
            ' With a negative LongRecouvrement, dvyp adds 2*HautRecouvrement*FerTr/sqrt(3) to the
            ' resistances below. Example: 0.05 and 235 give about 13.6. Otherwise it is zero.
            dvyp = 2 * Att11.HautRecouvrement * Att11.FerTr / Math.Sqrt(3)
        Else
            dvyp = 0
        End If

        ' The amended rule replaces the 64111 chord face check with two checks: face
        ' plastification and chord shear.
        If Att11.Regle = e11_RegleAttTubSoud.norme25X_amélio Then
            Call Verif258am_ruine1(dvyp)
            Call Verif258am_ruine2(dvyp)
        Else
            Call Verif258_64111(dvyp)
        End If


        'PAS DE PB
        '(10.3.1)(x411.1)
        If Att11.VerifKen2Y = True Then
            ' The second argument 0 limits these calls to the load cases classified Y.
            Call Verif258_64411(1, 0)
            Call Verif258_64411(2, 0)
        End If
        '(10.3.1)(112)
        Call Verif258_64112(jdiag, dvyp)
        Call Verif258_64112(w, dvyp)

        '(10.3.1)(113)
        Call Verif258_64113(jdiag, dvyp)
        Call Verif258_64113(w, dvyp)

        '(10.2.2.2)
        Call Verif258_64114(w, dvyp)
        Call Verif258_64114(jdiag, dvyp)

        'pour h0/t0^2>=0.4 
        If Att11.LongRecouvrement < 0 Then Call Verif258_64213(dvyp)

    End Sub

    ''' <summary>
    ''' Checks an X joint: each brace check runs for brace 1 and then brace 2, over every load case.
    ''' </summary>
    Private Sub Verif258X()
        '----------------------------------------------------------------------------------------------------------------------------------------
        Dim ndiag As Short
        Dim verif_cas As Short

        Dim dvyp As Single

        '(10.3.1)(111)
        ndiag = 1
        verif_cas = -1
        Call Verif258_64411(ndiag, verif_cas)

        ndiag = 2
        verif_cas = -1
        Call Verif258_64411(ndiag, verif_cas)

        '(10.2.2.2)      'bug 30/01
        ndiag = 1
        Call Verif258_64413(ndiag)

        ndiag = 2
        Call Verif258_64413(ndiag)

        ndiag = 1
        Call Verif258_64512(ndiag)

        ndiag = 2
        Call Verif258_64512(ndiag)

        '(10.2.2.2)
        ndiag = 1
        ' X joints add no overlap term.
        dvyp = 0
        Call Verif258_64113(ndiag, dvyp)

        ndiag = 2
        dvyp = 0
        Call Verif258_64113(ndiag, dvyp)

        '(10.2.2.2)
        ndiag = 1
        Call Verif258_64514(ndiag)

        ndiag = 2
        Call Verif258_64514(ndiag)

    End Sub


    '*PAS DE PB

    Private Sub Verif255Y_5431(ByRef nudiag As Short, ByRef verif_tous_cas As Short)

        'Cette procèdure vérifie la résistance ultime d'effort de coupure en Y

        'INPUR nudiag (numéro de la barre à vérifier)
        '      Cas de charge

        Dim j As Short, w As Short
        Dim V As Single
        Dim N As Single, Nmax As Single, T As Single
        Dim cas As Short, H As Single

        'INPUT: Cas de charge
        '       nudiag (numéro de la barre à vérifier)
        w = 8

        ' H is the chord web depth between the corner radii. Example: h0 = 0.1, tw = 0.005 and r0
        ' = 0.0075 give 0.075.
        H = h0 - 2 * (tw + r0)


        'Pour le 8x100x100x5 fy=400 Nt w=103.7
        'Pour le 8x100x100x4 fy=235 Nt w=76


        '**************************fy donne max car verif membrure
        T = 2.26 * ee0 * (tw / H) ^ 2

        ' The angle always comes from brace 1, whatever nudiag is.
        N = 0.8 * tw * H * fe0 / (fe0 / T) ^ 0.6 / Math.Sin(Att11.barre(1).AngleMembrure)


        Nmax = 0
        cas = -1


        Att11.NuArticle(w) = 5431

        ' A nonzero verif_tous_cas takes the largest absolute force over all load cases. Zero
        ' scans only the cases classified Y.
        If verif_tous_cas Then
            Call rechNmaxAbs(Att11.barre(nudiag), Nmax, cas)
        Else
            For j = 1 To Att11.MaxNb
                If Att11.VerifK(j) = t_type_assemblage.Y Then
                    V = Att11.barre(nudiag).EffortNormal(j)
                    If Math.Abs(Nmax) < Math.Abs(V) Then
                        cas = j
                        Nmax = V

                    End If

                End If
            Next j

        End If

        With Att11.diag(nudiag)
            .ResRuineBarre.fRuine(w) = t_fRuine.fr_n
            .ResRuineBarre.ValMaxRuine(w) = N
            .ResRuineBarre.ValRuine(w) = Nmax
            .ResRuineBarre.CasRuine(w) = cas
        End With
    End Sub

End Module
