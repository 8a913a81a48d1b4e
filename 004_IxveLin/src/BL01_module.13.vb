' Sizes and checks a bolted end-plate connection held in module-level working copies (plx, trax,
' renx, tra). The BL1_TestCalcul entry points gate the run, load one side into those copies,
' validate the sections through BL1_test2 and call BLcalcul. BL01_Calcul picks a default template
' from typ_enc1. Unless cmd is RECALCUL, it predimensions the bolt (DiamBouMini), the plate
' thickness and the stiffener defaults, and loops back to L0 when the plate grows too thick for
' the bolt. It then runs the admissible-force, minimum-height and VerifEff checks. BL1_hsrecu
' writes the working copies back to the left and/or right side data.
Imports IxveLin.Metal
Imports IxveLin.Bolero1
Imports IxveLin.Commun
Imports IxveLin.BL_Liaison_ADM
Imports IxveLin.Constantes
Imports VB = Microsoft.VisualBasic
Imports IxveLin.BL_GRAPH


Partial Module BL01_module

#Region "Declaration"

    ''' <summary>
    ''' Cleared at the start of each BL01_Calcul and set only in the POUPOT case, when the ers value
    ''' of the plate was zeroed because BL1_a4i and plx.ers were both positive.
    ''' </summary>
    Private No_RenAileInf_BouExtInf As Boolean

    ''' <summary>
    ''' cmd "RECALCUL" skips predimensioning and goes straight to the final checks, "INI" stops
    ''' after the first check pass with BL1_ok still False, and any other value runs both parts.
    ''' </summary>
    Sub BL01_Calcul(ByRef cmd As String)
        Dim ldicos(11), ldica(11), nhpl(11) As Single
        Dim rdens, rdeni, rdmax, rtram, rapem, rapmaxi, rapmaxs As Single
        Dim nsi As Short
        Dim Ncis, Px As Short
        Dim rdbss As Single
        Dim epsup, epinf As Short
        Dim A0r As Single
        Dim sig, ClsBou, ARMIN, Mfpond As Single
        Dim gosub_err As Boolean
        Dim t1s, t1i, t2s, t2i, ts, ti As Single
        Dim d2w As Short
        Dim nei, ds As Short
        Dim izv As Single
        Dim plix, plis As Short
        Dim tp As TDEFAUTENCAS
        Dim rdensIni, rdeniIni, htdefaut As Single
        Dim tabeff(20, 2), effPrecedCM(20, 2) As Single
        Dim lx, Nls, Nlis, nss, ej, HpMin, VmaxiU As Short
        Dim Ncg, Nstot, Nomxtot, Momytot, Effort, Ame, ARMtot As Single
        Dim e As Short
        Dim ep, epCalc As Single
        Dim ii As Short
        Dim dTrouDefini As Boolean
        Dim seam, peam, cisiss, Amin, feamax, cismax, sm As Single
        Dim msgsortie As String = ""

        ' A zero nuf is replaced by a default before any calculation uses it.
        If nuf = 0 Then nuf = 0.3

        sys(20) = 1
        txtrvmax = 0
        okass = False
        ' Left False by every early exit, so callers see a failure unless the end of the full path
        ' is reached.
        BL1_ok = False
        No_RenAileInf_BouExtInf = False
        Select Case typ_enc1
            Case e_typ_enc1.POUPOU
                ' plix and plis start at 0; -1 marks a side whose stiffener defaults may be filled
                ' in later when the bolt diameter was undefined on entry.
                If ang = 0 Then
                    tp = DefautEncas_POU_POU
                    plix = -1
                    plis = -1
                Else
                    tp = DefautEncas_FAITAGE
                    plix = -1
                End If
            Case e_typ_enc1.POUPOT
                If renx.sec.h > 0 Then
                    tp = DefautEncas_ARBA_POT
                Else
                    tp = DefautEncas_POU_POT
                End If
                '                                               Deterioration Platine
                If (BL1_a4i > 0) And (plx.ers > 0) Then
                    If tra = "G" Then
                        plg.ers = 0
                    Else
                        Pld.ers = 0
                    End If
                    plx.ers = 0
                    No_RenAileInf_BouExtInf = True
                End If

                plis = -1
            Case e_typ_enc1.POTPOU
                tp = DefautEncas_POT_POU
                plis = -1
                plix = -1
        End Select
        izv = poto.tw
        ' With stiffener type 2, izv adds the stiffener plate thickness times their count to the
        ' column web thickness; it is passed to VerifEff.
        If ENC_RaidAme_Type = 2 Then
            izv = izv + EpRaidAme * ENC_PlaqAmePot_Nbre
        End If

        BL1_Init_SigAdm()
        ' Thicknesses captured before predimensioning and later given to BL1_NcAdmMres.
        epsup = plx.rdsup.ep
        epinf = plx.rdinf.ep


        BL1_verifbou(plx, gosub_err)
        If gosub_err Then Exit Sub

        If cmd = "RECALCUL" Then
        Else


            IniCalcul(ldica, ldicos, nhpl, rdensIni, rdeniIni, htdefaut, rapem)

            ' The bolt is checked again after IniCalcul, and either failure ends the run with
            ' BL1_ok False.
            BL1_verifbou(plx, gosub_err)
            If gosub_err Then Exit Sub 'err


            ' In batch optimisation the diameter and thickness are cleared so the steps below
            ' derive them afresh.
            If ModeBatch And BatchOptim Then
                plx.bou.diabou = 0
                plx.e = 0
            End If


            nsi = 0
            ' Captured before DiamBouMini can set a diameter, so the stiffener defaults below
            ' apply only when no bolt was defined on entry.
            dTrouDefini = (plx.bou.diabou = 0)

            ' For POUPOT with kPVs zero, nsi stays 0 and no bolt search runs; otherwise tp.dia
            ' becomes the minimum diameter passed to the search.
            If (kPVs = 0) And (typ_enc1 = e_typ_enc1.POUPOT) Then
            Else
                nsi = tp.dia
                If plx.bou.diabou = 0 Then 'AA Tres lourd sans amelioration à examiner si reellement necessaire
                    DiamBouMini(sig, ClsBou, ARMIN, Mfpond, nsi, rapmaxi, rapmaxs, msgsortie)
                End If

            End If

            If dTrouDefini And tp.bext Then
                If (plix <> 0) Then
                    plx.srxi.a = 1
                    plx.rxi.e = tp.er
                    plx.rxi.b = 2
                End If
                If (plis <> 0) Then
                    plx.srxs.a = 1
                    plx.rxs.e = tp.er
                    plx.rxs.b = 2
                End If
            End If


            ' Nf defaults to 2 when unset.
            If plx.Nf = 0 Then plx.Nf = 2
            BL1_VerifDiam(plx.bou.diabou)
            BL1_VerifClass(plx.cla.ClasBou)


            d2w = plx.rdinf.ep

