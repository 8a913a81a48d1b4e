' Checks a bolted beam-to-column fixed joint (encastre) over five load cases in one long
' procedure. It writes its results into BOLERO1 fields and module-level variables. It first counts
' bolt axes and checks shear, either against preload friction or against bolt bearing, and checks
' the normal force against a 15% limit. It then places the bolt rows from the top down, filling d
' and BouC. A second pass turns each row's resistance into tension and resisting-moment sums for
' hogging (sup) and sagging (inf). These sums feed the edge and pitch checks, the moment checks,
' the per-case bolt stresses and the column-web shear, so the order of the passes must be kept.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module BL01_module
	'=========================================================================
	'  VERIFICATION EFFORT INTERNE Encastre
#Region "VerifEff"
    ''' <summary>
    ''' Most arguments are ByRef scratch variables that this routine assigns before reading, so
    ''' callers cannot rely on their values being kept. eRPi and eap are read as inputs. EfBls_Cis
    ''' and EfBls_CisMax must be sized for at least Nb rows and two columns.
    ''' </summary>
    Private Sub VerifEff(ByRef nn As Short, ByRef Nint As Single, ByRef q As Single, ByRef q1 As Single, ByRef qadm As Single, ByRef kpress As Single, ByRef s As Short, ByRef a1p As Single, ByRef a2p As Single, ByRef a1 As Single, ByRef a2 As Single, ByRef e As Short, ByRef sp As Short, ByRef esp As Single, ByRef s1 As Single, ByRef yb As Single, ByRef s2 As Short, ByRef s22 As Short, ByRef eRPi As Short, ByRef eap As Single, ByRef EfBls_Cis As single(, ), ByRef EfBls_CisMax As Single(,), ByRef dy As Short, ByRef dBordMiniQ As Short, ByRef EffCisInf As Single, ByRef EffCisInfMax As Single, ByRef EffCisSup As Single, ByRef EffCisSupMax As Single, ByRef Mfpond As Single, ByRef ntmMax As Single, ByRef effCis As Single, ByRef Nbtrc As Short, ByRef rr As Single, ByRef nttmax As Single, ByRef tr As Single, ByRef sig1 As Single, ByRef sig2 As Single, ByRef sig22 As Single, ByRef sigmax As Single, ByRef Ep2_PotAmeCis As Short, ByRef Poto_Ac As Single, ByRef kTauxCis As Single)

        ' ========================================================================
        '  Calcul du nombre d'axes de boulons

        nn = 0
        ' The top extended, bottom extended and central single rows each add one axis when their
        ' distance a is positive, and the sr1 and sr2 groups add their row counts. The total is
        ' then multiplied by Nf, for example (1 + 1 + 3) * 2 = 10 for srxs, srxi, sr1.n = 3 and Nf
        ' = 2.
        If BOLERO1.plx.srxs.a > 0 Then nn = nn + 1
        If BOLERO1.plx.srxi.a > 0 Then nn = nn + 1
        If BOLERO1.plx.src.a > 0 Then nn = nn + 1
        If BOLERO1.plx.sr1.a > 0 Then nn = nn + BOLERO1.plx.sr1.n
        If BOLERO1.plx.sr2.a > 0 Then nn = nn + BOLERO1.plx.sr2.n
        nn = nn * BOLERO1.plx.Nf

        '----------------------------------------------------------
        BL1_PV = BOLERO1.plx.PRECONT

        '----------------------------------------------------------
        okq = -1

        EfTraMax = 0 : EfTraAdm = 0
        ' Any class other than 1 is treated as 0, so the factor (1.2 - 0.1 * Classe) in the loop
        ' below is 1.2 or 1.1.
        If BOLERO1.Classe <> 1 Then BOLERO1.Classe = 0

        ' effCM columns 1, 2 and 3 hold the normal force, shear and moment of each case. Forces
        ' are multiplied by 1000 when read and divided by 1000 again for the report strings.
        For f As Short = 1 To 5
            Nint = BOLERO1.effCM(f, 1) * 1000 'Effort normal
            q = Math.Abs(BOLERO1.effCM(f, 2)) * 1000 'Effort tranchant

            EfTraMax = Math2d.maxi(EfTraMax, q)

            ' Compression is not allowed to add clamping force, while tension reduces the total
            ' preload nn * PV. Example: Classe 0, nuf 0.3, PV 100000, nn 8 and Nint 200000 give
            ' 1.2 * 0.3 * 600000 = 216000.
            If Nint < 0 Then
                qadm = (1.2 - 0.1 * BOLERO1.Classe) * BOLERO1.nuf * (BL1_PV * nn)
            Else
                qadm = (1.2 - 0.1 * BOLERO1.Classe) * BOLERO1.nuf * (BL1_PV * nn - Nint)
            End If

            ' The first case seeds the minimum, so EfTraAdm ends as the smallest capacity over the
            ' cases while EfTraMax is the largest shear.
            If f = 1 Then
                EfTraAdm = qadm
            Else
                EfTraAdm = Math2d.mini(EfTraAdm, qadm)
            End If

            ' With preload, a case fails only when its own shear exceeds its own capacity, which
            ' can differ from comparing EfTraMax with EfTraAdm.
            If qadm < q And METAL.kPVs > 0 Then okq = 0
        Next f

        If METAL.kPVs = 0 Then
            ' Without preload, shear is checked in bearing. q1 is the largest shear per axis, and
            ' it stays 0 when there are no bolts. BL1_txCisBou is q1 divided by the bolt capacity
            ' surf * sig / 1.54.
            q1 = 0 : If nn > 0 Then q1 = EfTraMax / nn
            BL1_Vmax1bou = q1
            BL1_txCisBou = BL1_Vmax1bou / (BOLERO1.plx.bou.surf * BOLERO1.plx.cla.sig / 1.54)
            kpress = 3 : If BOLERO1.Classe = 2 Then kpress = 2

            ' EfTraAdm is replaced by the bearing capacity of all nn axes, which is compared below
            ' with the largest shear.
            EfTraAdm = kpress * BL1_SigAdmPou * nn * BL1_db * BL1_emini

            If EfTraMax > EfTraAdm Then okq = 0
        End If
        If Not okq Then BL1_ok = False
        '----------------------------------------------------------
        '  Verification de l'effort Normal
        '----------------------------------------------------------
        ' A is the area of the beam's section (mm2), flanges and web.
        airt = BOLERO1.trax.tw * (BOLERO1.trax.h - 2 * BOLERO1.trax.tf) + 2 * BOLERO1.trax.b * BOLERO1.trax.tf
        ' The normal-force limit is 15% of the smaller of the beam section capacity and the total
        ' preload. w1 holds the symbolic RTF formula and w2 its numeric form, with the area
        ' divided by 1e6 and the forces by 1000.
        EfNorAdm = Math2d.mini(0.15 * airt * BL1_SigAdmPou, 0.15 * nn * BL1_PV)
        w1_EfNorAdm = "0.15*Min(A*\symbol s" & RTFindice("e") & ",n*Pv)"
        w2_EfNorAdm = "0.15*Min(" & Format_SEC(airt / 1000000) & "*" & valPRS(BL1_SigAdmPou * 1000) & Unit_PRS() & "," & CStr(nn) & "*" & Format_EFP(BL1_PV / 1000) & ")"
        If EfNorMax <= EfNorAdm Then
            BOLERO1.effN = -1
        Else
            BOLERO1.effN = 0
        End If
        '----------------------------------------------------------
        '  Indice de coordonnees Y des bouons extremes
        '----------------------------------------------------------
        Nb = 0

        ' When the gauge leaves no room beyond the column web and root radius (a1p <= 0), the
        ' plate gauge is widened once by 2 and stored back into BOLERO1.plx.s. Example: s 40,
        ' poto.tw 10 and r 15 give a2p 15 and a1p 0, so s becomes 42 and a1p becomes 1.
        s = BOLERO1.plx.s
        a2p = (s - poto.tw) / 2
        a1p = a2p - Math.Abs(poto.r)
        If a1p <= 0 Then
            BOLERO1.plx.s = BOLERO1.plx.s + 2
            s = BOLERO1.plx.s
        End If
        ' a2 is the half-gauge measured from the beam web, and a1 deducts ASOUAPL from it. a2p and
        ' a1p are the column counterparts, recomputed with the final s.
        a2 = (s - BOLERO1.trax.tw) / 2
        a1 = a2 - ASOUAPL
        a2p = (s - poto.tw) / 2
        a1p = a2p - Math.Abs(poto.r)

        '---------------------------------------------------------------

        sp = BOLERO1.plx.sp
        e = BOLERO1.plx.e
        esp = poto.tf

        ' Rows are placed from the top down, with yb as the row height and s1 as the gap to the
        ' next row. For the extended top row, the gap s1 = ess + a4s + sr1.a is exactly the
        ' difference between its yb and the first inner row's yb, htbr - esi - ess - sr1.a.
        If BL1_a4s > 0 Then
            s1 = ess + BL1_a4s + BOLERO1.plx.sr1.a
            yb = htbr - esi + BL1_a4s
            BL1_BouExt_Sav(BL1_a4s, s1, BOLERO1.plx.rxs.e, BOLERO1.plx.rdsup.ep, ASOUTP, ess, ASOUSPL1, s, e_pos_boulons_encastrement.EXTERIEURS, a1, a2, a1p, a2p, yb)
        Else
            s1 = 0
        End If

        yb = htbr - esi - ess - BOLERO1.plx.sr1.a

        ' The first sr1 row sits just below the top flange and is saved as INTERIEURS. Its s1 is
        ' the gap up to the extended row, or 0 when there is none.
        BL1_BouInt_Sav(BOLERO1.plx.sr1.a, s1, BOLERO1.plx.sr1.s, BOLERO1.plx.rdsup.ep, ASOUTP, ess, ASOUSPL1, e_pos_boulons_encastrement.INTERIEURS, a1, a2, a1p, a2p, yb)

        s2 = BOLERO1.plx.sr1.s

        If BOLERO1.plx.sr1.n > 1 Then
            ' The loop saves the middle rows of the group at the sr1 pitch and runs n - 2 times;
            ' for example, n = 4 saves rows 2 and 3. The line after the loop then steps down to
            ' the last row.
            For f As Short = 2 To (BOLERO1.plx.sr1.n - 1)
                yb = yb - s2
                BL1_BouCen_Sav(s2, a1, a2, a1p, a2p, yb)
            Next f
            yb = yb - s2
            ' BL1_a6 is what remains of htb after both flanges, sr1.a and the n - 1 pitches, which
            ' is the room left below the last row of the group.
            BL1_a6 = CShort(htb - (2 * ess + BOLERO1.plx.sr1.a + (BOLERO1.plx.sr1.n - 1) * BOLERO1.plx.sr1.s))
            ' Without a haunch, the last row is central when an extra row at BL1_a8 follows, and
            ' otherwise it closes the group at the bottom flange. With a haunch and sr2 rows, its
            ' gap to the first sr2 row is a6 + ess + sr2.a, capped at the sr1 pitch.
            If BOLERO1.renx.sec.h = 0 Then
                If BL1_a8 > 0 Then
                    BL1_BouCen_Sav(s2, a1, a2, a1p, a2p, yb)
                Else
                    BL1_BouInt_Sav(BL1_a6, s1, s2, BOLERO1.plx.rdinf.ep, ASOUTP, ess, ASOUSPL2, e_pos_boulons_encastrement.non_definie, a1, a2, a1p, a2p, yb)
                End If
            Else
                If BOLERO1.plx.sr2.n > 0 Then
                    s22 = BL1_a6 + ess + BOLERO1.plx.sr2.a
                    If s22 > s2 Then s22 = s2
                    BL1_BouCen_Sav(s22, a1, a2, a1p, a2p, yb)
                Else
                    BL1_BouCen_Sav(s2, a1, a2, a1p, a2p, yb)
                End If
            End If
        End If

        If BOLERO1.plx.sr2.n > 0 Then
            ' The sr2 group starts below htb, and s1 is the gap from the last saved row, d(Nb, 1),
            ' to its first row.
            yb = htbr - esi - htb - BOLERO1.plx.sr2.a
            s1 = d(Nb, 1) - yb
            s2 = BOLERO1.plx.sr2.s
            ' s22 becomes the larger of itself and the sr2 pitch, or simply the sr2 pitch when
            ' there are no sr1 rows.
            If BOLERO1.plx.sr1.n = 0 Or s22 < s2 Then s22 = s2
            BL1_BouCen_Sav(s22, a1, a2, a1p, a2p, yb)
            For f As Short = 2 To (BOLERO1.plx.sr2.n - 1)
                yb = yb - s2
                BL1_BouCen_Sav(s2, a1, a2, a1p, a2p, yb)
            Next f
            yb = yb - s2
            BL1_a6 = CShort(yb)
            ' A closing row is saved only for groups of more than one row; a single row was
            ' already saved as the first row.
            If BOLERO1.plx.sr2.n > 1 Then
                If BL1_a8 > 0 Then
                    BL1_BouCen_Sav(s2, a1, a2, a1p, a2p, yb)
                Else
                    BL1_BouInt_Sav(BL1_a6, 0.0F, s2, eRPi, ASOUTP, esi, ASOUSPL2, e_pos_boulons_encastrement.non_definie, a1, a2, a1p, a2p, yb)
                End If
            End If
        End If

        ' The extra row sits at height BL1_a8. Its s1 reaches across the bottom flange to the
        ' extended bottom row only when one exists.
        If BL1_a8 > 0 Then
            yb = BL1_a8
            BL1_a6 = BL1_a8
            s1 = 0
            If BL1_a4i > 0 Then
                s1 = BL1_a6 + esi + BL1_a4i
            End If
            BL1_BouInt_Sav(BL1_a6, s1, s2, eRPi, ASOUTP, esi, ASOUSPL2, e_pos_boulons_encastrement.non_definie, a1, a2, a1p, a2p, yb)
        End If

        If BL1_a4i > 0 Then
            ' The extended bottom row lies below the zero datum, at -ess - a4i.
            yb = -ess - BL1_a4i
            s1 = d(Nb, 1) - yb
            BL1_BouExt_Sav(BL1_a4i, s1, BOLERO1.plx.rxi.e, eRPi, ASOUTP, ess, ASOUSPL1, s, e_pos_boulons_encastrement.INFERIEURS, a1, a2, a1p, a2p, yb)
        End If
        '
        ' ========================================================================
        '  Calcul du moment resistant
        '
        BOLERO1.okmz = -1

        StracSup = 0 : RatioSup = 1 : SmomSup = 0
        StracInf = 0 : RatioInf = 1 : SmomInf = 0
        BOLERO1.NbtrcSup = 0
        BOLERO1.NbtrcInf = 0

        ' Each row's spacing s2 is taken from its neighbours according to its type. First-of-group
        ' rows look at the next row, closing rows at the previous one, and central rows take the
        ' smaller of both gaps. d(f, 2) = ha - d(f, 1) gives the mirrored lever arm used for
        ' sagging.
        For f As Short = 1 To Nb
            Select Case BouC(f).typ
                Case e_pos_boulons_encastrement.INTERIEURS
                    BouC(f).s2 = Math.Abs(d(f, 1) - d(f + 1, 1))
                    BL1_BouInt_Cal(f, e, esp, eap, sp)
                Case e_pos_boulons_encastrement.non_definie
                    BouC(f).s2 = Math.Abs(d(f, 1) - d(f - 1, 1))
                    BL1_BouInt_Cal(f, e, esp, eap, sp)
                Case e_pos_boulons_encastrement.INFERIEURS, e_pos_boulons_encastrement.EXTERIEURS
                    BL1_BouExt_Cal(f, e, a1, a2, a1p, a2p, esp, eap, sp)
                Case e_pos_boulons_encastrement.CENTRAUX
                    BouC(f).s2 = Math2d.mini(Math.Abs(d(f, 1) - d(f - 1, 1)), Math.Abs(d(f, 1) - d(f + 1, 1)))
                    BL1_BouCen_Cal(f, e, esp, eap)
            End Select
            ' Row weights are reset to 1 here, before the limitation routines below run.
            dnz2(f, 1) = 1 : dnz2(f, 2) = 1
            d(f, 2) = ha - d(f, 1)
        Next f
        ' ========================================================================
        '  Encastrement grand haut
        EncGdHaut_sup = False : EncGdHaut_inf = False
        If EncHaut_1erBOU Then BL1_Limitation_Enc_GdHaut()
        '----------------------------------------------------------
        '   Boulons assemblages resistants
        'Boulons ordinaires avec limitation tige relevee(sans p4/Kt)
        '
        If METAL.kPVs = 0 Then BL1_reduc_bou_central_ordinaire()

        ' A row counts as in tension only if its lever arm exceeds the compression position (Xinf
        ' for hogging, Xsup for sagging). Each such row adds nzz * dnz2 to the tension sum and nzz
        ' * d * dnz2 to the moment sum, adds Nf axes to the count and sets the dnzz mask that is
        ' used later.
        For f As Short = 1 To Nb
            Dim fpresmin As Short

            If ENC_RaidAme_Type = 1 Then
                '   revient ?, c a dire uniquement pour boulons central pour raidisseur dans axe
                '   meme isi si verif raidisseur decalé

                fpresmin = CShort(BouC(f).typ = e_pos_boulons_encastrement.CENTRAUX)
            Else
                '   Boulon tj de resistance nominale pour verif total raidisseur
                fpresmin = -1
            End If
            '   faut il que les boulons dans la partie haute soit limités à 2*Vu/nbre d'axes dans la partie haute even si encastrement soi  ? ou 3Vu ... ?
            EfBls_Cis(f, 1) = 0 : EfBls_Cis(f, 2) = 0
            EfBls_CisMax(f, 1) = 0 : EfBls_CisMax(f, 2) = 0
            If d(f, 1) > Xinf Then
                SmomSup = SmomSup + nzz(f) * d(f, 1) * dnz2(f, 1)
                StracSup = StracSup + nzz(f) * dnz2(f, 1)
                EfBls_CisMax(f, 1) = nzz(f) * dnz2(f, 1)
                If fpresmin Then EfBls_Cis(f, 1) = EfBls_CisMax(f, 1)
                BOLERO1.NbtrcSup = BOLERO1.NbtrcSup + BOLERO1.plx.Nf
                dnzz(f, 1) = 1
            Else
                dnzz(f, 1) = 0
            End If
            If d(f, 2) > Xsup Then
                StracInf = StracInf + nzz(f) * dnz2(f, 2)
                BOLERO1.NbtrcInf = BOLERO1.NbtrcInf + BOLERO1.plx.Nf
                EfBls_CisMax(f, 2) = nzz(f) * dnz2(f, 2)
                If fpresmin Then EfBls_Cis(f, 2) = EfBls_CisMax(f, 2)
                SmomInf = SmomInf + nzz(f) * d(f, 2) * dnz2(f, 2)
                dnzz(f, 2) = 1
            Else
                dnzz(f, 2) = 0
            End If
        Next f
        '
        '----------------------------------------------------------
        '  Verification des pinces
        '----------------------------------------------------------
        fpince = -1

        If nn > 0 Then
            ' The minimum edge distance follows from bearing as q1 * 0.8 / (emini * SigAdmPou);
            ' for example, 20000 * 0.8 / (10 * 160) = 10. Assigning to a Short rounds the result.
            q1 = EfTraMax / nn
            dBordMiniQ = q1 * 0.8 / (BL1_emini * BL1_SigAdmPou)

        Else
            dBordMiniQ = BOLERO1.dBordMini
        End If

        ' The top edge distance is checked only when row 1 is an extended row. A failure sets
        ' fpince to 0 and appends text to BOLERO1.pince.
        dy = System.Math.Round(d(1, 2) + BL1_debord + ess)
        BOLERO1.pince = ""
        If BouC(1).typ = e_pos_boulons_encastrement.EXTERIEURS Then
            If dy < dBordMiniQ Or BOLERO1.dBordMaxi < dy Then
                fpince = 0
                BOLERO1.pince = "pince sup"
            End If
        End If

        ' Every pair of consecutive rows is checked against dBoulMini..dBoulMaxi. For example,
        ' rows 2 and 3 placed too close append " dist 2-3".
        For f As Short = 2 To Nb
            dy = Math.Abs(d(f, 1) - d(f - 1, 1))
            If dy < BOLERO1.dBoulMini Or BOLERO1.dBoulMaxi < dy Then
                fpince = 0
                BOLERO1.pince += " dist " & VB6.Format(f - 1) & "-" & VB6.Format(f)
            End If
        Next f

        ' The bottom edge distance mirrors the top one, using the plate height and the last row's
        ' lever arm.
        dy = System.Math.Round(BOLERO1.plx.h - BL1_debord - ess - d(Nb, 2))
        If BouC(Nb).typ = e_pos_boulons_encastrement.EXTERIEURS Then
            If dy < dBordMiniQ Or BOLERO1.dBordMaxi < dy Then
                fpince = 0
                BOLERO1.pince += " pince inf"
            End If
        End If
        '----------------------------------------------------------
        '  Verification du moment resistant
        '----------------------------------------------------------
        StracSup = StracSup * 0.002 : SmomSup = SmomSup * 0.000002
        StracInf = StracInf * 0.002 : SmomInf = SmomInf * 0.000002

        BOLERO1.EquilibreSup = 0

        ' When the tension of the rows exceeds the admissible compression on the opposite flange,
        ' BL1_EquilibrePivot rebalances the sums (1 for hogging, 2 for sagging) and the Equilibre
        ' flag records this.
        If NcAdmInf < StracSup Then
            BL1_EquilibrePivot(1, NcAdmInf, StracSup, SmomSup, Xinf)
            BOLERO1.EquilibreSup = -1
        End If
        If SmomSup < MAppSup Then
            BL1_ok = False
            BOLERO1.okmz = 0
        End If

        BOLERO1.EquilibreInf = 0
        If NcAdmSup < StracInf Then
            BL1_EquilibrePivot(2, NcAdmSup, StracInf, SmomInf, Xsup)
            BOLERO1.EquilibreInf = -1
        End If
        If SmomInf < MAppInf Then
            BL1_ok = False
            BOLERO1.okmz = 0
        End If
        '----------------------------------------------------------
        '  Verification des boulons
        '----------------------------------------------------------
        BOLERO1.okbou = -1 : okcis = -1

        BOLERO1.sigmaxsup = 0 : BOLERO1.sigmaxinf = 0
        EffCisSup = 0 : EffCisInf = 0
        EffCisSupMax = 0 : EffCisInfMax = 0

        ' Only rows in tension count, through the dnzz mask. These shear sums are doubled but stay
        ' in the unscaled units.
        For f As Short = 1 To Nb
            EffCisSup = EffCisSup + EfBls_Cis(f, 1) * dnzz(f, 1)
            EffCisInf = EffCisInf + EfBls_Cis(f, 2) * dnzz(f, 2)
            EffCisSupMax = EffCisSupMax + EfBls_CisMax(f, 1) * dnzz(f, 1)
            EffCisInfMax = EffCisInfMax + EfBls_CisMax(f, 2) * dnzz(f, 2)
        Next f

        EffCisSup = EffCisSup * 2
        EffCisInf = EffCisInf * 2
        EffCisSupMax = EffCisSupMax * 2
        EffCisInfMax = EffCisInfMax * 2

        Dim sEffCisMax As String
        Dim w2_EffCisMax As String
        EffCisMax = 0 : sEffCisMax = "" : w2_EffCisMax = ""

        ' The sign of the moment chooses the side: M < 0 uses the top rows and hogging sums, and M
        ' > 0 uses the bottom rows and sagging sums. When M = 0, Nbtrc becomes nn and the bending
        ' terms stay 0.
        If nn > 0 Then

            For f As Short = 1 To 5
                Nint = BOLERO1.effCM(f, 1) * 1000 'Effort normal
                q = Math.Abs(BOLERO1.effCM(f, 2)) * 1000 'Effort tranchant
                Mfpond = BOLERO1.effCM(f, 3)
                '
                ntmMax = 0
                effCis = 0
                Select Case Math.Sign(Mfpond)
                    Case Is < 0
                        '                   M <0 appui sup
                        Nbtrc = BOLERO1.NbtrcSup
                        If SmomSup > 0 Then
                            ' ntmMax is the tension in the heavier of the two outermost rows at
                            ' the utilisation |M| / Mres. It is taken before rr may switch to (M +
                            ' k * Nx) / Mres. Example: M 60, SmomSup 120 and EffCisSup 300000 give
                            ' rr 0.5 and effCis 150000.
                            rr = Math.Abs(Mfpond) / SmomSup
                            If Nb > 1 Then
                                ntmMax = Math2d.maxi(nzz(1), nzz(2)) * rr
                            Else
                                ntmMax = nzz(1) * rr
                            End If
                            If ENCAS_ModeCalcul_EffCis_AmePot = 1 Then
                                rr = (Math.Abs(Mfpond) + (BL1_kNxSup * Nint / 1000)) / SmomSup
                                w2_EffCisMax = "(Mapp" & RTF_module.RTFindice("sup") & " + k * Nx) / Mres" & RTF_module.RTFindice("sup")
                                sEffCisMax = "(" & valMOM(Math.Abs(Mfpond)) & " + " & System.Math.Round(BL1_kNxSup, 3) & " * " & valEFP(Nint / 1000) & ") / " & valMOM(SmomSup)
                            Else
                                w2_EffCisMax = "Mapp" & RTF_module.RTFindice("sup") & " / Mres" & RTF_module.RTFindice("sup")
                                sEffCisMax = valMOM(Math.Abs(Mfpond)) & " / " & valMOM(SmomSup)
                            End If
                            effCis = EffCisSup * rr

                            If ENC_RaidAme_Type = 1 Then
                                w2_EffCisMax = "\symbol SNi'" & RTF_module.RTFindice("centraux") & " * " & w2_EffCisMax
                            Else
                                w2_EffCisMax = "\symbol SNi'" & RTF_module.RTFindice("sup") & " * " & w2_EffCisMax
                            End If
                            sEffCisMax = valEFP(EffCisSup / 1000) & " * " & sEffCisMax
                        End If

                    Case Is > 0
                        '                   M >0 appui inf
                        Nbtrc = BOLERO1.NbtrcInf
                        If SmomInf > 0 Then
                            ' This branch mirrors the hogging one, using the last two rows and the
                            ' sagging sums.
                            rr = Math.Abs(Mfpond) / SmomInf
                            If Nb > 1 Then
                                ntmMax = Math2d.maxi(nzz(Nb), nzz(Nb - 1)) * rr
                            Else
                                ntmMax = nzz(Nb) * rr
                            End If
                            If ENCAS_ModeCalcul_EffCis_AmePot = 1 Then
                                rr = (Math.Abs(Mfpond) + (BL1_kNxInf * Nint / 1000)) / SmomInf
                                w2_EffCisMax = "(Mapp" & RTF_module.RTFindice("inf") & " + k * Nx) / Mres" & RTF_module.RTFindice("inf")
                                sEffCisMax = "(" & valMOM(Math.Abs(Mfpond)) & " + " & System.Math.Round(BL1_kNxInf, 3) & " * " & valEFP(Nint / 1000) & ") / " & valMOM(SmomInf)
                            Else
                                w2_EffCisMax = "Mapp" & RTF_module.RTFindice("inf") & " / Mres" & RTF_module.RTFindice("inf")
                                sEffCisMax = valMOM(Math.Abs(Mfpond)) & " / " & valMOM(SmomInf)

                            End If
                            effCis = EffCisInf * rr

                            If ENC_RaidAme_Type = 1 Then
                                w2_EffCisMax = "\symbol SNi'" & RTF_module.RTFindice("centraux") & " * " & w2_EffCisMax
                            Else
                                w2_EffCisMax = "\symbol SNi'" & RTF_module.RTFindice("inf") & " * " & w2_EffCisMax
                            End If
                            sEffCisMax = valEFP(EffCisInf / 1000) & " * " & sEffCisMax
                        End If

                    Case 0
                        Nbtrc = nn

                End Select

                ' Only the largest web shear over the cases is kept, together with the formula
                ' strings of that case.
                If EffCisMax < effCis Then
                    EffCisMax = effCis
                    BL1_EffCisMax_formule1 = w2_EffCisMax
                    BL1_EffCisMax_formule2 = sEffCisMax
                End If

                nttmax = 0
                ' Axial tension is shared equally over the tension-side axes, and compression adds
                ' nothing. q1 is the shear per axis.
                If Nint > 0 And Nbtrc > 0 Then nttmax = Nint / Nbtrc
                tr = ntmMax + nttmax
                q1 = q / nn
                '----------------------------------------------------------
                '   Verification des boulons

                If METAL.kPVs = 0 And ENCAS_BouOrdi_Verif Then
                    ' sig1 is the tension stress with a factor of 1.25. sig2 is the larger of 1.54
                    ' * q1 / surf and sqrt(tr² + 2.36 * q1²) / surf, the second used only when tr
                    ' > 0. Either one above the class stress fails okbou.
                    sig1 = 1.25 * tr / BOLERO1.plx.bou.surf
                    If sig1 > BOLERO1.plx.cla.sig Then
                        BOLERO1.okbou = 0
                    End If

                    sig2 = 1.54 * q1 / BOLERO1.plx.bou.surf
                    If tr > 0 Then
                        sig22 = System.Math.Sqrt((tr ^ 2) + (2.36 * (q1 ^ 2))) / BOLERO1.plx.bou.surf
                        sig2 = Math2d.maxi(sig2, sig22)
                    End If

                    If sig2 > BOLERO1.plx.cla.sig Then
                        BOLERO1.okbou = 0
                    End If

                    sigmax = Math2d.maxi(sig1, sig2)
                End If

                ' Each side records its own case maxima, and a zero moment updates both sides.
                Select Case Math.Sign(Mfpond)
                    Case Is < 0
                        MaxSup_gosub(sigmax, nttmax, ntmMax, q1, sig1, sig2)

                    Case Is > 0
                        MaxInf_gosub(sigmax, nttmax, ntmMax, q1, sig1, sig2)

                    Case 0
                        MaxSup_gosub(sigmax, nttmax, ntmMax, q1, sig1, sig2)
                        MaxInf_gosub(sigmax, nttmax, ntmMax, q1, sig1, sig2)
                End Select
            Next f

            If BL1_CalCis() Then
                ENC_PlaqAmePot_Larg = poto.h - 2 * (poto.tf + Math.Abs(poto.r))

                ' Added web plate thickness counts only for stiffener type 2.
                If ENC_RaidAme_Type = 2 Then
                    Ep2_PotAmeCis = EpRaidAme * ENC_PlaqAmePot_Nbre
                Else
                    Ep2_PotAmeCis = 0
                End If

                Dim sKTauxCis_formule As String
                If CTICM97 Then
                    ' For a rolled column, the gross area includes the four root fillets, (2r)² -
                    ' πr². The shear area is then A - 2 * b * tf + (tw + 2r) * tf.
                    If poto.r > 0 Then
                        Poto_Ac = poto.tw * (poto.h - 2 * poto.tf) + 2 * poto.b * poto.tf
                        Poto_Ac += (2 * poto.r) ^ 2 - Math.PI * (poto.r ^ 2)
                        Scis = Poto_Ac - 2 * poto.b * poto.tf + (poto.tw + 2 * poto.r) * poto.tf
                        BL1_Scis_formule1 = "Sx" & RTF_module.RTFindice("poteau") & " - 2 * b * t" & RTF_module.RTFindice("f") & " + (t" & RTF_module.RTFindice("w") & " + 2 * r) * t" & RTF_module.RTFindice("f")
                        BL1_Scis_formule2 = Format_SEC(Poto_Ac / 1000000) & " - 2 * " & valDIM(poto.b / 1000) & " * " & valDIM(poto.tf / 1000) & " + (" & valDIM(poto.tw / 1000) & " + 2 * " & valDIM(poto.r / 1000) & ") * " & valDIM(poto.tf / 1000)
                    Else
                        Scis = poto.tw * (poto.h - 2 * poto.tf)
                        BL1_Scis_formule1 = "t" & RTF_module.RTFindice("w") & " * (h - 2 * t" & RTF_module.RTFindice("f") & ")"
                        BL1_Scis_formule2 = valDIM(poto.tw / 1000) & " * (" & valDIM(poto.h / 1000) & " - 2 * " & valDIM(poto.tf / 1000) & ")"
                    End If
                    ' BL1_SurfCis0_Pot keeps the bare column area before the plate area is added.
                    BL1_SurfCis0_Pot = Scis
                    Scis += CSng(Ep2_PotAmeCis) * CSng(ENC_PlaqAmePot_Larg)
                    ' kTauxCis equals γM0 * √3 / 0.9, so γM0 = 1 gives about 1.925.
                    kTauxCis = 1 / (0.9 / (gammaM0_cis_poteau * Math.Sqrt(3)))
                    sKTauxCis_formule = "(\symbol g\sub M0 \nosupersub  * \symbol Ö3 / 0.9)"

                Else
                    ' Outside CTICM97, the shear area is the full web, tw * h, with a factor of
                    ' 1.54.
                    Scis = poto.tw * poto.h
                    BL1_Scis_formule1 = "t" & RTF_module.RTFindice("w") & " * h"
                    BL1_Scis_formule2 = valDIM(poto.tw / 1000) & " * " & valDIM(poto.h / 1000)
                    BL1_SurfCis0_Pot = Scis
                    Scis += Ep2_PotAmeCis * ENC_PlaqAmePot_Larg
                    kTauxCis = 1.54
                    sKTauxCis_formule = "1.54"
                End If

                ' The plate term is appended only when plates add area.
                If CSng(Ep2_PotAmeCis) * CSng(ENC_PlaqAmePot_Larg) > 0 Then
                    BL1_Scis_formule1 += " + ea2*b2"
                    BL1_Scis_formule2 = BL1_Scis_formule2 & " + " & valDIM(Ep2_PotAmeCis / 1000) & "*" & valDIM(ENC_PlaqAmePot_Larg / 1000)
                End If

                sigcismax = kTauxCis * EffCisMax / Scis
                '---------------------------
                BL1_sigcismax_formule1 = sKTauxCis_formule & " * Vmax / Av"
                If CTICM97 Then
                    BL1_sigcismax_formule1 = BL1_sigcismax_formule1 & "           avec \symbol g\sub M0 \nosupersub  = " & CStr(gammaM0_cis_poteau)
                End If
                BL1_sigcismax_formule2 = CStr(System.Math.Round(kTauxCis, 3)) & " * " & valEFP(EffCisMax / 1000) & " / " & valSEC(Scis / 1000000)

                ' This is the utilisation of the bare column, used to size any plates needed.
                BL1_TauxCis0_Pot = (kTauxCis * EffCisMax) / BL1_SurfCis0_Pot
                ' j'ai mis les variable de dimention ame dans cette boucle, 

                ENC_PlaqAmePot_SurfMini = 0
                ENC_PlaqAmePot_EpMini = 0
                ENC_PlaqAmePot_LargMini = 0

                If BL1_TauxCis0_Pot > BL1_SigAdmPot Then

                    ' Needed plate area = kTauxCis * V / σadm - A0, and thickness = area / width +
                    ' 0.1, rounded to one decimal. Example: 3000 - 2400 = 600 and 600 / 200 + 0.1
                    ' = 3.1.
                    ENC_PlaqAmePot_SurfMini = (kTauxCis * EffCisMax / BL1_SigAdmPot) - BL1_SurfCis0_Pot
                    If ENC_PlaqAmePot_Larg > 0 Then
                        ENC_PlaqAmePot_EpMini = Math.Round((ENC_PlaqAmePot_SurfMini / ENC_PlaqAmePot_Larg) + 0.1, 1)
                    End If
                    If EpRaidAme > 0 Then
                        ENC_PlaqAmePot_LargMini = Math.Round((ENC_PlaqAmePot_SurfMini / EpRaidAme) + 0.1, 1)
                    End If
                End If

                ' The web shear passes when the stress with plates stays within the admissible
                ' stress.
                okcis = CShort(sigcismax <= BL1_SigAdmPot)

            Else
                ' When no web shear check is requested, the stress is 0 and the check passes.
                sigcismax = 0
                okcis = -1
            End If
        End If
        '----------------------------------------------------------
        ' affichage resultat boulon
        BL1_affctrlbou()

        '----------------------------------------------------------
        ' nouvelle verification verif double plaque dia
        okdia = -1
        If (METAL.kPVs = 0) Then
        End If

        '----------------------------------------------------------
        ' Le conseiller
        Conseiller()

        '----------------------------------------------------------
        '  Controle de l'assemblage
        AffCtrlAss()

    End Sub

#End Region
End Module
