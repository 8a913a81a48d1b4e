' Writes the tiges section of a footing report into the RTF engine, reading values from the qval
' table, the sys flags, module fields and the pied structure. It opens with a summary table of
' count, diameter, forces and stresses, then prints one spacing table for each direction X, Y and
' Z that has tiges. When sys(20) is 1 it adds length tables and, for the plaque type, the capacity
' breakdown. It ends with the additif 80 bending, shear and tension check. Each table started with
' RTFTab_LineStart or RTFTab_LineSTART is closed with RTFtab_end before the next one starts.
Option Strict Off
Option Explicit On

Imports IxveLin.mdl_pieds
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module BL02_module_PIEDS
    ''' <summary>
    ''' All output goes into rtf. When the computed count of tiges is zero, nothing is written at
    ''' all, not even the title.
    ''' </summary>
    Private Sub BL02_Ed_Tiges(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef xchang() As Short)
        ' X and Y contribute two rows each, Z only one. For example, qval(2,8)=1 and qval(2,9)=2
        ' give 4, and qval(2,18)=1 with qval(2,19)=4 adds 4, for a total of 8.
        Dim nbtige As Short = 2 * qval(2, 8) * qval(2, 9) + 2 * qval(2, 13) * qval(2, 14) + qval(2, 18) * qval(2, 19)

        If nbtige = 0 Then Exit Sub

        rtfPtitre(rtf, 252, "")

        RTFTab_LineStart(rtf, imag(489) & " " & imagex(287, pied.TIG.typ), True)
        RTFTab_Line(rtf, -84, nbtige)

        ' qval(2,5) is divided by 1000 before it is formatted as a dimension. The same scaled
        ' value is reused as L1D further down.
        RTFTab_LineDIM(rtf, imag(292) & " (\symbol f)", qval(2, 5) / 1000)
        ' sys(20)=1 switches on the extra computed lines. These are the hole diameter, section,
        ' tension per row and the admissible and maximum stresses.
        If sys(20) = 1 Then
            RTFTab_LineDIM(rtf, imag(-85) & " (\symbol f\sub tr \nosupersub )", pied.Platine_DiaTrou_ValCal)
            If ArTige > 0 Then RTFTab_LineSEC(rtf, "Section (A)", ArTige / 1000000.0)
        End If
        RTFTab_Line(rtf, 241, qval(2, 6))
        If sys(20) = 1 Then
            RTFTab_LineEFP(rtf, "Effort Traction/File (V)", qval(2, 7) / 1000)
            RTFTab_LinePRS(rtf, 210, sigmTigeAdm * 1000)
            If sigmTigeMax > 0 Then
                ' Chr(92) is a backslash, so the label carries an RTF \par break. The two formula
                ' parts are likewise joined with \par into the remark column.
                RTFTab_LinePRS(rtf, "Contrainte maximum " & Chr(92) & "par (maximum n°" & sigmTigeMax_numax & ")", sigmTigeMax * 1000, sigmTigeMax_f1 & "\par " & sigmTigeMax_f2)
            End If
        End If
        RTFTab_Line(rtf, imag(253) & " (\symbol y" & RTFindice("s") & ")", qval(2, 22))

        ' The admissible shear stress is stored in qval(2,25) and multiplied by 10 before it is
        ' formatted.
        RTFTab_LinePRSba(rtf, imag(289) & " (\symbol t" & RTFindice("s.adm") & ")", qval(2, 25) * 10, BL2_wtig_ts1 & "\par " & bL2_wtig_ts2)
        RTFtab_end(rtf)

        'Entraxes:
        'direction X:
        If qval(2, 8) > 0 Then
            RTFTab_LineStart(rtf, usinV(244, qval(2, 9), 0, 0, 0, 0))
            RTFTab_LineDIM(rtf, 245, qval(2, 10) / 100)
            RTFTab_LineDIM(rtf, 246, qval(2, 11) / 100)
            ' With 4 per row, the middle spacing is the total qval(2,2) minus twice the edge
            ' value. For example, qval(2,2)=5000 and qval(2,11)=1000 give (5000-2000)/100 = 30.
            ' With 2 per row, qval(2,12) is printed under label 247; in every other case it goes
            ' under 248.
            Select Case qval(2, 9)
                Case 4
                    RTFTab_LineDIM(rtf, 248, (qval(2, 2) - 2 * qval(2, 11)) / 100)
                    RTFTab_LineDIM(rtf, 249, qval(2, 12) / 100)
                Case 2
                    RTFTab_LineDIM(rtf, 247, qval(2, 12) / 100)
                Case Else
                    RTFTab_LineDIM(rtf, 248, qval(2, 12) / 100)
            End Select
            RTFtab_end(rtf)
        End If
        'direction Y:
        If qval(2, 13) > 0 Then
            RTFTab_LineStart(rtf, usinV(250, qval(2, 14), 0, 0, 0, 0))
            RTFTab_LineDIM(rtf, 245, qval(2, 15) / 100)
            RTFTab_LineDIM(rtf, 246, qval(2, 16) / 100)
            ' Uses the same rule as X, with the Y fields qval(2,15) to qval(2,17).
            Select Case qval(2, 14)
                Case 4
                    RTFTab_LineDIM(rtf, 248, (qval(2, 2) - 2 * qval(2, 16)) / 100)
                    RTFTab_LineDIM(rtf, 249, qval(2, 17) / 100)
                Case 2
                    RTFTab_LineDIM(rtf, 247, qval(2, 17) / 100)
                Case Else
                    RTFTab_LineDIM(rtf, 248, qval(2, 17) / 100)
            End Select
            RTFtab_end(rtf)
        End If
        'direction Z:
        If qval(2, 18) > 0 Then
            RTFTab_LineStart(rtf, usinV(251, qval(2, 19), 0, 0, 0, 0), True)
            RTFTab_LineDIM(rtf, 245, qval(2, 20) / 100)
            RTFTab_LineDIM(rtf, 246, qval(2, 21) / 100)
            ' The Z direction always derives its third line as the total minus twice the edge
            ' value, with no count-based choice.
            RTFTab_LineDIM(rtf, 247, (qval(2, 2) - qval(2, 21) * 2) / 100)
            RTFtab_end(rtf)
        End If

        If sys(20) = 1 Then
            'EFFORT RESISTANT TIGE:
            RTFTab_LineSTART(rtf, "Longueurs", True)
            ' The "Longueurs" table header is printed whenever sys(20)=1. Its lines appear only
            ' when an L1 length is stored in qval(2,23).
            If qval(2, 23) > 0 Then
                Dim L1D As Single = qval(2, 5) / 1000
                Dim txl1D As String = ""
                If BL2_wL1min_1 > "" Then txl1D = BL2_wL1min_1 & "\par " & BL2_wL1min_2
                RTFTab_LineDIM(rtf, imag(-92) & " minimum (L1mini)", qval(2, 24) / 100, txl1D)
                ' A warning is appended when the stored minimum exceeds L1. Because IIf evaluates
                ' both branches, Format_DIM is called even when no warning is shown.
                RTFTab_LineDIM(rtf, imag(-92) & " (L1)", qval(2, 23) / 100, IIf(qval(2, 24) > qval(2, 23), "< mini=" & Format_DIM(qval(2, 24) / 100) & " !!!!", ""))
                ' The extra lengths are multiples of the diameter L1D. crosse2D gives 2φ and 5φ/3,
                ' crosse3D gives 3φ and 2φ, and plaque gives 4φ and 0.6φ, the latter labelled 0.3r
                ' because r is 2φ. For example, φ=20 gives 80 and 12 for plaque. droite prints
                ' nothing extra.
                Select Case pied.TIG.typ
                    Case e_TypeTige.droite
                    Case e_TypeTige.crosse2D
                        RTFTab_LineDIM(rtf, -93, 2 * L1D)
                        RTFTab_LineDIM(rtf, -94, 5 * L1D / 3)
                    Case e_TypeTige.crosse3D
                        RTFTab_LineDIM(rtf, -93, 3 * L1D)
                        RTFTab_LineDIM(rtf, -94, 2 * L1D)
                    Case e_TypeTige.plaque
                        RTFTab_LineDIM(rtf, imag(256) & " (2r)", 4 * L1D, "=4\symbol f")
                        RTFTab_LineDIM(rtf, 257, 1.2 * L1D / 2, "=0.3r")
                End Select
                ' A positive d1 is printed as a value. Otherwise only the textual rule ">l1" is
                ' shown.
                If pied.TIG.d1 > 0 Then
                    RTFTab_LineDIM(rtf, "distance minimum à face massif" & Chr(92) & "par ou entre tiges (d1)", pied.TIG.d1)
                Else
                    RTFTab_Line(rtf, "distance minimum à face massif (d1)", ">l1")
                End If
            End If
            RTFtab_end(rtf)
            ' The plaque capacity table needs both the plaque type and a stored L1. Its lines only
            ' restate values already held in pied.TIG.
            If pied.TIG.typ = e_TypeTige.plaque And qval(2, 23) > 0 Then
                RTFTab_LineSTART(rtf, "Effort adm d'une tige avec plaque", True)
                Dim Ttxt As String = "=mini(l1,d1)\par "
                If pied.TIG.d1 > 0 Then
                    Ttxt = Ttxt & "=mini(" & valDIM(pied.TIG.LgD) & "," & valDIM(pied.TIG.d1) & ")"
                Else
                    Ttxt = Ttxt & "=l1"
                End If
                RTFTab_LineDIM(rtf, "distance v", pied.TIG.dst_v, Ttxt)
                Ttxt = "=\symbol p*\symbol f*\symbol t" & RTFindice("s.adm") & "*l1"
                ' When coef_d1 differs from 1, the divisor is shown in both the symbolic formula
                ' and the numeric substitution, so the two lines stay consistent.
                If pied.TIG.coef_d1 <> 1 Then Ttxt = Ttxt & " /(1+\symbol f/d1)²"
                Ttxt = Ttxt & "\par =\symbol p*" & valDIM(pied.TIG.dia) & "*" & Format_PRSba(pied.TIG_tauS) & "*" & valDIM(pied.TIG.LgD)
                If pied.TIG.coef_d1 <> 1 Then Ttxt = Ttxt & " /" & Math.Round(pied.TIG.coef_d1, 4)
                RTFTab_LineEFP(rtf, "- Effort adm de la partie droite", pied.TIG.Ld_Nx, Ttxt)
                Ttxt = "=3*\symbol s" & RTFindice("bc") & "*\symbol p* (r²- \symbol f²/4) * (1 - r/v)"
                Ttxt = Ttxt & "\par =3* " & valPRSba(pied.BET.fc) & "*\symbol p*(" & valDIM(pied.TIG.dsq_r) & "²-" & valDIM(pied.TIG.dia) & "²/4)*(1-" & valDIM(pied.TIG.dsq_r) & "/" & valDIM(pied.TIG.dst_v) & ")"
                ' When the plaque capacity equals Np exactly, the remark states that it was capped
                ' by Np.
                If pied.TIG.Dq_Nx = pied.TIG.Np Then Ttxt = Ttxt & "\par limité par Np_tige=" & Format_EFP(pied.TIG.Np)
                RTFTab_LineEFP(rtf, "- Effort adm de la plaque", pied.TIG.Dq_Nx, Ttxt)
                RTFTab_LineEFP(rtf, "- Effort adm total", pied.TIG_dsq_Nadm)
                RTFtab_end(rtf)
            End If
        End If

        'FLEXION/CISAILLEMENT-TRACTION EN TETE DES TIGES D UN PIED selon additif 80,
        '          article 4.6.4 cahier CM66
        If pied.PRE_e > 0 And pied.TIG.PRE_NoShear Then
            RTFSTL(rtf, 1)
            RTFPRINT(rtf, "Platine soudée sur plaque préscellée", True, False, False)
            RTFSTL(rtf, 1)
        End If

        ' The additif 80 block appears only when it is flagged and has a positive maximum ratio.
        ' Its closing RTFtab_end sits inside this If.
        If pied.Tige_Add80 And pied.Tige_Add80_TxMax > 0 Then
            RTFTab_LineSTART(rtf, "Vérification flexion-cisaillement-traction selon additif 80 article 4.64", True, True, 7.5)
            RTFTab_LineTX(rtf, "Taux travail maximum dans tige", pied.Tige_Add80_TxMax)
            ' ED02_TigeAdd80 nonzero adds the detailed breakdown under the summary ratio.
            If ED02_TigeAdd80 <> 0 Then
                Dim nucmb As CmbAuto_Module.t_NewNuCmb = pied.Tige_Add80_nucmbmax
                Dim sz As String = CasMax_Libellé(nucmb)
                ' Base encodes the source of the governing case. Values below -1000 are personal
                ' combinations numbered -Base-1000, so -1003 gives 3. Other negatives are weighted
                ' loadings numbered -Base. Positives are automatic combinations, and zero prints
                ' no source line.
                Select Case nucmb.Base
                    Case Is < -1000
                        Dim ncmb As Short = -nucmb.Base - 1000
                        RTFTab_Line(rtf, "donné par combinaison perso n°", ncmb, CBU_Module.ncmb(ncmb), sz)
                    Case Is < 0
                        Dim ncas As Short = -nucmb.Base
                        RTFTab_Line(rtf, "donné par chargement pondéré n°", ncas, COMMUN.ncas(ncas), sz)
                    Case Is > 0
                        RTFTab_Line(rtf, "donné par combinaison auto", "", "", sz)
                End Select
                RTFTab_Line(rtf, "Réactions:", "", "", "")
                RTFTab_LineEFP(rtf, "- horizontale", pied.Tige_Add80_nucmbmax_Rx)
                ' The sign of the vertical reaction picks the label. Positive means compression,
                ' negative means uplift, and zero adds nothing.
                Select Case pied.Tige_Add80_nucmbmax_Ry
                    Case Is > 0
                        sz = " (compression)"
                    Case Is < 0
                        sz = " (soulèvement)"
                    Case 0
                        sz = ""
                End Select
                RTFTab_LineEFP(rtf, "- verticale" & sz, pied.Tige_Add80_nucmbmax_Ry)
                ' Under Option Strict Off the numeric moment is tested as a Boolean, so the line
                ' is printed only for a nonzero value.
                If pied.Tige_Add80_nucmbmax_Mz Then RTFTab_LineMOM(rtf, "- Moment", pied.Tige_Add80_nucmbmax_Mz)

                'EFFORTS dans une tige:
                RTFTab_Line(rtf, "Efforts dans une tige", "", "", "")
                RTFTab_LineEFP(rtf, "- traction (N)", pied.Tige_Add80_Nx)
                RTFTab_LineEFP(rtf, "- cisaillement (V)", pied.Tige_Add80_Vy)
                RTFTab_LineDIM(rtf, "Excentrement (exc)", pied.TIG.exc, "=" & pied.TIG.exc_F2)
                RTFTab_LineEFP(rtf, "- flexion (M)", pied.Tige_Add80_Mz, "=V*exc")

                'EFFORTS RESISTANTS d'une tige:
                RTFTab_Line(rtf, "Efforts résistants d'une tige", "", "", "")
                RTFTab_LinePRS(rtf, "contrainte admissible (\symbol s\sub adm \nosupersub )", pied.Tige_SigAdm)
                RTFTab_LineSEC(rtf, "section d'une tige (Ap)", pied.Tige_Add80_Ap)

                RTFTab_LineEFP(rtf, "- Effort normal plastique (Np)", pied.TIG.Np, "=Ap*\symbol s\sub adm \nosupersub ")
                RTFTab_LineEFP(rtf, "- Effort tranchant plastique (Vp)", pied.TIG.VP, "=0.58*Ap*\symbol s\sub adm \nosupersub ")

                RTFTab_LineDIM(rtf, "Diamètre cisaillé", pied.TIG.DiaCis)
                ' When Wpl rounds to zero in the DIM3 format, it is printed with three decimals
                ' through the RTF conversion instead. The default conversion is used if the
                ' current coefficient is 0.
                If CDbl(FormatDIM3(pied.TIG.Wpl)) = 0 Then
                    Dim Cvt_DIM3 As t_tabunit
                    If RTF_cvDIM3.coef = 0 Then
                        Cvt_DIM3 = RTFdef_cvDIM3
                    Else
                        Cvt_DIM3 = RTF_cvDIM3
                    End If
                    RTFTab_Line(rtf, "Module plastique (Wpl)", VB6.Format(pied.TIG.Wpl * Cvt_DIM3.coef, "0.000"), Unit_DIM3())
                Else
                    RTFTab_LineDIM3(rtf, "Module plastique (Wpl)", pied.TIG.Wpl)
                End If
                RTFTab_LineMOM(rtf, "- Moment plastique (Mp)", pied.TIG.MP, "=Wpl * \symbol s\sub adm \nosupersub ")
                RTFTab_LineMOM(rtf, "- Moment ultime (Mu)", pied.Tige_Add80_Mu, "=[1-(N/Np)²]*Mp, article 4.54")

                'PRESENTATION DES VERIFICATIONS (article 4.4.1)
                RTFTab_LineTX(rtf, "coefficient rVN", pied.Tige_Add80_rapVN, "=V/Vp + 0.2*N/Np  \symbol p")
                Dim alerte As Boolean
                ' When rVN exceeds 1, the alert is always raised. Otherwise the alert depends on
                ' TxMax. rVN up to 0.3 checks M/Mu, and above 0.3 it first prints Muv and then
                ' checks M/Muv. Every branch prints TxMax as the value.
                If pied.Tige_Add80_rapVN > 1 Then
                    alerte = pied.Tige_Add80_rapVN > 1
                    RTFTab_LineTX(rtf, "Vérification rVN <1", pied.Tige_Add80_TxMax, IIf(alerte, "!!!!", ""), alerte)
                Else
                    alerte = pied.Tige_Add80_TxMax > 1
                    If pied.Tige_Add80_rapVN <= 0.3 Then
                        RTFTab_LineTX(rtf, "rVN <0.3 -> Vérification M/Mu <1", pied.Tige_Add80_TxMax, IIf(alerte, "!!!!", ""), alerte)
                    Else
                        RTFTab_LineMOM(rtf, "Moment ultime avec V (Muv)", pied.Tige_Add80_Muv, "=1.05* [Mu-(V/Vp)²*Mp]/Rac[1-(V/Vp)²]")
                        RTFTab_LineTX(rtf, "rVN >0.3 Vérification M/Muv <1", pied.Tige_Add80_TxMax, IIf(alerte, "!!!!", ""), alerte)
                    End If
                End If
            End If
            RTFtab_end(rtf)
        End If
    End Sub
End Module