L0:

            BL1_a4s = plx.srxs.a
            If BL1_a4s > 0 And Not ModeBatch Then Encas_Main_Form.txtA4S.Text = BL1_a4s
            BL1_a4i = 0
            ' The lower value BL1_a4i is taken from the plate only when renx.sec.h is zero;
            ' otherwise it stays 0.
            If renx.sec.h = 0 Then
                BL1_a4i = plx.srxi.a
                If BL1_a4i > 0 And Not ModeBatch Then Encas_Main_Form.txtA4i.Text = BL1_a4i
            End If

            BL1_dtr = plx.bou.DiaTrou
            BL1_db = plx.bou.diabou
            ' For example, with a 22 mm hole the limit is 176 when atmosX is set and 88 otherwise.
            BL1_PinceLongMaxi = IIf(atmosX, 8, 4) * BL1_dtr
            ' Thickness is chosen only when unset. Example: dtr 22 gives ep 5.5, and a web of 7
            ' raises it to 10. The first EPLAQ entry of at least ep, above 0.25*dtr and below 2*db
            ' is then taken.
            If plx.e = 0 Then
                ep = 0.25 * BL1_dtr ' l'epais. doit etre > .25 fois le diametre du trou
                If trax.tw > ep Then ep = trax.tw / 0.7
                PredimEPL_sub(epCalc, ep)
                If ep < tp.ep Then ep = tp.ep
                plx.e = ep
                For ii = 1 To METAL.nepl
                    e = METAL.EPLAQ(ii)
                    If e >= ep Then
                        If e > 0.25 * BL1_dtr Then
                            If e < 2 * BL1_db Then
                                plx.e = e
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' Default stiffener settings are filled in only on this first thickness pick.
                plx.src.a = 1
                plx.sr1.a = 1
                plx.sr1.s = trax.h / 3
                ' Above this combined height, one extra stiffener goes on the srxs side for POUPOU
                ' and on the srxi side otherwise.
                If (renx.sec.h + htb) > 600 Then
                    If typ_enc1 = e_typ_enc1.POUPOU Then
                        plx.srxs.a = 1
                        plx.rxs.e = 1
                    Else
                        plx.srxi.a = 1
                        plx.rxi.e = 1
                    End If
                End If
                If renx.sec.h > 0 Then
                    plx.sr2.a = 1
                    plx.sr2.s = renx.sec.h / 3

                End If
            End If

            ' If the plate exceeds twice the bolt diameter, the first bolt with diabou of at least
            ' ceil(e/2) is taken and the run restarts at L0. For example, e 30 and db 12 give ds
            ' 15. nei limits this to 10 restarts, and because plx.e is now set, the thickness
            ' block is skipped on a restart.
            If (plx.e > 2 * BL1_db) And nei < 10 Then
                ds = -Int(-plx.e / 2)
                nei = nei + 1
                For ii = 1 To METAL.nbou
                    If METAL.bou(ii).diabou >= ds Then
                        If METAL.bou(ii).DiaRond > 0 Then
                            plx.bou = METAL.bou(ii)
                            GoTo L0
                        End If

                    End If
                Next ii
            End If

            If BL1_dtr > 0 AndAlso Not ModeBatch Then
                With Encas_Main_Form
                    .lblA4Smaxi.Text = BL1_PinceLongMaxi
                    If renx.sec.h = 0 Then .lblA4imaxi.Text = BL1_PinceLongMaxi
                End With

            End If

            ' Order matters: admissible forces first, then minimum plate height, then VerifEff,
            ' which fills the many locals passed by reference.
            BL1_NcAdmMres(BL1_cs2, epsup, epinf, A0r, BL1_HSmini)
            BL1_calHplMin()
            VerifEff(Ncis, Ncg, Nstot, Nomxtot, Momytot, Effort, Px, rdens, rdeni, rdmax, rtram, e, HpMin, Ame, rdbss, ARMtot, VmaxiU, Nls, epinf, izv, tabeff, effPrecedCM, lx, Nlis, t1i, t2s, ti, t1s, Mfpond, ts, t2i, nss, seam, rapmaxs, peam, cisiss, Amin, feamax, rapmaxi, ej, cismax, sm)
            plix = -999

            If BL1_a4i <> plix Then
                If Not ModeBatch Then
                    With Encas_Main_Form
                        ' The ers combo stays editable only while there is no lower value BL1_a4i.
                        .cmbERS.Enabled = (BL1_a4i = 0)
                        .cmbERS.Text = plx.ers
                    End With

                End If
                plix = BL1_a4i
            End If


            If cmd = "INI" Then Exit Sub

        End If
        BL1_ok = True
        ' This step runs only with 4 bolts per row on a POUPOT connection.
        If (plx.Nf = 4) And (typ_enc1 = e_typ_enc1.POUPOT) Then ' Pinces treillis
            BL1_TestRaid4fil()
        End If
        BL1_PRECONT() ' pb contrevent en K

        ' Recomputed from plx.bou because the RECALCUL path reaches here without passing through
        ' L0.
        BL1_dtr = plx.bou.DiaTrou
        BL1_db = plx.bou.diabou
        BL1_PinceLongMaxi = IIf(atmosX, 8, 4) * BL1_dtr

        If Not ModeBatch Then
            With Encas_Main_Form
                .lblA4Smaxi.Text = BL1_PinceLongMaxi
                If renx.sec.h = 0 Then .lblA4imaxi.Text = BL1_PinceLongMaxi
            End With

        End If

        BL1_NcAdmMres(BL1_cs2, epsup, epinf, A0r, BL1_HSmini)
        BL1_calHplMin()
        VerifEff(Ncis, Ncg, Nstot, Nomxtot, Momytot, Effort, Px, rdens, rdeni, rdmax, rtram, e, HpMin, Ame, rdbss, ARMtot, VmaxiU, Nls, epinf, izv, tabeff, effPrecedCM, lx, Nlis, t1i, t2s, ti, t1s, Mfpond, ts, t2i, nss, seam, rapmaxs, peam, cisiss, Amin, feamax, rapmaxi, ej, cismax, sm)


        'recup Hs (aussi utile en cas de recup rapide au cours d'un SAVE)
        BL1_hsrecu()
        BL01_CalculYpla()
        If Not ModeBatch Then redess()

    End Sub

    ''' <summary>
    ''' The class whose ClasBou equals BL1_ClsBou_Defaut is tried first. If no bolt fits in that
    ''' class, every class is tried in table order, and the first success ends the search. If all
    ''' fail, a message is reported, and the last bolt and last class in the tables are used.
    ''' </summary>
    Private Sub DiamBouMini(ByRef SigmEB As Single, ByRef ClassBou As Single, ByRef ARMIN As Single, ByRef Mfpond As Single, ByRef dmini As Short, ByRef sigmax As Single, ByRef nttmax As Single, ByRef w As String)
        ' Example: effCM values of 0.5 and -1.2 give Mfpond 1.2, scaled to 1,200,000.
        Mfpond = Math2d.maxi(Math.Abs(effCM(4, 3)), Math.Abs(effCM(5, 3)))
        Mfpond = Mfpond * 1000000



        BL1_ok = False
        'b Prioritaire
        For nsi As Short = 1 To METAL.nclas
            If METAL.Clas(nsi).ClasBou = BL1_ClsBou_Defaut Then
                DiamBouMiniClas_gosub(SigmEB, nsi, ClassBou, ARMIN, Mfpond, dmini, sigmax, nttmax)
                If BL1_ok = False Then Exit For 'b Si la Classe du boulon PRioritaire non Adm > on tente encore
                Exit Sub
            End If
        Next nsi

        For nsi As Short = 1 To METAL.nclas
            DiamBouMiniClas_gosub(SigmEB, nsi, ClassBou, ARMIN, Mfpond, dmini, sigmax, nttmax)
            If BL1_ok Then Exit Sub
        Next nsi

        If BL1_ok = False Then
            w = "Le prédim a échoué:" + cr + _
                    "Le diametre min. des boul. conseille depasse 30 mm Type H.R. 10.9"
            If ModeBatch Then
                MsgBatch_Add(w)
            Else
                MsgBox(w)
            End If
            plx.bou = METAL.bou(METAL.nbou)
            plx.cla = METAL.Clas(METAL.nclas)
        End If
    End Sub

    ''' <summary>
    ''' Works only when the class stress is positive. The first bolt in table order with a section
    ''' of at least ARMIN, a positive DiaRond and a diameter of at least dmini is taken, and BL1_ok
    ''' is set True. Otherwise BL1_ok is left as the caller set it.
    ''' </summary>
    Private Sub DiamBouMiniClas_gosub(ByRef SigmEB As Single, ByRef i As Short, ByRef ClassBou As Single, ByRef ARMIN As Single, ByRef Mfpond As Single, ByRef dmini As Short, ByRef sigmax As Single, ByRef nttmax As Single)

        Dim nsi As Short
        SigmEB = METAL.Clas(i).sig

        If SigmEB > 0 Then
            ClassBou = METAL.Clas(i).ClasBou
            ' Example: Mfpond 1,200,000, htbr 500 and sig 900 give a divisor of 1,080,000, so
            ' ARMIN is about 1.11.
            ARMIN = Mfpond / (3 * htbr * 0.8 * SigmEB)
            For nsi = 1 To METAL.nbou
                If METAL.bou(nsi).surf >= ARMIN Then
                    If METAL.bou(nsi).DiaRond > 0 Then
                        If METAL.bou(nsi).diabou >= dmini Then
                            plx.bou = METAL.bou(nsi)
                            plx.cla = METAL.Clas(i)
                            BL1_ok = True
                            Exit Sub
                        End If
                    End If
                End If
            Next nsi
        End If


    End Sub

    ''' <summary>
    ''' Keeps the largest sigmax seen, with its companion values. Only a strictly larger value
    ''' replaces the stored one, so on a tie the first one stays.
    ''' </summary>
    Private Sub MaxSup_gosub(ByRef sigmax As Single, ByRef nttmax As Single, ByRef ntmMax As Single, ByRef q1 As Single, ByRef sig1 As Single, ByRef sig2 As Single)
        If sigmax > sigmaxsup Then
            sigmaxsup = sigmax
            MaxSupTn = nttmax
            MaxSupTm = ntmMax
            MaxSupQ1 = q1
            MaxSupS1 = sig1
            MaxSupS2 = sig2

        End If
    End Sub


    ''' <summary>
    ''' Same running maximum as MaxSup_gosub, kept separately for the lower side.
    ''' </summary>
    Private Sub MaxInf_gosub(ByRef sigmax As Single, ByRef nttmax As Single, ByRef ntmMax As Single, ByRef q1 As Single, ByRef sig1 As Single, ByRef sig2 As Single)


        If sigmax > sigmaxinf Then
            sigmaxinf = sigmax
            MaxInfTn = nttmax
            MaxInfTm = ntmMax
            MaxInfQ1 = q1
            MaxInfS1 = sig1
            MaxInfS2 = sig2
        End If
    End Sub

    ''' <summary>
    ''' For POUPOT, it is True when only one beam exists, else the inverse of A01_NoCisAmePot_2Pou,
    ''' and A01_NoCisAmePot forces False. For POTPOU it is always True, and any other type returns
    ''' False.
    ''' </summary>
    Private Function BL1_CalCis() As Boolean
        Dim ok As Boolean
        Select Case typ_enc1
            Case e_typ_enc1.POUPOT
                If trad.h = 0 Or trag.h = 0 Then
                    ok = True
                Else
                    ok = Not A01_NoCisAmePot_2Pou
                End If
                If A01_NoCisAmePot Then ok = False
            Case e_typ_enc1.POTPOU
                ok = True

        End Select

        Return ok

    End Function

    ''' <summary>
    ''' For POUPOT only the side named by tra receives the working plate and stiffener data; other
    ''' types write it to both sides.
    ''' </summary>
    Sub BL1_hsrecu()
        plx.srxi.a = BL1_a4i
        plx.srxs.a = BL1_a4s
        plx.ficbou = METAL.ficbou
        plx.libbou = METAL.libbou
        If typ_enc1 = e_typ_enc1.POUPOT Then
            If tra = "G" Then
                plg = plx : Reng = renx
            Else
                Rend = renx
                Pld = plx
            End If
        Else
            plg = plx
            Reng = renx
            Rend = renx
            Pld = plx
        End If

    End Sub

    ''' <summary>
    ''' VerifSection only ever clears ok, so its failures add up; testren runs even when a section
    ''' check failed.
    ''' </summary>
    Sub BL1_test2(ByRef ok As Boolean)

        BL1_test(ok)
        If ok = False Then Exit Sub
        BL1_VerifSection("TRAVERSE " + tra, trax, ok)

        If (typ_enc1 = e_typ_enc1.POUPOT) Or (typ_enc1 = e_typ_enc1.POTPOU) Then
            BL1_VerifSection("POTEAU   ", poto, ok)
            If (Pcontinu <> e_ColumnContinuity.CONTINU) And (plx.rdsup.ep = 0) Then
                'attention ci-dessus poto peut etre recupéré d'un calcul precedent   
                If plx.rdsup.ep = 0 Then
                    plx.rdsup.ep = 10
                End If
            End If
        End If
        testren(trax, renx) ' "amom" en mm4 ?
    End Sub

    Sub BL1_test(ByRef ok As Boolean)
        ok = True
        ' It fails when a column is needed but has no height, or when both beams have zero height.
        If (poto.h = 0) And ((typ_enc1 = e_typ_enc1.POUPOT) Or (typ_enc1 = e_typ_enc1.POTPOU)) Then ok = False
        If (trad.h = 0) And (trag.h = 0) Then ok = False
        testren(trad, Rend)
        testren(trag, Reng)


        ' For POUPOU the right side is mirrored onto the left, with angg set to the opposite of
        ' angD.
        If typ_enc1 = e_typ_enc1.POUPOU Then trag = trad : Reng = Rend : angg = -angD : plg = Pld : tggam = tdgam : tgref = tdref : dyG = dyd
    End Sub
    ''' <summary>
    ''' Each out-of-range dimension adds its own message (codes 17 to 21) and clears ok. Example for
    ''' r: b 200 and tw 8 allow at most 96.
    ''' </summary>
    Private Sub BL1_VerifSection(ByRef elt As String, ByRef p As Tprof, ByRef ok As Boolean)
        Dim ii As Short
        If (p.h < 80 Or p.h > 2000) Then
            ok = False
            ii = 17 : MsgBatch_Add(msgout(ii, elt, p.h, ""))
        End If

        If (p.b < 50 Or p.b > 1000) Then
            ok = False
            ii = 18 : MsgBatch_Add(msgout(ii, elt, p.b, ""))
        End If

        If (p.tw < 3 Or p.tw > 100) Then
            ok = False
            ii = 19 : MsgBatch_Add(msgout(ii, elt, p.tw, ""))
        End If

        If (p.tf < 3 Or p.tf > 100) Then
            ok = False
            ii = 20 : MsgBatch_Add(msgout(ii, elt, p.tf, ""))
        End If

        If (p.r < -30 Or p.r > (p.b - p.tw) / 2) Then
            ok = False
            ii = 21 : MsgBatch_Add(msgout(ii, elt, p.r, (p.b - p.tw) / 2))
        End If

    End Sub

    Sub BL1_TestCalcul_PouD_Pot()

        '--------- calcul encas poutre droite /poteau

        Dim ok As Boolean = False



        ' With serie 999 or negative, the run goes on only when the loaded data match the fixed
        ' values tested here; any other serie passes.
        If (serie = 999 Or serie < 0) Then
            If InStr(fic, "DEMOF") > 0 Then
                ok = (trad.h = 300) And (effd(1, 1) = -0.834) And (effd(3, 2) = 0.526) And (effd(5, 3) = -1.6243) And (angD = -5.71)

            ElseIf InStr(fic, "DEMOD") > 0 Then
                ok = (trad.h = 300) And (effd(1, 1) = -0.979) And (effd(3, 2) = 2.08) And (effd(5, 3) = 0.4817) And (angD = 5.71)
            Else
                If Right(ficlia, 8) = "DEMO.UTI" Then
                    If Noe = 2 Then
                        ok = (Int(effd(3, 3)) = 12) And (Int(effd(8, 1)) = -1) And (trad.h = 500)
                    ElseIf Noe = 5 Then
                        ok = (Int(effd(3, 2)) = 1) And (Int(effd(8, 3) * 1000) = -282) And (trad.h = 500)
                    End If
                End If
            End If

        Else
            ok = True
        End If
        If ok Then
            tra = "D"
            trax = trad
            renx = Rend
            ang = angD
            plx = Pld

            ' The plate's own bolt file takes priority over the current one when it is not empty.
            If plx.ficbou > "" Then ficbou = plx.ficbou
            LireFicBou(ficbou, False)


            BL1_test2(ok)

            If ok Then
                If ModeBatch = False Then
                    ' The inputs are saved before calculating, but only in interactive mode.
                    SaveDATA(dtrv & "CAL_ENCA.DER")
                End If

                BLcalcul(False)
            End If

        Else
            MsgBatch_Add("option <Attaches Portiques> absente, veuillez contacter votre revendeur")

        End If

    End Sub

    Sub BL1_TestCalcul_PouG_Pot()
        '--------- calcul encas poutre gauche /poteau
        Dim ok As Boolean = False


        ' Same gate as the right-side entry point, but for the left side with a single matching
        ' data set.
        If (serie = 999 Or serie < 0) Then
            If (Right(ficlia, 8) = "DEMO.UTI") And (Noe = 8) Then
                ok = (Int(effg(3, 3) * 1000) = -4933) And (Int(effg(8, 1) * 1000) = -891) And (trag.h = 500)
            End If
        Else
            ok = True
        End If


        If ok = False Then
            Dim t As String = "option <Attaches Portiques> absente, veuillez contacter votre revendeur"
            MsgBatch_Add(t)
            Exit Sub
        End If


        tra = "G"
        trax = trag
        renx = Reng
        ang = angg
        plx = plg

        If plx.ficbou > "" Then ficbou = plx.ficbou
        LireFicBou(ficbou, False)


        BL1_test2(ok)
        If ok Then
            If ModeBatch = False Then SaveDATA(dtrv & "CAL_ENCA.DER")
            'recalcul traverse gauche
            BLcalcul(False)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Stored as Short, so a fractional product of hole diameter and factor is rounded.
    ''' </summary>
    Public BL1_PinceLongMaxi As Short


    ''' <summary>
    ''' Compared with METAL.Clas(n).ClasBou in DiamBouMini to choose the class tried first.
    ''' </summary>
    Public BL1_ClsBou_Defaut As Single 'z ok

End Module
