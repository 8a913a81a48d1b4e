Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module BL01_module

    Public htb As Single

    'EFFORT AXIAL "N" DANS LES BOULONS DU BOULON EXTREME (> axe neutre de l'âme)

    Sub BL1_BouInt_Cal(ByRef nu As Short, ByVal e As Single, ByVal esp As Single, ByVal eap As Single, ByVal sp As Single)

        Dim a1 As Single       'p=principal/s=secondaire intE/extE
        Dim a2 As Single       '//
        Dim a5 As Single
        Dim a6 As Single       '//
        Dim a1p As Single      '//
        Dim a2p As Single       '//
        Dim a5p As Single
        Dim a6p As Single
        Dim erp As Single
        Dim est As Single   '# est=1 si t<ep, si t>=ep, est=ep
        Dim arp As Single
        Dim asp As Single
        Dim s1 As Single
        Dim s2 As Single

        Dim i As Integer

        i = nu
        'les distances "s" et "erx" n'etant utiles que pour un boulon EXTERIEUR,ici
        'les valeurs decouleront de ce que donne le RTF_module pour un boulon a l'interieur.
        'mais aucun calcul de  "x"et "d"
        'je calcule quand meme tout !

        '##########################
        'Rl condition initiale sur les s
        '    # seul "s1" seraitréellement utile pour les boulons INTERIEURS numérotés
        '3, 5, ...pour la semelle principale superieure: s1 pour ces 4 boulons
        '4, 6, ...pour la semelle principale inférieure: s1
        s1 = BouC(i).s1
        s2 = BouC(i).s2
        'pour chacun des 4 boulons interieurs, je  calcule
        'les valeurs de "a1, a2, a6'ainsi que d4"

        'distances"a1 et a2" dans chaque semelle principale (et secondaire si existe)
        'fixées par le choix du gabarit de perçage et le positionnement du boulon dans sa semelle
        a1 = BouC(i).a1
        a2 = BouC(i).a2
        a5 = BouC(i).a5
        a6 = BouC(i).a6
        a1p = BouC(i).a1p
        a2p = BouC(i).a2p
        a5p = BouC(i).a5p
        a6p = BouC(i).a6p
        erp = BouC(i).erp
        est = BouC(i).est
        arp = BouC(i).arp

        asp = BouC(i).asp


        '########################
        '  distance axe/fusionAme (on suppose les semelles principale et secondaire
        'même épaisseur! donc erp = rs)

        a6p = a6 - (erp - est) / 2
        a5 = a6 - asp
        a5p = a6p - arp

        ' The counters restart at zero on every call. Candidates are stored from index 1 because
        ' the counter is raised before each store. If no guard passes, BL1_nNi stays 0 when the
        ' maximum is taken.
        BL1_nNi = 0
        BL1_nn11 = "evh"
        BL1_nn12 = "vh"
        BL1_nn13 = "v"
        'ajout de la condition a1 >0 2001/11/08
        If s1 > 0 Then
            ' Every candidate is guarded so that none of its denominators is zero.
            If a1 > 0 And a5 > 0 Then
                'Ni1
                BL1_nNi = BL1_nNi + 1
                BL1_NiEff(BL1_nNi) = 375 * e * (a2 / a1 + a6 / a5)
                BL1_NiFormul1(BL1_nNi) = "375*e*(a2/a1+a6/a5)"
                BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(e) & "*(" & val_mm(a2) & "/" & val_mm(a1) & "+" & val_mm(a6) & "/" & val_mm(a5) & ")"

                BL1_NiConseil(BL1_nNi) = BL1_nn11
            End If
            ' Test Formule Poupot pour prendre en compte les Bout connectés sur la semelle secondaire
            If typ_enc1 = e_typ_enc1.POUPOT Then
                If erp = 0 Then
                    ' For positive a2p, s/(s+a2p) grows with s, so this keeps the smaller of s1
                    ' and s2 and hence the smaller force; e.g. s1=30, s2=50, a2p=20 gives 0.60 <
                    ' 0.71, so s1 is used.
                    If s1 / (s1 + a2p) < s2 / (s2 + a2p) Then
                        If a1p > 0 And s1 + a2p > 0 Then
                            '2-NIJ - Poupot B3.212
                            BL1_nNi = BL1_nNi + 1
                            BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p * s1 / (s1 + a2p))
                            BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p*s1/(s1+a2p))"
                            BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "*" & val_mm(s1) & "/(" & val_mm(s1) & "+" & val_mm(a2p) & "))"
                            BL1_NiConseil(BL1_nNi) = BL1_nn12
                        End If
                    Else
                        If a1p > 0 And s2 + a2p > 0 Then
                            '2-NIJ - Poupot B3.212
                            BL1_nNi = BL1_nNi + 1
                            BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p * s2 / (s2 + a2p))
                            BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p*s2/(s2+a2p))"
                            BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "*" & val_mm(s2) & "/(" & val_mm(s2) & "+" & val_mm(a2p) & "))"
                            BL1_NiConseil(BL1_nNi) = BL1_nn12
                        End If
                    End If
                    ' This is called whether or not a candidate was added just above.
                    BL1_AjNi_eap(s1, "s1", eap)
                Else
                    'Ni2
                    If a1p > 0 And a5p > 0 Then
                        BL1_nNi = BL1_nNi + 1
                        BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p + a6p / a5p)
                        BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p+a6p/a5p)"
                        BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "+" & val_mm(a6p) & "/" & val_mm(a5p) & ")"
                        BL1_NiConseil(BL1_nNi) = BL1_nn12
                    End If
                End If
            End If
        Else
            'ajout de la condition a5>0 30/05/02
            If a5 > 0 And a1 > 0 Then
                BL1_nNi = BL1_nNi + 1
                ' With no s1 the second term is halved. e=10, a2=30, a1=40, a6=50, a5=25 gives
                ' 375*10*(0.75+1)=6562.5, against 10312.5 for the form with s1.
                BL1_NiEff(BL1_nNi) = 375 * e * (a2 / a1 + a6 / (2 * a5))
                BL1_NiFormul1(BL1_nNi) = "375*e*(a2/a1+a6/(2*a5))"
                BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(e) & "*(" & val_mm(a2) & "/" & val_mm(a1) & "+" & val_mm(a6) & "/(2*" & val_mm(a5) & "))"
                BL1_NiConseil(BL1_nNi) = BL1_nn11
            End If

            ' Test Formule Poupot pour prendre en compte les Bout connectés sur la semelle secondaire
            If typ_enc1 = e_typ_enc1.POUPOT Then
                If erp = 0 Then
                    If a1p > 0 And s2 + a2p > 0 Then
                        '2-NIJ - Poupot B3.212
                        BL1_nNi = BL1_nNi + 1
                        BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p * s2 / (s2 + a2p))
                        BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p*s2/(s2+a2p))"
                        BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "*" & val_mm(s2) & "/(" & val_mm(s2) & "+" & val_mm(a2p) & "))"
                        BL1_NiConseil(BL1_nNi) = BL1_nn12
                        BL1_AjNi_eap(s2, "s2", eap)
                    End If
                Else
                    If a1p > 0 And a5p > 0 Then
                        'Ni2
                        BL1_nNi = BL1_nNi + 1
                        BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p + a6p / (2 * a5p))
                        BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p+a6p/(2*a5p))"
                        BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "+" & val_mm(a6p) & "/(2*" & val_mm(a5p) & "))"
                        BL1_NiConseil(BL1_nNi) = BL1_nn12
                    End If
                End If
            End If
        End If


        ' The maximum is taken only after all candidates are recorded. The four-column block below
        ' keeps its own counter and arrays, so it leaves this result alone.
        BL1_Bou_MaxEff(nu)

        '##########################################
        'ENCASTREMENT REPARTI SUR 4 COLONNES DE BOULONS
        If BOLERO1.plx.Nf = 4 And (typ_enc1 = e_typ_enc1.POUPOT And erp > 0 Or typ_enc1 = e_typ_enc1.POUPOU) Then
            BL1_nNi4 = 0
            '- N soll semelle superieure-
            '#Ni1
            'conditions ajoutées le 03/07/08 pour éviter une erreur de division par 0
            If sp + a6 > 0 And a5 > 0 And a5p > 0 Then
                BL1_nNi4 = BL1_nNi4 + 1
                BL1_Ni4Eff(BL1_nNi4) = 300 * e * (a6 / a5 * sp / (sp + a6))
                BL1_Ni4Formul1(BL1_nNi4) = "300*e*(a6/a5*sp/(sp+a6))"
                BL1_Ni4Formul2(BL1_nNi4) = "300*" & val_mm(e) & "*(" & val_mm(a6) & "/" & val_mm(a5) & "*" & val_mm(sp) & "/(" & val_mm(sp) & "+" & val_mm(a6) & "))"
                '#Ni2
                BL1_nNi4 = BL1_nNi4 + 1
                BL1_Ni4Eff(BL1_nNi4) = 300 * e * (a6p / a5p * sp / (sp + a6))
                BL1_Ni4Formul1(BL1_nNi4) = "300*e*(a6p/a5p*sp/(sp+a6))"
                BL1_Ni4Formul2(BL1_nNi4) = "300*" & val_mm(e) & "*(" & val_mm(a6p) & "/" & val_mm(a5p) & "*" & val_mm(sp) & "/(" & val_mm(sp) & "+" & val_mm(a6) & "))"
            End If

            BL1_Bou_MaxEff4f(nu)

        End If
    End Sub

    '   EFFORT AXIAL "N" DANS LES BOULONS D'UN BOULON EXTREME SITUE EXTERIEUREMENT AU PROFIL:
    '     SOIT  SUR LA SEMELLE  PRINCIPALE (S")
    '     SOIT  SUR LA SEMELLE SECS (S')

    Sub BL1_BouExt_Cal(ByRef nu As Short, ByVal e As Single, ByVal a1 As Single, ByVal a2 As Single, ByVal a1p As Single, ByVal a2p As Single, ByVal esp As Single, ByVal eap As Single, ByVal sp As Single)
        Dim i As Short
        Dim s1, s2, erx, erpu, arp, est, asp, a4 As Single
        Dim d4p, a3, a3p As Single

        i = nu

        a4 = BouC(i).a4
        s1 = BouC(i).s1
        s2 = BouC(i).s2
        erx = BouC(i).erx
        erpu = BouC(i).erp
        arp = BouC(i).arp

        est = BouC(i).est
        asp = BouC(i).asp
        'a3 distance entre le bord de l'echantillon et la fusion Ame Arrondie
        a3 = (a4 - asp)
        'd4p distance entre la ligne de boulon  et la fusion Ame Arrondie
        d4p = a4 - (erpu - est) / 2#
        a3p = d4p - arp

        BL1_nNi = 0
        BL1_nn11 = "evh"
        BL1_nn12 = "vh"
        BL1_nn13 = "v"
        '#Si arp=0 et erp=0 et "à la" poupou
        If erpu = 0 Or typ_enc1 = e_typ_enc1.POUPOU Then
            If erx = 0 Then
                'Ni1
                If a3 > 0 And (s2 + a4 > 0) Then
                    BL1_nNi = BL1_nNi + 1
                    BL1_NiEff(BL1_nNi) = 375 * e * (a4 / a3 * s2 / (s2 + a4))
                    BL1_NiConseil(BL1_nNi) = BL1_nn11
                    ' The formula text writes s where the value uses s2.
                    BL1_NiFormul1(BL1_nNi) = "375*e*(a4/a3*s/(s+a4))"
                    BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(e) & "*(" & val_mm(a4) & "/" & val_mm(a3) & "*" & val_mm(s2) & "/(" & val_mm(s2) & "+" & val_mm(a4) & "))"
                End If

            Else
                '##############################
                '1-NIJ - 1 cas "poupou"(ou d'autres cas en attente)
                'AUCUN boulon interieur sur la semelle principale
                '2-NIJ - Poupou § 4.1.2.2 P36-232
                If a1 > 0 And a3 > 0 Then
                    BL1_nNi = BL1_nNi + 1
                    BL1_NiEff(BL1_nNi) = 375 * e * (a2 / a1 + a4 / a3)
                    BL1_NiConseil(BL1_nNi) = BL1_nn11
                    BL1_NiFormul1(BL1_nNi) = "375*e*(a2/a1+a4/a3)"
                    BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(e) & "*(" & val_mm(a2) & "/" & val_mm(a1) & "+" & val_mm(a4) & "/" & val_mm(a3) & ")"
                End If
            End If
            '<<<<<poupot
            If typ_enc1 = e_typ_enc1.POUPOT Then
                If a1p <> 0 And s1 + a2p <> 0 Then
                    'Ni2
                    '2-NIJ - Poupot B3.212
                    BL1_nNi = BL1_nNi + 1
                    BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p * s1 / (s1 + a2p))
                    BL1_NiConseil(BL1_nNi) = BL1_nn12
                    BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p*s1/(s1+a2p))"
                    BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "*" & val_mm(s1) & "/(" & val_mm(s1) & "+" & val_mm(a2p) & "))"
                    BL1_AjNi_eap(s1, "s1", eap)
                End If
            End If

        Else
            '# Il existe au moins une ligne de boulons sur la principale
            If erx = 0 Then
                'Ni1
                If a3 > 0 And (s2 + a4 > 0) Then
                    BL1_nNi = BL1_nNi + 1
                    BL1_NiEff(BL1_nNi) = 375 * e * (a4 / a3 * s2 / (s2 + a4))
                    BL1_NiConseil(BL1_nNi) = BL1_nn11
                    BL1_NiFormul1(BL1_nNi) = "375*e*(a4/a3*s/(s+a4))"
                    BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(e) & "*(" & val_mm(a4) & "/" & val_mm(a3) & "*" & val_mm(s2) & "/(" & val_mm(s2) & "+" & val_mm(a4) & "))"
                End If

            Else
                'Ni1
                '2-NIJ - Poupou § 4.1.2.2 P36-232
                If a1 > 0 And a3 > 0 Then
                    BL1_nNi = BL1_nNi + 1
                    BL1_NiEff(BL1_nNi) = 375 * e * (a2 / a1 + a4 / a3)
                    BL1_NiConseil(BL1_nNi) = BL1_nn11
                    BL1_NiFormul1(BL1_nNi) = "375*e*(a2/a1+a4/a3)"
                    BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(e) & "*(" & val_mm(a2) & "/" & val_mm(a1) & "+" & val_mm(a4) & "/" & val_mm(a3) & ")"
                End If
            End If
            '<<<<<poupot
            If a1p > 0 And a3p > 0 Then
                'Ni2
                '2-NIJ - Poupot B3.212
                BL1_nNi = BL1_nNi + 1
                ' The formula text writes a4p where the figures line prints d4p.
                BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p + d4p / a3p)
                BL1_NiConseil(BL1_nNi) = BL1_nn12
                BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p+a4p/a3p)"
                BL1_NiFormul2(BL1_nNi) = "375*" & val_mm(esp) & "*(" & val_mm(a2p) & "/" & val_mm(a1p) & "+" & val_mm(d4p) & "/" & val_mm(a3p) & ")"
            End If

        End If
        '#################
        '# Ni
        BL1_Bou_MaxEff(nu)

        '4. EFFORT DANS LES BOULONS ( N ) D'UN BOULON EXTREME EXTERNE -"EXTERIEURGarni"
        '    encastrement réparti sur 4 colonnes de boulons
        If BOLERO1.plx.Nf = 4 And (typ_enc1 = e_typ_enc1.POUPOT And erpu > 0 Or typ_enc1 = e_typ_enc1.POUPOU) Then
            BL1_nNi4 = 0
            ' 2001.11.19 ajout condition a3>0
            If sp + a4 > 0 Then
                If a3 > 0 Then
                    '#Ni1
                    BL1_nNi4 = BL1_nNi4 + 1
                    BL1_Ni4Eff(BL1_nNi4) = 300 * e * (a4 / a3 * sp / (sp + a4))
                    BL1_Ni4Formul1(BL1_nNi4) = "300*e*(a4/a3*sp/(sp+a4))"
                    BL1_Ni4Formul2(BL1_nNi4) = "300*" & val_mm(e) & "*(" & val_mm(a4) & "/" & val_mm(a3) & "*" & val_mm(sp) & "/(" & val_mm(sp) & "+" & val_mm(a4) & "))"
                End If
                ' Unlike the block above, Ni1 and Ni2 are guarded separately, so either can be
                ' added alone. Ni2 is added only for POUPOT.
                If a3p > 0 And typ_enc1 = e_typ_enc1.POUPOT Then
                    '#Ni2
                    BL1_nNi4 = BL1_nNi4 + 1
                    BL1_Ni4Eff(BL1_nNi4) = 300 * e * (d4p / a3p * sp / (sp + a4))
                    BL1_Ni4Formul1(BL1_nNi4) = "300*e*(a4p/a3p*sp/(sp+a4))"
                    BL1_Ni4Formul2(BL1_nNi4) = "300*" & val_mm(e) & "*(" & val_mm(d4p) & "/" & val_mm(a3p) & "*" & val_mm(sp) & "/(" & val_mm(sp) & "+" & val_mm(a4) & "))"
                End If
            End If

            ' Efforts max dans les boulons
            BL1_Bou_MaxEff4f(nu)
        End If
    End Sub


    Sub BL1_Limitation_Enc_GdHaut()
        Dim i As Short
        ' Condition pour limiter les PN en TR dans les rangées des boulons opposées au goussets haut et bas
        ' ce qui changera complétement l'allure des courbes "momen-rotation"
        ' Cette limitation n'est mise en place que pour les poutres de grande hauteur

        EncGdHaut_sup = False
        EncGdHaut_inf = False

        ' CTICM97 is a Short, and any nonzero value selects the higher limits.
        If CTICM97 Then
            EncGdHaut_hlim_avec_BouExt = 1200
            EncGdHaut_hlim_sans_BouExt = 1000
        Else
            EncGdHaut_hlim_avec_BouExt = 1000
            EncGdHaut_hlim_sans_BouExt = 600
        End If

        ' The compared depth is the section height plus htb.
        EncGdHaut_h = BOLERO1.renx.sec.h + htb

        ' Côté "Supérieur"
        If BouC(1).typ = e_pos_boulons_encastrement.EXTERIEURS Then
            EncGdHaut_sup_hlim = EncGdHaut_hlim_avec_BouExt
            i = 4
        Else
            EncGdHaut_sup_hlim = EncGdHaut_hlim_sans_BouExt
            i = 3
        End If
        ' The test is strictly greater, so a depth equal to the limit keeps every row. Example:
        ' with CTICM97 set and h=1100, the 1200 limit with exterior bolts keeps the rows, while
        ' the 1000 limit without them cancels.
        If EncGdHaut_h > EncGdHaut_sup_hlim Then
            EncGdHaut_sup = True
            ' Top side: every row from index i to Nb loses its dnz2 column-1 value, so with
            ' exterior bolts rows 1 to 3 stay, otherwise rows 1 and 2 stay. If i > Nb the loop
            ' does nothing.
            For i = i To Nb
                dnz2(i, 1) = 0
            Next i
        End If
        ' Côté "Infèrieur"
        If BouC(Nb).typ = e_pos_boulons_encastrement.EXTERIEURS Then
            EncGdHaut_inf_hlim = EncGdHaut_hlim_avec_BouExt
            i = Nb - 3
        Else
            EncGdHaut_inf_hlim = EncGdHaut_hlim_sans_BouExt
            i = Nb - 2
        End If
        If EncGdHaut_h > EncGdHaut_inf_hlim Then
            EncGdHaut_inf = True
            ' The bottom side mirrors the top. With Nb=10 and exterior bolts, rows 7 down to 1
            ' lose their column-2 value and rows 8 to 10 stay.
            For i = i To 1 Step -1
                dnz2(i, 2) = 0
            Next i
        End If
    End Sub

End Module
