Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module BL07_Module_EncPouPou

    '----------------------------------------------------------
    'tableau de travail pour la fonctions de tri

#Region "Calculs Encastrement"

    Private Sub EffMax_Bar(ByVal nubar As Short, _
                        ByRef GRP_MaxNx As t_MaxNfo, _
                        ByRef GRP_MinNx As t_MaxNfo, _
                        ByRef GRP_MaxTy As t_MaxNfo, _
                        ByRef GRP_MinTy As t_MaxNfo, _
                        ByRef GRP_MaxMz As t_MaxNfo, _
                        ByRef GRP_MinMz As t_MaxNfo, _
                        ByRef GRP_MaxEz As t_MaxNfo, _
                        ByRef GRP_MinEz As t_MaxNfo)

        ' Rows 1 to 80 hold load cases, so CMN_CM.nbcas must not exceed 80.
        Dim EFF(80, 3) As Double
        Dim EFFCMB(80, 3) As Double

        Dim nuC0_Nx_Max As t_NewNuCmb
        Dim nuC0_Nx_Min As t_NewNuCmb
        Dim nuC0_Ty_Max As t_NewNuCmb
        Dim nuC0_Ty_Min As t_NewNuCmb
        Dim nuC0_Mz_Max As t_NewNuCmb
        Dim nuC0_Mz_Min As t_NewNuCmb
        Dim nuC0_Ez_Max As t_NewNuCmb
        Dim nuC0_Ez_Min As t_NewNuCmb
        Dim nuC0_Ty As t_NewNuCmb
        Dim nuC0_Mz As t_NewNuCmb
        Dim nuC0_Ez As t_NewNuCmb
        Dim iCR As Short

        Dim iAt As Short

        'effort minimi-maximi d'une combinaison pour la barre selectionnee
        For iAt = 1 To BOLERO1.nbAtt

            '------------------------
            'MAX Nx   -  MIN Nx
            '------------------------

            For iCR = 1 To CMN_CM.nbcas
                ' Only columns 1 and 3 are filled here. Results are read from EFFCMB rows 1 and 2
                ' of column 1 (min and max) and rows 4 and 5 of column 3 (max and min).
                EFF(iCR, 1) = ATT_info(iAt).eff(nubar, iCR, 1)
                EFF(iCR, 3) = ATT_info(iAt).eff(nubar, iCR, 3)
            Next

            calculCMB(EFF, EFFCMB, nuC0_Nx_Max, nuC0_Nx_Min, nuC0_Ty, nuC0_Mz_Max, nuC0_Mz_Min)

            'rechercher max-min |Nx|
            Max_MinGRP(GRP_MinNx, EFFCMB(1, 1), nuC0_Nx_Min, iAt, nubar)
            Max_MaxGRP(GRP_MaxNx, EFFCMB(2, 1), nuC0_Nx_Max, iAt, nubar)

            Max_MinGRP(GRP_MinMz, EFFCMB(5, 3), nuC0_Mz_Min, iAt, nubar)
            Max_MaxGRP(GRP_MaxMz, EFFCMB(4, 3), nuC0_Mz_Max, iAt, nubar)

            '------------------------
            'MAX Ty   -  MIN Ty
            '------------------------
            For iCR = 1 To CMN_CM.nbcas
                ' Column 1 is overwritten with component 2. Column 3 still holds component 3 from
                ' the previous step.
                EFF(iCR, 1) = ATT_info(iAt).eff(nubar, iCR, 2)
            Next

            calculCMB(EFF, EFFCMB, nuC0_Ty_Max, nuC0_Ty_Min, nuC0_Ty, nuC0_Mz, nuC0_Ez)
            'rechercher max-min |Ty|
            Max_MinGRP(GRP_MinTy, EFFCMB(1, 1), nuC0_Ty_Min, iAt, nubar)
            Max_MaxGRP(GRP_MaxTy, EFFCMB(2, 1), nuC0_Ty_Max, iAt, nubar)

            For iCR = 1 To CMN_CM.nbcas
                ' Ez is component 3 divided by component 1, for example 12 / 4 = 3. A zero
                ' component 1 gives 0 instead of a division by zero.
                If ATT_info(iAt).eff(nubar, iCR, 1) <> 0 Then
                    EFF(iCR, 1) = ATT_info(iAt).eff(nubar, iCR, 3) / ATT_info(iAt).eff(nubar, iCR, 1)
                Else
                    EFF(iCR, 1) = 0


                End If
            Next

            calculCMB(EFF, EFFCMB, nuC0_Ez_Max, nuC0_Ez_Min, nuC0_Ty, nuC0_Mz, nuC0_Ez)

            Max_MinGRP(GRP_MinEz, EFFCMB(1, 1), nuC0_Ez_Min, iAt, nubar)
            Max_MaxGRP(GRP_MaxEz, EFFCMB(2, 1), nuC0_Ez_Max, iAt, nubar)

        Next
    End Sub

    Private Sub EffMax()
        Dim GRP_ExMaxNx As New t_MaxNfo With {.nom = "MaxFx"}
        Dim GRP_ExMinNx As New t_MaxNfo With {.nom = "MinFx"}
        Dim GRP_ExMaxTy As New t_MaxNfo With {.nom = "MaxFy"}
        Dim GRP_ExMinTy As New t_MaxNfo With {.nom = "MinFy"}
        Dim GRP_ExMaxMz As New t_MaxNfo With {.nom = "MaxMz"}
        Dim GRP_ExMinMz As New t_MaxNfo With {.nom = "MinMz"}
        Dim GRP_ExMaxEz As New t_MaxNfo With {.nom = "MaxEz"}
        Dim GRP_ExMinEz As New t_MaxNfo With {.nom = "MinEz"}

        ' The same accumulators are passed for both bars, so each envelope spans bars 1 and 2 and
        ' every attachment.
        For i As Short = 1 To 2
            EffMax_Bar(i, GRP_ExMaxNx, GRP_ExMinNx, GRP_ExMaxTy, GRP_ExMinTy, GRP_ExMaxMz, GRP_ExMinMz, GRP_ExMaxEz, GRP_ExMinEz)
        Next

        'placer les maxima dans des tableaux generaux
        '---------------------------------------------------------
        a07_VAL.MaxNb = 0
        ' The stacking order fixes the order of entries in MaxNfo: Fx max and min, then Mz, Fy and
        ' Ez.
        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMaxNx)
        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMinNx)

        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMaxMz)
        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMinMz)

        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMaxTy)
        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMinTy)

        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMaxEz)
        Max_Empile_nuCmb(a07_VAL.MaxNb, a07_VAL.MaxNfo, GRP_ExMinEz)
        'calculer les efforts enveloppes maxi correspondant aux maxis trouves
        Max_CalculEff(a07_VAL.MaxNb, a07_VAL.MaxNfo, a07_VAL.MaxEff, 3)

    End Sub

    Private Sub BOU_Stock(ByRef xbou As Single, ByRef epsBOU As Single, ByRef ndxBOU As Short, _
                            ByRef ndxbougrp() As Short, ByRef nugrp As Short, ByRef stopGenBou As Boolean)
        ' on recupere l'index de la derniere ligne du groupe
        Dim iB As Short
        ' When collision suppression is on, a row closer than epsBOU to any stored row is dropped.
        ' Nothing is stored and neither ndxBOU nor ndxbougrp changes.
        If A07_SupprBouCollision Then
            For iB = 1 To a07_VAL.NbBou
                If Abs(a07_VAL.bou(iB).X - xbou) < epsBOU Then Exit Sub
            Next
        End If

        'gerer la pile de bou

        If a07_VAL.NbBou >= 100 Then
            ' The row table holds at most 100 rows. Past that an error is logged, stopGenBou tells
            ' the caller to stop, and the row is not stored.
            Call BL07_AjErr("GrpBou" & CStr(nugrp), "#-267#")
            stopGenBou = True
            Exit Sub
        End If

        ' NbBou counts rows over all groups. ndxBOU is the caller's running index, and
        ' ndxbougrp(nugrp) ends up holding the index of the group's last row.
        a07_VAL.NbBou = a07_VAL.NbBou + 1

        ndxBOU = ndxBOU + 1
        ndxbougrp(nugrp) = ndxBOU

        With a07_VAL.bou(a07_VAL.NbBou)
            .nugrp = nugrp
            .IndeX = ndxBOU
            .X = xbou
        End With
    End Sub

    ''' <summary>
    ''' Sets the height h of the right beam and converts the haunch heights of Jar into lengths.
    ''' With JarretAucun, hdeb and hfin are left untouched.
    ''' </summary>
    Private Sub POUD_Jar(ByRef h As Single, ByRef Jar As t07_Jarret)
        ' conversion valeurs de jarret

        'hauteur de l'aile
        If a07_BAR.PouD.sec.nuprf = 0 Or a07_BAR.PouD.sec.pro.r = 0 Then
            ' When nuprf or r is zero, h is the profile height less two flange thicknesses.
            ' Otherwise it is the full profile height.
            h = a07_BAR.PouD.sec.pro.h - 2 * a07_BAR.PouD.sec.pro.tf
        Else
            h = a07_BAR.PouD.sec.pro.h
        End If

        'rechercher si on doit avoir un jarret avec les mêmes caractéristique que le poutre droite
        If Jar.typ = e07_TypJarret.JarretAuto Then
            ' The section is copied before the JarretAucun exit, so an automatic haunch always
            ' gets the beam section.
            Jar.sec = a07_BAR.PouD.sec
        End If

        If Jar.typ = e07_TypJarret.JarretAucun Then Exit Sub

        ' Heights restart from the _ini values on every call, so repeated calls never scale an
        ' already converted height by h again.
        Jar.hdeb = Jar.hdeb_ini
        Jar.hfin = Jar.hfin_ini

        ' A start height of zero is turned into -1, so it resolves below to the full height h. On
        ' this beam only hdeb gets this default.
        If Jar.hdeb = 0 Then Jar.hdeb = -1

        ' A negative height is a multiple of h: -0.5 with h = 0.4 gives 0.2. Positive heights are
        ' used as given.
        If Jar.hdeb < 0 Then Jar.hdeb = -Jar.hdeb * h
        If Jar.hfin < 0 Then Jar.hfin = -Jar.hfin * h

    End Sub

    ''' <summary>
    ''' Same conversion for the left beam, using its section.
    ''' </summary>
    Private Sub POUG_Jar(ByRef h As Single, ByRef Jar As t07_Jarret)

        'hauteur de l'aile
        If a07_BAR.PouG.sec.nuprf = 0 Or a07_BAR.PouG.sec.pro.r = 0 Then
            h = a07_BAR.PouG.sec.pro.h - 2 * a07_BAR.PouG.sec.pro.tf
        Else
            h = a07_BAR.PouG.sec.pro.h
        End If

        'rechercher si on doit avoir un jarret avec les mêmes caractéristique que le poutre gauche
        If Jar.typ = e07_TypJarret.JarretAuto Then
            Jar.sec = a07_BAR.PouG.sec
        End If

        If Jar.typ = e07_TypJarret.JarretAucun Then Exit Sub

        Jar.hdeb = Jar.hdeb_ini
        Jar.hfin = Jar.hfin_ini

        ' On this beam the zero default applies to hfin rather than hdeb; a zero end height
        ' resolves to the full height h.
        If Jar.hfin = 0 Then Jar.hfin = -1
        If Jar.hdeb < 0 Then Jar.hdeb = -Jar.hdeb * h
        If Jar.hfin < 0 Then Jar.hfin = -Jar.hfin * h

    End Sub

    Private Sub Mat_RenAile(ByRef ren As t07_RenAile, ByVal PLA_numat As Short, ByVal POU_numat As Short)
        ' A stiffener with zero thickness keeps its current numat.
        If ren.e = 0 Then Exit Sub
        ' si materiau = -1 associer materiau aile poutre de reference
        ' si materiau > 0 : materiau parametre
        ' sinon : materiau platine
        Select Case ren.numat_ini
            ' A numat_ini below -1 matches no case and leaves numat unchanged.
            Case 0 : ren.numat = PLA_numat
            Case -1 : ren.numat = POU_numat
            Case Is > 0 : ren.numat = ren.numat_ini
        End Select
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub BL07_Bou_VerifDIST()
        'Verifie les distances entre boulons (en X), les pinces et les epaisseurs de platines
        '---------------------------------------------------------------------------------------
        'verifier :

        '   --> les entr'axes et pinces sont dans la fenetre parametrique : on ne donne que des messages si les boulons sont en dehors de la fenetre
        '   --> le nombre de boulons exterieurs est inferieur a 2
        '   --> les boulons sont sur les platines

        '----------------------------------------------------------------------------------------

        'Déclaration -----------------------------------------
        Dim xPlaG0 As Single, XplaG1 As Single, xPlaG2 As Single
        Dim xPlaD0 As Single, XPlaD1 As Single, xPlaD2 As Single

        Dim pa0 As Single, pap As Single                                  'Pince exterieure
        Dim pai As Single, paLat As Single                                'paLat : pince laterale
        Dim bAileMin As Single

        Dim e, B As Single, a As Single

        Dim msg1$, msg2$, msg3$, msg7$, msgNb$                      'pour les messages d'erreurs

        Dim dBou As Single                        'diametre boulon (en m)
        Dim eMin As Single
        Dim eMax As Single
        Dim x0 As Single, Xcn As Single                       'x max et min communs aux deux platines
        Dim yw As Single

        Dim kPA As Single                                        'multiplicateur de l'epaisseur : pince max
        Dim kPV As Single                                        'multiplicateur de l'epaisseur : entr'axe max

        Dim distY As Single
        Dim wDistMin As String
        Dim ndeb As Short, nufu As Short, nusu As Short
        Dim nubou0 As Short
        Dim nBouExt0 As Short                      'le nombre de boulons exterieurs
        Dim nomss As String
        Dim tmin(0 To 100) As Single
        Dim tabIndx(0 To 100) As Short

        msg1 = "" : msg2 = "" : msg3 = "" : msg7 = ""

        'Initialisations
        'Boulons de l'appui
        '---------------------------------
        If a07_VAL.NbBou = 0 Then Exit Sub


        ' tmin holds the row X values in sorted order, and tabIndx maps each sorted position back
        ' to its index in bou. The spacing checks below rely on this order.
        BL07_LstBou_Tri(ndeb, tabIndx, tmin, 1)


        'Calcul distance mini
        '-----------------------
        dBou = a07_VAL.BouDia.diabou / 1000       'diametre boulon (en m)

        'distance mini entre 2 boulons (collision)
        Dim diabloc As Single = Math2d.maxis(dBou, a07_VAL.BouDia.DiaCle, a07_VAL.BouDia.DiaRond, _
                                               a07_VAL.BouDia.DiaTrou, -939393, -939393, -939393)

        ' The spacing and edge limits are based on the hole diameter. The collision limit diabloc
        ' is the largest of the four diameters.
        Dim diabar As Single = a07_VAL.BouDia.DiaTrou

        'Epaisseur et position des platines
        '-----------------------------------
        XPlaD1 = a07_VAL.PLaD.e : e = a07_VAL.PLaD.b
        ' Plate ends are read only when both indices are set. The swap keeps xPlaD2 >= xPlaD0 on
        ' the right plate, and xPlaG0 >= xPlaG2 on the left plate.
        If a07_VAL.PLaD.iPA0 > 0 And a07_VAL.PLaD.iPA1 > 0 Then
            xPlaD2 = a07_PA(a07_VAL.PLaD.iPA0).X : xPlaD0 = a07_PA(a07_VAL.PLaD.iPA1).X
            If xPlaD2 < xPlaD0 Then Math2d.swap(xPlaD2, xPlaD0)
        End If

        bAileMin = 0
        For iaile As Short = 1 To a07_BAR.PouD.NbAileCAL
            bAileMin = Math2d.MiniNonNul(bAileMin, a07_BAR.PouD.AileCAL(iaile).b, 0, 0)
        Next iaile

        For iaile As Short = 1 To a07_BAR.PouG.NbAileCAL
            bAileMin = Math2d.MiniNonNul(bAileMin, a07_BAR.PouG.AileCAL(iaile).b, 0, 0)
        Next iaile

        XplaG1 = a07_VAL.PLaG.e : a = a07_VAL.PLaG.b
        If a07_VAL.PLaG.iPA0 > 0 And a07_VAL.PLaG.iPA1 > 0 Then
            xPlaG0 = a07_PA(a07_VAL.PLaG.iPA0).X : xPlaG2 = a07_PA(a07_VAL.PLaG.iPA1).X
            If xPlaG0 < xPlaG2 Then Math2d.swap(xPlaG0, xPlaG2)
        End If
        'epaisseur min/max
        '------------------
        eMin = Math2d.mini(XplaG1, XPlaD1)
        ' The label is plain "e" when both plates are equally thick, otherwise e with a min
        ' subscript.
        msgNb = IIf(XplaG1 = XPlaD1, "e", "e" & RTFindice("min"))
        eMax = Math2d.maxi(XplaG1, XPlaD1)

        'hauteur min/max
        '----------------
        yw = Math2d.mini(a, e)
        pai = Math2d.maxi(a, e)

        'extreme gauche / droite commune aux platines
        x0 = Math2d.mini(xPlaD2, xPlaG0)
        ' x0 and Xcn bound the X range that both plates cover.
        Xcn = Math2d.maxi(xPlaD0, xPlaG2)

        wDistMin = "d" & RTFindice("tr")
        'message et distance min utilisés

        'filets de boulons, pose de l'appareil dans l'atmosphere
        If a07_VAL.AtmosProtégée Then

            kPA = 10            'pince/epaisseur plat
            kPV = 30

            ' Minimum edge distance 1.2 and spacing 2 times the hole diameter.
            a07_VAL.aMINI = 1.2 * CSng(diabar)                      'pince/ epaisseur plat
            a07_VAL.wAMINI = "1.2" & wDistMin
            a07_VAL.sMINI = 2 * CSng(diabar)                      'pince/ epaisseur plat
            a07_VAL.wSMINI = "2" & wDistMin

        Else

            kPA = 6            'pince/epaisseur plat
            kPV = 15

            ' Here 1.5 and 3 times the hole diameter; a 0.022 hole gives 0.033 and 0.066.
            a07_VAL.aMINI = 1.5 * CSng(diabar)                      'pince/ epaisseur plat
            a07_VAL.wAMINI = "1.5" & wDistMin
            a07_VAL.sMINI = 3 * CSng(diabar)                       'pince/ epaisseur plat + message
            a07_VAL.wSMINI = "3" & wDistMin
        End If

        ' The maxima scale with the thinner plate: eMin 0.02 gives aMAXI 0.12 and sMAXI 0.3
        ' without protection.
        a07_VAL.aMAXI = kPA * eMin                                 'epaisseur de platine = pince multiple
        a07_VAL.wAMAXI = kPA & msgNb
        a07_VAL.sMAXI = kPV * eMin                                'epaisseur de platine = pince multiple
        a07_VAL.wSMAXI = kPV & msgNb

        'distance max si presence de revetement
        '---------------------------------------
        If METAL.kPVs <= 0 Then
            ' When METAL.kPVs <= 0, sMAXI is capped at 10 or 7 hole diameters. With a 0.022 hole,
            ' 0.3 becomes 0.154.
            Dim kPVatmos As Single

            If a07_VAL.AtmosProtégée Then
                ' atmosphère protégée
                kPVatmos = 10
            Else
                ' atmosphère sans protection
                kPVatmos = 7
            End If

            ' on depasse alors la limite (10 x d ou 7 x d)
            If a07_VAL.sMAXI > kPVatmos * CSng(diabar) Then
                ' on le remet à la bonne valeur
                a07_VAL.sMAXI = kPVatmos * CSng(diabar)
                a07_VAL.wSMAXI = kPVatmos & wDistMin
            End If
        End If

        'Verification des distances mini/maxi
        '--------------------------------
        'on s'assure a cette étape que les boulons sont les uns par rapports aux autres
        'dans les bornes mini/maxi

        '1 - On fait tomber les messages d'erreur

        For iB As Short = 2 To a07_VAL.NbBou
            'verifier distance min
            distY = tmin(iB) - tmin(iB - 1)
            ' A pair below diabloc is reported only as a collision, not also as too close. The
            ' maximum check runs independently.
            If distY < diabloc Then
                nubou12(nufu, nusu, tabIndx, iB)
                msg2 = msg2 & " " & nufu & "&" & nusu
            ElseIf distY < a07_VAL.sMINI Then
                nubou12(nufu, nusu, tabIndx, iB)
                msg3 = msg3 & " " & nufu & "&" & nusu
            End If

            'verifier distance max
            If distY > a07_VAL.sMAXI + 0.00001 Then
                ' The 0.00001 margin keeps a spacing equal to sMAXI from being flagged by
                ' rounding.
                nubou12(nufu, nusu, tabIndx, iB)
                msg1 = msg1 & " " & nufu & "&" & nusu
            End If
        Next

        '2 - Bilan
        If msg2 > "" Then
            Call BL07_AjErr("#-613#", "collisions entre boulons" & msg2)
        End If

        If msg3 > "" Then
            Call BL07_AjErr("#-613#", "distances entre boulons" & msg3 & " < " & a07_VAL.wSMINI & "=" & Format_DIM(a07_VAL.sMINI, False, e_ZeroMode.formated))
        End If

        If msg1 > "" Then
            Call BL07_AjErr("#-613#", "distances entre boulons" & msg1 & " > " & a07_VAL.wSMAXI & "=" & Format_DIM(a07_VAL.sMAXI, False, e_ZeroMode.formated))
        End If


        'hors platines
        '-------------
        Dim nerr2 As Short = 0, nerr3 As Short = 0

        For iB As Short = 1 To a07_VAL.NbBou
            ' A row outside the common range counts as off the plate. One within 1.5 hole
            ' diameters of either end counts as a short edge distance. Each row is counted once
            ' and flagged as Collision.
            If tmin(iB) > x0 Or tmin(iB) < Xcn Then
                nerr2 = nerr2 + 1
                a07_VAL.bou(tabIndx(iB)).Collision = True
            ElseIf tmin(iB) > x0 - 1.5 * diabar Or tmin(iB) < Xcn + 1.5 * diabar Then
                nerr3 = nerr3 + 1
                a07_VAL.bou(tabIndx(iB)).Collision = True
            End If

        Next iB

        If nerr2 > 0 Then
            Call BL07_AjErr("#-613#", "y hors platine:" & CStr(nerr2) & " lignes")
        End If
        If nerr3 > 0 Then
            Call BL07_AjErr("#-613#", "pince y insuffisante: " & CStr(nerr3) & " lignes")
        End If

        '------------------------------------------------------
        'Compter, le cas échéant le nombre de boulons extérieurs
        '------------------------------------------------------
        Dim bou0max As Single, bou0min As Single
        ' nufu and nusu are reused as the row numbers of the extreme rows. The swap keeps each
        ' number paired with its coordinate.
        bou0min = tmin(1) : nufu = tabIndx(1)           'Coordonnees min
        bou0max = tmin(a07_VAL.NbBou) : nusu = tabIndx(a07_VAL.NbBou)          'Coordonnees max
        If bou0max < bou0min Then
            Math2d.swap(bou0max, bou0min)
            Math2d.swap(nufu, nusu)
        End If

        Dim msgPinceExt As Boolean = False
        Dim msgTropBouExt As Boolean = False
        ' With no flanges the bounds stay at -999 and 999, so the outermost rows always count as
        ' exterior.
        Dim xPAplaR As Single = -999 ' bord droite des ailes de la poutre
        Dim xPAplaL As Single = 999 ' bord gauche des ailes de la poutre
        Dim bExtSup As Boolean
        Dim bExtInf As Boolean

        'poutre G
        For iA As Short = 1 To a07_BAR.PouG.NbAile
            xPAplaR = Math2d.maxis(xPAplaR, a07_BAR.PouG.Aile(iA).Xsup, a07_BAR.PouG.Aile(iA).Xinf, -939393, -939393, -939393, -939393)
            xPAplaL = Math2d.minis(xPAplaL, a07_BAR.PouG.Aile(iA).Xsup, a07_BAR.PouG.Aile(iA).Xinf, -939393, -939393, -939393, -939393)
        Next

        'Poutre de gauche
        '------------------
        pap = kPA * XplaG1

        'gauche
        '-------
        bExtSup = False
        bExtInf = False

        ' extreme droite des boulons de la platine gauche
        If bou0max > xPAplaR Then
            nubou0 = nusu
            pa0 = xPlaG0 - bou0max
            nomss = "pince long.sup.gauche"
            bExtSup = True
            ' pap = kPA times this plate's thickness is the maximum exterior edge distance.
            Call verif_pince_ext(nomss, pa0, msg7, nubou0, pap, (a07_BAR.PouG.RenBouExtSup.e_ini > 0), msgPinceExt)
            Call verif_nBouExt_sup(nBouExt0, tmin, xPAplaR, msgTropBouExt)

        End If


        ' extreme gauche des boulons de la platine gauche
        If xPAplaL > bou0min Then

            nubou0 = nufu
            pa0 = bou0min - xPlaG2
            nomss = "pince long.inf.gauche"
            bExtInf = True

            Call verif_pince_ext(nomss, pa0, msg7, nubou0, pap, (a07_BAR.PouG.RenBouExtInf.e_ini > 0), msgPinceExt)
            Call verif_nBouExt_inf(nBouExt0, tmin, xPAplaL, msgTropBouExt)

        End If

        a07_VAL.PLaG.BouExtSup_exist = bExtSup
        a07_VAL.PLaG.BouExtInf_exist = bExtInf

        'droite
        '------
        xPAplaR = -999
        ' The bounds are reset so the right plate is judged only against the right beam's flanges.
        xPAplaL = 999


        For iA As Short = 1 To a07_BAR.PouD.NbAile
            xPAplaR = Math2d.maxis(a07_BAR.PouD.Aile(iA).Xsup, xPAplaR, a07_BAR.PouD.Aile(iA).Xinf, -939393, -939393, -939393, -939393)
            xPAplaL = Math2d.minis(a07_BAR.PouD.Aile(iA).Xsup, xPAplaL, a07_BAR.PouD.Aile(iA).Xinf, -939393, -939393, -939393, -939393)
        Next

        ' Thickness of the right plate, not eMin.
        pap = kPA * XPlaD1
        bExtSup = False
        bExtInf = False

        ' extreme droite des boulons de la platine droite
        If bou0max > xPAplaR Then
            nubou0 = nusu
            pa0 = xPlaD2 - bou0max
            nomss = "pince long.sup.droite"
            bExtSup = True
            Call verif_pince_ext(nomss, pa0, msg7, nubou0, pap, (a07_BAR.PouD.RenBouExtSup.e_ini > 0), msgPinceExt)
            Call verif_nBouExt_sup(nBouExt0, tmin, xPAplaR, msgTropBouExt)
        End If

        ' extreme gauche des boulons de la platine droite
        If xPAplaL > bou0min Then

            nubou0 = nufu
            pa0 = bou0min - xPlaD0
            nomss = "pince long.inf.droite"
            bExtInf = True
            Call verif_pince_ext(nomss, pa0, msg7, nubou0, pap, (a07_BAR.PouD.RenBouExtInf.e_ini > 0), msgPinceExt)
            Call verif_nBouExt_inf(nBouExt0, tmin, xPAplaL, msgTropBouExt)

        End If

        a07_VAL.PLaD.BouExtSup_exist = bExtSup
        a07_VAL.PLaD.BouExtInf_exist = bExtInf

        If msgTropBouExt Then
            Call BL07_AjErr("#-613#", "trop de boulons extérieurs")
        End If

        If msg7 > "" Then
            Call BL07_AjErr("#-613#", "boulons hors platines" & msg7)
        End If

        'dimension d'epaisseurs des platines
        '------------------------------------------------------------------
        a07_VAL.eMAXI = 2 * dBou
        ' Example: a 20 mm bolt gives dBou 0.02 and a maximum plate thickness of 0.04.
        a07_VAL.wEMAXI = "2d"

        If eMax > a07_VAL.eMAXI Then
            Call BL07_AjErr("#-613#", "Epaisseur platine " & Format_DIM(eMax, False, e_ZeroMode.formated) & " > " & a07_VAL.wEMAXI & "=" & Format_DIM(a07_VAL.eMAXI, False, e_ZeroMode.formated))
        End If

        '-----------------------------------------------------------------
        'le cas échéant : Vérifier la distance entre les files.
        '-------------------------------------------------------------------

        Dim distFV As Single
        Dim d0w As Single

        '1 - Verification de la corrélation des valeurs

        '1-1 - distance entre les axes de files
        a07_VAL.FileV_DistInt = a07_VAL.FileV_DistInt_ini

        ' -2147484 or 0 selects the default yw - 2·aMAXI. A negative value -k gives yw - 2k, so
        ' -0.05 with yw 0.2 gives 0.1. A positive value is used as given.
        Select Case a07_VAL.FileV_DistInt
            Case -2147484, 0 : a07_VAL.FileV_DistInt = yw - 2 * a07_VAL.aMAXI
            Case Is < 0 : a07_VAL.FileV_DistInt = yw + 2 * a07_VAL.FileV_DistInt
        End Select

        If a07_VAL.NbFileV = 4 Then

            '1-2 : Distance entre les deux files exterieures

            If a07_VAL.NbFileV = 4 Then
                With a07_VAL
                    ' Default: the inner distance plus 2·sMINI. Negative: yw - 2|v|. Positive: the
                    ' inner distance plus 2v.
                    Select Case .FileV_dIntExt
                        Case -2147484, 0 : .FileV_DistExt = .FileV_DistInt + 2 * .sMINI
                        Case Is < 0 : .FileV_DistExt = yw + 2 * .FileV_dIntExt
                        Case Is > 0 : .FileV_DistExt = .FileV_DistInt + 2 * .FileV_dIntExt
                    End Select
                End With
            End If

            '2-1 / Bornes
            B = Math2d.mini(a07_BAR.PouG.sec.pro.b, a07_BAR.PouD.sec.pro.b)

            ' d0w is the gap between an inner and an outer column on one side.
            d0w = (a07_VAL.FileV_DistExt - a07_VAL.FileV_DistInt) / 2

            ' distance mini
            If d0w < a07_VAL.sMINI Then
                Call BL07_AjErr("#-613#", "distances files=" & _
                                valDIM(d0w, False, False) & " < " & _
                                Format_DIM(a07_VAL.sMINI, False, e_ZeroMode.formated))
            End If

            'distance max
            If d0w > a07_VAL.sMAXI Then
                Call BL07_AjErr("#-613#", "distances files=" & _
                                valDIM(d0w, False, False) & " > " & _
                                Format_DIM(a07_VAL.sMAXI, False, e_ZeroMode.formated))
            End If


            '2-2  pince lateral


            paLat = (yw - a07_VAL.FileV_DistExt) / 2
            distFV = a07_VAL.FileV_DistInt + a07_VAL.FileV_DistExt
        Else
            ' Edge distance from the outermost column to the plate edge: yw 0.2 with columns 0.1
            ' apart gives 0.05.
            paLat = (yw - a07_VAL.FileV_DistInt) / 2
            distFV = a07_VAL.FileV_DistInt
        End If

        'verifier pinces lateral
        '-----------------------
        'Pince de haut et bas
        'distance pince minimi
        paLat = Round(paLat, 5)
        ' paLat has just been rounded to 5 decimals, so a value at a limit is not flagged by float
        ' error.
        If paLat < a07_VAL.aMINI Then
            Call BL07_AjErr("#-613#", "pinces latérales=" & _
                            Format_DIM(paLat, False, e_ZeroMode.formated) & " < " & Format_DIM(a07_VAL.aMINI, False, e_ZeroMode.formated))
        End If
        'distance pince maximi
        If paLat > a07_VAL.aMAXI Then
            Call BL07_AjErr("#-613#", "pinces latérales=" & _
                            Format_DIM(paLat, False, e_ZeroMode.formated) & " > " & Format_DIM(a07_VAL.aMAXI, False, e_ZeroMode.formated))
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub verif_nBouExt_inf(ByRef nBouExt As Short, ByRef X() As Single, ByRef xLinf As Single, ByRef msgTropBouExt As Boolean)
        ' verif le nombre de boulons exterieurs
        nBouExt = 0
        ' The count restarts on every call and includes only rows strictly below xLinf.
        For iBou As Short = 1 To a07_VAL.NbBou
            If X(iBou) < xLinf Then
                nBouExt = nBouExt + 1
            End If
        Next

        ' The flag is only ever set, never cleared, so one side with two or more exterior rows
        ' reports for the whole joint.
        If nBouExt > 1 Then
            msgTropBouExt = True
        End If
    End Sub
    Private Sub verif_nBouExt_sup(ByRef nBouExt As Short, ByRef X() As Single, ByRef xLsup As Single, ByRef msgTropBouExt As Boolean)
        ' verif le nombre de boulons exterieurs
        nBouExt = 0
        For iBou As Short = 1 To a07_VAL.NbBou
            If X(iBou) > xLsup Then
                nBouExt = nBouExt + 1
            End If
        Next

        ' More than one row beyond the limit raises the shared flag. The flag is never cleared
        ' here.
        If nBouExt > 1 Then
            msgTropBouExt = True
        End If
    End Sub


#End Region

End Module
