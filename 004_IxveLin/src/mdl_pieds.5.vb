Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module mdl_pieds

    Public Sub TIG_ini_nfo(ByRef TIG As t_PiedTige, ByRef BET As t_PiedBeton)
        Dim iclas As Tclas, idia As Tbou
        Dim ip As Short
        Dim isig As Short, idt As Short
        Dim nomcar As String
        Dim TxDesTige As String, TxDesTgC As String

        'initialisation champs cls_nfo et dia_nfo
        TIG.nberr = 0
        TIG.cls_nfo = iclas
        ' Reset so that a failed lookup does not keep the class or diameter data from a previous
        ' call.
        TIG.dia_nfo = idia

        For ip = 1 To nTigClas
            If TIGCLAS(ip).ClasBou = TIG.cls Then
                isig = ip
                'ENREGISTREMENT de la structure trouvée
                TIG.cls_nfo = TIGCLAS(ip)
                'passage de la structure en MPa
                TIG.cls_nfo.sig = TIG.cls_nfo.sig * 1000
                Exit For
            End If
        Next ip
        If isig = 0 Then
            nomcar = "#-896#"
            BL_AjErr(nomcar, "#-615# inconnue", TIG.nberr, TIG.lsterr)
        End If

        For ip = 1 To ntigdia
            ' TIG.dia is in metres and the table key in millimetres, so the diameter is matched as
            ' a rounded integer: a diameter of 0.024 looks up key 24.
            If tigbou(ip).diabou = CInt(TIG.dia * 1000) Then
                idt = ip
                TIG.dia_nfo = tigbou(ip)
                '----m
                'passage des dimensions de mm en m
                TIG.dia_nfo.DiaCle = TIG.dia_nfo.DiaCle / 1000
                TIG.dia_nfo.DiaRond = TIG.dia_nfo.DiaRond / 1000
                TIG.dia_nfo.DiaTrou = TIG.dia_nfo.DiaTrou / 1000
                TIG.dia_nfo.EpRond = TIG.dia_nfo.EpRond / 1000
                TIG.dia_nfo.Hcle = TIG.dia_nfo.Hcle / 1000
                '----m²
                'passage des surfaces de mm² en m²
                TIG.dia_nfo.surf = TIG.dia_nfo.surf / 1000000
                '-----
                'sortie sur instruction
                Exit For
            End If
        Next ip
        If idt = 0 Then
            nomcar = "#-896#"
            BL_AjErr(nomcar, "#-732#", TIG.nberr, TIG.lsterr)
        End If

        '----
        'calcul de crs_ret,crs_r, dsq_e, dsq_r
        'crs_ret entraxe entre droit et courbe
        'crs_r  rayon de courbure
        'dsq_e  entre axe de encoche de la plaque
        'dsq_r  largeur encoche de la plaque

        TIG.crs_r = 0 : TIG.crs_ret = 0 : TIG.dsq_e = 0 : TIG.dsq_r = 0

        Select Case TIG.typ
            Case e_TypeTige.plaque
                TIG.dsq_r = 2 * TIG.dia
                TIG.dsq_e = 0.3 * TIG.dsq_r
                GoTo TIG_ini_nfo_continue
            Case e_TypeTige.crosse3D
                TIG.crs_r = 3 * TIG.dia
            Case e_TypeTige.crosse2D
                TIG.crs_r = 2 * TIG.dia
            Case Else '   e_TypeTige.droite
                GoTo TIG_ini_nfo_continue
                '   rien de plus à calculer
        End Select

        'calcul de crs_ret
        ' car dans tous les cas de crosses il y a la condition:
        'D=<L2<=GAMMA*d
        'd'où la règle de calcul pour crs_ret
        'qui vérifie cette condition pour la valeur crs_r:
        TIG.crs_ret = Math.Round((TIG.crs_r * 2 + 7 * TIG.dia) / 6 + 0.01, 3)

