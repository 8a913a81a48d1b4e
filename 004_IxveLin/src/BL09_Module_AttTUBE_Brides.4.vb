' Sizes and checks a rectangular bolted end plate on a tube section held in Att09, then reports
' the figures. BL09_Calcul_BridRect_Bou works in two modes. With fedition False it derives the
' plate size, the bolt count and spacing, the thickness bounds, the lever effect and the bolt
' stress, and stores them in Att09 and in Static locals. With fedition True it prints those stored
' figures, either as RTF tables when uRTF is set or through Pimag/Pusin calls, so a calculation
' call must come before each report call.
Partial Module BL09_Module_AttTUBE_Brides

    ''' <summary>
    ''' rtf is used only in the report branch when uRTF is set. The calculation branch ignores it,
    ''' so it may stay Nothing there.
    ''' </summary>
    Private Sub BL09_Calcul_BridRect_Bou(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, Optional ByRef fedition As Boolean = False)
        Dim t1, t2, t3 As Single
        Dim ss1 As String
        Dim ss2 As String
        Dim l0 As Single
        Dim l1 As Single
        ' Static, as in BL09_Calcul_BridCirc_Bou: the report branch prints the figures of the last
        ' calculation call. gr is the plate's minimum thickness (a local, not the RTF engine's gr).
        Static fo, fp, ft, fv, fw As Single
        Static gb, gh, gj, gk, gl, gm, gn, go, gp, gq, gr, gt, gv, gw, gx, gy, gz As Single
        Static hb, he, hf, hg, hh, hj As Single
        If fedition Then
            If uRTF Then
                'monofile
                RTFTab_LineStart(rtf, "", True, True, 4, 2, "-320", 7)
                RTFTab_Line(rtf, 442, "", "", "", 1, "")
                RTFTab_LineDIM(rtf, B5usinS(440, "b1"), hf, "", 0)
                RTFTab_LineDIM(rtf, B5usinS(441, "h1"), hg, "", 0)
                RTFTab_LineDIM(rtf, B5usinS(404, "t1"), gk, "", 0)
                RTFTab_Line(rtf, "#-513#", NomMateriau(Att09.TUB_numat), "", "", 0, "")
                RTFTab_LinePRS(rtf, "\symbol s\sub adm \nosupersub ", Att09.TUB_fy, "", 0)
                ' A negative MinFx means the tube also carries compression, so the EC3 class is
                ' shown. The effective section is shown only for class 4.
                If Att09.MinFx < 0 Then
                    RTFTab_Line(rtf, "Classe EC3", CStr(Att09.TUB_ClasseEC3), "", "", 0, "")
                    If Att09.TUB_ClasseEC3 = 4 Then
                        RTFTab_LineSEC(rtf, "Section efficace", Att09.TUB_EC3_Sx, "", 0)
                    End If
                End If

                RTFTab_Line(rtf, 443, "", "", "", 1, "")
                RTFTab_LineDIM(rtf, B5usinS(440, "bp"), fv, "", 0)
                RTFTab_LineDIM(rtf, B5usinS(441, "hp"), ft, "", 0)
                RTFTab_LineDIM(rtf, B5usinS(404, "tp"), gq, "", 0)
                If Att09.BRD_numat > 0 Then RTFTab_Line(rtf, "#-513#", NomMateriau(Att09.BRD_numat), "", "", 0, "")
                RTFTab_LinePRS(rtf, B5usinS(408, "fyp"), Att09.Brd_fy, "", 0)
                ' The flag marks a chosen thickness gq below the minimum gr. It is shown only when
                ' there is a tension force fo, so an unloaded plate is never flagged.
                RTFTab_LineDIM(rtf, 10409, gr, IIf(gr > gq And fo <> 0, "!!!!!!!!\par ", "") & _
                                     "=(K.Pf/(1+" & "\symbol d" & "))" & RTFexposant("0.5"), 0)

                ' This is the mirror check of the one above: the chosen thickness gq is above the
                ' maximum gm.
                RTFTab_LineDIM(rtf, 10450, gm, IIf(gq > gm And fo <> 0, "!!!!!!!!\par ", "") & "=(K.Pf)" & RTFexposant("0.5"), 0)

                ' With BrdR_EpLimit the calculation clamped gr to at least 0.012 and gm to at most
                ' 0.026. These two lines print each bound only if it was reached or if gq falls
                ' outside it.
                If Att09.BrdR_EpLimit And fo <> 0 Then
                    If gr > 0.012 Or gq < 0.012 Then RTFTab_LineDIM(rtf, 10409, 0.012, IIf(0.012 <= gq, "", "!!!!!!!!"), 0)
                    If 0.026 < gm Or gq > 0.026 Then RTFTab_LineDIM(rtf, 10450, 0.026, IIf(gq <= 0.026, "", "!!!!!!!!"), 0)
                End If

                RTFtab_end(rtf, True)
            Else
                'multifile
                Pimag(442, True)
                PusinS1V2(440, "b1", hf)
                PusinS1V2(441, "h1", hg)
                PusinS1V2(404, "t1", gk)
                Pimag(443, True)
                PusinS1V2(440, "bp", fv)
                PusinS1V2(441, "hp", ft)
                PusinS1V2(404, "tp", gq)
                PusinS1V2(408, "fyp", Att09.Brd_fy)
                PusinV1S2(409, gr, IIf(gr > gq And fo <> 0, "!!!!!!!!\par ", ""))
                PusinV1S2(450, gm, IIf(gq > gm And fo <> 0, "!!!!!!!!\par ", ""))
                If Att09.BrdR_EpLimit And fo <> 0 Then
                    If gr > 0.012 Or gq < 0.012 Then PusinV1S2(409, 0.012, IIf(0.012 <= gq, "", "!!!!!!!!"))
                    If 0.026 < gm Or gq > 0.026 Then PusinV1S2(450, 0.026, IIf(gq <= 0.026, "", "!!!!!!!!"))
                End If

            End If

            'bid
            ss2 = IIf(Att09.BouClasse.sig < Att09.Bou_Sigma, "!!!!!!!!", "")
            ' l0 is the bolt usage without the lever effect. l1 uses fw, the force after the lever
            ' factor hb, so l1 >= l0 whenever hb >= 1.
            l0 = go / (Att09.BouDia.surf * Att09.BouClasse.sig)
            l1 = fw / (Att09.BouDia.surf * Att09.BouClasse.sig)
            ' ss1 flags an applied force fo that reaches or passes the plate resistance gv.
            ss1 = IIf(fo < gv, "", "!!!!!!!!")
            If uRTF Then
                RTFTab_LineStart(rtf, "", True, True, 4, 2, "-320", 7)
                RTFTab_Line(rtf, 444, "", "", "", 1, "")
                RTFTab_Line(rtf, 10436, Att09.NbBou.ToString, "", "", 0, "")
                RTFTab_Line(rtf, 10434, CStr(Att09.BouClasse.ClasBou), "", "", 0, "")
                RTFTab_LineDIM(rtf, B5usinS(403, "d"), gh, "", 0)
                RTFTab_LineDIM(rtf, B5usinS(420, "d'"), gj, "", 0)
                RTFTab_LineDIM(rtf, 10405, Att09.BOU_e1, IIf(Att09.BOU_e1_min > Att09.BOU_e1, "!!!!!!!!", ""), 0)
                RTFTab_LineDIM(rtf, 10418, Att09.BOU_e2, IIf(Att09.BOU_e2_min > Att09.BOU_e2, "!!!!!!!!", ""), 0)
                ' surf is in m², so multiplying by 1000² prints mm². For example, 0.000245 prints
                ' as 245.
                RTFTab_Line(rtf, 10424, CStr(Math.Round(Att09.BouDia.surf * 1000 ^ 2)), "mm²", "", 0, "")
                RTFTab_LinePRS(rtf, 10437, Att09.Bou_Sigma, ss2, 0)
                RTFTab_LineTX(rtf, 10413, Att09.Bou_Sigma / Att09.BouClasse.sig, ss2, 0)
                RTFTab_LineDIM(rtf, 10438, gx, IIf(gx < Att09.BOU_e1_min, "!!!!!!!!", ""), gx < Att09.BOU_e1_min)
                RTFTab_LineDIM(rtf, 10439, Att09.BOU_e1_min, "=3*dtr", 0)
                RTFTab_LineEFP(rtf, 10449, go, "Ni/nbBoulons", 0)
                RTFTab_LineTX(rtf, 10413, l0, IIf(l0 > 1, "!!!!!!!!", ""), l0 > 1)
                RTFTab_Line(rtf, 10431, Math.Round(hb, 2), "", "", 0, "")
                RTFTab_LineEFP(rtf, 10456, fw, "", 0)
                RTFTab_LineEFP(rtf, 10457, Att09.BouDia.surf * Att09.BouClasse.sig, "", 0)
                RTFTab_LineTX(rtf, 10413, l1, IIf(l1 > 1, "!!!!!!!!", ""), l1 > 1)
                RTFTab_LineEFP(rtf, 10400, fo, "=Pf*effet_levier", 0)
                ' The last argument is True exactly when ss1 holds a flag.
                RTFTab_LineEFP(rtf, 10453, gv, ss1, ss1 > "")
                RTFTab_LineTX(rtf, 10413, fo / gv, ss1, ss1 > "")
                RTFtab_end(rtf, True)
            Else
                Pimag(444, True)
                PusinV(436, Att09.NbBou, 0, 0, 0)
                PusinV(434, Att09.BouClasse.ClasBou, 0, 0, 0)
                PusinS1V2(403, "d ", gh)
                PusinS1V2(420, "d'", gj)
                PusinV1S2(405, Att09.BOU_e1, IIf(Att09.BOU_e1_min > Att09.BOU_e1, "!!!!!!!!", ""))
                PusinV1S2(418, Att09.BOU_e2, IIf(Att09.BOU_e2_min > Att09.BOU_e2, "!!!!!!!!", ""))
                ' Only the multifile report prints this check. It flags e2/e1 above 1.25, the
                ' ratio beyond which he = mini(e2, 1.25*e1) stops using e2.
                PusinV1S2(451, 1.25, IIf((Att09.BOU_e2 / Att09.BOU_e1) > 1.25, "!!!!!!!!", ""))
                PusinV(424, Att09.BouDia.surf, 0, 0, 0)
                PusinV1S2(437, Att09.Bou_Sigma, ss2)
                PusinV1S2(413, Att09.Bou_Sigma / Att09.BouClasse.sig, ss2)
                PusinV1S2(438, gx, IIf(gx < Att09.BOU_e1_min, "!!!!!!!!", ""))
                PusinV(439, Att09.BOU_e1_min, 0, 0, 0)
                PusinV(449, go, 0, 0, 0)
                PusinV1S2(413, l0, IIf(l0 > 1, "!!!!!!!!", ""))
                PusinV(431, hb, 0, 0, 0)
                PusinV(456, fw, 0, 0, 0)
                PusinV(457, Att09.BouDia.surf * Att09.BouClasse.sig, 0, 0, 0)
                PusinV1S2(413, l1, IIf(l1 > 1, "!!!!!!!!", ""))
                stl()
                PusinV(400, fo, 0, 0, 0)
                PusinV1S2(453, gv, ss1)
                PusinV1S2(413, fo / gv, ss1)
            End If
            'end bid
            If ED09_ValInterm Then
                If uRTF Then
                    RTFTab_LineStart(rtf, "", True, True, 4, 2, "-320", 7)
                    RTFTab_Line(rtf, 445, "", "", "", 1, "")
                    RTFTab_LineDIM(rtf, 10446, gp, "b'=e1-d/2+ti", 0)
                    RTFTab_Line(rtf, "coefficient \symbol d", Math.Round(gb, 2), "", "=1-dtr/p", 0, "")
                    RTFTab_Line(rtf, 10448, Math.Round(fp, 4), "", "=4*b'/(0.9*fyp*p)", 0, "")
                    RTFTab_Line(rtf, 10452, Math.Round(gy, 2), "", "", 0, "")
                    RTFTab_Line(rtf, 10454, Math.Round(gw, 2), "", "", 0, "")
                    RTFTab_LineDIM(rtf, "a" & RTFindice("eff"), he, "=mini(e2,1.25*e1)", 0)
                    RTFTab_LineDIM(rtf, 10455, gz, "=a" & RTFindice("eff") & "+d/2", 0)
                    RTFtab_end(rtf, True)
                Else
                    stl()
                    Pimag(445, True)
                    PusinV(446, gp, 0, 0, 0)
                    PusinV(447, gb, 0, 0, 0)
                    PusinV(448, fp, 0, 0, 0)
                    PusinV(452, gy, 0, 0, 0)
                    PusinV(454, gw, 0, 0, 0)
                    PusinV(458, he, 0, 0, 0)
                    PusinV(455, gz, 0, 0, 0)
                End If
            End If
        Else
            ' The calculation branch starts here. gt is the plate yield, hg the profile height,
            ' and hf is b for form K, otherwise tw.
            gt = Att09.Brd_fy
            hg = Att09.sec.pro.h
            hf = CType(IIf(Att09.sec.pro.typ = METAL.e_SectionForm.K, Att09.sec.pro.b, Att09.sec.pro.tw), Single)
            gk = Att09.sec.pro.tw
            ' The position is reset from its initial value on each call. That way a choice made by
            ' auto is re-made from the current profile rather than kept.
            Att09.BrdR_Bou_Pos = Att09.BrdR_Bou_PosIni

            ' In auto, a section wider (hf) than it is tall (hg) gets bolts above and below;
            ' otherwise bolts go left and right.
            If Att09.BrdR_Bou_Pos = e09_bou_pos.auto Then
                If hg < hf Then 'au-dessus et au dessous
                    Att09.BrdR_Bou_Pos = e09_bou_pos.dessus_dessous
                Else
                    Att09.BrdR_Bou_Pos = e09_bou_pos.gauche_droit
                End If
            End If

            Select Case Att09.BrdR_Bou_Pos
                Case e09_bou_pos.gauche_droit
                    Att09.BrdR_B = Att09.BrdR_B_ini : BridDim(hf, Att09.BrdR_B)
                    Att09.BrdR_H = Att09.BrdR_H_ini
                    Select Case Att09.BrdR_H
                        ' Zero means the weld throat on each side, so H = hg + 2*WLD_a. A negative
                        ' value is a margin per side: hg = 0.2 with H = -0.05 gives 0.2 + 0.1 =
                        ' 0.3.
                        Case 0 : Att09.BrdR_H = hg + 2 * Att09.WLD_a
                        Case Is < 0 : Att09.BrdR_H = hg - 2 * Att09.BrdR_H
                    End Select

                Case e09_bou_pos.dessus_dessous
                    Att09.BrdR_H = Att09.BrdR_H_ini : BridDim(hg, Att09.BrdR_H)
                    Att09.BrdR_B = Att09.BrdR_B_ini
                    Select Case Att09.BrdR_B
                        ' This is the same rule as the H case, applied to the width with hf.
                        Case 0 : Att09.BrdR_B = hf + 2 * Att09.WLD_a
                        Case Is < 0 : Att09.BrdR_B = hf - 2 * Att09.BrdR_B
                    End Select
            End Select
            fv = Att09.BrdR_B : ft = Att09.BrdR_H
            ' ft/fv and hg/hf are handed to swap for the above-and-below layout. The code after
            ' this point then reads ft as the length along the bolt row in both layouts.
            If Att09.BrdR_Bou_Pos = e09_bou_pos.dessus_dessous Then 'au-dessus et au dessous
                swap(ft, fv)
                swap(hg, hf)
            End If

            hj = Att09.BOU_e1
            hh = Att09.BOU_e2
            ' diabou is divided by 1000, while DiaTrou is used as it stands.
            gh = CType(Att09.BouDia.diabou / 1000, Single)
            gj = Att09.BouDia.DiaTrou
            Att09.BrdR_Bou_Nb = Att09.BrdR_Bou_NbIni
            ' Zero means the default -5. A negative count is the row length over |count| bolt
            ' diameters: ft = 0.3, gh = 0.02 gives 0.3/(5*0.02) = 3.
            If Att09.BrdR_Bou_Nb = 0 Then Att09.BrdR_Bou_Nb = -5
            If Att09.BrdR_Bou_Nb < 0 And gh > 0 Then Att09.BrdR_Bou_Nb = ft / (-Att09.BrdR_Bou_Nb * gh)
            ' t1 caps the usable row length at the smaller of the plate length less three hole
            ' diameters and hg.
            t1 = CType(mini(ft - 3.0 * gj, hg), Single)

            ' If the count is still zero, one bolt is used when t1 is shorter than three hole
            ' diameters; otherwise two are used.
            If Att09.BrdR_Bou_Nb = 0 Then
                If t1 < 3 * gj Then
                    Att09.BrdR_Bou_Nb = 1
                Else
                    Att09.BrdR_Bou_Nb = 2
                End If
            End If

            t2 = 3 * gj * (Att09.BrdR_Bou_Nb - 1)
            ' fo is the maximum tension. Zero is logged as an error, and the plate sizing below
            ' still runs on it.
            fo = Att09.MaxFx
            If Att09.MaxFx = 0 Then BL09_AjErr("Bride", "il n'y a aucun effort de traction")

            Att09.BrdR_Bou_dist = Att09.BrdR_Bou_dist_ini
            ' 0 and -2147484 are both replaced by the default of -1.5 hole diameters.
            If Att09.BrdR_Bou_dist = 0 Or Att09.BrdR_Bou_dist = -2147484 Then Att09.BrdR_Bou_dist = -1.5

            If Att09.BrdR_Bou_dist < 0 Then
                ' A negative distance keeps |dist| hole diameters clear at each end, e.g. ft=0.3,
                ' gj=0.022, -1.5 gives 0.3-0.066=0.234, shared over Nb-1 gaps; a single bolt
                ' takes the whole of that length.
                t3 = ft + 2 * Att09.BrdR_Bou_dist * gj
                If Att09.BrdR_Bou_Nb > 1 Then
                    ' The spacing is also capped by t1, shared over Nb-1 gaps.
                    Att09.BrdR_Bou_dist = CType(mini(t3, t1) / (Att09.BrdR_Bou_Nb - 1), Single)
                Else
                    Att09.BrdR_Bou_dist = CType(mini(t3, t1), Single)
                End If
            End If
            ' Rounding both sides to 4 places keeps a spacing equal to 3*dtr within float noise
            ' from being reported as too small. A single bolt has no spacing to check.
            If 0 < Att09.BrdR_Bou_dist And Math.Round(Att09.BrdR_Bou_dist, 4) < Math.Round(3 * gj, 4) And 1 < Att09.BrdR_Bou_Nb Then BL09_AjErr("#-613#", "#-740#=" & valDIM(Att09.BrdR_Bou_dist, False, False) & "<3*dtr=" & valDIM(3 * gj, True, False))
            gl = Att09.BrdR_Bou_Nb
            gx = Att09.BrdR_Bou_dist
            ' With no room for the bolts the spacing is zero, so the method returns here, before gb
            ' and fp divide by gx; every design value below keeps what it held before.
            If gx = 0 Then Exit Sub
            ' Two bolt rows are counted, one on each side of the tube.
            Att09.NbBou = CShort(2 * gl) 'nb Total de boulons
            ' gp is b' = e1 - d/2 + tw, gb is the coefficient δ = 1 - dtr/p, and fp is K =
            ' 4*b'/(0.9*fyp*p), all as printed in the intermediate values.
            gp = hj - gh / 2 + gk
            gb = 1 - gj / gx
            fp = CType(4 * gp / (0.9 * gt * gx), Single)
            go = fo / Att09.NbBou
            ' A zero force per bolt is set to 0.001, so that the thickness bounds and the lever
            ' terms below are built from a small positive force instead of zero.
            If go = 0 Then go = 0.001
            'formule Fx=P-Pp
            If fp * go < 0 Then
                gm = 0
            Else
                gm = Math.Round(Math.Sqrt(fp * go), 3)
            End If
            ' The minimum thickness is gr = √(K·Pf/(1+δ)). For δ ≤ -1, where 1+δ is zero or
            ' negative, or for a negative K, the maximum is used instead.
            If gb <= -1 Or fp < 0 Then
                gr = gm
            Else
                gr = Math.Round(Math.Sqrt(fp * go / (1 + gb)), 3)
            End If
            If Att09.BrdR_EpLimit Then
                gr = CType(maxi(gr, 0.012), Single)
                gm = CType(mini(gm, 0.026), Single)
            End If
            Att09.BrdR_E_min = gr
            Att09.BrdR_E_max = gm
            Att09.BRD_e = Att09.BRD_e_ini
            ' The thickness falls back from the user value to the minimum gr, then to 0.02 when gr
            ' is also zero.
            If Att09.BRD_e = 0 Then Att09.BRD_e = gr
            If Att09.BRD_e = 0 Then Att09.BRD_e = 0.02
            gq = Att09.BRD_e
            If Att09.BOU_e1 < Att09.BOU_e1_min Then BL09_AjErr("#-613#", "trop prés du tube e1=" & valDIM(Att09.BOU_e1, False, False) & " < mini=" & Format_DIM(Att09.BOU_e1_min, False, e_ZeroMode.formated))
            If Att09.BOU_e2 < Att09.BOU_e2_min Then BL09_AjErr("#-613#", "trop prés du bord de bride e2=" & valDIM(Att09.BOU_e2, False, False) & " < mini=" & Format_DIM(Att09.BOU_e2_min, False, e_ZeroMode.formated))
            If gq < gr Then BL09_AjErr("Bride", "Epaisseur=" & Format_DIM(gq, False, e_ZeroMode.formated) & " < mini=" & Format_DIM(gr, False, e_ZeroMode.formated))
            If gq > gm Then BL09_AjErr("Bride", "Epaisseur=" & Format_DIM(gq, False, e_ZeroMode.formated) & " > maxi=" & Format_DIM(gm, False, e_ZeroMode.formated))
            gn = Att09.BouDia.surf * Att09.BouClasse.sig 'section reelle du boulon
            ' he is a_eff = mini(e2, 1.25*e1). For e1 = 0.04 and e2 = 0.06 it gives 0.05.
            he = CType(mini(hh, 1.25 * hj), Single)
            ' gy is built from K·gn/t² - 1, where gn is the bolt's own resistance. It is kept at
            ' zero or above, so it can only raise the plate resistance gv.
            gy = CType(((fp * gn / gq ^ 2 - 1) * ((he + gh / 2) / gb / (he + hj + gk))), Single)
            If gy < 0 Then gy = 0  'epaulement traction
            'dim4
            If fp = 0 Then
                gv = 0
            Else
                ' gv = t²(1+δ·gy)·NbBou/K is the plate resistance for all bolts. Zero K gives 0
                ' instead of a division by zero.
                gv = CType(gq ^ 2 * (1 + gb * gy) * Att09.NbBou / fp, Single) 'resistance de la bride
            End If
            ' gw uses the applied per-bolt force go where gy used the bolt resistance gn. It feeds
            ' the lever factor.
            gw = CType(((fp * go / gq ^ 2 - 1) / gb), Single)
            gz = he + gh / 2
            ' The lever factor is hb = 1 + b'/(a_eff+d/2)·δ·gw/(1+δ·gw). It is kept at 1 or more,
            ' so fw never falls below go.
            hb = CType(1 + gp / gz * (gb * gw / (1 + gb * gw)), Single) 'effet levier
            If hb < 1 Then hb = 1
            fw = CType(go * hb, Single) 'effort reel
            ' The bolt stress and its ratio are updated only for a positive bolt area. Otherwise
            ' they keep their earlier values.
            If Att09.BouDia.surf > 0 Then
                Att09.Bou_Sigma = CType(fw / Att09.BouDia.surf, Single)
                Att09.Bou_txtrv = CType(Math.Round(Att09.Bou_Sigma / Att09.BouClasse.sig, 3), Single)
            End If

            'resumé:
            Att09.BridR_Np = gv
            ' nr comes from minis over the plate, tube and weld resistances.
            Att09.nr = CType(minis(gv, Att09.TUB_Nr, Att09.WLD_Nr, -939393, -939393, -939393, -939393), Single)
            If gv <> 0 Then
                ' When gv is zero the plate ratio is set to 2, which is above 1. txtrv then comes
                ' from maxis over the plate, bolt and weld ratios.
                Att09.BRD_txtrv = CType(Math.Round(fo / gv, 3), Single)
            Else
                Att09.BRD_txtrv = CType(2, Single)
            End If
            Att09.txtrv = CType(Math.Round(maxis(Att09.BRD_txtrv, Att09.Bou_txtrv, Att09.WLD_txtrv, -939393, -939393, -939393, -939393), 3), Single)
        End If
    End Sub

End Module
