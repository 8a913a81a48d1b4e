' Writes the column-base calculation report, mostly as RTF tables, with a plain-text print path
' used when uRTF is off. BL02_Ed reads state computed elsewhere (pied, poto, qval, don2, ATT_info,
' the material table and the option set AttOptED(2)) and prints its sections in a fixed order:
' section dimensions, location, material and concrete data, load descent and combinations, base
' plate and anchor data, weldability, column tension checks, then anchors, shear key and
' stiffeners through their own routines, then concrete pressures, welds, stiffener stresses,
' errors and quantity lists. sys(20)=1 selects the mode that prints computed values, and the other
' branch is labelled ED1 in the code. Every table opened with RTFTab_LineStart or RTFtab_Start is
' closed by RTFtab_end before the next section starts.
Partial Module BL02_module_PIEDS

    ''' <summary>
    ''' rtf is optional, but it is passed to every output routine whether or not it is Nothing. The
    ''' RTF or plain-text choice is made by the shared uRTF flag, not by rtf.
    ''' </summary>
    Public Sub BL02_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim Raid_obliq As Boolean
        Dim ici As Boolean
        Dim bff1ar As Single
        Dim st As String
        Dim SigAdme As Single
        Dim i As Short
        Dim k As Short
        Dim nbtig As Short
        Dim pote As String
        Dim mpla As String
        Dim nomsec As String
        Dim devi As String
        Dim Ed_numat As Short
        Dim vp As Boolean              'variable logique vrai ssi partie a afficher
        Dim vi(100) As Short           'active ou desactive visualisation numero des barre dans CHARGES MAXI PONDEREES
        Dim mppt As String              'texte pour modeles des pointes du pied
        Dim p As String

        Dim ETAIL As String
        Dim typeme As String
        Dim vers As String
        Dim nom As String
        Dim mptt As String
        Dim x As Single
        Dim hplMax As Single
        Dim txt As String
        Dim txtUnit As String
        Dim txtTP As String
        Dim tx As Single
        Dim sst As Single
        Dim vTem As String
        ' tp holds the section switches (Barsec, lieu, CHAeff1, EffMax, MétréBOU…), and each one
        ' decides whether its block below is printed.
        Dim tp As t_AttOptED


        pote = ""
        nomsec = ""
        vers = ""
        ETAIL = ""
        devi = ""
        nom = ""
        tp = AttOptED(2)

        ' Forces the shared base count to at least 1, so the loops over bases below always run at
        ' least once.
        If nbAtt = 0 Then
            nbAtt = 1
        End If

        ' In sys(20)=1 mode, every bar-number display flag is set to -1. Otherwise the flags are
        ' copied from Vimpose. Only indices 1 to 60 are filled, so entries 61 to 100 keep their
        ' default of 0.
        If sys(20) = 1 Then
            For i = 1 To 60
                vi(i) = -1  'vi == Vimpose
            Next i
        Else
            For i = 1 To 60
                vi(i) = Vimpose(i)
            Next i
        End If

        ' All tables in this routine receive this same column argument, which keeps their layout
        ' consistent.
        txtTP = "-320"

        ' nbtig is a sum of products of qval entries. For example, qval(2,8)=1 and qval(2,9)=2
        ' with the other factors at 0 give nbtig = 4. It is used only to decide whether the hole
        ' and washer rows are printed in sys(20)=1 mode.
        nbtig = 2 * qval(2, 8) * qval(2, 9) + 2 * qval(2, 13) * qval(2, 14) + qval(2, 18) * qval(2, 19)
        ' The title is built from pgam and pref when pgam is not empty, and the material name is
        ' added when it is not the default steel. Section dimensions are divided by 1000 before
        ' they are passed to RTFTab_LineDim.
        If tp.Barsec Then
            pote = IIf(pgam > "", pgam & " " & pref, "")
            If poto_numat <> nuMatAcier Then
                pote = pote & " " & NomMateriau(poto_numat)
            End If
            RTFTab_LineStart(rtf, "Dimensions section poteau " & pote, False, True, 4, 2, txtTP, 7)

            RTFTab_LineDim(rtf, "Hauteur totale (" & whc & ")", poto.h / 1000!)
            RTFTab_LineDim(rtf, "Epaisseur âme (" & wtwc & ")", poto.tw / 1000!)
            RTFTab_LineDim(rtf, "Largeur aile (" & wbc & ")", poto.b / 1000!)
            RTFTab_LineDim(rtf, "Epaisseur aile (" & wtfc & ")", poto.tf / 1000!)
            RTFtab_end(rtf)
        End If


        ' The location block exists only in RTF output. When a results file name is set,
        ' DecompNomFic splits it, and its devi part becomes the title.
        If tp.lieu And uRTF Then
            If (ficlia > "") Then
                DecompNomFic(ficlia, ETAIL, vers, devi, nom)
                rtfPtitre(rtf, "Fichier de Résultats: " & devi, "")
            End If
            Att_Ed_Lieu(rtf)
        End If

        rtfPtitre(rtf, 207)
        ' A base material number of 0 means the column material is used. Plats_sigmaAdm keeps fy
        ' divided by 1000, and every display below multiplies it back by 1000.
        Ed_numat = Pied_numat
        If (Ed_numat = 0) Then
            Ed_numat = poto_numat
        End If
        Plats_sigmaAdm = Materiau(Ed_numat).fy / 1000!
        ' This material table is printed only when the material differs from the default steel or
        ' when the coefficient psiac is not 1.
        If (Ed_numat <> nuMatAcier) Or (psiac <> 1) Then
            RTFTab_LineStart(rtf, 208, False, False, 4, 2, txtTP, 7)
            If (Ed_numat <> nuMatAcier) Then
                RTFTab_LinePRS(rtf, 210, Plats_sigmaAdm * 1000!)
            End If
            If (psiac <> 1) Then
                RTFTab_Line(rtf, "#68#", Math.Round(psiac, 3))
            End If
            RTFtab_end(rtf)
        End If

        RTFTab_LineStart(rtf, 212, True, False, 6, 2, txtTP, 7)
        RTFTab_LinePRSba(rtf, "- " & imag(213), 10 * Ebeton)
        RTFTab_LinePRSba(rtf, "- " & imag(214) & " (f\sub c28 \nosupersub )", 10 * sigbet)
        txt = "\symbol s" & RTFindice("bc")

        RTFTab_LinePRSba(rtf, "- " & imag(163) & " (" & txt & ")", BETON_SigmaAdm * 1000!, imag(179))
        ' The under-plate bearing row and its K coefficient appear only when the under-plate
        ' allowable stress differs from the general concrete one.
        If (BETON_Platine_SigmaAdm <> BETON_SigmaAdm) Then
            RTFTab_LinePRSba(rtf, "- " & imag(163) & " sous platine", BETON_Platine_SigmaAdm * 1000!, "= K * " & txt)
            RTFTab_Line(rtf, "- coefficient majorateur (K)", Math.Round(BL2_BETON_KMAS, 3), , BL2_KMAS_formule)
        End If

        ' Dimensions below 0.001 count as absent, so the block dimension rows are skipped unless
        ' both are set.
        If (hmas >= 0.001) And (lmas >= 0.001) Then
            RTFTab_LineDim(rtf, 216, hmas / 100!)
            RTFTab_LineDim(rtf, 217, lmas / 100!)
        End If
        RTFtab_end(rtf)

        ' Sets ici when any base has a third effort component above 0.001 in any load case. Both
        ' loops stop at the first hit. ici then adds an "Mz" column to every load table.
        For k = 1 To nbAtt
            For i = 1 To CMN_CM.nbcas
                If Math.Abs(ATT_info(k).eff(1, i, 3)) > 0.001 Then
                    ici = True
                    Exit For
                End If
            Next
            If ici Then Exit For
        Next

        If tp.CHAeff1 Then
            rtfPtitre(rtf, "Descente de charges")
            If Not uRTF Then
                ptitre(223, False, True)
                Pimag(121, True)
            End If
            ' A "Pied i/n" label, with the column group when it is positive, is built only when
            ' there are several bases. The last argument of ini_rtftab_eff is true for every base
            ' after the first.
            For i = 1 To nbAtt
                If (nbAtt > 1) Then
                    pote = "Pied " & i & "/" & nbAtt
                    If (ATT_info(i).bar(1).GRP > 0) Then
                        pote = pote & " Poteau " & ATT_info(i).bar(1).GRP
                    End If
                    If Not uRTF Then
                        PrintLine(Nued, pote)
                    End If
                End If
                If uRTF Then
                    ini_rtftab_eff(pote, rtf, "Ry", "Rx", IIf(ici, "Mz", ""), (i > 1))
                End If
                PrnEff2(rtf, i, 1)
            Next
        End If
        If (tp.CmbPerso) Then
            editRDMcmb(rtf, 0)
        End If

        ' The weighted maximum loads and the automatic combinations are printed only in sys(20)=1
        ' mode. The extra message is added when effCM(3,2) is non-negligible while horizontal
        ' efforts are disabled.
        If sys(20) = 1 Then
            If tp.EffMax Then
                rtfPtitre(rtf, "CHARGES MAXI PONDEREES")
                BL02_Ed_EffMax(rtf)
                If Math.Abs(effCM(3, 2)) >= 0.001 AndAlso BL2_NoEffHoriz Then
                    rtfPimag(rtf, 224, True, 0, 0, 0)
                End If
            End If
            If (tp.CmbAuto) Then
                ATT_EdCmbAuto(rtf)
            End If
        End If


        '==et tiges et béchés
        rtfPtitre(rtf, 234)

        st = ""
        ' Opens the base plate table with an empty title. It stays open through the plate,
        ' pre-embedded plate and washer rows and is closed after them.
        RTFTab_LineStart(rtf, st, True, False, 7, 2, txtTP, 7)

        ' Each row receives its bar-number flag vi(1..3), and the qval dimensions are divided by
        ' 100.
        PrnDonDIM(rtf, -95, vi(1), qval(2, 1) / 100!, " (" & whp & ")")
        PrnDonDIM(rtf, -96, vi(2), qval(2, 2) / 100!, " (" & wbp & ")")
        PrnDonDIM(rtf, -97, vi(3), qval(2, 3) / 100!, " (" & wtp & ")")

        ' Rotation rows appear only for a non-fixed base with a nonzero maximum rotation. The
        ' maximum plate dimension is added only when positive.
        If (Not BL2_encas And rotmax <> 0) Then
            RTFTab_LineROT(rtf, "Rotation maxi", rotmax)
            If (HPLMAXI > 0) Then
                RTFTab_LineDIM(rtf, "Dim max platine", HPLMAXI / 100!, "=300mm<Hc/rotmax<600mm")
            End If
        End If


        ' mppt describes how the hole diameter was derived. Ratio mode gives "k x φ", for example
        ' 1.5 gives "1.5 x \symbol f" with the "tiges" subscript. Play mode gives "φ + j".
        ' Diameter mode leaves it empty.
        mppt = ""
        Select Case pied.Platine_DiaTrou_Mode
            Case e_TrouMode.Rapport
                mppt = pied.Platine_DiaTrou_ModeVal & " x \symbol f" & RTFindice("tiges")
            Case e_TrouMode.Jeu
                mppt = "\symbol f" & RTFindice("tiges") & "+" & Format_DIM(pied.Platine_DiaTrou_ModeVal)
        End Select
        p = "diamètre trous (\symbol f\sub tr \nosupersub )"
        ' sys(20)=1 prints the computed diameter, and only when there are anchor rods. ED1 prints
        ' the value only in Diameter mode and otherwise prints the formula text alone.
        If sys(20) = 1 Then
            If (nbtig > 0) Then RTFTab_LineDim(rtf, p, pied.Platine_DiaTrou_ValCal, mppt)
        Else ' mode ED1 
            If (pied.Platine_DiaTrou_Mode = e_TrouMode.Diamètre) Then
                RTFTab_LineDim(rtf, p, pied.Platine_DiaTrou_ModeVal, mppt)
            Else
                RTFTab_Line(rtf, p, mppt)
            End If
        End If

        ' mppt is reused as a warning suffix. If BL2_Pla_Sigma4 exceeds Plats_sigmaAdm*psiac, for
        ' example 0.25 against 0.235*1, the row gets "> " followed by the formatted limit and
        ' "!!!!".
        If (BL2_EpPlaMode > 0) And (BL2_Pla_Sigma4 > 0) Then
            mppt = IIf((BL2_Pla_Sigma4 > Plats_sigmaAdm * psiac), "> " & Format_PRS(Plats_sigmaAdm * psiac * 1000!) & " !!!!", "")
            RTFTab_LinePRS(rtf, -83, BL2_Pla_Sigma4 * 1000!, mppt)
            RTFTab_LinePRS(rtf, 210, Plats_sigmaAdm * psiac * 1000!)
        End If

        ' The shim thickness is shown only when a pre-embedded plate exists. The note is added
        ' when the rods take no shear because the plate is welded to it.
        If (pied.PRE_e > 0) Then
            RTFTab_LineDim(rtf, 233, pied.PRE_e / 100!, IIf(pied.TIG.PRE_NoShear, "Platine soudée sur plaque préscellée", ""))
            If (pied.Calage_Ep > 0) Then
                RTFTab_LineDim(rtf, 235, pied.Calage_Ep)
            End If
        End If

        ' The washer block requires both a nonzero mode value and a positive thickness. mppt is
        ' reset first, so Diameter mode prints no formula.
        If (pied.Plaquette_Dim_ModeVal <> 0) And pied.Plaquette_Ep > 0 Then

            mppt = ""
            Select Case pied.Plaquette_Dim_Mode
                Case e_TrouMode.Rapport
                    mppt = "=" & pied.Plaquette_Dim_ModeVal & "\symbol f" & RTFindice("tiges")
                Case e_TrouMode.Jeu
                    mppt = "=\symbol f" & RTFindice("tiges") & "+" & Format_DIM(pied.Plaquette_Dim_ModeVal)
            End Select

            If sys(20) = 1 Then
                If (nbtig > 0) Then
                    RTFTab_Line(rtf, "plaquettes")
                    RTFTab_LineDim(rtf, "- épaisseur", pied.Plaquette_Ep)
                    RTFTab_LineDim(rtf, "- coté", pied.Plaquette_Dim_ValCal, mppt)
                    ' The washer hole diameter comes from qval(2,26) scaled by 1/1000, unlike the
                    ' washer side, which uses its computed value directly.
                    RTFTab_LineDim(rtf, "- diamètre trous", qval(2, 26) / 1000!)
                End If
            Else ' mode ED1
                If (pied.Plaquette_Dim_Mode = e_TrouMode.Diamètre) Then
                    RTFTab_LineDim(rtf, "plaquettes", pied.Plaquette_Dim_ModeVal, mppt)
                Else
                    RTFTab_Line(rtf, "plaquettes", mppt)
                End If
            End If


        End If

        RTFtab_end(rtf)

        ' The weldability check is printed only in RTF. mppt is passed to TWmin_àsouder_TP, and
        ' its thickness result tx is scaled by 1/1000 like the two minimum thicknesses. tx is
        ' later reused as a work ratio.
        If (uRTF) Then
            tx = TWmin_àsouder_TP(mppt)

            Ed_VerifSoudabilité((tx / 1000!), pied.tp_t1min / 1000!, pied.tp_t2min / 1000!, rtf)

        End If


        '---VERIF TRACTION POTEAU
        'nouvelle version cf feuillet de calcul (12/08/2013)


        If (pied.PotoArt_Nt > 0) Then
            ' Both tension checks need a positive tension force, RTF output and sys(20)=1 mode.
            If uRTF And (sys(20) = 1) Then
                If ED02_PotoArt_AmeTraction And (pied.PotoArt_ame_Ntmax > 0) Then
                    ' The guard Ntmax > 0 prevents division by zero. For example, Nt=60 and
                    ' Ntmax=80 give tx=0.75, which prints without a warning. Any ratio above 1 is
                    ' flagged with "!!!!!" and bold text.
                    tx = pied.PotoArt_Nt / pied.PotoArt_ame_Ntmax
                    RTFtab_LineStart(rtf, "Vérification de l'âme du poteau sous traction", True, True, 7, 2, txtTP, 7)
                    RTFTab_LinePRS(rtf, "\symbol s\sub adm \nosupersub ", pied.Poto_SigAdm * 1000)
                    RTFTab_LineEFP(rtf, "Effort traction (Nt)", pied.PotoArt_Nt)
                    RTFTab_LineDIM(rtf, "Distance tige (s)", pied.PotoArt_s)
                    ' When the rod distance s is below the limit, Ntmax is "nécessaire" and its
                    ' formula and ratio rows follow. Otherwise only the comparison row is printed,
                    ' marked "inutile".
                    If (pied.PotoArt_s < pied.PotoArt_ame_slimit) Then
                        txt = "<"
                        vTem = "nécessaire"
                    Else
                        txt = ">"
                        vTem = "inutile"
                    End If

                    RTFTab_Line(rtf, "calcul de Ntmax " & vTem, "", "", "s " & txt & " 0.64*" & whc & " + " & wtwc & " -1.27*" & wtfc & " =" & Format_DIM(pied.PotoArt_ame_slimit))
                    If (pied.PotoArt_s < pied.PotoArt_ame_slimit) Then
                        RTFTab_LineEFP(rtf, "Effort traction adm (Ntmax)", pied.PotoArt_ame_Ntmax, "= \symbol s\sub adm \nosupersub *" & wtwc & "*\symbol p*(s-" & wtwc & ")/2")
                        RTFTab_LineTX(rtf, "-> taux de travail", tx, IIf(tx > 1, " !!!!!", ""), tx > 1)
                    End If
                    RTFtab_end(rtf)
                End If

                ' The plate tension check prints each quantity with its formula (f1) and its
                ' evaluated form (f2) on two lines joined by \par.
                If ED02_PotoArt_PlaTraction And (pied.PotoArt_pla_Ntmax > 0) Then
                    tx = pied.PotoArt_Nt / pied.PotoArt_pla_Ntmax
                    RTFtab_LineStart(rtf, "Vérification de la platine du poteau sous traction\par (plaque sur 3 bords selon abaques du livre de Lescouarch)", True, True, 7, 2, txtTP, 7)

                    RTFTab_LineDim(rtf, "demi-longueur plaque (a)", pied.PotoArt_pla_a, "=" & pied.PotoArt_pla_a_f1 & "\par =" & pied.PotoArt_pla_a_f2)
                    RTFTab_LineDim(rtf, "largeur plaque (b)", pied.PotoArt_pla_b, "=" & pied.PotoArt_pla_b_f1 & "\par =" & pied.PotoArt_pla_b_f2)
                    RTFTab_LineDim(rtf, "distance tige-ame poteau (c)", pied.PotoArt_pla_c, "=" & pied.PotoArt_pla_c_f1 & "\par =" & pied.PotoArt_pla_c_f2)
                    RTFTab_LineEFP(rtf, "moment limite par unité de longueur (m)", pied.PotoArt_pla_m, "=" & pied.PotoArt_pla_m_f1 & "\par =" & pied.PotoArt_pla_m_f2)

                    ' Each ultimate-load row appears only when its value is positive. For the real
                    ' load, the second line is added only when its evaluated text is not empty.
                    If pied.PotoArt_pla_PuEnc > 0 Then
                        RTFTab_LineEFP(rtf, "Pu" & RTFindice("enc"), pied.PotoArt_pla_PuEnc, "=" & pied.PotoArt_pla_PuEnc_f1 & "\par =" & pied.PotoArt_pla_PuEnc_f2)
                    End If
                    If pied.PotoArt_pla_PuArt > 0 Then
                        RTFTab_LineEFP(rtf, "Pu" & RTFindice("art"), pied.PotoArt_pla_PuArt, "=" & pied.PotoArt_pla_PuArt_f1 & "\par =" & pied.PotoArt_pla_PuArt_f2)
                    End If

                    If pied.PotoArt_pla_PuReel > 0 Then
                        RTFTab_LineEFP(rtf, "Pu" & RTFindice("réel"), pied.PotoArt_pla_PuReel, "=" & pied.PotoArt_pla_PuReel_f1 & IIf(pied.PotoArt_pla_PuReel_f2 > "", "\par =" & pied.PotoArt_pla_PuReel_f2, ""))
                    End If

                    ' By default the admissible uplift is shown as twice the real ultimate load.
                    ' With a positive longitudinal overhang, it is shown as the minimum of the f1
                    ' formula and that doubled load.
                    txt = "2*" & valEFP(pied.PotoArt_pla_PuReel)
                    If (pied.PotoArt_pla_debord > 0) Then
                        RTFTab_LineDim(rtf, "débord platine longitudinal", pied.PotoArt_pla_debord, "=c-b")
                        txt = "mini(" & pied.PotoArt_pla_Ntmax_f1 & ",2*Pu" & RTFindice("réel") & ")\par =mini(" & pied.PotoArt_pla_Ntmax_f2 & "," & txt & ")"

                    End If

                    RTFTab_LineEFP(rtf, "Effort admissible de soulévement", pied.PotoArt_pla_Ntmax, txt)
                    RTFTab_LineTX(rtf, "-> taux de travail", tx, IIf(tx > 1, " !!!!!", ""), tx > 1)
                    RTFtab_end(rtf)
                End If
            End If
        End If

        '---VERIF TIGES TENDUES DU POTEAU
        BL02_Ed_Tiges(rtf, vi)
        '---FIN VERIF  TIGES TENDUES DU POTEAU

        '---VERIF BECHE---
        BL02_Ed_Beche(rtf)
        '---FIN VERIF  BECHE---

        'BLOC: RAIDISSEURS -
        BL02_Ed_Raid_ENC(rtf, vi)

        'cf commentaires dans calculs achèvement ED2
        If sys(20) = 1 Then
            ' Each concrete pressure is compared in display units with its allowable stress and
            ' flagged with "!!!!!" when it is greater. The second pressure is printed only when
            ' horizontal efforts are enabled and qval(2,33) is positive.
            rtfPtitre(rtf, 270)
            RTFTab_LineStart(rtf, "", True, False, 4, 2, txtTP, 7)
            txt = valPRSba(BETON_Platine_SigmaAdm * 1000!) & Unit_PRSba()
            RTFTab_LinePRSba(rtf, 271, qval(2, 4) * 10, IIf(qval(2, 4) * 10 > BETON_Platine_SigmaAdm * 1000!, "> " & txt & " !!!!!", "< " & txt))

            txt = valPRSba(BETON_SigmaAdm * 1000!) & Unit_PRSba()
            If Not BL2_NoEffHoriz AndAlso qval(2, 33) > 0 Then
                RTFTab_LinePRSba(rtf, 272, qval(2, 37) * 1000!, IIf(qval(2, 37) > BETON_SigmaAdm, "> " & txt & " !!!!!", "< " & txt))
            End If
            RTFtab_end(rtf)

            ' The weld rows are scaled by 1/1000. Three of them depend on their own qval
            ' condition, so the table can have two to five rows.
            If ED02_ResSoud Then
                rtfPtitre(rtf, 273)
                RTFTab_LineStart(rtf, "", False, False, 4, 2, txtTP, 7)
                RTFTab_LineDim(rtf, 274, qval(2, 53) / 1000!)
                RTFTab_LineDim(rtf, 275, qval(2, 54) / 1000!)
                If Not BL2_NoEffHoriz And qval(2, 33) > 0 Then
                    RTFTab_LineDim(rtf, 259, qval(2, 55) / 1000!)
                End If
                If (qval(2, 41) > 0) Then
                    RTFTab_LineDim(rtf, 277, qval(2, 56) / 1000!)
                End If
                If (qval(2, 47) > 0) Then
                    RTFTab_LineDim(rtf, 278, qval(2, 57) / 1000!)
                End If

                RTFtab_end(rtf)
            End If

            ' sst is the plate allowable stress, and each work ratio in the stiffener table is the
            ' stress divided by sst.
            If don2.R_Art.txtrv > 0 Then
                rtfPtitre(rtf, 281)

                sst = Plats_sigmaAdm

                If (uRTF) Then
                    RTFtab_Raz()
                    RTFtab_inicol(1, "", 5, "", "", 1, "G", 5)
                    RTFtab_inicol_DIM(2, "Largeur", 2)
                    RTFtab_inicol_DIM(3, "Epaisseur", 2.5)
                    RTFtab_inicol_ROT(4, "Angle", 0)
                    RTFtab_inicol_PRS(5, "Contrainte", 2.5)
                    RTFtab_inicol_tx(6, "TxTrv", 2, 5)

                    ' i is used as a flag. CInt of True gives -1 and of False gives 0, so If (i)
                    ' is true only when a checked stress exceeds sst, and only then is the seventh
                    ' warning column added.
                    If (don2.R_Art.ang < 90) Then
                        i = CInt((don2.R_Art.sig_Robliq > sst) Or _
                          (don2.R_Art.sig_Rhoriz > sst))
                    Else
                        i = CInt((don2.R_Art.sig_Robliq > sst) Or (don2.R_Art.cis_Ame > sst))
                    End If
                    If (i) Then
                        RTFtab_inicol(7, "", 2, "", "", 1, "G", 5)
                    End If

                    ' Ed_Unit <> 0 is passed as a Boolean to the table start. The columns are
                    ' defined by the inicol calls just before it.
                    RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)


                    '== raidisseurs
                    If (don2.R_Art.ang < 90) Then
                        RTFtab_init_Text()
                        RTFtab_text(1) = "Raidisseurs obliques"
                        RTFtab_val(2, don2.R_Art.larg_cal / 1000!, , 0)
                        RTFtab_val(3, don2.R_Art.ep_obliq / 1000!, , 0)
                        RTFtab_val(4, D2R(don2.R_Art.ang), , 0)
                        RTFtab_val(5, don2.R_Art.sig_Robliq * 1000!, , 0)

                        RTFtab_val(6, don2.R_Art.sig_Robliq / sst, , 0)
                        RTFtab_text(7) = IIf(don2.R_Art.sig_Robliq > sst, "!!!!!!", "")

                        ' Columns 1 to 8 of the line are bold when the stress exceeds the
                        ' allowable.
                        RTFtab_set_bold((don2.R_Art.sig_Robliq > sst), 1, 8)
                        RTFtab_WriteLine(rtf)

                        RTFtab_init_Text()
                        If (don2.R_Art.ep_horiz > 0) Then
                            RTFtab_text(1) = "Raidisseurs horizontaux"
                            RTFtab_val(2, don2.R_Art.larg_cal / 1000!, , 0)
                            RTFtab_val(3, don2.R_Art.ep_horiz / 1000!, , 0)

                            RTFtab_val(5, don2.R_Art.sig_Rhoriz * 1000!, , 0)
                            RTFtab_val(6, don2.R_Art.sig_Rhoriz / sst, , 0)
                            RTFtab_text(7) = IIf(don2.R_Art.sig_Rhoriz > sst, "!!!!!!", "")

                            RTFtab_set_bold((don2.R_Art.sig_Rhoriz > sst), 1, 8)
                            RTFtab_WriteLine(rtf)
                        End If
                    Else
                        RTFtab_init_Text()
                        RTFtab_text(1) = "Raidisseurs verticaux"
                        RTFtab_val(2, don2.R_Art.larg_cal / 1000!, , 0)
                        RTFtab_val(3, don2.R_Art.ep_obliq / 1000!, , 0)
                        RTFtab_val(4, D2R(90), , 0)
                        RTFtab_val(5, don2.R_Art.sig_Robliq * 1000!, , 0)

                        RTFtab_val(6, don2.R_Art.sig_Robliq / sst, , 0)
                        RTFtab_text(7) = IIf(don2.R_Art.sig_Robliq > sst, "!!!!!!", "")

                        RTFtab_set_bold((don2.R_Art.sig_Robliq > sst), 1, 8)
                        RTFtab_WriteLine(rtf)

                        RTFtab_init_Text()

                        RTFtab_text(1) = "Cisaillement ame poteau"
                        RTFtab_val(5, don2.R_Art.cis_Ame * 1000!, , 0)
                        RTFtab_val(6, don2.R_Art.cis_Ame / sst, , 0)
                        RTFtab_text(7) = IIf(don2.R_Art.cis_Ame > sst, "!!!!!!", "")

                        RTFtab_set_bold((don2.R_Art.cis_Ame > sst), 1, 8)
                        RTFtab_WriteLine(rtf)
                        '== raidisseurs verticaux
                    End If

                    RTFtab_end(rtf)

                Else 'DOC

                    ' The plain-text path fills the shared arrays v and s and then prints through
                    ' Pusin with a message number. The positions shift from one message to
                    ' another, as with the warning in s(6) or s(5), so they must match the message
                    ' they feed.
                    Pimag(382, True)
                    Pimag(386, True)
                    If (don2.R_Art.ang < 90) Then
                        v(1) = don2.R_Art.larg_cal
                        v(2) = don2.R_Art.ep_obliq
                        v(3) = don2.R_Art.ang
                        v(4) = don2.R_Art.sig_Robliq
                        v(5) = don2.R_Art.sig_Robliq / sst
                        s(6) = IIf(don2.R_Art.sig_Robliq > sst, "!!!!!!", "")

                        Pusin(383, True)
                        If (don2.R_Art.ep_horiz > 0) Then
                            v(1) = don2.R_Art.larg_cal
                            v(2) = don2.R_Art.ep_horiz

                            v(3) = don2.R_Art.sig_Rhoriz
                            v(4) = don2.R_Art.sig_Rhoriz / sst
                            s(5) = IIf(don2.R_Art.sig_Rhoriz > sst, "!!!!!!", "")

                            Pusin(384, True)
                        End If
                    Else
                        v(1) = don2.R_Art.larg_cal
                        v(2) = don2.R_Art.ep_obliq

                        ' For vertical stiffeners, the third value is the outer size minus two
                        ' thicknesses. For example, 200 and 10 give 180.
                        v(3) = don2.R_Art.d_ext_raid - 2 * don2.R_Art.ep_obliq
                        v(4) = don2.R_Art.sig_Robliq
                        v(5) = don2.R_Art.sig_Robliq / sst
                        s(6) = IIf(don2.R_Art.sig_Robliq > sst, "!!!!!!", "")

                        Pusin(385, True)
                        v(1) = don2.R_Art.cis_Ame

                        v(2) = don2.R_Art.cis_Ame / sst
                        s(3) = IIf(don2.R_Art.cis_Ame > sst, "!!!!!!", "")

                        Pusin(387, True)
                    End If


                    'end VERIF SRA 3.1.4
                End If
            End If

            '=== FIN VERIF ESSAI
        End If

        ' The error list is printed only when the option is set and the base has recorded at least
        ' one error.
        If (tp.lsterr And (pied.nberr > 0)) Then
            Ed_LstErr(pied.nberr, pied.lsterr, rtf, True)
        End If

        'BL05_1_METRES

        If (tp.MétréBOU) Then
            ' Each quantity list is built by its A02_ routine right before its edit routine runs.
            ' Both calls are guarded by the same option flag.
            A02_Métré_LstBou()
            ATT_Métré_LstBou_Ed(rtf)
        End If

        If (tp.MétréSEC) Then
            A02_Métré_LstSec()
            ATT_Métré_LstSec_Ed(rtf)
        End If

    End Sub


End Module