' Plate and straight rods arrive here with crs_r and crs_ret left at 0.
TIG_ini_nfo_continue:
        '----LgD
        'calcul de la longueur droite
        Select Case TIG.typ
            Case e_TypeTige.droite
                TIG.LgD = TIG.h
            Case e_TypeTige.plaque
                TIG.LgD = TIG.h
            Case e_TypeTige.crosse2D, e_TypeTige.crosse3D
                Dim oLg_Dz As Single
                oLg_Dz = GAMMAB * TIG.dia
                ' The straight length drops the bend radius and adds 0.75*d. With h=0.5, d=0.02
                ' and crosse3D: 0.5-0.06+0.015=0.455.
                TIG.LgD = TIG.h - TIG.crs_r + oLg_Dz / 2
        End Select

        'calcul du diametre de cisaillement
        TIG.DiaCis = Math.Sqrt(TIG.dia_nfo.surf * 4 / 3.14159265358979)

        'initialisation du taux d'utilisation du pieds
        TIG.tx = 0
        ' TIG_verif only raises these ratios, so they must be reset here before the load cases are
        ' checked.
        TIG.txA = 0
        TIG.txB = 0

        '----dst_v
        '----coef_d1
        If TIG.d1 > 0 Then
            ' The distance v never exceeds the straight length.
            TIG.dst_v = Math2d.Mini(TIG.LgD, TIG.d1)

            ' Pull-out capacity is divided by this factor. With d=0.02 and d1=0.1 it is 1.2²=1.44.
            TIG.coef_d1 = (1 + TIG.dia / TIG.d1) ^ 2
            TxDesTige = "/(1+d/d1)²"
            TxDesTgC = "/(1+" & valDIM(TIG.dia) & "/" & valDIM(TIG.d1) & ")²"
        Else
            TIG.dst_v = TIG.LgD
            TIG.coef_d1 = 1
            ' Empty texts keep the report formula free of the d1 divisor when d1 is not given.
            TxDesTige = ""
            TxDesTgC = ""
        End If
        '----LGP
        '----Csk
        TIG.LGP = 3.14159265358979 * TIG.dia * BET.ts_adm

        '----calcul de la capacité à l'arrachement par Surf Lat
        '    et à l'arrachement local 3D
        '----calcul de la capacité au cisaillement
        '    et de la capacité à la Flexion
        Dim kT5 As String, kT As String
        Dim fy As Single
        Dim AcTg As Single

        kT5 = "\symbol p*d*\symbol t" & RTFindice("s.adm")
        kT = "\symbol p*" & valDIM(TIG.dia) & "*" & valPRS(BET.ts_adm)
        fy = TIG.cls_nfo.sig
        AcTg = TIG.dia_nfo.surf
        '----VPmax=Tc
        TIG.VP = 0.58 * AcTg * fy
        '----Npmax=As*Tc
        TIG.Np = AcTg * fy
        '----Wplr: Moment statique
        TIG.Wpl = WplCer(TIG.DiaCis)
        '---- Mpmax=Wplr*Tc
        TIG.MP = TIG.Wpl * fy

        '---traitement 2D pour toutes les tiges


        'initialisation des champs optionels
        TIG.Dq_Nx = 0
        TIG.Dq_Nx_F1 = ""
        TIG.Dq_Nx_F2 = ""

        Select Case TIG.typ
            Case e_TypeTige.droite
