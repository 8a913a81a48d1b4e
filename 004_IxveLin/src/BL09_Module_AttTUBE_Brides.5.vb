Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility

Imports Microsoft.VisualBasic.Compatibility.VB6
Imports CodeStructures
Imports constructionsMetal
Imports RTFENGINECOMLib
Imports Basic

Partial Module BL09_Module_AttTUBE_Brides

    Public Sub BL09_calcul()
        'Si type tube =C ou R : plat (=BRD) soudé des 2 cotés ou uniquement d'un seul coté
        'Si type tube =O : bride ronde soudée ou vissée. Possibilité de doubvler le tube à l'arrière ou de le remplacer
        'par des raidisseurs (1 à 8) soudés sur la bride ronde
        Dim MaxNfo As BOLERO1.t_MaxNfo : MaxNfo.nom = "MaxFx"
        Dim MinNfo As BOLERO1.t_MaxNfo : MinNfo.nom = "MinFx"
        Dim cmb1 As New CmbAuto_Module.t_NewNuCmb
        Dim cmb2 As New CmbAuto_Module.t_NewNuCmb

        Dim cmbMaxFx As New CmbAuto_Module.t_NewNuCmb
        Dim cmbMinFx As New CmbAuto_Module.t_NewNuCmb
        Dim cmbMaxFy As New CmbAuto_Module.t_NewNuCmb

        Dim ncas As Short
        Dim ea As Single
        Dim Eff(80, 3) As Double
        Dim EffCmb(80, 3) As Double
        Dim J As Short
        Dim a1 As Short
        Dim Rayon As Single

        COMMUN.sys(20) = 1
        If BOLERO1.ATT_nbbar = 0 Then BOLERO1.ATT_nbbar = 1

        'on calcule chaque cas séparement
        'Mx My Mz (local) sur axes xyz local de chaque barre
        For J = 1 To BOLERO1.nbAtt
            For ncas = 1 To CMN_CM.nbcas
                ' Only column 1 (Fx) is filled. ncas must not exceed 80, the array bound.
                Eff(ncas, 1) = BOLERO1.ATT_info(J).eff(1, ncas, 1)
            Next
            'calcul des cmb
            BOLERO1.calculCMB(Eff, EffCmb, cmb1, cmb2, cmbMaxFx, cmbMinFx, cmbMaxFy)
            BOLERO1.Max_MinGRP(MinNfo, EffCmb(1, 1), cmb2, J, a1) 'cmb2 a toujours le MIN
            BOLERO1.Max_MaxGRP(MaxNfo, EffCmb(2, 1), cmb1, J, a1) 'cmb1 toujours le MAX
        Next

        Att09.nr = 0
        Att09.TUB_Nr = 0
        Att09.WLD_Nr = 0
        Att09.MaxNb = 0

        'Charger les efforts locaux MAX des différentes combinaisons
        If MaxNfo.v <> 0.0 Then BOLERO1.Max_Empile_nuCmb(Att09.MaxNb, Att09.MaxNfo, MaxNfo)
        ' Zero extremes are not stacked, so MaxNb can stay 0 when no case loads the tube.
        If MinNfo.v <> 0.0 Then BOLERO1.Max_Empile_nuCmb(Att09.MaxNb, Att09.MaxNfo, MinNfo)

        Att09.nberr = 0

        'Tube profil standard
        If Att09.sec.nuprf = 0 Then METAL.CarGeo(Att09.sec.pro.typ, Att09.sec.pro.h, Att09.sec.pro.tw, Att09.sec.pro.b, Att09.sec.pro.tf, Att09.sec.car) 'Sx, Sy , rx, .... Voir metal.dll
        ' The swap must come before the classification and the weld length, because both read b
        ' and h.
        If Att09.tourne AndAlso Att09.sec.pro.typ = METAL.e_SectionForm.K Then Swap(Att09.sec.pro.b, Att09.sec.pro.h)

        'Vérifification du numéro du matériau
        Att09.TUB_fy = EC3_FyT(Att09.TUB_numat, Att09.sec.pro.tw)
        Att09.MaxFx = MaxNfo.v : Att09.MaxFx_nucmb = MaxNfo.nucmb
        Att09.MinFx = MinNfo.v : Att09.MinFx_nucmb = MinNfo.nucmb

        Dim Snet As Single : Snet = Att09.sec.car.A
        Dim Sc0 As Single
        If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
            'Tube circulaire :
            Att09.TUB_ClasseEC3 = EC3_Classe_TubeCirc(Att09.sec.pro.h, Att09.sec.pro.tw, Att09.TUB_numat, 0)
            If Att09.TUB_ClasseEC3 = 4 Then BL09_AjErr("Tube", "tube circulaire de classe 4 : l'EN 1993-1-6 n'est pas prise en compte")
        Else
            'Tube rectangle ou carré
            Att09.TUB_ClasseEC3 = EC3_ClasseNx_TubeRec(Att09.sec.pro.h, Att09.sec.pro.b, Att09.sec.pro.tw, Att09.sec.pro.r, Att09.TUB_fy, Sc0)
            ' Sc0 is the area the class check takes off the rectangular section, so Snet ≤ A
            ' there.
            Snet = Snet - Sc0
        End If

        Att09.TUB_EC3_Sx = Snet
        Att09.TUB_Np = Mini(Snet, Att09.sec.car.A) * Att09.TUB_fy
        Att09.TUB_Nr = Att09.sec.car.A * Att09.TUB_fy

        ' A zero area or zero fy would divide by zero, so 9.99 marks the ratio as unusable.
        If (Snet * Att09.sec.car.A * Att09.TUB_fy = 0.0) Then
            Att09.TUB_txtrv = 9.99
        Else
            ' Compression (MinFx < 0) is set against the reduced area Snet, and tension against
            ' the gross area A.
            Att09.TUB_txtrv = (Maxi(-Att09.MinFx / Snet, Att09.MaxFx / Att09.sec.car.A)) / Att09.TUB_fy
        End If


        'Attache : professionnel
        LireFicBou(Att09.BouFic, False)
        If BOU_VerifClass(Att09.BouClasse.ClasBou, Att09.BouClasse) = False Then
            BL09_AjErr("Bou", "Classe " & Att09.BouClasse.ClasBou & " inconnue dans fichier " & Att09.BouFic)
            Att09.BouClasse.sig = 0.0
        Else
            Att09.BouClasse.sig = Att09.BouClasse.sig * 1000 'Automatiquement converti en Mpa (lire sig en kN/cm² dans le fichier Classes de boulons)
        End If
        If BOU_VerifDiam(Att09.BouDia.diabou, Att09.BouDia, 1) = False Then BL09_AjErr("Bou", "Diamètre " & Att09.BouDia.diabou & " inconnu dans fichier " & Att09.BouFic)

        If Att09.BouJeu > 0 Then
            ' BouJeu is added after the diameter is divided by 1000, so the clearance must already
            ' be in the converted unit.
            Att09.BouDia.DiaTrou = Att09.BouDia.diabou / 1000 + Att09.BouJeu
        Else
            Att09.BouDia.DiaTrou = Att09.BouDia.DiaTrou / 1000
        End If
        ea = Att09.BouDia.DiaTrou

        Att09.BouDia.DiaCle = Att09.BouDia.DiaCle / 1000
        If Att09.BouDia.DiaCle > 0.0 Then
            If Att09.BouDia.Hcle = 0 Then Att09.BouDia.Hcle = -3
            ' A negative Hcle is a multiple of the bolt diameter, and zero means 3 × diameter. For
            ' a 16 bolt this gives 48, which becomes 0.048 after the division.
            If Att09.BouDia.Hcle < 0 Then Att09.BouDia.Hcle = (-Att09.BouDia.Hcle) * Att09.BouDia.diabou
            Att09.BouDia.Hcle = Att09.BouDia.Hcle / 1000
        Else
            Att09.BouDia.Hcle = 0.0
        End If

        If Att09.BouDia.DiaRond > 0.0 Then
            If Att09.BouDia.EpRond = 0 Then Att09.BouDia.EpRond = -0.3
            If Att09.BouDia.EpRond < 0 Then Att09.BouDia.EpRond = -Att09.BouDia.EpRond * Att09.BouDia.DiaRond
            Att09.BouDia.EpRond = Att09.BouDia.EpRond / 1000
        Else
            Att09.BouDia.EpRond = 0.0
        End If
        Att09.BouDia.DiaRond = Att09.BouDia.DiaRond / 1000

        Att09.BouDia.surf = Att09.BouDia.surf / 1000000.0
        'Attache : professionnel - FIN

        Dim tf As Single

        tf = Att09.sec.pro.tf


        Att09.WLD_a = Att09.WLD_a_ini 'ml_att.const.attache
        If Att09.WLD_a = 0.0 Then
            Att09.WLD_a = 0.7 * tf
        ElseIf Att09.WLD_a < 0.0 Then
            'Hauteur de la soudure explcite
            Att09.WLD_a = -Att09.WLD_a * tf
        ElseIf Att09.WLD_a > 0 Then
            'rien on continue
        End If

        ' Rounds the throat up to the next thousandth, with a floor of 0.004. For example, 0.7 ×
        ' 0.008 = 0.0056, plus 0.00049 gives 0.00609, which rounds to 0.006. An exact 0.006 stays
        ' 0.006.
        Att09.WLD_a = Maxi(Round(Att09.WLD_a + 0.00049, 3), 0.004)

        Att09.WLD_numat = CShort(Att09.WLD_numat_ini)

        If Att09.WLD_numat = 0 Then Att09.WLD_numat = Att09.TUB_numat
        Att09.WLD_fy = Materiau(Att09.WLD_numat).fy

        If Att09.sec.pro.typ = METAL.e_SectionForm.K Then
            ' For a rectangle the weld runs round the perimeter 2(b+h). Otherwise h is taken as
            ' the diameter, so h = 0.2 gives 0.628.
            Att09.WLD_lng = 2 * (Att09.sec.pro.b + Att09.sec.pro.h)
        Else
            Att09.WLD_lng = PI * Att09.sec.pro.h
        End If

        Att09.WLD_alpha = WLD_coef_alpha(Att09.WLD_a, "", "")
        ' 999 flags an unusable weld stress when the alpha, length or throat is zero.
        If (Att09.WLD_alpha * Att09.WLD_lng * Att09.WLD_a = 0.0) Then
            Att09.WLD_sigma = 999
        Else
            'soudure continue tout autour de la section 1 cordon (Att.lge = Att09.WLD_lng
            Att09.WLD_sigma = Att09.MaxFx / (0.85 * Att09.WLD_alpha * Att09.WLD_lng * Att09.WLD_a)
        End If
        Att09.WLD_txtrv = Round(Att09.WLD_sigma / Att09.WLD_fy, 3)
        ' This uses the same product as the stress at 171, so WLD_txtrv equals MaxFx / WLD_Nr
        ' before rounding.
        Att09.WLD_Nr = 0.85 * Att09.WLD_fy * Att09.WLD_a * Att09.WLD_alpha * Att09.WLD_lng

        Att09.BRD_e = Att09.BRD_e_ini 'ml_att.const.att.Epaisseur
        ' A zero or negative thickness falls back to 0.02.
        If Att09.BRD_e <= 0 Then Att09.BRD_e = 0.02

        Att09.BRD_numat = Att09.BRD_numat_ini 'ml_att.const.att.NuMat
        If Att09.BRD_numat = 0 Then Att09.BRD_numat = Att09.TUB_numat
        Att09.Brd_fy = EC3_FyT(Att09.BRD_numat, Att09.BRD_e)

        Att09.BOU_e1 = Att09.BOU_e1_ini 'ml_att.const.att.L01
        Att09.BOU_e2 = 0.0 'On ne prend pas en compte tout d'un coté.

        'Distance min du bord de bride au premier rang des boulons
        Att09.BOU_e1_min = Att09.WLD_a + Rayon + Att09.BouDia.DiaCle / 2

        'Distance min aux bords du gousset ou de la bride
        Att09.BOU_e2_min = 1.5 * ea


        If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
            'Tube circulaire - Bride ronde + en option doubler le tube ou sinon intégrer 1 à 8 raid ("Ra") entre bride ronde et platine Ra_R
            BL09_Calcul_BridCirc_Bou(Nothing, False)
        Else
            'Tube rectangulaire - Bride rectangulaire
            BL09_Calcul_BridRect_Bou(Nothing, False)
        End If
    End Sub
    Private Sub BridDim(ByRef DimTub As Single, ByRef DimBRD As Single)
        'Définition de la longueur Dim de la bride (rect. ou ronde)

        Select Case DimBRD
            Case 0  'Valeur par défaut 
                'Calcul de e1, e2, DimBRD
                Select Case Att09.BOU_e1
                    Case 0
                        Att09.BOU_e1 = Att09.BOU_e1_min
                        Att09.BOU_e2 = Att09.BOU_e2_min
                    Case Is > 0
                        'Att09.BOU_e1 fixé. On calcul Att09.BOU_e2 puis on recalcul DimBRD
                        Att09.BOU_e2 = Att09.BOU_e2_min
                    ' A negative e1 is kept as e2, and e1 takes its minimum.
                    Case Is < 0
                        'Att09.BOU_e1 : double_extremity(ext1 maxi) perpendiculaire au profil :
                        Att09.BOU_e2 = -Att09.BOU_e1
                        Att09.BOU_e1 = Att09.BOU_e1_min
                End Select
                ' For DimTub 0.2, e1 0.03 and e2 0.027, the width is 0.314.
                DimBRD = DimTub + 2 * (Att09.BOU_e1 + Att09.BOU_e2)
                Exit Sub
            ' A negative DimBRD is the overhang on each side. For example, 0.2 − 2 × (−0.05) =
            ' 0.3.
            Case Is < 0
                'Vrai valeur pour la largeur de la bride
                DimBRD = (DimTub - 2 * DimBRD)
                ' The converted width then goes through the same edge-distance logic as a given
                ' width.
                GoTo CalE1
            Case Is > 0
CalE1:
                'Calcul de Att09.BOU_e1->Att09.BOU_e2 
                Select Case Att09.BOU_e1
                    Case 0
                        Att09.BOU_e1 = Att09.BOU_e1_min 'max=min
                    Case Is > 0
                        'OK
                    Case Is < 0
                        'Att09.BOU_e1 : double_extremity(ext1 maxi) perpendiculaire au profil :
                        Att09.BOU_e1 = (DimBRD - DimTub) / 2 + Att09.BOU_e1
                End Select
                ' For DimBRD 0.3, DimTub 0.2 and e1 0.03, e2 comes to 0.02.
                Att09.BOU_e2 = (DimBRD - DimTub) / 2 - Att09.BOU_e1
                Exit Sub
        End Select
    End Sub

End Module
