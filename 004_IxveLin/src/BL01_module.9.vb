Imports ML_CALCUL.CALCUL_Module
Imports ML_BOLERO.BOLERO_Module
Imports ML_BOLERO.BOLERO1
Imports ML_COMMUN.COMMUN
Imports ML_METAUX.METAL
Imports ML_RTF_EDITOR.RTF_Module
Imports ML_CONSTANTES_GENERALES.CONSTANTES_GENERALES
Imports ML_MATH.Math2d
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module BL01_module

    Sub BL1_reduc_bou_central_ordinaire()
        If Not CTICM97 Then Exit Sub
        Dim i As Short, sptmp As Single, nztmp As Single, limz As Short
        Dim nzclimite As Single

        '-----------------------------------------------------------------------
        'REDUCTION DE LA RESISTANCE DES BOULONS CENTRAUX ORDINAIRES 
        '-----------------------------------------------------------------------
        '.Réduction de la résistance des boulons centraux ordinaires (c'est à dire non 
        '     précontraints) quand la surface de compression des dés tend vers leur 1/2 longueur. 
        '     Entre 1/10ème et 1/2 de la longueur, on réduit de façon linéaire de 100% à 0% 
        '     leur capacité en traction, tout en s'assurant que le bras de levier entre la résultante 
        '     de compression des dés et la résultante de traction des boulons tendus reste > à 0.
        '       Par exemple, pour un encastrement géométrique, la résistance du boulon ]-1/2[, s'il est central, 
        '     est réduite de moitié.
        'Application de cette vérif sur option CTICM97
        'On boucle du boulon le plus bas au boulon le plus haut en appliquant le coeff 
        ' de réduction à tous les boulons centraux : c'est à dire situés entre EtudOrd_Encastrement_1 
        '  et EtudOrd_Encastrement_2

        ''' ''''  Pour EtudOrd_Encastrement_1 = CENTRAUX
        'S'il existe un boulon central au dessus de l'encastrement géométrique
        '     coefficient de réduction pour les boulons centraux en fonction de leur pince/dé

        ''' ''''  Pour EtudOrd_Encastrement_2 = CENTRAUX
        'Pour les lignes de boulons sous les dés, on fait une réduction pour les centraux

        If EncGdHaut_sup Then GoTo sousdesbas
        limz = 0
        For i = 1 To Nb
            If (BouC(i).typ = e_pos_boulons_encastrement.CENTRAUX) Then limz = i : Exit For
        Next i

        'Coefficient de réduction pour ceux au dessus
        If limz > 0 Then
            nztmp = nzz(limz) 'nzz est la longueur des ddc 
            sptmp = d(limz, 1)   'distance entre axe boul
            ' Only the unbroken run of central rows starting at limz is reduced. The first
            ' non-central row ends it.
            For i = limz To Nb
                If (BouC(i).typ <> e_pos_boulons_encastrement.CENTRAUX) Then Exit For
                nztmp = d(i, 1)
                If (nzz(i) > 0) Then
                    ' The limit scales nzz(limz) by the distance ratio. Example: d(limz) = 100,
                    ' d(i) = 50 and nzz = 40 give 20, so the coefficient is 0.5.
                    nzclimite = (nztmp / (sptmp)) * nzz(limz)
                    If (nzclimite > nzz(i)) Then nzclimite = nzz(i)
                    ' The coefficient is capped at 1. A row with nzz = 0 gets 0 so the division is
                    ' never reached.
                    dnz2(i, 1) = nzclimite / nzz(i)
                Else
                    dnz2(i, 1) = 0
                End If
            Next i
        End If

' A skipped block leaves its column of dnz2 as it was.
sousdesbas: 'Coefficient de réduction pour ceux au sous
        If EncGdHaut_inf Then GoTo finr
        limz = 0
        ' Scans from the top index down. The lower zone uses column 2 of d and dnz2.
        For i = Nb To 1 Step -1
            If (BouC(i).typ = e_pos_boulons_encastrement.CENTRAUX) Then limz = i : Exit For
        Next i
        If (limz > 0) Then
            nztmp = nzz(limz)
            sptmp = d(limz, 2)
            For i = limz To 1 Step -1
                If (BouC(i).typ <> e_pos_boulons_encastrement.CENTRAUX) Then Exit For
                nztmp = d(i, 2)
                If (nzz(i) > 0) Then
                    nzclimite = (nztmp / (sptmp)) * nzz(limz)
                    If (nzclimite > nzz(i)) Then nzclimite = nzz(i)
                    dnz2(i, 2) = nzclimite / nzz(i)
                Else
                    dnz2(i, 2) = 0
                End If
            Next i
        End If