' Reached by GoTo from the plate case and from a non-conforming hook, so those also get the
' straight-rod pull-out over LgD before leaving the Select.
tige_calc_1:
                'Capacité à l'arrachement de la tige droite
                TIG.Ld_Nx = TIG.LGP * TIG.LgD / TIG.coef_d1
                TIG.Ld_Nx_F1 = kT5 & "*Ld" & TxDesTige
                TIG.Ld_Nx_F2 = kT & "*" & valDIM(TIG.LgD) & TxDesTgC

                '----STcr
            Case e_TypeTige.crosse2D, e_TypeTige.crosse3D
                Dim PIM As Single, L2 As Single
                Dim PIMf As String

                'Capacité à l'arrachement de la tige courbe
                PIM = TIG.crs_r * 2
                If PIM >= 5 * TIG.dia And GAMMAB * TIG.dia <= TIG.crs_ret _
                    And TIG.crs_ret <= 2 * TIG.dia Then
                    'GAMMAB * TIG.dia <= TIG.crs_ret <= 2 * TIG.dia:
                    L2 = TIG.h + 2.5 * PIM + 4 * TIG.dia + 3.5 * TIG.crs_ret
                    PIMf = "H+2.5*D+4*d+3.5*L2"
                ElseIf 2 * TIG.dia <= PIM And PIM <= 5 * TIG.dia And (7 * TIG.dia + PIM) / 6 <= TIG.crs_ret Then
                    '2*d<= PIM <= 5*d et (7*d+PIM)/6 <= L2
                    L2 = TIG.h + 4.5 * PIM + 0.75 * TIG.dia
                    PIMf = "H+4.5*D+0.75*d"
                Else
                    ' A hook outside both ranges is recorded as an error and then computed as a
                    ' straight rod, so Ld_Nx is still set.
                    nomcar = "#-896#"
                    BL_AjErr(nomcar, "Crosse non conforme", TIG.nberr, TIG.lsterr)

                    'traiter la tige commme s'il elle n'avait pas de crosse
                    GoTo tige_calc_1
                End If

                TIG.Ld_Nx = TIG.LGP * L2 / TIG.coef_d1
                TIG.Ld_Nx_F1 = kT5 & "*(" & PIMf & ")" & TxDesTige
                TIG.Ld_Nx_F2 = kT & "*" & valDIM(L2) & TxDesTgC

                '----SPLk
            Case e_TypeTige.plaque
                'Capacité à l'arrachement de la plaque
                If TIG.dst_v > 0 Then
                    'si dst_v=0 alors on ne traite PAS le cas de calcul 3D
                    'qui omet le terme "A/v"du à l'axe rotation "o"
                    'selon les règles de CALCUl équivalente 2D
                    TIG.Dq_Nx = 3 * BET.fc * 3.14159265358979 * (TIG.dsq_r ^ 2 - (TIG.dia ^ 2 / 4)) * (1 - TIG.dsq_r / TIG.dst_v)

                    TIG.Dq_Nx_F1 = "3*\symbol s\sub bc \nosupersub *\symbol p*(r²-d²/4)*(1-r/v)"
                    TIG.Dq_Nx_F2 = "3*" & valPRS(BET.fc) & "*\symbol p*(" & valDIM(TIG.dsq_r) & "²-" & _
                                    valDIM(TIG.dia) & "²/4)*(1-" & valDIM(TIG.dsq_r) & _
                                    "/" & valDIM(TIG.dst_v) & ")"

                    ' The cap Np/1.25 pairs with the term 1.25*efNp/Np in TIG_verif, so a capped
                    ' plate capacity corresponds to a ratio of exactly 1 at full tension capacity.
                    If TIG.Dq_Nx > TIG.Np / 1.25 Then
                        TIG.Dq_Nx = TIG.Np / 1.25
                        TIG.Dq_Nx_F1 = "limité par Np=" & Format_EFP(TIG.Np / 1.25, False, RTF_module.e_ZeroMode.formated)
                        TIG.Dq_Nx_F2 = ""
                    End If
                End If

                'la tige elle-même est traitée comme une tige droite
                GoTo tige_calc_1
        End Select

        ' With dsq_r greater than dst_v the factor (1-r/v) is negative: r=0.04 and v=0.03 give
        ' -0.33. The plate capacity is then zeroed rather than subtracted.
        If TIG.Dq_Nx < 0 Then TIG.Dq_Nx = 0

        '----traitement des infos sur le ronds et plaquette
        '    ajout d'instruction de translation des dimensions

        '   .Plaquette_b (en mm)
        '     > 0 : longueur utile sur patte de la plaquette de gousset
        '     < 0 : in cas valant -n n marge sur le diametre du trou de la tige
        '           la longueue utile est calculé en fonction de cette valeur
        '           ramené au ce la patte est vissée.
        '     valant 9999 cas du pied à manchon

        'translation des dimensions
        TIG.Plaquette_b = TIG.Plaquette_b_ini

        'Lg en mode automatique
        If TIG.Plaquette_b = 0 Then TIG.Plaquette_b = -2

        ' 0 becomes -2, and a negative value -n becomes n times the hole diameter. With
        ' DiaTrou=0.026 the default gives 0.052. Positive values, 9999 included, are kept.
        If TIG.Plaquette_b < 0 Then TIG.Plaquette_b = TIG.Plaquette_b * -TIG.dia_nfo.DiaTrou

    End Sub


    ''' <summary>
    ''' Called once per load case. It keeps the largest ratios over all cases, with the forces and
    ''' case name that produced them.
    ''' </summary>
    Public Sub TIG_verif(ByRef TIG As t_PiedTige, ByRef BET As t_PiedBeton, _
                        ByRef efN As Single, ByRef efV As Single, ByRef cas As String)
        Dim lcol As Single 'longueur de la colonne
        Dim Vrki As Single, efNp As Single, efVa As Single
        Dim efM As Single
        Dim Imn As Single, Isq As Single, Itxa As Single
        Dim Itxb As Single

        'efN>0 quand l'effort traverse le bus et va dans la tige
        lcol = TIG.exc
        '----efV > 0 quand on va vers la tige vers l'extérieure du pieds
        'efV est algébrique mais pas les calculs
        efVa = Math.Abs(efV)
        efNp = efN
        ' Compression is set to zero, so only tension enters the interaction and pull-out checks.
        If efNp < 0 Then efNp = 0
        '---calcul du moment efM dans la tige
        efM = efVa * lcol

        ' Plastic moment reduced by tension. At efNp/Np=0.5 it is 0.75*MP.
        Imn = (1 - (efNp / TIG.Np) ^ 2) * TIG.MP

        ' This index selects the interaction zone: up to 0.3, up to 1, or above 1.
        Vrki = efVa / TIG.VP + 0.2 * efNp / TIG.Np

        'test suivant quadrant 1 2 3
        If Vrki <= 0.3 Then
            '    'zone horizontale
            Itxa = efM / Imn
        ElseIf Vrki <= 1 Then
            '    'zone curvelinaire
            Isq = 1.05 * (Imn - (efVa / TIG.VP) ^ 2 * TIG.MP) / Math.Sqrt(1 - (efVa / TIG.VP) ^ 2)
            Itxa = efM / Isq
        Else
            '    'zone verticale
            Itxa = Vrki
        End If

        ' The filler value -939393 never exceeds a real ratio, so only the five listed ratios
        ' count.
        Itxa = Math2d.Maxis(Itxa, 1.25 * efNp / TIG.Np, efVa / TIG.VP, efM / TIG.MP, Math.Sqrt(efNp ^ 2 + 2.36 * efVa ^ 2) / TIG.Np, -939393, -939393)

        If Itxa > TIG.txA Then
            TIG.txA = Itxa : TIG.txA_efN = efNp : TIG.txA_efV = efVa : TIG.txA_efM = efM : TIG.txA_cas = cas
        End If
        If Itxa > TIG.tx Then TIG.tx = Itxa

        '---traitement de ELS pour les raux

        '  'calcul de la limite en compression
        Itxb = Math2d.Maxi(efNp - TIG.Dq_Nx, 0) / TIG.LGP

        '   'test de la validité de la solution linéraire
        If TIG.Ld_Nx + TIG.Dq_Nx > 0 Then
            ' Pull-out ratio against the rod capacity plus the plate capacity.
            Itxa = efNp / (TIG.Ld_Nx + TIG.Dq_Nx)
        Else
            ' A fixed ratio of 9.99 is used when the combined capacity is not positive.
            Itxa = 9.99 ' cas du traitement dynamique par non décollement du pion
        End If
        If Itxa > TIG.txB Then
            TIG.txB = Itxa : TIG.txB_efN = efNp : TIG.txB_cas = cas
        End If
        If Itxa > TIG.tx Then TIG.tx = Itxa

    End Sub
    ''' <summary>
    ''' V1 and V2 are taken as absolute values. The ratios of this call are kept in BCH only where
    ''' they exceed earlier load cases, and BCH.lng is overwritten with the retained length.
    ''' </summary>
    Public Sub BCH_Calcul(ByRef BCH As t_PiedBeche, ByRef BET As t_PiedBeton, ByVal Optim_Lng As Boolean, _
            ByVal Optim_Sec As Boolean, ByVal V1 As Single, ByVal V2 As Single, ByVal cas As String, _
            Optional ByVal UseFlangeForV2 As Boolean = True)

        'Optim_Lng demande optimisation de la longueur
        'Optim_sec demande à optimiser la section (PRFnu défini comme départ)
        'V1 est positif dans le sens positif du repère propre au pied
        'V2 est positif dans le sens positif du repère propre au pied
        'V1 et V2 entre non signés par défaut
        Dim av As Single
        Dim BCH_rLqMax As Single
        BCH_rLqMax = 1.5

        Dim Lq_min As Single 'longueur de transfert minimale
        Lq_min = 0.01
        Dim bq_util As Single
        Dim nuprf As Short, sigb As Single

        sigb = BET.fc

        V1 = Math.Abs(V1)
        V2 = Math.Abs(V2)

        Dim d1max As Single 'longueur de transfert maximale
        Dim imax As Short
        Dim qs As Single, Lq_opt As Single, fy As Single
        Dim qs1A As Single, qs2A As Single, qs2B As Single
        Dim lqs1A As Single, lqs1B As Single

        Lq_opt = 0.05
        ' Without length optimisation the current length is checked, but it is still clamped to
        ' between 0.05 and d1max.
        lqs1B = BCH.lng
        fy = COMMUN.Materiau(BCH.numat).fy

        ' A section code is family*101+rank, so 507 is rank 2 of family 5.
        nuprf = CShort(Math.Abs(BCH.sec.nuprf) \ 101)

        If Optim_Sec Then
            ' Ranks are tried in order. The loop stops at the first profile whose steel ratios and
            ' V1 concrete ratio are below 1. If none passes, the last rank stays selected.
            For imax = 1 To gam(nuprf).nref
                BCH.sec.nuprf = CShort(nuprf * 101 + imax)
                profcar_metre("?", 0, BCH.sec.nuprf, BCH.sec.car, BCH.sec.pro, 0)
                TxAcier_gosub(BCH, av, d1max, BCH_rLqMax, fy, qs1A, qs2A, V1, V2)
                If Math2d.Maxi(qs1A, qs2A) < 1 Then
                    If Optim_Lng Then
                        lqs1B = Lq_opt
                        ' The length grows in steps of 0.01 from 0.05 until both concrete ratios
                        ' are below 1, or until the next step would pass d1max, which is 1.5*h.
                        Do
                            TxBeton_gosub(BCH, bq_util, lqs1B, BET, lqs1A, qs2B, V1, V2, UseFlangeForV2)
                            If Math2d.Maxi(lqs1A, qs2B) < 1 Then Exit Do
                            If lqs1B + Lq_min > d1max Then Exit Do
                            lqs1B = lqs1B + Lq_min
                        Loop
                    End If 'optim Lng
                    If lqs1B > d1max Then lqs1B = d1max
                    If lqs1B < Lq_opt Then lqs1B = Lq_opt
                    ' Recomputed because the clamps may have changed the length, so the ratios
                    ' match the stored length.
                    TxBeton_gosub(BCH, bq_util, lqs1B, BET, lqs1A, qs2B, V1, V2, UseFlangeForV2)
                    If lqs1A < 1! And lqs1B <= d1max Then
                        Exit For 'quitter quand le profil est ok
                    End If
                End If 'qs1A et qs2A <1
            Next imax
        Else
            ' Only the profile already in BCH.sec is checked.
            profcar_metre("?", 0, BCH.sec.nuprf, BCH.sec.car, BCH.sec.pro, 0)
            TxAcier_gosub(BCH, av, d1max, BCH_rLqMax, fy, qs1A, qs2A, V1, V2)
            If Optim_Lng Then
                lqs1B = Lq_opt
                Do
                    TxBeton_gosub(BCH, bq_util, lqs1B, BET, lqs1A, qs2B, V1, V2, UseFlangeForV2)
                    If Math2d.Maxi(lqs1A, qs2B) < 1 Then Exit Do
                    If lqs1B + Lq_min > d1max Then Exit Do
                    lqs1B = lqs1B + Lq_min
                Loop
            End If 'optim Lng
            If lqs1B > d1max Then lqs1B = d1max
            If lqs1B < Lq_opt Then lqs1B = Lq_opt
            TxBeton_gosub(BCH, bq_util, lqs1B, BET, lqs1A, qs2B, V1, V2, UseFlangeForV2)
        End If 'Optim_Sec

        'taux maximal dans la section d'acier par rapport à la longueur optimisée : qs1A et qs2A
        '    qs1A s'entend par rapport à V1
        '    qs2A s'entend par rapport à V2
        'taux maximal dans la section du béton par rapport à la longueur optimisée : qs1B et qs2B
        '    qs1B s'entend par rapport à V1
        '    qs2B s'entend par rapport à V2
        BCH.lng = lqs1B

        If qs1A > BCH.tx1A Then
            BCH.tx1A = qs1A : BCH.tx1A_V = V1 : BCH.tx1A_cas = cas
        End If
        If qs2A > BCH.tx2A Then
            BCH.tx2A = qs2A : BCH.tx2A_V = V2 : BCH.tx2A_cas = cas
        End If
        If lqs1A > BCH.tx1B Then
            BCH.tx1B = lqs1A : BCH.tx1B_V = V1 : BCH.tx1B_cas = cas
        End If
        If qs2B > BCH.tx2B Then
            BCH.tx2B = qs2B : BCH.tx2B_V = V2 : BCH.tx2B_cas = cas
        End If

        '-----Calcul du taux d'utilisation teste 2D sur les deux sens
        qs = Math2d.Maxis(qs1A, lqs1A, qs2A, qs2B, -939393, -939393, -939393)

        ' This is the overall ratio across load cases.
        BCH.tx = Math2d.Maxis(qs, BCH.tx, -939393, -939393, -939393, -939393, -939393)

    End Sub

    Private Sub TxAcier_gosub(ByRef BCH As t_PiedBeche, ByRef av As Single, ByRef Lq_max As Single, _
            ByRef BCH_rLqMax As Single, ByRef fy As Single, ByRef tx1A As Single, ByRef tx2A As Single, _
            ByRef V1 As Single, ByRef V2 As Single)
        Dim F2Av1 As String

        '-----Calcul de la section de cisaillement Av1
        BCH.Av1F1 = "=A-2*b*tf+(tw+2*r)*tf"
        av = BCH.sec.car.a : F2Av1 = valSEC(av)
        ' Av1 = A-2*b*tf+(tw+2r)*tf. This is the web shear area, with the root radii included.
        av = av - 2 * BCH.sec.pro.b * BCH.sec.pro.tf + (BCH.sec.pro.tw + 2 * BCH.sec.pro.r) * BCH.sec.pro.tf
        F2Av1 = F2Av1 & "-2*" & valDIM(BCH.sec.pro.b) & "*" & valDIM(BCH.sec.pro.tf) & "+(" & _
            valDIM(BCH.sec.pro.tw) & "+2*" & valDIM(BCH.sec.pro.r) & ")*" & valDIM(BCH.sec.pro.tf)
        '-----Calcul de la longueur de transfert maximale Lq_max
        Lq_max = BCH_rLqMax * BCH.sec.pro.h
        BCH.Av1F2 = "=" & F2Av1
        BCH.Av1 = av : BCH.V1pA = fy * 0.47 * av : BCH.V1pA1 = "=fy*0.47*Av1" : BCH.V1pA2 _
            = "=" & valPRS(fy) & "*0.47*" & valSEC(BCH.Av1) & ")"
        tx1A = V1 / BCH.V1pA

        '-----Calcul de la section de cisaillement Av2
        '    'calcul de la section de cisaillement
        BCH.av2 = 2 * BCH.sec.pro.b * BCH.sec.pro.tf
        BCH.Av2F2 = "=2*" & valDIM(BCH.sec.pro.b) & "*" & valDIM(BCH.sec.pro.tf)
        BCH.Av2F1 = "=2*b*tf"

        BCH.V2pA = fy * 0.47 * BCH.av2 : BCH.V2pA1 = "=fy*0.47*Av2" : BCH.V2pA2 = "=" & valPRS(fy) & "*0.47*" & valSEC(BCH.av2) & ")"

        tx2A = V2 / BCH.V2pA

    End Sub


    Private Sub TxBeton_gosub(ByRef BCH As t_PiedBeche, ByRef bq_util As Single, ByRef lq As Single, _
            ByRef BET As t_PiedBeton, ByRef tx1B As Single, ByRef Tx2B As Single, _
            ByRef V1 As Single, ByRef V2 As Single, Optional ByVal UseFlangeForV2 As Boolean = True)
        Dim fy As Single, hw As Single, tw As Single, bf As Single, h As Single
        Dim lq_util As Single
        Dim PbfOw_bc As Single, Fq_util As String, Flq As String, Fbc As String, Fbf As String
        Dim PbfOw_Fmax As Single, VmaxW As Single
        Dim PBw_Fmax As Single

        bf = 1 'bf = bbéton/bPROFILE = bCALCUL/bREEL
        ' The first 3 cm are not counted. At the minimum length of 0.05 only 0.02 bears.
        lq_util = lq - 3 / 100
        Flq = "(lq-3cm)"
        Fq_util = "(" & valDIM(lq) & "-" & valDIS(0.03) & ")"

        '-----Calcul de la longueur et la contrainte du béton sur l'ame
        fy = COMMUN.Materiau(BCH.numat).fy
        '   'calcul de la surface permettant la transmission de V1
        bq_util = Math2d.Mini(BCH.sec.pro.b, 20 * BCH.sec.pro.tf)
        BCH.V1pB = bq_util * lq_util * BET.fc : BCH.V1pB1 = "=mini(b,20*tf)" & "*" & Flq & _
            " *fbc" : BCH.V1pB2 = "=mini(" & valDIM(BCH.sec.pro.b) & ",20*" & _
            valDIM(BCH.sec.pro.tf) & ")" & "*" & Fq_util & "*" & valPRS(BET.fc)
        '-----Calcul du taux d'utilisation teste pour V1 dans le béton
        tx1B = V1 / BCH.V1pB

        '-----Calcul de la longueur et la contrainte du profilé sur l'ame

        'calcul des dimensions de l'aime
        h = BCH.sec.pro.h : hw = BCH.sec.pro.h - 2 * (BCH.sec.pro.tf + BCH.sec.pro.r) : tw = BCH.sec.pro.tw
        '   'lecture de la valeur de Pmax0 dans le Graphe 125
        BCH.V2pAw_AbaqName = "figure125 de la page 218 du livre 'pieds encastrés' de LESCOUARCH"
        PbfOw_Fmax = CSng(Math.Round(Interpol_RcTab125(hw, lq), 3)) : BCH.V2pAw_q = PbfOw_Fmax
        '   'calcul de la capacité à régir au moment de flexion admissible Mmax
        '   'parceque si le profile n'est pas symétriquemen armé
        '   'alors le PmaxVo se réduit à PMaxWo et est limité par Mmax de cisaillement simple
        PbfOw_bc = bf '   'si bf=1 alors on traite sans personalisations
        ' bf is fixed at 1, so the ksi text stays empty and Mmax = fy*tw²/6.
        BCH.V2pAw_Mmax = PbfOw_bc * fy * tw ^ 2 / 6
        Fbc = IIf(PbfOw_bc = 1, "", "ksi*") : Fbf = IIf(PbfOw_bc = 1, "", PbfOw_bc & "*")
        BCH.V2pAw_Mmax1 = Fbc & "fy*tw²/6" : BCH.V2pAw_Mmax2 = Fbf & "" & valPRS(fy) & "*" & _
            valDIM(tw) & "²/6"
        '   'calcul de la capacité PmaxVo à résister au moment de flexion admissible Mmax
        '   'calcul de la capacité Vomax déduite par PmaxVo
        BCH.V2pAw_Pmax = BCH.V2pAw_Mmax / (PbfOw_Fmax * hw ^ 2) : BCH.V2pAw_Pmax1 = _
            "Me/q/hw²" : BCH.V2pAw_Pmax2 _
            = valMOM(BCH.V2pAw_Mmax) & "/" & PbfOw_Fmax & "/" & valDIM(hw) & "²"
        BCH.V2pAw_Fmax = BCH.V2pAw_Pmax * hw * lq_util : BCH.V2pAw_Fmax1 = "Pmax*hw*" & Flq : BCH.V2pAw_Fmax2 _
            = valPRS(BCH.V2pAw_Pmax) & "*" & valDIM(hw) & "*" & Fq_util
        BCH.V2pBw_Fmax = hw * lq_util * BET.fc : BCH.V2pBw_Fmax1 = "hw*" & Flq & "*fbc" : BCH.V2pBw_Fmax2 _
            = valDIM(hw) & "*" & Fq_util & "*" & valPRS(BET.fc)
        '   'calcul de la portion Vo
        '   'reprise de la contrainte du béton sur semelle et calcul de la portion Vo
        If UseFlangeForV2 Then
            'Contrainte par celle déduite du Béton
            VmaxW = BET.fc : Fbc = "fbc"
        Else
            'Contraine maximal  que peut supporter la semelle
            VmaxW = Math2d.Mini(BCH.V2pAw_Pmax, BET.fc) : Fbc = "Pmax"
        End If
        ' The flanges bear over h-hw at concrete strength, or at no more than Pmax when
        ' UseFlangeForV2 is False.
        BCH.V2pBf = (h - hw) * lq_util * VmaxW : BCH.V2pBf1 = "(h-hw)*" & Flq & "*" & Fbc : BCH.V2pBf2 _
            = "(" & valDIM(h) & "-" & valDIM(hw) & ")*" & Fq_util & "*" & valPRS(VmaxW)
        ' The web share is the lower of the web bending limit and concrete bearing.
        PBw_Fmax = Math2d.Mini(BCH.V2pAw_Fmax, BCH.V2pBw_Fmax)
        BCH.V2pB = BCH.V2pBf + PBw_Fmax : BCH.V2pB1 = "=" & BCH.V2pBf1 & "+mini(Fmax;" & _
            BCH.V2pBw_Fmax1 & ")" : BCH.V2pB2 = "=" & BCH.V2pBf2 & "+mini(" & valEFP(BCH.V2pAw_Fmax) & _
            ";" & valEFP(BCH.V2pBw_Fmax) & ")"
        '   'calcul du taux d'utilsation teste pour V2 dans le béton
        Tx2B = V2 / BCH.V2pB

    End Sub

End Module
