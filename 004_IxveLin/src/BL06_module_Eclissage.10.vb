Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL06_module_Eclissage

#Region "PRIVATE Méthodes de calcul - Section Brute - Section nette"

    ''' <summary>
    ''' Cacul des PLi section Nette (Trous des attaches à déduire)
    ''' </summary>
    ''' <param name="PLi_nom"></param>
    ''' <remarks></remarks>
    Private Sub BL06_Calcul_PLI_SectionNette(ByRef PLi_nom As String)
        'SECTION NETTE

        Dim RESBOU(50) As t6_ResBou
        Dim SnetMin_mat As Single, Inet_mat As Single, Itrou As Single
        Dim SA As Single, I0 As Single, SAf As Single
        Dim fy As Single
        Dim yi As Short
        Dim y0 As Single, z0 As Single
        Dim ha As Single, Hh As Single, Hs As Single, Hi As Single, HBras As Single
        Dim EffNx_Ame As Single
        Dim MaxEffAj As Single
        Dim DeltaMyAme As Boolean() = New Boolean(50) {}
        Dim yCdg As Single, Mz0 As Single
        Dim x As Short, NbTrou As Short, NbBou As Short, NbBouSec As Short
        Dim lisx() As Single = New Single(100) {}
        Dim lis() As Short = New Short(100) {}
        Dim lisTri() As Short = New Short(100) {}
        Dim St As Single
        Dim lstbou As String = ""
        Dim x0 As Single
        Dim j As Short
        Dim Ynumax As Single, Ynumin As Single
        Dim Xnumax As Single, Xnumin As Single
        Dim lisbou() As Single = New Single(100) {}
        Dim SGnet As Single, Sg As Single
        Dim ny As Short
        Dim numax As Short
        Dim NuCmb As CmbAuto_Module.t_NewNuCmb
        Dim SA_a_i As Single, SA_a_s As Single
        Dim somVxBou As Single, somVyBou As Single, somMzBou As Single
        Dim g As Single
        Dim NxMz As Single, Ty As Single
        Dim xCoor As Single, xCoorBou As Single


        '------------ Remise à zéro
        Eclisse.PLI_maxSGnet = 0
        ' Only the governing values of this call are reset. PLI_tx is never reset here and keeps
        ' the largest ratio across calls.
        Eclisse.PLI_maxSGnet_nbbou = 0
        Eclisse.PLI_maxSGnet_lstbou = ""

        '------------ Aires des deux ailes en tenant compte de la traction uniquement (x2 si 2 rangées)
        ny = IIf(Eclisse.PLe And Eclisse.PLi, 2, 1)

        '------------ Caractéristiques des Attaches
        ha = Eclisse.RESBOU_BouAil.DiaTrou / 1000

        '------------ Caractéristiques du matériaux
        fy = COMMUN.Materiau(Eclisse.PLi_numat).fy

        '------------ Caractéristiques de la section supportant la PLi
        Hh = Eclisse.PLi_sec.pro.tw
        Hs = Eclisse.PLi_sec.pro.h
        ' Half the plate height sets both the hole band around PLI_x and the centroid of the gross
        ' section.
        Hi = Hs / 2
        I0 = Eclisse.PLi_sec.car.iy
        SA = Eclisse.PLi_sec.car.A

        '------------ Perte de section par les trous de l'âme
        SAf = ha * Hh

        '------------ Perte d'inertie des trous par rapport au centre de la section
        Itrou = Hh * ha ^ 3 / 12

        '----------------------------------------------------------------------------------------------------------
        '----------------------------------------SECTION NETTE MINIMUM---------------------------------------------
        '----------------------------------------------------------------------------------------------------------
        'Pour la recherche de la section minimum, les trous situés dans l'âme de la PLi
        '1 seul effet est nécessaire car pas de biaxialité dans ce cas: Fx = My/H - Nx/Nbaile
        'On ne retiendra pas ici Mz à cause du changement de répartition du moment âme/âiles


        '------------------On calcule les trous concernés par la PLi
        Ynumin = Eclisse.PLI_x - Hi
        ' Both ends are inclusive, so a hole exactly on the plate edge is counted.
        Ynumax = Eclisse.PLI_x + Hi

        '------------------Remplissage du tableau RESBOU(1 to NbBou) des caractéristiques des Nbou trous concernés par la PLi de l'âme
        '                                 donc y compris les PLe et PLa (n'a pas d'importance pour la section minimale)
        For yi = 1 To Eclisse.BouAil_Nb
            y0 = Eclisse.BouAil_Lst(yi).Y
            z0 = Eclisse.BouAil_Lst(yi).X
            If (Ynumin <= y0 And y0 <= Ynumax) Then
                ' DeltaMyAme and RESBOU end at index 50, so BouAil_Nb must not exceed 50 here.
                DeltaMyAme(yi) = True
                Xnumax += 1
                Xnumin += 1
                NbTrou = NbTrou + 1
                RESBOU(NbTrou) = Eclisse.BouAil_Lst(yi)
            End If
        Next yi

        ' With no hole in the band, the routine leaves PLI_maxSGnet at 0, does not touch PLI_tx
        ' and raises no error.
        If NbTrou = 0 Then Exit Sub

        Xnumax /= NbTrou
        Xnumin /= NbTrou

        '------------------Position des trous concernés par l'âme
        NbBou = 0
        For yi = 1 To Eclisse.BouAil_Nb
            If (DeltaMyAme(yi)) Then
                NbBou += 1
                lisx(NbBou) = Eclisse.BouAil_Lst(yi).X
                lis(NbBou) = yi
            End If
        Next yi

        '---------------------------------------------------------------

        Call Math2d.tribul(NbBou, lisx, lis, True, 0) 'tri par ordre croissant des z

        '--- Boucle sur les sections de tôles pour balayer la barre entre les trous les plus à gauche et les plus à droite
        For x = 0 To NbBou
            ' Each pass starts again from the gross values. Pass 0 is the gross section with no
            ' hole deducted, and pass x uses the column at the x-th sorted X. Holes sharing an X
            ' repeat the same section, which leaves the maximum unchanged.
            Inet_mat = I0
            Snetmin_mat = SA

            'Section nette proportionnelle à la PLi, pas de modification compte tenu des trous de la PLI elle même
            yCdg = Hi

            'Caractéristiques des sections nettes intermédiaire pour x>0 : les sections extrêmes sont connues (x=0 et x=NbBou+1)
            If x > 0 Then
                NbBouSec = 0
                For yi = 1 To Eclisse.BouAil_Nb
                    If (DeltaMyAme(yi)) Then
                        If (Eclisse.BouAil_Lst(yi).X = lisx(x)) Then
                            NbBouSec += 1
                            lisTri(NbBouSec) = yi
                            lisbou(NbBouSec) = Eclisse.BouAil_Lst(yi).Y
                        End If
                    End If
                Next yi
                'Tri par ordre croissant
                Math2d.tribulINT(NbBouSec, lisTri)

                ' These are the space-separated hole numbers of the cut column, reported with the
                ' governing result after trimming.
                lstbou = ""
                For yi = 1 To NbBouSec
                    lstbou = lstbou & " " & lisTri(yi)
                Next yi

                'RECHERCHE DU CDG
                St = SA * Hi
                For j = 1 To NbBouSec
                    Snetmin_mat = Snetmin_mat - SAf
                    St = St - SAf * (lisbou(j) - Ynumin)
                Next j

                ' The centroid is measured from the lower edge of the band, Ynumin. Example: SA =
                ' 0.01 and Hi = 0.2 give St = 0.002. One hole with SAf = 0.0002 at 0.3 above
                ' Ynumin leaves St = 0.00194 and Snet = 0.0098, so yCdg = 0.198, moved away from
                ' the hole.
                yCdg = St / Snetmin_mat

                'RECHERCHE DE L'INERTIE
                For j = 1 To NbBouSec
                    ' Parallel-axis deduction: each hole removes its own inertia Itrou plus SAf
                    ' times the square of its distance to the shifted centroid.
                    Inet_mat = Inet_mat - Itrou - SAf * (lisbou(j) - Ynumin - yCdg) ^ 2
                Next j
            End If

            Snetmin_mat = Snetmin_mat
            Inet_mat = Inet_mat

            ' Hs does not change inside the loop, so this leaves on the first pass (x = 0) before
            ' any stress is recorded. PLI_tx and the yield check are then skipped.
            If Hs = 0 Then Exit Sub

            ' These are the elastic moduli of the two extreme fibres: distance Hs - yCdg to the
            ' upper one and yCdg to the lower one. Example: Inet = 1e-4, Hs = 0.4 and yCdg = 0.198
            ' give 4.95e-4 and 5.05e-4.
            SA_a_s = Inet_mat / (Hs - yCdg)
            SA_a_i = Inet_mat / yCdg

            '------------ Valeurs couramment utilisées
            HBras = Eclisse.POU_sec.pro.h - Eclisse.POU_sec.pro.tf

            '----------------------------------------------------------------------------------------------------------------
            '------------------------------------------TAUX dans l'âme de la PLi---------------------------------------------
            '----------------------------------------------------------------------------------------------------------------
            For numax = 1 To Eclisse.MaxNb
                NuCmb = Eclisse.MaxNfo(numax).nucmb

                'Effort axial dans les 2 ailes associé au moment (cumul ou décumul)
                EffNx_Ame = Eclisse.MaxEff(numax, 3) / HBras
                ' EffNx_Ame, just above, turns MaxEff(numax, 3) into a flange force through the
                ' lever arm HBras = h - tf of POU_sec. NxMz is the axial share of one flange.
                NxMz = Eclisse.MaxEff(numax, 1) * Eclisse.QuotePartNx_1Aile
                ' The moment pair is added to and subtracted from the axial share, covering both
                ' flanges, and the result with the larger magnitude is kept. Example: NxMz = 100
                ' and EffNx_Ame = 300 give 400 and -200, so 400 governs.
                MaxEffAj = Math2d.MaxiAbs(NxMz + EffNx_Ame, NxMz - EffNx_Ame)
                'L'effort de cisaillement est le même dans toutes les sections
                Ty = MaxEffAj

                ' Eccentric moment of the flange force about the bolt group, divided between the
                ' ny plate rows.
                Mz0 = MaxEffAj * Eclisse.BouAil_cal.cdg_y / ny
                ' With no transverse load, the transverse bolt force below comes from Mz0 alone.
                g = 0
                'L'effort axial rapporté à la surface de l'aile est le même dans toutes les sections
                SGnet = MaxEffAj / Eclisse.BouAil_Nb / ny

                '---------------------Section Inférieure: Inférieure---------------------
                x0 = Mz0
                somVxBou = 0
                somVyBou = 0
                somMzBou = 0
                ' Only bolts inside the band and on or beyond the cut load the free body. The
                ' bolts of the cut column itself are included by the >=.
                For yi = 1 To Eclisse.BouAil_Nb
                    If (DeltaMyAme(yi)) Then
                        If (Eclisse.BouAil_Lst(yi).X >= lisx(x)) Then
                            'Cisaillement dû à Mz pour section Hn(yi)
                            xCoor = SGnet + Mz0 * Eclisse.BouAil_Lst(yi).Tx_kMz
                            'Cisaillement dû à Mz pour section Hn(yi)
                            xCoorBou = g + Mz0 * Eclisse.BouAil_Lst(yi).Ty_kMz
                            ' In the moment sum below, the transverse bolt force acts over its X
                            ' distance from the cut and the axial force over its height above the
                            ' net centroid.
                            somVxBou = somVxBou + xCoor
                            somVyBou = somVyBou + xCoorBou
                            'Moment dû à Vz pour section Hn(yi)
                            somMzBou = somMzBou - xCoorBou * (Eclisse.BouAil_Lst(yi).X - lisx(x)) + xCoor * (Eclisse.BouAil_Lst(yi).Y - Ynumin - yCdg)
                        End If
                    End If
                Next yi

                ' Axial stress on the net area plus the bending term over the modulus with
                ' distance Hs - yCdg.
                Sg = somVxBou / Snetmin_mat + somMzBou / SA_a_s

                'Taux
                If Math.Abs(Eclisse.PLI_maxSGnet) < Math.Abs(Sg) Then
                    ' The comparison is strict, so on equal magnitudes the earlier section and
                    ' load case stay recorded. All fields are written together so the report shows
                    ' one consistent set.
                    Eclisse.PLI_maxSGnet = Sg
                    Eclisse.PLI_maxSGnet_x = lisx(x)
                    Eclisse.PLI_maxSGnet_Snet = Snetmin_mat
                    Eclisse.PLI_maxSGnet_Inet = Inet_mat
                    Eclisse.PLI_maxSGnet_ycdg = yCdg
                    Eclisse.PLI_maxSGnet_IVSnet = SA_a_s
                    Eclisse.PLI_maxSGnet_IVInet = SA_a_i
                    Eclisse.PLI_maxSGnet_numax = numax
                    Eclisse.PLI_maxSGnet_Mz0 = x0
                    Eclisse.PLI_maxSGnet_FxMz = EffNx_Ame
                    Eclisse.PLI_maxSGnet_FxNx = NxMz
                    Eclisse.PLI_maxSGnet_Fx0 = Ty
                    Eclisse.PLI_maxSGnet_nbbou = NbBouSec
                    Eclisse.PLI_maxSGnet_lstbou = VB.Trim(lstbou)
                    Eclisse.PLI_maxSGnet_somVxBou = somVxBou
                    Eclisse.PLI_maxSGnet_somVyBou = somVyBou
                    Eclisse.PLI_maxSGnet_somMzBou = somMzBou
                End If

                '---------------------Section Inférieure: Supérieure---------------------
                Sg = somVxBou / Snetmin_mat - somMzBou / SA_a_i
                ' The other fibre lies on the other side of the centroid, so the bending term
                ' changes sign and uses the modulus with distance yCdg.
                If Math.Abs(Eclisse.PLI_maxSGnet) < Math.Abs(Sg) Then
                    Eclisse.PLI_maxSGnet = Sg
                    Eclisse.PLI_maxSGnet_x = lisx(x)
                    Eclisse.PLI_maxSGnet_Snet = Snetmin_mat
                    Eclisse.PLI_maxSGnet_Inet = Inet_mat
                    Eclisse.PLI_maxSGnet_ycdg = yCdg
                    Eclisse.PLI_maxSGnet_IVSnet = SA_a_s
                    Eclisse.PLI_maxSGnet_IVInet = SA_a_i
                    Eclisse.PLI_maxSGnet_numax = numax
                    Eclisse.PLI_maxSGnet_Mz0 = x0
                    Eclisse.PLI_maxSGnet_FxMz = EffNx_Ame
                    Eclisse.PLI_maxSGnet_FxNx = NxMz
                    Eclisse.PLI_maxSGnet_Fx0 = Ty
                    Eclisse.PLI_maxSGnet_nbbou = NbBouSec
                    Eclisse.PLI_maxSGnet_lstbou = VB.Trim(lstbou)
                    Eclisse.PLI_maxSGnet_somVxBou = somVxBou
                    Eclisse.PLI_maxSGnet_somVyBou = somVyBou
                    Eclisse.PLI_maxSGnet_somMzBou = somMzBou
                End If

            Next numax 'Cmb

        Next x 'Zones de balayage de la PLa

        '-----------------------------------------------------------------------------------------
        '-------------------------------------------CONTRAINTES-----------------------------------
        '-----------------------------------------------------------------------------------------
        'MAXI DES TAUX
        Eclisse.PLI_tx = Math2d.maxi(Eclisse.PLI_tx, Math.Abs(Eclisse.PLI_maxSGnet) / fy)

        '----------------VERIFICATION DES PLi SECTION NETTE
        If Math.Abs(Eclisse.PLI_maxSGnet) > fy Then
            ' Only a stress strictly above fy is reported; a stress equal to fy passes with a
            ' ratio of 1.
            BL06_AjErr(PLi_nom, "Contrainte normale trop forte : " & RTF_module.FormatPRS(Math.Abs(Eclisse.PLI_maxSGnet)) & " > " & RTF_module.Format_PRS(fy, False))
        End If

    End Sub

    ''' <summary>
    ''' Calcul des PLe en SECTION NETTE (Trous à déduire)
    ''' </summary>
    ''' <param name="PLe_nom"></param>
    ''' <remarks></remarks>
    Private Sub BL06_Calcul_PLE_SectionNette(ByRef PLe_nom As String)
        'SECTION NETTE

        Dim SnetMin_mat As Single, Inet_mat As Single, Itrou As Single
        ' This is the same scan as the inner-plate check, but over every flange bolt without a
        ' height band, with hole Y measured from the plate mid-height.
        Dim SA As Single, I0 As Single, SAf As Single
        Dim fy As Single
        Dim yi As Short
        Dim ha As Single
        Dim Hh As Single, Hs As Single, Hi As Single, HBras As Single
        Dim EffNx_Ame As Single
        Dim MaxEffAj As Single
        Dim yCdg As Single, Mz0 As Single
        Dim x As Short, NbBou As Short, NbBouSec As Short
        Dim lisx() As Single = New Single(100) {}
        Dim lis() As Short = New Short(100) {}
        Dim lisTri() As Short = New Short(100) {}
        Dim St As Single
        Dim lstbou As String = ""
        Dim x0 As Single
        Dim j As Short
        Dim lisbou() As Single = New Single(100) {}
        Dim SGnet As Single, Sg As Single
        Dim ny As Short
        Dim numax As Short
        Dim NuCmb As CmbAuto_Module.t_NewNuCmb
        Dim SA_a_i As Single, SA_a_s As Single
        Dim somVxBou As Single, somVyBou As Single, somMzBou As Single
        Dim g As Single
        Dim NxMz As Single, Ty As Single
        Dim xCoor As Single, xCoorBou As Single

        '------------ Remise à zéro
        Eclisse.PLE_maxSGnet = 0
        ' As for the inner plates, PLE_tx is not reset and keeps the largest ratio across calls.
        Eclisse.PLE_maxSGnet_nbbou = 0
        Eclisse.PLE_maxSGnet_lstbou = ""

        '------------ Aires des deux ailes en tenant compte de la traction uniquement (x2 si 2 rangées)
        ny = IIf(Eclisse.PLe And Eclisse.PLi, 2, 1)

        '------------ Caractéristiques des Attaches
        ha = Eclisse.RESBOU_BouAil.DiaTrou / 1000

        '------------ Caractéristiques du matériaux
        fy = COMMUN.Materiau(Eclisse.PLe_numat).fy

        '------------ Caractéristiques de la section supportant la PLe
        Hh = Eclisse.PLe_sec.pro.tw
        Hs = Eclisse.PLe_sec.pro.h
        Hi = Hs / 2
        I0 = Eclisse.PLe_sec.car.iy
        SA = Eclisse.PLe_sec.car.A

        '------------ Perte de section par les trous de l'âme
        SAf = ha * Hh

        '------------ Perte d'inertie des trous par rapport au centre de la section
        Itrou = Hh * ha ^ 3 / 12

        '----------------------------------------------------------------------------------------------------------
        '----------------------------------------SECTION NETTE MINIMUM---------------------------------------------
        '----------------------------------------------------------------------------------------------------------
        'Pour la recherche de la section minimum, les trous situés dans l'âme de la PLi
        '1 seul effet est nécessaire car pas de biaxialité dans ce cas: Fx = My/H - Nx/Nbaile
        'On ne retiendra pas ici Mz à cause du changement de répartition du moment âme/âiles


        'NOTA: les trous des attaches de la PLe en partie basse sont pris en compte bien que 
        'ceux-ci ne soient peut-être pas au droit de la PLI car la contrainte de compression y est critique.

        For yi = 1 To Eclisse.BouAil_Nb
            ' lisx and lis end at index 100, so BouAil_Nb must not exceed 100.
            lisx(yi) = Eclisse.BouAil_Lst(yi).X
            lis(yi) = yi
        Next yi

        NbBou = Eclisse.BouAil_Nb
        Call Math2d.tribul(NbBou, lisx, lis, True, 0) 'tri par ordre croissant des z

        '--- Boucle sur les sections de tôles pour balayer la barre entre les trous les plus à gauche et les plus à droite
        For x = 0 To NbBou
            Inet_mat = I0
            Snetmin_mat = SA

            'Section nette proportionnelle à la PLI, pas de modification
            'à cause des trous de la PLi elle-même
            yCdg = Hi

            'Caractéristiques des sections nettes intermédiaire pour x>0 : les sections extrêmes sont connues (x=0 et x=NbBou+1)
            If x > 0 Then
                NbBouSec = 0
                For yi = 1 To Eclisse.BouAil_Nb
                    If (Eclisse.BouAil_Lst(yi).X = lisx(x)) Then
                        NbBouSec += 1
                        lisTri(NbBouSec) = yi
                        lisbou(NbBouSec) = Eclisse.BouAil_Lst(yi).Y
                    End If
                Next yi
                'Tri par ordre croissant des y
                Math2d.tribulINT(NbBouSec, lisTri)

                lstbou = ""
                For yi = 1 To NbBouSec
                    lstbou = lstbou & " " & lisTri(yi)
                Next yi

                'RECHERCHE DU CDG
                St = SA * Hi
                For j = 1 To NbBouSec
                    Snetmin_mat = Snetmin_mat - SAf
                    ' Hole Y here is measured from the plate mid-height, so Hi + Y is the distance
                    ' from the lower edge. Example: Hi = 0.15 and Y = -0.05 place the hole 0.10
                    ' above the lower edge.
                    St = St - SAf * (Hi + lisbou(j))
                Next j

                yCdg = St / Snetmin_mat

                'RECHERCHE DE L'INERTIE
                For j = 1 To NbBouSec
                    ' Same parallel-axis deduction, with the hole height taken from the lower edge
                    ' as Y + Hi.
                    Inet_mat = Inet_mat - Itrou - SAf * (lisbou(j) + Hi - yCdg) ^ 2
                Next j
            End If

            Snetmin_mat = Snetmin_mat
            Inet_mat = Inet_mat

            ' As in the inner-plate check, this leaves on the first pass and skips PLE_tx and the
            ' yield check.
            If Hs = 0 Then Exit Sub                       'Calcul impossible

            SA_a_s = Inet_mat / (Hs - yCdg)
            SA_a_i = Inet_mat / yCdg

            '------------ Valeurs couramment utilisées
            HBras = Eclisse.POU_sec.pro.h - Eclisse.POU_sec.pro.tf

            '----------------------------------------------------------------------------------------------------------------
            '------------------------------------------TAUX dans l'âme de la PLi (types a et p)------------------------------
            '----------------------------------------------------------------------------------------------------------------
            For numax = 1 To Eclisse.MaxNb
                NuCmb = Eclisse.MaxNfo(numax).nucmb

                'Effort axial dans les 2 ailes associé au moment (cumul ou décumul)
                EffNx_Ame = Eclisse.MaxEff(numax, 3) / HBras
                NxMz = Eclisse.MaxEff(numax, 1) * Eclisse.QuotePartNx_1Aile
                MaxEffAj = Math2d.MaxiAbs(NxMz + EffNx_Ame, NxMz - EffNx_Ame)
                'L'effort de cisaillement est le même dans toutes les sections
                Ty = MaxEffAj

                Mz0 = MaxEffAj * Eclisse.BouAil_cal.cdg_y / ny
                g = 0
                'L'effort axial rapporté à la surface de l'aile est le même dans toutes les sections
                SGnet = MaxEffAj / Eclisse.BouAil_Nb / ny


                '---------------------Section Inférieure: Inférieure---------------------
                x0 = Mz0
                somVxBou = 0
                somVyBou = 0
                somMzBou = 0
                For yi = 1 To Eclisse.BouAil_Nb
                    ' Without a band mask, every flange bolt on or beyond the cut loads the free
                    ' body.
                    If (Eclisse.BouAil_Lst(yi).X >= lisx(x)) Then
                        'Cisaillement dû à Mz pour section Hn(yi)
                        xCoor = SGnet + Mz0 * Eclisse.BouAil_Lst(yi).Tx_kMz
                        'Cisaillement dû à Mz pour section Hn(yi)
                        xCoorBou = g + Mz0 * Eclisse.BouAil_Lst(yi).Ty_kMz
                        somVxBou = somVxBou + xCoor
                        somVyBou = somVyBou + xCoorBou
                        'Moment dû à Vz pour section Hn(yi)
                        somMzBou = somMzBou - xCoorBou * (Eclisse.BouAil_Lst(yi).X - lisx(x)) + xCoor * (Eclisse.BouAil_Lst(yi).Y + Hi - yCdg)
                    End If
                Next yi

                Sg = somVxBou / Snetmin_mat + somMzBou / SA_a_s

                'Taux
                If Math.Abs(Eclisse.PLE_maxSGnet) < Math.Abs(Sg) Then
                    Eclisse.PLE_maxSGnet = Sg
                    Eclisse.PLE_maxSGnet_x = lisx(x)
                    Eclisse.PLE_maxSGnet_Snet = Snetmin_mat
                    Eclisse.PLE_maxSGnet_Inet = Inet_mat
                    Eclisse.PLE_maxSGnet_ycdg = yCdg
                    Eclisse.PLE_maxSGnet_IVSnet = SA_a_s
                    Eclisse.PLE_maxSGnet_IVInet = SA_a_i
                    Eclisse.PLE_maxSGnet_numax = numax
                    Eclisse.PLE_maxSGnet_Mz0 = x0
                    Eclisse.PLE_maxSGnet_FxMz = EffNx_Ame
                    Eclisse.PLE_maxSGnet_FxNx = NxMz
                    Eclisse.PLE_maxSGnet_Fx0 = Ty
                    Eclisse.PLE_maxSGnet_nbbou = NbBouSec
                    Eclisse.PLE_maxSGnet_lstbou = VB.Trim(lstbou)
                    Eclisse.PLE_maxSGnet_somVxBou = somVxBou
                    Eclisse.PLE_maxSGnet_somVyBou = somVyBou
                    Eclisse.PLE_maxSGnet_somMzBou = somMzBou
                End If

                '---------------------Section Inférieure: Supérieure---------------------
                Sg = somVxBou / Snetmin_mat - somMzBou / SA_a_i
                ' VB names are case-insensitive, so PLe_maxSGnet is the same field as PLE_maxSGnet
                ' and this comparison continues the same maximum.
                If Math.Abs(Eclisse.PLe_maxSGnet) < Math.Abs(Sg) Then
                    Eclisse.PLe_maxSGnet = Sg
                    Eclisse.PLe_maxSGnet_x = lisx(x)
                    Eclisse.PLe_maxSGnet_Snet = Snetmin_mat
                    Eclisse.PLe_maxSGnet_Inet = Inet_mat
                    Eclisse.PLe_maxSGnet_ycdg = yCdg
                    Eclisse.PLe_maxSGnet_IVSnet = SA_a_s
                    Eclisse.PLe_maxSGnet_IVInet = SA_a_i
                    Eclisse.PLe_maxSGnet_numax = numax
                    Eclisse.PLe_maxSGnet_Mz0 = x0
                    Eclisse.PLe_maxSGnet_FxMz = EffNx_Ame
                    Eclisse.PLe_maxSGnet_FxNx = NxMz
                    Eclisse.PLe_maxSGnet_Fx0 = Ty
                    Eclisse.PLe_maxSGnet_nbbou = NbBouSec
                    Eclisse.PLe_maxSGnet_lstbou = VB.Trim(lstbou)
                    Eclisse.PLe_maxSGnet_somVxBou = somVxBou
                    Eclisse.PLe_maxSGnet_somVyBou = somVyBou
                    Eclisse.PLe_maxSGnet_somMzBou = somMzBou
                End If
            Next numax 'Cmb

        Next x 'Zones de balayage de la PLa

        '-----------------------------------------------------------------------------------------
        '-------------------------------------------CONTRAINTES-----------------------------------
        '-----------------------------------------------------------------------------------------
        'MAXI DES TAUX
        Eclisse.PLE_tx = Math2d.maxi(Eclisse.PLE_tx, Math.Abs(Eclisse.PLE_maxSGnet) / fy)

        '----------------VERIFICATION DES PLe SECTION NETTE
        If Math.Abs(Eclisse.PLE_maxSGnet) > fy Then
            BL06_AjErr(PLe_nom, "Contrainte normale trop forte : " & RTF_module.FormatPRS(Math.Abs(Eclisse.PLE_maxSGnet)) & " > " & RTF_module.Format_PRS(fy, False))
        End If

    End Sub

    ''' <summary>
    ''' Calcul des PLa en SECTION BRUTE.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BL06_Calcul_PLA_SectionBrute()
        ' Ame simple assemblage en X ou Y
        Dim zcoor As Single
        Dim dpla As Single, fy As Single
        Dim Ansto As Single, VsteeleMax As Single
        Dim ny As Short
        Dim numax As Short
        Dim NuCmb As CmbAuto_Module.t_NewNuCmb
        Dim FlexX As Single, NxPLi As Single, TyPLi As Single, MzPLi As Single
        Dim Ax As Single, Wzpl As Single, WypL As Single, SigX As Single, SigY As Single, SigZ As Single, TauY As Single
        Dim rapportInertie As Single

        ' Only an eccentric single web plate is checked. Any flange plate, or PLa_pos = 0, leaves
        ' without touching PLA_tx.
        If Eclisse.PLe Or Eclisse.PLi Then Exit Sub                                'Sortie s'il ne s'agit pas d'une ame excentrée
        If Eclisse.PLa_pos = 0 Then Exit Sub                                       'Sortie s'il ne s'agit pas d'une ame excentrée

        '============================================================================================
        '-------------------------RESISTANCE DES NOYAUX 1 ET 2&3--------------------------------
        '============================================================================================
        '------Nombre de lignes d'eclisses
        ny = IIf(Eclisse.PLa_pos = 0, 2, 1)

        '------Résistance au glissement
        fy = COMMUN.Materiau(Eclisse.PLA_numat).fy

        '------Caractéristiques de l'eclisse
        Ax = Eclisse.PLa_sec.car.A
        ' Resistances in force units: axial A·fy, shear Avz·fy/√3, and elastic moments about both
        ' axes. Example: Avz = 0.002 and fy = 235e6 give a shear resistance of about 271e3.
        Ansto = Eclisse.PLa_sec.car.A * fy
        VsteeleMax = Eclisse.PLa_sec.car.Avz * fy / Math.Sqrt(3)
        WypL = Eclisse.PLa_sec.car.WelYi * fy
        Wzpl = Eclisse.PLa_sec.car.WelZ * fy

        Select Case Eclisse.PLa_sec.pro.typ
            Case METAL.e_SectionForm.C
                ' Iz/WelZ is the centroid's distance to the farthest fibre along b, and b minus it
                ' is the distance to the opposite face. Example: b = 0.08 and Iz/WelZ = 0.06 give
                ' 0.02. For any other section form rapportInertie stays 0, so the offset is half
                ' the beam web thickness only.
                rapportInertie = Eclisse.PLa_sec.car.Iz / Eclisse.PLa_sec.car.WelZ
                rapportInertie = Eclisse.PLa_sec.pro.b - rapportInertie
            Case METAL.e_SectionForm.R
                rapportInertie = Eclisse.PLa_sec.pro.tw / 2
        End Select

        'Distance / profilé supportant les eclisses
        dpla = Eclisse.PLa_pos * (rapportInertie + Eclisse.POU_sec.pro.tw / 2)

        '================== Verification  des contraintes de la PLa de l'ame et en main

        For numax = 1 To Eclisse.MaxNb
            NuCmb = Eclisse.MaxNfo(numax).nucmb
            '--------ENVELOPPE DES EFFORTS COMPOSES RAPPORTES AUX PLA---------
            FlexX = Eclisse.MaxEff(numax, 1)                                        'indice x Effort normal repris par les PLa
            ' The second load component is checked against the shear resistance and the third
            ' against WypL below.
            NxPLi = Eclisse.MaxEff(numax, 2)
            TyPLi = Eclisse.MaxEff(numax, 3)
            ' The axial force acts in the beam web plane, dpla away from the plate centroid, and
            ' the sign of PLa_pos sets the side. Example: PLa_pos = 1, rapportInertie = 0.02 and
            ' web tw = 0.01 give dpla = 0.025, so FlexX = 100e3 gives MzPLi = 2.5e3.
            MzPLi = FlexX * dpla                                                    'indice z Moment repris par les PLa

            '-----------------------------------------------------------------------------------------------------
            '------------TAUX dans les PLa-----normales et en main----------------------------------------
            '-----------------------------------------------------------------------------------------------------
            'Taux normal et en main dans la plaque
            If FlexX <> 0 Or NxPLi <> 0 Or TyPLi <> 0 Then

                ' This is skipped only for a load case with no axial force, shear or moment,
                ' which adds nothing to PLA_tx.
                SigX = Math.Abs(FlexX) / Ansto
                SigY = Math.Abs(NxPLi) / VsteeleMax
                SigZ = Math.Abs(MzPLi) / Wzpl
                TauY = Math.Abs(TyPLi) / WypL

                ' Linear interaction of four ratios. For example, 0.4 + 0.2 + 0.3 + 0.15 = 1.05
                ' exceeds 1 and is reported.
                zcoor = SigX + SigY + SigZ + TauY

                ' PLA_tx is shared with the net-section check, which also keeps the maximum, so
                ' both results end in one ratio.
                Eclisse.PLA_tx = Math2d.maxi(Eclisse.PLA_tx, zcoor)

                If zcoor > 1 Then BL06_AjErr("Eclisse ame excentré", "Taux " & RTF_module.Format_TX(zcoor, False) & ">" & RTF_module.Format_TX(1, False))

            End If

        Next numax

    End Sub

    ''' <summary>
    ''' Calcul des PLa en SECTION NETTE (Trous des PLa)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BL06_Calcul_PLA_SectionNette()

        ' Web plate check over the web bolt group. Unlike the flange plates, it guards its
        ' divisions, scales by the number of plate rows and tries both signs of the shear
        ' eccentricity.
        Dim SnetMin_mat As Single, Inet_mat As Single, Itrou As Single
        Dim SA As Single, I0 As Single, SAf As Single
        Dim fy As Single
        Dim yi As Short
        Dim ha As Single
        Dim Hh As Single, Hs As Single, Hi As Single
        Dim EfflX_Ame As Single, MzPLi As Single
        Dim yCdg As Single, Mz0 As Single
        Dim x As Short, NbBou As Short, NbBouSec As Short
        Dim lisx() As Single = New Single(100) {}
        Dim lis() As Short = New Short(100) {}
        Dim lisTri() As Short = New Short(100) {}
        Dim St As Single
        Dim lstbou As String = ""
        Dim j As Short
        Dim lisbou() As Single = New Single(100) {}
        Dim Sg As Single
        Dim ny As Short
        Dim numax As Short
        Dim NuCmb As CmbAuto_Module.t_NewNuCmb
        Dim SA_a_i As Single, SA_a_s As Single
        Dim somVxBou As Single, somVyBou As Single, somMzBou As Single
        Dim g As Single
        Dim Ty As Single
        Dim ys As Single, xCoor As Single, xCoorBou As Single
        Dim sens_x As Short, u(100) As Short
        Dim nmax As Short
        Dim Sup_Inf_Sectionnet As String

        '------------ Remise à zéro
        Eclisse.PLA_maxSGnet = 0
        ' The second list holds every bolt on or beyond the governing cut, the first only those in
        ' the cut column.
        Eclisse.PLA_maxSGnet_nbbou = 0
        Eclisse.PLA_maxSGnet_lstbou = ""
        Eclisse.PLA_maxSGnet_nbbouD = 0
        Eclisse.PLA_maxSGnet_lstbouD = ""

        '------------ Aires des deux ailes en tenant compte de la traction uniquement (x2 si 2 rangées)
        ny = IIf(Eclisse.PLa_pos = 0, 2, 1)

        '------------ Caractéristiques des Attaches
        ha = Eclisse.RESBOU_BouAme.DiaTrou / 1000

        '------------ Caractéristiques du matériaux
        fy = COMMUN.Materiau(Eclisse.PLA_numat).fy

        '------------ Caractéristiques de la section supportant la PLa
        Hh = Eclisse.PLa_sec.pro.tw
        Hs = Eclisse.PLa_sec.pro.h
        Hi = Hs / 2
        I0 = Eclisse.PLa_sec.car.iy
        SA = Eclisse.PLa_sec.car.A

        '------------ Perte de section par les trous de l'âme
        SAf = ha * Hh

        '------------ Perte d'inertie des trous par rapport au centre de la section
        Itrou = Hh * ha ^ 3 / 12


        '----------------------------------------------------------------------------------------------------------
        '----------------------------------------SECTION NETTE MINIMUM---------------------------------------------
        '----------------------------------------------------------------------------------------------------------
        'Pour la recherche de la section minimum, les trous situés dans l'âme de la PLi
        '1 seul effet est nécessaire car pas de biaxialité dans ce cas: Fx = My/H - Nx/Nbaile
        'On ne retiendra pas ici Mz à cause du changement de répartition du moment âme/âiles

        For yi = 1 To Eclisse.BouAme_Nb
            ' lisx, lis and u end at index 100, so BouAme_Nb must not exceed 100.
            lisx(yi) = Eclisse.BouAme_Lst(yi).X
            lis(yi) = yi
        Next yi

        NbBou = Eclisse.BouAme_Nb
        Math2d.tribul(NbBou, lisx, lis, True, 0) 'tri par ordre croissant des z

        '+++ Boucle sur les sections de tôles pour balayer la barre entre les trous les plus à gauche et les plus à droite
        For x = 0 To NbBou
            Inet_mat = I0
            Snetmin_mat = SA

            'ne tient pas compte S/P de la PLI, ....
            'à cause des trous de la PLi elle même
            yCdg = Hi

            'Caractéristiques des sections nettes intermédiaire pour x>0 : les sections extrêmes sont connues (x=0 et x=NbBou+1)
            If x > 0 Then
                NbBouSec = 0
                For yi = 1 To Eclisse.BouAme_Nb
                    If (Eclisse.BouAme_Lst(yi).X = lisx(x)) Then
                        NbBouSec += 1
                        lisTri(NbBouSec) = yi
                        lisbou(NbBouSec) = Eclisse.BouAme_Lst(yi).Y
                    End If
                Next yi
                'Tri par ordre croissant des y
                Math2d.tribulINT(NbBouSec, lisTri)

                lstbou = ""
                For yi = 1 To NbBouSec
                    lstbou = lstbou & " " & lisTri(yi)
                Next yi

                'RECHERCHE DU CDG
                St = SA * Hi
                For j = 1 To NbBouSec
                    Snetmin_mat = Snetmin_mat - SAf
                    St = St - SAf * (Hi + lisbou(j))
                Next j

                yCdg = 0
                ' If holes remove all the area, yCdg falls to 0 instead of dividing, and with
                ' Snetmin_mat at 0 both fibre checks are skipped.
                If Snetmin_mat <> 0 Then yCdg = St / Snetmin_mat

                'RECHERCHE DE L'INERTIE
                For j = 1 To NbBouSec
                    Inet_mat = Inet_mat - Itrou - SAf * (lisbou(j) + Hi - yCdg) ^ 2
                Next j
            End If

            ' ny is 2 when PLa_pos is 0, so net area and inertia cover both rows of plates, and
            ' the moduli below do too.
            Snetmin_mat = Snetmin_mat * ny
            Inet_mat = Inet_mat * ny

            ' A zero modulus marks a fibre that cannot be checked, and its stress block below is
            ' skipped.
            SA_a_s = 0
            If Hs - yCdg <> 0 Then SA_a_s = Inet_mat / (Hs - yCdg)
            SA_a_i = 0
            If yCdg <> 0 Then SA_a_i = Inet_mat / yCdg
            '----------------------------------------------------------------------------------------------------------------
            '------------------------------------------TAUX dans l'âme de la PLi---------------------------------------------
            '----------------------------------------------------------------------------------------------------------------
            For numax = 1 To Eclisse.MaxNb

                ' The sign of the shear eccentricity is open, so every section and load case is
                ' evaluated twice, once for each sign.
                For sens_x = -1 To 1 Step 2

                    NuCmb = Eclisse.MaxNfo(numax).nucmb
                    EfflX_Ame = Eclisse.MaxEff(numax, 1) * Eclisse.QuotePartNx_Ame
                    Ty = Eclisse.MaxEff(numax, 2)
                    MzPLi = Eclisse.MaxEff(numax, 3) * Eclisse.QuotePartMz_Ame

                    somVxBou = 0
                    somVyBou = 0
                    somMzBou = 0

                    ' The shear Ty acts at cdg_x from the bolt-group centroid, so its moment adds
                    ' to or subtracts from MzPLi. Example: MzPLi = 10, Ty = 50 and cdg_x = 0.1
                    ' give Mz0 = 5 for sens_x = 1 and 15 for sens_x = -1.
                    Mz0 = MzPLi - sens_x * Ty * Eclisse.BouAme_Cal.cdg_x

                    ' The fallback only avoids a division by zero: with no web bolt, the loop
                    ' below adds nothing and Sg stays 0.
                    If Eclisse.BouAme_Nb > 0 Then
                        ys = Ty / Eclisse.BouAme_Nb
                        g = EfflX_Ame / Eclisse.BouAme_Nb
                    Else
                        ys = Ty
                        g = EfflX_Ame
                    End If

                    ' u is cleared for each pass. Bolts on or beyond the cut get -1 and feed the
                    ' reported bolt list.
                    Call COMMUN.Mat_raz(u, 0)
                    nmax = 0

                    'Remplissage des tableau_1 ....
                    For yi = 1 To Eclisse.BouAme_Nb
                        ' The small tolerance keeps the bolts of the cut column in the free body
                        ' despite rounding of X.
                        If (Eclisse.BouAme_Lst(yi).X >= lisx(x) - 0.00001) Then
                            nmax += 1
                            u(yi) = -1

                            'Cisaillement dû à Mz pour section Hn(yi)
                            xCoorBou = g + Mz0 * Eclisse.BouAme_Lst(yi).Tx_kMz 'Tx_kMz cisaillement de flexion de la PLi
                            'Cisaillement dû à Mz pour section Hn(yi)
                            xCoor = ys + Mz0 * Eclisse.BouAme_Lst(yi).Ty_kMz 'Ty_kMz cisaillement de torsion (de pure torsion!)
                            ' Here xCoorBou is the axial bolt force and xCoor the transverse one,
                            ' and the moment sum uses them accordingly.
                            somVxBou = somVxBou + xCoorBou
                            somVyBou = somVyBou + xCoor

                            'Moment dû à Vz pour section Hn(yi)
                            somMzBou = somMzBou + -xCoor * (Eclisse.BouAme_Lst(yi).X - lisx(x)) + xCoorBou * (Eclisse.BouAme_Lst(yi).Y + Hi - yCdg)

                        End If
                    Next yi

                    '-----------------------------------------------------------------------------------------
                    '-------------------------------------------CONTRAINTES-----------------------------------
                    '-----------------------------------------------------------------------------------------
                    'Section supérieure
                    If SnetMin_mat <> 0 And SA_a_s <> 0 Then

                        Sup_Inf_Sectionnet = "supérieure"

                        Sg = somVxBou / Snetmin_mat + somMzBou / SA_a_s

                        If Math.Abs(Eclisse.PLA_maxSGnet) < Math.Abs(Sg) Then
                            Eclisse.PLA_maxSGnet = Sg
                            Eclisse.PLA_maxSGnet_x = lisx(x)
                            Eclisse.PLA_maxSGnet_fibre = Sup_Inf_Sectionnet
                            Eclisse.PLA_maxSGnet_Snet = Snetmin_mat
                            Eclisse.PLA_maxSGnet_Inet = Inet_mat
                            Eclisse.PLA_maxSGnet_ycdg = yCdg
                            Eclisse.PLA_maxSGnet_IVSnet = SA_a_s
                            Eclisse.PLA_maxSGnet_IVInet = SA_a_i
                            Eclisse.PLA_maxSGnet_numax = numax
                            ' The recorded moment is MzPLi before the eccentricity term; the sign
                            ' used is kept in PLA_maxSGnet_sensx.
                            Eclisse.PLA_maxSGnet_Mz0 = MzPLi
                            Eclisse.PLA_maxSGnet_Ty0 = Ty
                            Eclisse.PLA_maxSGnet_Fx0 = EfflX_Ame
                            Eclisse.PLA_maxSGnet_nbbou = NbBouSec
                            Eclisse.PLA_maxSGnet_lstbou = VB.Trim(lstbou)
                            Eclisse.PLA_maxSGnet_sensx = sens_x
                            Eclisse.PLA_maxSGnet_somVxBou = somVxBou
                            Eclisse.PLA_maxSGnet_somVyBou = somVyBou
                            Eclisse.PLA_maxSGnet_somMzBou = somMzBou
                            Eclisse.PLA_maxSGnet_nbbouD = nmax
                            Eclisse.PLA_maxSGnet_lstbouD = COMMUN.cvLstElt(Eclisse.BouAme_Nb, u, " ", "a", "p")
                        End If

                    End If
                    'Section inférieure
                    If SnetMin_mat <> 0 And SA_a_i <> 0 Then

                        Sup_Inf_Sectionnet = "inférieure"

                        Sg = somVxBou / Snetmin_mat - somMzBou / SA_a_i
                        If Math.Abs(Eclisse.PLA_maxSGnet) < Math.Abs(Sg) Then
                            Eclisse.PLA_maxSGnet = Sg
                            Eclisse.PLA_maxSGnet_x = lisx(x)
                            Eclisse.PLA_maxSGnet_fibre = Sup_Inf_Sectionnet
                            Eclisse.PLA_maxSGnet_Snet = Snetmin_mat
                            Eclisse.PLA_maxSGnet_Inet = Inet_mat
                            Eclisse.PLA_maxSGnet_ycdg = yCdg
                            Eclisse.PLA_maxSGnet_IVSnet = SA_a_s
                            Eclisse.PLA_maxSGnet_IVInet = SA_a_i
                            Eclisse.PLA_maxSGnet_numax = numax
                            Eclisse.PLA_maxSGnet_Mz0 = MzPLi
                            Eclisse.PLA_maxSGnet_Ty0 = Ty
                            Eclisse.PLA_maxSGnet_Fx0 = EfflX_Ame
                            Eclisse.PLA_maxSGnet_nbbou = NbBouSec
                            Eclisse.PLA_maxSGnet_lstbou = VB.Trim(lstbou)
                            Eclisse.PLA_maxSGnet_sensx = sens_x
                            Eclisse.PLA_maxSGnet_somVxBou = somVxBou
                            Eclisse.PLA_maxSGnet_somVyBou = somVyBou
                            Eclisse.PLA_maxSGnet_somMzBou = somMzBou
                            Eclisse.PLA_maxSGnet_nbbouD = nmax
                            Eclisse.PLA_maxSGnet_lstbouD = COMMUN.cvLstElt(Eclisse.BouAme_Nb, u, " ", "a", "p")
                        End If

                    End If

                Next sens_x

            Next numax 'Cmb

        Next x 'Zones de balayage de la PLA

        '-----------------------------------------------------------------------------------------
        '-------------------------------------------CONTRAINTES-----------------------------------
        '-----------------------------------------------------------------------------------------
        'MAXI DES TAUX
        Eclisse.PLA_tx = Math2d.maxi(Eclisse.PLA_tx, Math.Abs(Eclisse.PLA_maxSGnet) / fy)

        '----------------VERIFICATION DES PLa SECTION NETTE
        If Math.Abs(Eclisse.PLA_maxSGnet) > fy Then
            ' Only a stress strictly above fy is reported, together with the X of the governing
            ' cut.
            BL06_AjErr("Eclisse ame", "Contrainte normale trop forte : " _
                       & RTF_module.FormatPRS(Math.Abs(Eclisse.PLA_maxSGnet)) & " > " & RTF_module.Format_PRS(fy, False) & " en x=" & RTF_module.Format_DIM(Eclisse.PLA_maxSGnet_x, False, RTF_module.e_ZeroMode.formated))
        End If

    End Sub

#End Region

End Module