finr:
        ' The table is written when at least one side was processed, never in batch.
        If (Not EncGdHaut_sup Or Not EncGdHaut_inf) AndAlso (Not ModeBatch) Then
            PrintLine(nuHIS, "'Réduction des boulons centraux ordinaires")
            PrintLine(nuHIS, "'  boulon   coef_sup coef_inf")
            Dim tmp As String = "'    ##        0.000    0.000"
            For i = 1 To Nb
                If (BouC(i).typ = e_pos_boulons_encastrement.CENTRAUX) Then
                    v(1) = i : v(2) = dnz2(i, 1) : v(3) = dnz2(i, 2)
                    PrintLine(nuHIS, usin(tmp))
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Calcule les efforts admissibles normal compression, moment et effort appliqué donné par le pivot encastrement inverse
    ''' </summary>
    ''' <param name="nu">effort normal compression</param>
    ''' <param name="mu">moments</param>
    ''' <param name="acp">aire du compresseur</param>
    ''' <param name="act">surface de compression du dé</param>
    Sub BL1_EffAdm(ByRef nu As Double, ByRef mu As Double, ByRef acp As Single, ByRef act As Single _
                 , ByRef h As Single, ByRef es As Single, ByRef hs As Single _
                 , ByRef NcAdm As Single, ByRef MuApp As Single, ByRef kNx As Single)

        Dim Nc, Mf As Single
        Dim mu1 As Single, nub2 As Single

        '.Nc=Nu+Mres/Airt
        Nc = nu * 1000 : Mf = mu * 1000000
        ' Capacity of act reduced by its share act/airt of the normal force, clamped at 0.
        ' Example: act = 1500, stress 200, Nc = 100000, airt = 10000 give 300000 - 15000 = 285000
        ' N.
        nub2 = act * BL1_SigAdmPou - Nc * act / airt
        If (nub2 < 0) Then nub2 = 0

        mu1 = acp * BL1_SigAdmPot
        ' For POUPOU the acp limit is skipped, and acp may keep a value from an earlier call.
        If (typ_enc1 <> e_typ_enc1.POUPOU) Then
            NcAdm = mini(nub2, mu1)
        Else
            NcAdm = nub2
        End If
        MuApp = Math.Abs(Mf)
        ' Example: h = 413, hs = 100, es = 12, airt = 10000 give 49.56, which becomes 0.04956
        ' after the division below.
        kNx = h * hs * es / airt
        MuApp = MuApp + kNx * Nc

        kNx = kNx / 1000
        ' A negative Nc can make the sum negative; only its size is kept.
        If (MuApp < 0) Then MuApp = -MuApp
        '.Efforts revenus en kN et m/m
        NcAdm = NcAdm / 1000 : MuApp = MuApp / 1000000

    End Sub

    Sub BL1_NcAdmMres(ByVal cs2 As Single, ByVal ers As Single, ByVal eri As Single, ByRef h As Single, ByVal hsmini As Single)
        '-----------------------------------------------------------------------
        'CALCUL EFFORT NORMAL COMPRESSI ADMISSIBLE (PAS DE MOMENT RESISTANT)
        '-----------------------------------------------------------------------        
        ' Calcul du pivot d'encastrement inverse

        esi2 = esi + plx.ers / cs2
        ' airt must be set before BL1_EffAdm, which divides by it.
        airt = ha * trax.tw + hss * ess + hsi * esi2

        ' The compression areas must exist before BL1_EffAdm reads them.
        BL1_SurfComp(eas, hss, ess, ers, ActSup, AcpSup, AcSup, Xsup, False, hsmini)
        BL1_SurfComp(eai, hsi, esi2, eri, ActInf, AcpInf, AcInf, Xinf, True, hsmini)

        ' Distance between flange mid-planes. Example: ha = 400, ess = 12, esi2 = 14 give 413.
        h = ha + (ess + esi2) / 2

        ' The lower zone sets NcAdmInf but MAppSup and BL1_kNxSup. The upper zone sets the
        ' opposite moment and kNx.
        BL1_EffAdm(effCM(5, 1), effCM(5, 3), AcpInf, ActInf, h, esi2, hsi, NcAdmInf, MAppSup, BL1_kNxSup)
        BL1_EffAdm(effCM(4, 1), effCM(4, 3), AcpSup, ActSup, h, ess, hss, NcAdmSup, MAppInf, BL1_kNxInf)

    End Sub

    Sub BL1_SurfComp(ByRef ea As Single, ByRef xhs As Single, ByRef es As Single, ByVal er As Single, ByRef act As Single,
                      ByRef acp As Single, ByRef ac As Single, ByRef X As Single, ByRef zone_inf As Boolean, ByVal hsmini As Single)

        Dim r As Single
'---------------------------------------------------------------------------------------------
'   zone_inf=True:Zone inférieure ; =False:Zone supérieur
'   xhs:Hauteur utile entre le centre de gravité de la semelle comprimée et la fin de l'arrondi (Z1)
'   zone comprimee du montant:
'       act: aire de la zone comprimée limitée à la fin de l'arrondi (verification de la raideur du dé)
'       acp, ac: aire de la zone compimée limitée à la fin du plat de platebande
'   X:abscisse du CDG de la zone comprimée par rapport au centre de gravité de la semelle comprimeée
'---------------------------------------------------------------------------------------------

        'LARGEUR DE LA ZONE COMPRIMEE ACTIVE sous la plate-bande
        '   DéCALé SUR LE POINCONNEMENT DE LA PLAQUE D'EXTREMITE
        r = xhs : If r < hsmini Then r = hsmini
        ' r is at least hsmini. Example: es = 10, r = 100, ea = 25 give 10 * (100 + 50) = 1500.
        act = es * (r + Math.Sqrt(r * ea))

        'AIRE DE LA ZONE COMPRIMEE CONSIDEREE sous la plate-bande
        '   Inutile de raidir la zone tendue
        Dim ashr_tmp As Single = 0
        ' For POUPOU acp is not assigned and keeps its incoming value.
        If typ_enc1 <> e_typ_enc1.POUPOU Then
            If ENC_RaidAme_Type = 2 Then
                ashr_tmp = ENC_PlaqAmePot_Nbre * EpRaidAme
                ' The upper zone of a continuous column gets no stiffener share.
                If Not zone_inf And Pcontinu = e_ColumnContinuity.CONTINU Then
                    ashr_tmp = 0
                End If
            End If

            Dim larg As Single = poto.b - poto.tw - ashr_tmp
            ' Web band, thickened by stiffeners, plus the flange strip of thickness er over the
            ' remaining width.
            acp = (poto.tw + ashr_tmp) * (es + 2 * plx.e + 5 * (poto.tf + Math.Abs(poto.r))) + er * larg

            ac = mini(acp, act)
        Else
            ac = act
        End If

        ' ea must be non-zero. Example: 10 * Sqrt(100 / 25) = 20.
        X = es * Math.Sqrt(r / ea)

    End Sub

    Sub BL1_EquilibrePivot(ByRef nu As Short, ByRef Nc As Single, ByRef nt As Single, ByRef Smom As Single, ByRef X As Single)
        Dim nutmp As Single
        Dim i, min, max, dn As Short
        ' molt holds indexes up to 20, so Nb must not exceed 20.
        Dim molt(20) As Single

        For i = 1 To Nb : molt(i) = nzz(i) * dnz2(i, nu) : Next i

        ' Half of the excess force, in N, because each row has a left and a right bolt. It is
        ' taken from the tensioned rows in the order set below.
        nutmp = ((nt - Nc) / 2) * 1000
        min = 1 : max = Nb : dn = 1
        ' Side 1 is scanned from Nb down to 1 and side 2 from 1 up to Nb. This order decides which
        ' rows lose capacity first.
        If (nu = 1) Then min = Nb : max = 1 : dn = -1

        ' Only rows with d(i, nu) > X take part. Rows fully covered by the rest get 0, the row
        ' where it runs out keeps 1 - rest/molt, and later rows keep 1. Example: nutmp = 30000
        ' with molt 20000, 25000, 25000 gives 0, 0.6 and 1.
        For i = min To max Step dn
            If (d(i, nu) > X) Then
                If (nutmp > 0) Then
                    ' A row with molt = 0 takes this branch, so there is no division by zero. An
                    ' exact match goes to the Else branch and gives 0.
                    If (molt(i) < nutmp) Then
                        nutmp = nutmp - molt(i) : dnzz(i, nu) = 0
                    Else
                        dnzz(i, nu) = 1 - (nutmp / molt(i)) : nutmp = 0
                    End If
                Else
                    dnzz(i, nu) = 1
                End If
            Else
                dnzz(i, nu) = 0
            End If
        Next i


        '.Effort transmis à l'âme de la colonne par la branche tendue
        nt = 0
        For i = 1 To Nb
            nt = nt + molt(i) * dnzz(i, nu)
        Next i
        nt = (2 * nt) / 1000    'Pour Nzg+Nzd

        '.Moment résultant des efforts de traction par rapport au centre de pression
        Smom = 0
        For i = 1 To Nb
            If (dnzz(i, nu) > 0) Then _
                Smom = Smom + (molt(i) * d(i, nu) * dnzz(i, nu))
        Next i
        Smom = Smom / 1000 / 1000 * 2  '2000 est somme car somme(sur z du)=2.delta u * Ndb

    End Sub

    Sub BL1_PRECONT()
        '-----------------------------------------------------------------------
        ' Nature et dimensionnement des boulons de platines en about
        '-----------------------------------------------------------------------
        Dim qpv, Atxt As String, fib As String

        fib = valPRS(plx.cla.sig * 1000)
        Atxt = FormatSEC(plx.bou.surf / 1000000)

        If kPVs > 0 Then
            'Prétention
            qpv = ChgComma(VB6.Format(kPVs, "0.0"), , , , , , )
            plx.PRECONT = kPVs * plx.cla.sig * plx.bou.surf
            BL1_PV_formul1 = qpv + "*\symbol s" + RTFindice("eb") + " *As"
            BL1_PV_formul2 = qpv + "*" + fib + "*" + Atxt
        Else
            'pas de Prétension
            plx.PRECONT = plx.cla.sig * plx.bou.surf
            BL1_PV_formul1 = "\symbol s" + RTFindice("adm") + "*As"
            BL1_PV_formul2 = fib + "*" + Atxt
        End If

        ' The key diameter is never below the round diameter.
        if plx.bou.DiaCle < plx.bou.DiaRond then plx.bou.DiaCle = plx.bou.DiaRond

        ' CShort rounds halves to even: 25 gives 12, 27 gives 14.
        BL1_cle = CShort(plx.bou.DiaCle / 2)          ' clé mini (non utilisé en visu)
        ' mises à jour des distances (en visu)
        BL1_DMINS1 = Math.Round(BL1_cle + ASOUSPL1) 'crée passif supplémentaire 
        BL1_DMINS2 = Math.Round(BL1_cle + ASOUSPL2) 'crée passif supplémentaire 
        BL1_DMINA = Math.Round(BL1_cle + ASOUAPL)

        ' Both minima end equal to the larger one.
        if BL1_DMINS1 > BL1_DMINS2 then BL1_DMINS2 = BL1_DMINS1
        BL1_DMINS1 = BL1_DMINS2            ' on utilise le grand des 2 passifs

        ' In batch the minima are still computed but the form is not touched.
        If ModeBatch Then
            Exit Sub
        End If

        Encas_Main_Form.lblA4Smini.Text = CStr(BL1_DMINS1)

        ' Without a lower stiffener section, the lower label shows the same minimum.
        If renx.sec.h = 0 Then Encas_Main_Form.lblA4imini.Text = CStr(BL1_DMINS1)

    End Sub

    Sub BL1_VerifClass(ByRef Class_Renamed As Single)
        '-----------------------------------------------------------------------
        ' Vérification de la classe des boulons
        '-----------------------------------------------------------------------
        Dim iclas As Short

        plx.PRECONT = 0 'pas de prétension par défaut

        For iclas = 1 To nclas
            If Clas(iclas).ClasBou = Class_Renamed Then 'classe trouvée
                ' When preload is requested, a class with sig = 0 is passed over and the search
                ' goes on. With no match, PRECONT stays 0 and plx.cla is unchanged.
                If (kPVs = 0) Or (kPVs > 0 And Clas(iclas).sig > 0) Then
                    'calcul de la contrainte admissible de traction
                    plx.cla = Clas(iclas)
                    BL1_PRECONT()

                    Exit Sub 'on sort
                End If
            End If
        Next iclas

    End Sub

    Sub BL1_verifbou(ByRef pla As Tpla, ByRef ErrStop As Boolean)
        Dim ibou, iclas As Short
        ErrStop = False

        '.Nouveau numéro de diamètre de boulon
        For ibou = 1 To nbou
            If (bou(ibou).diabou = pla.bou.diabou) Then pla.bou = bou(ibou) : Exit For
        Next ibou

        ' After a full loop ibou is nbou + 1. A batch error here does not stop the class check
        ' below.
        If (ibou > nbou) Then
            If ModeBatch And BatchVerif Then
                MsgBatch_Add("Diametre de boulons " & CStr(pla.bou.diabou) & " inconnu dans fichier " & ficbou) : ErrStop = True
            Else
                pla.bou.diabou = 0
            End If
        End If

        'Classe trouvée
        For iclas = 1 To nclas
            If Clas(iclas).ClasBou = pla.cla.ClasBou Then pla.cla = Clas(iclas) : Exit Sub
        Next iclas

        If (iclas > nclas) Then
            ' In this single-line If, the log, ErrStop and Exit Sub all depend on the condition.
            If ModeBatch And BatchVerif Then MsgBatch_Add("Qualité de boulons " & CStr(pla.cla.ClasBou) & " inconnue dans fichier " & ficbou) : ErrStop = True : Exit Sub

            For iclas = 1 To nclas
                If Clas(iclas).ClasBou = BL1_ClsBou_Defaut Then pla.cla = Clas(iclas) : Exit Sub
            Next iclas
            ' The whole last entry is copied, so the name and the stresses stay consistent.
            pla.cla = Clas(nclas)
        End If

    End Sub

    Sub BL1_VerifDiam(ByRef dia As Short)
        'Mise a jour de pra et bou
        Dim ibou As Short

        plx.PRECONT = 0 'pas de prétension par défaut
        For ibou = 1 To nbou
            ' Entries with DiaRond = 0 are skipped. With no match PRECONT stays 0 and plx.bou is
            ' unchanged.
            If (bou(ibou).diabou = dia And bou(ibou).DiaRond > 0) Then
                'calcul de la contrainte admissible de traction
                plx.bou = bou(ibou)
                BL1_PRECONT()
                Exit Sub 'on sort

            End If
        Next ibou
    End Sub

    Sub BL1_TestRaid4fil()
        Dim msg1 As String
        Dim dblsyp As Short, dblsym As Short
        Dim typ, chai As String

        ' The Boolean becomes -1 or 0 in a Short, so the Or below works as a logical test.
        dblsym = effCM(4, 3) <> 0 : If dblsym Then dblsym = (plx.rdsup.ep = 0)
        dblsyp = effCM(5, 3) <> 0 : If dblsyp Then dblsyp = (plx.rdinf.ep = 0)

        If dblsym Or dblsyp Then
            typ = IIf(tra = "G", "gauche", "droite")
            msg1 = "Le poteau doit comporter un raidisseur d'âme en face de chaque semelle tendue de la traverse " + typ
            chai = ("Article 9.3.1.3: Assemblage à 4 files verticales")
            If (ModeBatch Or ValeursDébloquées) Then
                MsgBatch_Add(chai & " : " & msg1)
            Else
                ' The answer is not read; the switch to 2 files happens either way.
                MsgBox(msg1, MsgBoxStyle.OkCancel, chai)
            End If
            BL1_chgFILE(2)
        End If

    End Sub

    Sub BL1_chgFILE(ByRef Nf As Short)
        ' plx.Nf is stored before the batch exit so the calculation always sees it.
        plx.Nf = Nf : If ModeBatch Then Exit Sub

        With Encas_Main_Form
            .cmbNFPL.Text = CStr(Nf)
            ' All three clearings depend on Nf = 2.
            .txtSPPL.Enabled = (Nf = 4) : If Nf = 2 Then .txtSPPL.Text = "" : .lblSPPLmaxi.Text = "" : .lblSPPLmini.Text = ""
        End With
    End Sub

    Sub BL01_CalculNB(ByRef nbmin As Short, ByRef nbmax As Short, ByRef ss As Short, ByRef dy As Short, ByRef dymin As Short, ByRef dymax As Short)
        '------------------------------------------------------------------
        ' Détermination des NB extremes
        ' Type de nuance des résultats
        ' En sortie : nbmin et nbmax qui permette le positionnement
        '             de y=ordonnéee proposée (en sortie de calcul de verif) entre dymin et dymax
        '             '       ss = pas entre les boulons en y (s22, s21, sp,  sh...)        
        '------------------------------------------------------------------
        Dim dmin As Single, i As Short

        i = 1 : nbmax = 0 : nbmin = 999
        ' ss <= 0 leaves nbmax = 0 and nbmin = 999 and avoids an endless loop. 999 also stays when
        ' no count fits.
        If (ss <= 0) Then Exit Sub
        Do
            ' Example: ss = 100, dy = 350, dymin = 50, dymax = 200 give nbmin = 3 and nbmax = 4.
            ' The loop stops at dmin = 400.
            dmin = (i - 1) * ss : If (dymin <= dy - dmin) And (dy - dmin <= dymax) Then
                nbmax = i : If nbmin = 999 Then nbmin = i
            End If
            If (dmin >= dy) Then Exit Do
            i = i + 1
        Loop

    End Sub

    Sub BL01_CalculYpla()
        Dim Ang As Single, sens As Short, Y1 As Single

        If typ_enc1 = e_typ_enc1.POTPOU Then Ang = -BL1_ar1 Else Ang = BL1_ar1
        If tra = "D" Then sens = 1 Else sens = -1

        Y1 = ATT_info(1).noe_Y : If Y1 = -2147484 Then Y1 = 0    'pour se ramener sur le plan MA
        Y1 = Y1 * 1000 + htb / 2 + plx.e * Math.Tan(Ang) * sens
        'Y1 relatif à l'axe de symetrie de la  platine d'About
        If typ_enc1 = e_typ_enc1.POUPOT Or typ_enc1 = e_typ_enc1.POTPOU Then        'retour sur le plan de face du poteau
            Y1 = Y1 + poto.h / 2 * Math.Tan(Ang) * sens
        End If
        If BL1_a4s > 0 Then        'Si passif aux semelles de la plat. d'about
            ' The 0.01 pushes exact halves up. Example: dtr = 3 gives 4.5, which CShort alone
            ' would make 4, but 4.51 gives 5.
            If plx.rxs.b = 0 Then Y1 = Y1 + BL1_a4s + CShort(1.5 * BL1_dtr + 0.01) Else Y1 += plx.rxs.b
        Else
            Y1 += ASOUSPL2 'crée passif dans base module
        End If
        'Ordonnées des plaques d'extrémité relatives au dessin
        If typ_enc1 = e_typ_enc1.POUPOT Then
            ' plx.Y follows the side being drawn. Other joint types share one ordinate from dyd.
            If tra = "G" Then plg.Y = dyG + Y1 : plx.Y = plg.Y Else Pld.Y = dyd + Y1 : plx.Y = Pld.Y
        Else
            Pld.Y = dyd + Y1 : plg.Y = Pld.Y : plx.Y = plg.Y
        End If

    End Sub

    Sub BL1_VerifBlsExt(ByRef c As String, ByRef a4 As Short)

        ' a4 = 0 is not checked.
        If (a4 <> 0) And ((a4 < BL1_DMINS1) Or (a4 > BL1_PinceLongMaxi)) Then

            ' And binds first, so unlocked values log even outside batch.
            If ModeBatch And BatchVerif Or ValeursDébloquées Then
                MsgBatch_Add("Position incorrecte des boulons extérieurs " & IIf(c = "S", "supérieurs", "inférieurs") & " a4=" & CStr(a4) & " mini=" & BL1_DMINS1 & " maxi=" & BL1_PinceLongMaxi)
            End If

            ' a4 is passed to BL_chgINT with the minimum, even when it was above the maximum. With
            ' an empty range BL1_ok is cleared and a4 stays.
            If BL1_DMINS1 <= BL1_PinceLongMaxi Then
                BL_chgINT(a4, CShort(BL1_DMINS1))
                If Not ModeBatch Then
                    With Encas_Main_Form
                        If c = "S" Then
                            .txtA4S.Text = CStr(a4)
                        Else
                            .txtA4i.Text = CStr(a4)
                        End If
                    End With
                End If
            Else : BL1_ok = False
            End If
        End If

    End Sub

    Sub BL1_VerifDimPla(ByRef d As String, ByRef Min As Short, ByRef max As Short, ByRef X As Short)
        Dim modif As Boolean
        ' Batch only runs test_gosub.
        If ModeBatch Then test_gosub(modif, Min, max, d, X) : Exit Sub

        With Encas_Main_Form
            ' Outside batch an unlisted key does nothing.
            Select Case UCase(d)

                Case "S22"
                    .lblS22PLmini.Text = CStr(Min) : .lblS22PLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtS22PL.Enabled = modif : .txtS22PL.Text = CStr(X)
                Case "S21"
                    .lblS21PLmini.Text = CStr(Min) : .lblS21PLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtS21PL.Enabled = modif : .txtS21PL.Text = CStr(X)
                Case "A62"
                    .lblA62PLmini.Text = CStr(Min) : .lblA62PLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtA62PL.Enabled = modif : .txtA62PL.Text = CStr(X)
                Case "A61"
                    .lblA61PLmini.Text = CStr(Min) : .lblA61PLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtA61PL.Enabled = modif : .txtA61PL.Text = CStr(X)
                Case "SP"
                    .lblSPPLmini.Text = CStr(Min) : .lblSPPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtSPPL.Enabled = modif : .txtSPPL.Text = CStr(X)
                Case "S"
                    .lblSPLmini.Text = CStr(Min) : .lblSPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtSPL.Enabled = modif : .txtSPL.Text = CStr(X)
                Case "A8"
                    .lblA8PLmini.Text = CStr(Min) : .lblA8PLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtA8PL.Enabled = modif : .txtA8PL.Text = CStr(X)
                Case "H"
                    .lblHPLmini.Text = CStr(Min) : .lblHPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtHPL.Enabled = modif : .txtHPL.Text = CStr(X)
                Case "E"
                    .lblEPLmini.Text = CStr(Min) : .lblEPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .cmbEPL.Enabled = modif
                    BL1_ecrcmb(.cmbEPL, X)
                Case "B"
                    .lblBPLmini.Text = CStr(Min) : .lblBPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtBPL.Enabled = modif : .txtBPL.Text = CStr(X)
                Case "ERS"
                    .lblERSPLmini.Text = CStr(Min) : .lblERSplMaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .cmbERSPL.Enabled = modif
                    BL1_ecrcmb(.cmbERSPL, X)
                Case "ERI"
                    .lblERiPLmini.Text = CStr(Min) : .lblERiPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .cmbERiPL.Enabled = modif
                    BL1_ecrcmb(.cmbERiPL, X)
                Case "HRI"
                    .lblHRIPLmini.Text = CStr(Min) : .lblHRiPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtHRiPL.Enabled = modif : .txtHRiPL.Text = CStr(X)
                Case "HRS"
                    .lblHRsPLmini.Text = CStr(Min) : .lblHRsPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .txtHRsPL.Enabled = modif : .txtHRsPL.Text = CStr(X)
                Case "NF"
                    .lblNFPLmini.Text = CStr(Min) : .lblNFPLmaxi.Text = CStr(max) : test_gosub(modif, Min, max, d, X) : .cmbNFPL.Enabled = modif
                    BL1_ecrcmb(.cmbNFPL, X)
                Case "NB1"
                    ' NB1 and NB2 do not go through test_gosub.
                    .lblNB1PLmini.Text = CStr(Min) : .lblNB1PLmaxi.Text = CStr(max) : BL1_IniLstNb(.cmbNB1PL, Min, max, X)
                Case "NB2"
                    .lblNB2PLmini.Text = CStr(Min) : .lblNB2PLmaxi.Text = CStr(max) : BL1_IniLstNb(.cmbNB2PL, Min, max, X)
            End Select
        End With

    End Sub


End Module
