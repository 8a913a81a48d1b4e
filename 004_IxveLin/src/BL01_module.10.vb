' Derives allowed minimum and maximum values for the plate, HRS/HRI, ERS/ERI, S, NF, SP, A61/A62,
' S21/S22 and NB1/NB2 dimensions. It checks the current values in plx against those bounds and
' shows them on Encas_Main_Form unless ModeBatch is set. BL1_calHplMin drives the work: it sets
' dBordMini, dBoulMini, dBordMaxi and dBoulMaxi from BL1_dtr and BL1_emini, then works through the
' dimensions in order. The module-level BL1_ bounds are shared state, so later bounds read ones
' computed earlier in the same pass. s2test_sub and nb1_gosub only give meaningful results after
' BL1_calHplMin has set BL1_debord, BL1_a8 and the distance limits.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module BL01_module

#Region "Variables Modes Analytique-GEOMETRIE"

    ''' <summary>
    ''' A comma list followed by one As clause gives every name that type, so ess, esi and esi2 are
    ''' all Single; each Short list below works the same way.
    ''' </summary>
    Public ess, esi, esi2 As Single
    Public htbr As Single
    Public ValeursDébloquées As Boolean

    ''' <summary>
    ''' Most bounds are Short, so a Single expression assigned to them is rounded to the nearest
    ''' integer (ties to even) under Option Strict Off.
    ''' </summary>
    Public BL1_a6, BL1_db, BL1_a8, BL1_a8min, BL1_a8max As Short
    Public BL1_cs2 As Single
    Public BL1_hPLmin, BL1_hPLmax As Short
    Public BL1_hRXSmin, BL1_hRXSmax As Short
    Public BL1_hRXImin, BL1_hRXImax As Short
    Public BL1_eRXmin, BL1_eRXmax As Short
    Public BL1_bPLmin, BL1_bPLmax As Short
    Public BL1_HSmini, BL1_HSmaxi As Short
    Public BL1_ePLmin, BL1_ePLmax As Short
    Public BL1_Smin, BL1_Smax As Short
    Public BL1_spmin, BL1_spmax As Short
    Public BL1_nfmin, BL1_nfmax As Short
    Public BL1_a61min, BL1_a61max, BL1_a62min, BL1_a62max As Short
    Public BL1_s2min, BL1_s2max, BL1_s1min, BL1_s1max As Short
    Public BL1_nb1min, BL1_nb1max, BL1_nb2min, BL1_nb2max As Short
    Public BL1_dBoulMiniS As Single
    Public BL1_kemini, BL1_kemaxi As Short
    Public BL1_dBordMiniS As Single
    Public BL1_dBoulMaxiS As Single
    Public BL1_cle As Short
    Public BL1_DMINS2, BL1_DMINS1, BL1_DMINA As Single
    Public BL1_a4s, BL1_a4i As Short
    Public BL1_dtr As Short
    ''' <summary>
    ''' Set by test_gosub: False when the bounds are inverted, or when checking is on and the value
    ''' lies outside them.
    ''' </summary>
    Public BL1_ok As Boolean
    ''' <summary>
    ''' BL1_debord is written by BL1_calHplMin and read by s2test_sub to shorten the span for the
    ''' second bolt row, so BL1_calHplMin must run first.
    ''' </summary>
    Public BL1_debord, BL1_emini As Single

    Public ASOUAPL, ASOURPL2, ASOUSPL2 As Single

    ''' <summary>
    ''' Most writes to this form are skipped in ModeBatch, but BL1_ecrcmb on cmbNB2PL is called
    ''' regardless.
    ''' </summary>
    Public Encas_Main_Form As BL_ASS
#End Region

    ''' <summary>
    ''' Reports without changing X only when ModeBatch or ValeursDébloquées holds and BatchVerif or
    ''' ValeursDébloquées is also set. In every other case X is clamped. f tells whether the bounds
    ''' are ordered and is forced True when values are unlocked.
    ''' </summary>
    Private Sub test_gosub(ByRef f As Boolean, ByRef Min As Short, ByRef max As Short, ByRef d As String, ByRef X As Short)
        Dim Gosub_Faite As Boolean = False
        f = Min <= max
        BL1_ok = f
        If (ModeBatch Or ValeursDébloquées) Then
            If Not f Then MsgBatch_Add("bornes mini et maxi de " & d & " incorrectes : mini=" & CStr(Min) & " > maxi=" & CStr(max))
            If BatchVerif Or ValeursDébloquées Then
                If f And (X < Min Or X > max) Then
                    MsgBatch_Add("valeur " & d & "=" & CStr(X) & "  hors limites : mini=" & CStr(Min) & ", maxi=" & CStr(max))
                    BL1_ok = False
                End If
                If ValeursDébloquées Then f = True
                Gosub_Faite = True
            End If
        End If
        ' With inverted bounds the clamp ends at zero: Min=10, max=5, X=7 becomes 10, then 5, then
        ' 0, and BL1_ok is cleared.
        If Gosub_Faite = False Then
            If X < Min Then X = Min
            If X > max Then X = max
            If max < Min Then X = 0 : BL1_ok = False
        End If

    End Sub

    ''' <summary>
    ''' Selects the first item whose valtxt value equals X. If none matches, X is appended as text
    ''' and selected, so the combo always ends showing X.
    ''' </summary>
    Public Sub BL1_ecrcmb(ByRef cmb As System.Windows.Forms.ComboBox, ByVal X As Single)
        Dim i As Short
        With cmb
            For i = 0 To .Items.Count - 1
                If valtxt(VB6.GetItemString(cmb, i)) = X Then
                    .SelectedIndex = i : Exit Sub
                End If
            Next i
            .Items.Add(CStr(X))
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub

    ''' <summary>
    ''' Lists every integer from nbmin to nbmax and selects Nb after clamping it ByRef. For example,
    ''' 2..4 with Nb=7 lists 2, 3, 4 and selects 4. With inverted bounds the combo is only disabled
    ''' and keeps its items.
    ''' </summary>
    Private Sub BL1_IniLstNb(ByRef cmb As System.Windows.Forms.ComboBox, ByVal nbmin As Short, ByVal nbmax As Short, ByRef Nb As Short)
        Dim i As Short
        If ValeursDébloquées Then
            nbmin = 0 : nbmax = maxi(nbmax, 10)
        End If
        ' A Boolean stored in a Short gives -1 or 0, which Enabled reads back as True or False; i
        ' is then reused as the loop counter.
        i = nbmin <= nbmax
        With cmb
            .Enabled = i
            If i Then
                .Items.Clear()
                If Nb < nbmin Then Nb = nbmin
                If Nb > nbmax Then Nb = nbmax
                For i = nbmin To nbmax
                    .Items.Add(CStr(i))
                    If i = Nb Then .SelectedIndex = .Items.Count - 1
                Next i
            End If
        End With
    End Sub

    ''' <summary>
    ''' Thickness runs from a quarter of BL1_dtr to twice BL1_db, rounded into Short, so BL1_dtr=18
    ''' gives 4.5, stored as 4.
    ''' </summary>
    Private Sub LimiteEpl()
        BL1_ePLmin = 0.25 * BL1_dtr
        BL1_ePLmax = 2 * BL1_db
        If Not ModeBatch Then
            With Encas_Main_Form
                .lblEPLmaxi.Text = CStr(BL1_ePLmax)
                .lblEPLmini.Text = CStr(BL1_ePLmin)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Computes the count ranges BL1_nb1min/max and, when a second row exists, BL1_nb2min/max, then
    ''' checks plx.sr1.n and plx.sr2.n. The caller's locals arrive shifted: its y111 is yb1 here,
    ''' its yb1 is y8, and its ymax2, EH2 and yb2 become Ymin, Ymax and ymax2.
    ''' </summary>
    Private Sub s2test_sub(ByRef Ymin As Single, ByRef Ymax As Single, ByRef ymax2 As Single, ByRef yb1 As Single, ByRef s1Test As Short,
                           ByRef dymin As Short, ByRef y8 As Single, ByRef s2test As Short, ByRef f2test As Short)
        ymax2 = htb - (ess + ASOUSPL2 + BL1_cle)
        If renx.sec.h > 0 Then
            ' With sr2.a set, BL01_CalculNB sizes the first row over yb1 up to htb + sr2.a,
            ' leaving at least dymin before the second row.
            If plx.sr2.a > 0 Then
                dymin = maxi(BL1_dBoulMiniS, plx.sr2.a + BL1_cle + ess)
                Call BL01_CalculNB(BL1_nb1min, BL1_nb1max, s1Test, htb + plx.sr2.a - yb1, dymin, dBoulMaxi)
            Else
                ' The window is set at bolt distances from y8, bolt distances from htbr + a4i, or
                ' edge distances from htbr + ASOUSPL2, whichever applies first.
                If BL1_a8 > 0 Then
                    Ymax = y8 - dBoulMini : Ymin = y8 - dBoulMaxi
                Else
                    If BL1_a4i > 0 Then
                        Ymax = htbr + BL1_a4i - dBoulMini : Ymin = htbr + BL1_a4i - dBoulMaxi
                    Else
                        Ymax = htbr + ASOUSPL2 - dBordMini : Ymin = htbr + ASOUSPL2 - dBordMaxi
                    End If
                End If
                Call nb1_gosub(Ymin, Ymax, ymax2, yb1, s1Test)
            End If
        Else
            If BL1_a8 > 0 Then
                ' With BL1_a8 set, ymax2 also loses 2*BL1_cle + 2.
                ymax2 = ymax2 - BL1_cle - BL1_cle - 2 : Ymax = htb - ess - BL1_a8 - dBoulMini : Ymin = htb - ess - BL1_a8 - dBoulMaxi
            Else
                If BL1_a4i > 0 Then
                    Ymax = htb + BL1_a4i - dBoulMini : Ymin = htb + BL1_a4i - dBoulMaxi
                Else
                    Ymax = htb + ASOUSPL2 - dBordMini : Ymin = htb + ASOUSPL2 - dBordMaxi
                End If
            End If
            Call nb1_gosub(Ymin, Ymax, ymax2, yb1, s1Test)
        End If
        Call BL1_VerifDimPla("NB1", BL1_nb1min, BL1_nb1max, plx.sr1.n)

        If renx.sec.h > 0 And plx.sr2.a > 0 Then
            If BL1_a8 > 0 Then
                dymin = maxi(BL1_dBoulMiniS, 2 * BL1_cle + 2)
                Call BL01_CalculNB(BL1_nb2min, BL1_nb2max, s2test, y8 - htb - plx.sr2.a, dymin, dBoulMaxi)
            Else
                dymin = maxi(dBordMini, esi2 + ASOUSPL2 + BL1_cle)
                Call BL01_CalculNB(BL1_nb2min, BL1_nb2max, s2test, -BL1_debord + plx.h - htb - plx.sr2.a, dymin, dBordMaxi)
            End If
            ' f2test is nonzero during the S22 search, so NB2 is verified only on the final call,
            ' where f2test is 0.
            If Not f2test Then Call BL1_VerifDimPla("NB2", BL1_nb2min, BL1_nb2max, plx.sr2.n)
        Else
            plx.sr2.n = 0
        End If
    End Sub

    Public Sub BL1_calHplMin()
        Dim yb1 As Single
        Dim s1Test As Short
        Dim dymin As Short
        Dim b As Single
        Dim yb2 As Single
        Dim ymax2 As Single
        Dim EH2 As Single
        Dim ESO1 As Single
        Dim s2test As Short
        Dim f2test As Short
        Dim ht2min As Single
        Dim hr1min As Single
        Dim yb11, y111 As Single
        Dim ht1 As Short
        Dim X As Single, Y As Single
        Dim Wfl As Single

        Call BL1_VerifBlsExt("S", BL1_a4s) : Call BL1_VerifBlsExt("I", BL1_a4i)
        BL1_emini = plx.e : If typ_enc1 = e_typ_enc1.POUPOT And BL1_emini > poto.tf Then BL1_emini = poto.tf
        ' Example with atmosX=0, BL1_dtr=22, BL1_emini=20 and kPVs=0: dBordMini=33, dBoulMini=66,
        ' dBordMaxi=120, and dBoulMaxi=154 (7*22, under the 15*20=300 cap).
        If atmosX <> 0 Then
            BL1_kemini = 10 : BL1_kemaxi = 30 : dBordMini = BL1_dtr : dBoulMini = 2 * BL1_dtr
        Else
            BL1_kemini = 6 : BL1_kemaxi = 15 : dBordMini = 1.5 * BL1_dtr : dBoulMini = 3 * BL1_dtr
        End If
        BL1_dBoulMiniS = dBoulMini
        dBordMaxi = BL1_kemini * BL1_emini
        If kPVs > 0 Then
            dBoulMaxi = BL1_kemaxi * BL1_emini
        Else
            If atmosX <> 0 Then
                dBoulMaxi = 10 * BL1_dtr
            Else
                dBoulMaxi = 7 * BL1_dtr
            End If
            If dBoulMaxi > BL1_kemaxi * BL1_emini Then dBoulMaxi = BL1_kemaxi * BL1_emini
        End If
        BL1_dBoulMaxiS = dBoulMaxi
        ' HR bounds are the offset a4 plus the edge-distance range. ER runs from the larger of 6
        ' and 80% of the thinner of trax.tw/trax.tf up to 1.5*trax.tf.
        BL1_hRXSmin = BL1_a4s + dBordMini : BL1_hRXSmax = BL1_a4s + dBordMaxi
        BL1_hRXImin = BL1_a4i + dBordMini : BL1_hRXImax = BL1_a4i + dBordMaxi
        BL1_eRXmin = maxi(6, mini(trax.tw, trax.tf) * 0.8)
        BL1_eRXmax = trax.tf * 1.5
        Call BL1_VerifDimRaidExt("S", BL1_a4s, plx.rxs, BL1_hRXSmin, BL1_hRXSmax)
        ' HRI and the offset-based A8 bounds apply only when renx.sec.h is 0. Otherwise A8 keeps
        ' dBordMini below esi and ASOUSPL2, and 999 leaves it open above.
        If renx.sec.h = 0 Then
            Call BL1_VerifDimRaidExt("I", BL1_a4i, plx.rxi, BL1_hRXImin, BL1_hRXImax)
            If BL1_a4i = 0 Then
                BL1_a8min = maxi(BL1_dBordMiniS - ess - ASOUSPL2, BL1_DMINS1)
                BL1_a8max = 999
            Else
                BL1_a8min = maxi(BL1_dBoulMiniS - ess - BL1_a4i, BL1_DMINS1)
                BL1_a8max = dBoulMaxi - ess - BL1_a4i
            End If
        Else
            BL1_a8min = maxi(dBordMini - esi - ASOUSPL2, BL1_DMINS1)
            BL1_a8max = 999
        End If
        If plx.src.a > 0 Then
            Call BL1_VerifDimPla("A8", BL1_a8min, BL1_a8max, plx.src.a)
        Else
            Call BL1_AffiDimPla("A8", BL1_a8min, BL1_a8max)
        End If
        BL1_a8 = plx.src.a
        ' Height starts at htbr. It adds the upper projection (edge range past a4s, or the entered
        ' HRS width), then the lower one the same way. Without a lower offset it adds ers/BL1_cs2
        ' plus ASOUSPL2 or ASOURPL2.
        BL1_hPLmin = htbr : BL1_hPLmax = BL1_hPLmin
        If BL1_a4s > 0 Then
            If plx.rxs.b = 0 Then
                BL1_hPLmin = BL1_hPLmin + BL1_a4s + dBordMini : BL1_hPLmax = BL1_hPLmax + BL1_a4s + dBordMaxi
            Else
                BL1_hPLmin = BL1_hPLmin + plx.rxs.b : BL1_hPLmax = BL1_hPLmax + maxi(BL1_hRXSmax, plx.rxs.b)
            End If
        Else
            BL1_hPLmin = BL1_hPLmin + ASOUSPL2 : BL1_hPLmax = BL1_hPLmax + ASOUSPL2
        End If
        yb1 = htbr - esi - BL1_a8
        If BL1_a4s > 0 Then
            BL1_debord = maxi(BL1_a4s + dBordMini, plx.rxs.b)
        Else
            BL1_debord = ASOUSPL2
        End If
        If BL1_a4i > 0 Then
            If plx.rxi.b = 0 Then
                BL1_hPLmin = BL1_hPLmin + BL1_a4i + dBordMini : BL1_hPLmax = BL1_hPLmax + BL1_a4i + dBordMaxi
            Else
                BL1_hPLmin = BL1_hPLmin + plx.rxi.b : BL1_hPLmax = BL1_hPLmax + maxi(BL1_hRXImax, plx.rxi.b)
            End If
        Else
            If plx.ers > 0 Then BL1_hPLmin = BL1_hPLmin + plx.ers / BL1_cs2 : BL1_hPLmax = BL1_hPLmax + plx.ers / BL1_cs2
            If renx.sec.h > 0 Then
                BL1_hPLmin = BL1_hPLmin + ASOUSPL2 : BL1_hPLmax = BL1_hPLmax + ASOUSPL2
            Else
                BL1_hPLmin = BL1_hPLmin + ASOURPL2 : BL1_hPLmax = BL1_hPLmax + ASOURPL2
            End If
        End If
        ' With A8 set, hPLmax less BL1_debord may sit at most dBordMaxi above yb1. Any excess,
        ' plus 1, is removed, but never below hPLmin.
        If BL1_a8 > 0 Then
            yb11 = BL1_hPLmax - BL1_debord
            If yb11 - yb1 > dBordMaxi Then BL1_hPLmax = BL1_hPLmax + CShort(dBordMaxi - (yb11 - yb1)) - 1 : If BL1_hPLmax < BL1_hPLmin Then BL1_hPLmax = BL1_hPLmin
        End If
        ' A zero-width height range is widened by 10.
        If BL1_hPLmax = BL1_hPLmin Then BL1_hPLmax = BL1_hPLmax + 10
        ' Width is at most trax.b (capped at dBoulMaxi) plus two maximal edge distances. It is at
        ' least trax.tw plus twice dBordMini, BL1_cle and ASOUAPL.
        X = trax.b
        If trax.b > dBoulMaxi Then X = dBoulMaxi
        BL1_bPLmax = X + 2 * dBordMaxi
        BL1_bPLmin = 2 * ((dBordMini + BL1_cle) + ASOUAPL) + trax.tw
        BL1_HSmini = trax.b : BL1_HSmaxi = trax.b
        ' b is poto.tw plus twice Wfl and BL1_cle, and the plate must span b plus two edge
        ' distances. b is read again only under the same POUPOT test.
        If typ_enc1 = e_typ_enc1.POUPOT Then
            If poto.b < BL1_HSmini Then BL1_HSmini = poto.b
            If poto.b > BL1_HSmaxi Then BL1_HSmaxi = poto.b
            Wfl = Math.Abs(poto.r)
            If ENC_RaidAme_Type = 2 And EpRaidAme > Wfl Then Wfl = EpRaidAme
            b = poto.tw + 2 * Wfl + 2 * BL1_cle
            If BL1_bPLmin < b + 2 * dBordMini Then BL1_bPLmin = b + 2 * dBordMini
        End If
        If BL1_HSmini > BL1_bPLmin Then BL1_bPLmin = BL1_HSmini
        If typ_enc1 = e_typ_enc1.POUPOT And BL1_bPLmax > BL1_HSmaxi Then BL1_bPLmax = BL1_HSmaxi
        Call BL1_VerifDimPla("H", BL1_hPLmin, BL1_hPLmax, plx.h)
        Call BL1_VerifDimPla("B", BL1_bPLmin, BL1_bPLmax, plx.b)
        Call LimiteEpl() : Call BL1_VerifDimPla("E", BL1_ePLmin, BL1_ePLmax, plx.e)

        'Détermination des bornes de la dimension S et du nombre de plis
        BL1_Smin = maxi(trax.tw + 2 * BL1_DMINA, BL1_dBoulMiniS)
        If typ_enc1 = e_typ_enc1.POUPOT And BL1_Smin < b Then BL1_Smin = b
        ' Y is plx.b, or poto.b when narrower, unless typ_enc1 is POUPOU.
        Y = plx.b
        If typ_enc1 <> e_typ_enc1.POUPOU And poto.b < Y Then Y = poto.b

        BL1_Smax = mini(Y - dBoulMini, BL1_dBoulMaxiS)
        Dim scom As Short

        ' NF must be 4 when the margin (Y - S)/2 exceeds dBordMaxi, and may be 4 only when an SP
        ' range exists. If 4 is forced but only 2 is allowed, Smin is raised to Y - 12*BL1_emini
        ' (Y=300, emini=20 gives 60) when that lies in (Smin, Smax], and the loop repeats. The
        ' raised Smin fails the strict test next time, so there are at most two passes.
        Do
            Call BL1_VerifDimPla("S", BL1_Smin, BL1_Smax, plx.s)
            BL1_spmax = mini((Y - plx.s) / 2 - dBordMini, BL1_dBoulMaxiS)
            BL1_spmin = dBoulMini
            BL1_nfmin = 2
            If (Y - plx.s) / 2 > dBordMaxi Then BL1_nfmin = 4
            BL1_nfmax = 2
            If BL1_spmax > BL1_spmin Then BL1_nfmax = 4
            Call BL1_VerifDimPla("NF", BL1_nfmin, BL1_nfmax, plx.Nf)
            If BL1_nfmin > BL1_nfmax Then
                scom = Y - 12 * BL1_emini
                If BL1_Smin < scom And scom <= BL1_Smax Then
                    BL1_Smin = scom
                    Continue Do
                End If
            End If
            Exit Do
        Loop

        With Encas_Main_Form
            ' NF is selectable only when its bounds differ; SP is usable only for 4 and is blanked
            ' for 2.
            If Not ModeBatch Then .cmbNFPL.Enabled = BL1_nfmin <> BL1_nfmax : .txtSPPL.Enabled = plx.Nf = 4
            If plx.Nf = 2 Then
                If Not ModeBatch Then .txtSPPL.Text = "" : .lblSPPLmaxi.Text = "" : .lblSPPLmini.Text = ""
            Else
                Call BL1_VerifDimPla("SP", BL1_spmin, BL1_spmax, plx.sp)
            End If
        End With
        BL1_a61min = BL1_DMINS2
        If BL1_a4s > 0 Then
            BL1_a61max = dBoulMaxi - ess - BL1_a4s
        Else
            BL1_a61max = 999
        End If
        Call BL1_VerifDimPla("A61", BL1_a61min, BL1_a61max, plx.sr1.a)
        ht2min = BL1_a6 + BL1_a4s + ess
        hr1min = ht2min - ESO1 - plx.rdsup.ep
        If renx.sec.h > 0 Then
            BL1_a62min = BL1_DMINS2 : BL1_a62max = 20 * BL1_dtr
            If plx.sr2.a = 0 Then Call BL1_AffiDimPla("A62", BL1_a62min, BL1_a62max) Else Call BL1_VerifDimPla("A62", BL1_a62min, BL1_a62max, plx.sr2.a)
        End If
        ' Row spacings are capped by dBoulMaxi and floored at the larger of 2*BL1_cle + 3 and the
        ' minimum bolt distance. With a second row, S21 is also cut so the first row leaves dymin
        ' before htb + sr2.a.
        BL1_s2max = dBoulMaxi : BL1_s1max = BL1_s2max
        s1Test = plx.sr1.s : y111 = ess + plx.sr1.a
        If renx.sec.h > 0 Then
            If plx.sr2.a > 0 Then
                ht1 = htb + plx.sr2.a - y111 - maxi(BL1_dBoulMiniS, plx.sr2.a + BL1_cle + ess)
                If ht1 < BL1_s1max Then BL1_s1max = ht1
            End If
        End If
        BL1_s2min = maxi(2 * BL1_cle + 3, BL1_dBoulMiniS) : BL1_s1min = BL1_s2min
        Call BL1_VerifDimPla("S21", BL1_s1min, BL1_s1max, s1Test)
        If renx.sec.h > 0 Then
            f2test = plx.sr2.a > 0
            With Encas_Main_Form
                If Not ModeBatch Then .txtS22PL.Enabled = f2test : .cmbNB2PL.Enabled = f2test
            End With
            ' Without sr2.a the second row is cleared in plx and on the form, and cmbNB2PL is set
            ' to 0 through BL1_ecrcmb.
            If Not f2test Then
                Call BL1_AffiDimPla("S22", BL1_s2min, BL1_s2max)
                plx.sr2.s = 0 : plx.sr2.n = 0
                With Encas_Main_Form
                    If Not ModeBatch Then .txtS22PL.Text = ""
                    Call BL1_ecrcmb(.cmbNB2PL, 0)
                End With
            Else
                ' Steps S22 down from s2max by 1 until the NB2 range is non-empty or s2min is
                ' reached; that value becomes the new S22 maximum.
                s2test = BL1_s2max : f2test = True
                Do
                    Call s2test_sub(ymax2, EH2, yb2, y111, s1Test, dymin, yb1, s2test, f2test)
                    If BL1_nb2min <= BL1_nb2max Or s2test = BL1_s2min Then Exit Do
                    s2test = s2test - 1
                Loop
                BL1_s2max = s2test
                Call BL1_VerifDimPla("S22", BL1_s2min, BL1_s2max, plx.sr2.s)
            End If
        Else
            plx.sr2.a = 0 : plx.sr2.s = 0 : plx.sr2.n = 0
        End If
        ' Final pass with the actual S22 and f2test=0, so both rows' counts are verified.
        s2test = plx.sr2.s : f2test = 0
        Call s2test_sub(ymax2, EH2, yb2, y111, s1Test, dymin, yb1, s2test, f2test)
    End Sub

    ''' <summary>
    ''' Turns the window above yb1 into a row-count range. Example: yb1=100, s1Test=70, Ymin=200,
    ''' Ymax=350 gives max Int(250/70)+1=4 and min 100/70+1.5=2.93, stored as 3. A zero spacing
    ''' means exactly one.
    ''' </summary>
    Private Sub nb1_gosub(ByRef Ymin As Single, ByRef Ymax As Single, ByRef ymax2 As Single, ByRef yb1 As Single, ByRef s1Test As Short)
        Ymax = mini(Ymax, ymax2)
        If s1Test = 0 Then
            BL1_nb1max = 1 : BL1_nb1min = 1
        Else
            BL1_nb1max = Int((Ymax - yb1) / s1Test) + 1
            BL1_nb1min = (Ymin - yb1) / s1Test + 1.5
            If BL1_nb1min < 1 Then BL1_nb1min = 1
        End If
    End Sub

    ''' <summary>
    ''' c selects the upper ("S") or lower ("I") controls. With no a4 everything is blanked; with a4
    ''' but no width only the HR range is shown; otherwise the width is checked and ER is checked or
    ''' its range shown. rx is ByRef, so its e and l settings reach the caller, with l set to 2*rx.b
    ''' only when a thickness is given.
    ''' </summary>
    Private Sub BL1_VerifDimRaidExt(ByRef c As String, ByRef a4 As Short, ByRef rx As Trex, ByRef hrxmin As Short, ByRef hrxmax As Short)
        With Encas_Main_Form
            If a4 > 0 Then
                If Not ModeBatch Then
                    If c = "S" Then .txtHRsPL.Enabled = True Else .txtHRiPL.Enabled = True
                End If
                If rx.b = 0 Then
                    Call BL1_AffiDimPla("HR" & c, hrxmin, hrxmax)
                    If Not ModeBatch Then If c = "S" Then .cmbERSPL.Enabled = False Else .cmbERiPL.Enabled = False
                    rx.e = 0 : rx.l = 0
                Else
                    Call BL1_VerifDimPla("HR" & c, hrxmin, hrxmax, rx.b)
                    If Not ModeBatch Then
                        If c = "S" Then .cmbERSPL.Enabled = True Else .cmbERiPL.Enabled = True
                    End If
                    If rx.e = 0 Then Call BL1_AffiDimPla("ER" & c, BL1_eRXmin, BL1_eRXmax) : rx.l = 0 Else Call BL1_VerifDimPla("ER" & c, BL1_eRXmin, BL1_eRXmax, rx.e) : rx.l = 2 * rx.b
                End If
            Else
                If Not ModeBatch Then
                    If c = "S" Then
                        .txtHRsPL.Enabled = False : .txtHRsPL.Text = "" : .cmbERSPL.Enabled = False : .cmbERSPL.Text = ""
                        .lblHRsPLmini.Text = "" : .lblHRsPLmaxi.Text = "" : .lblERSPLmini.Text = "" : .lblERSplMaxi.Text = ""
                    Else
                        .txtHRiPL.Enabled = False : .txtHRiPL.Text = "" : .cmbERiPL.Enabled = False : .cmbERiPL.Text = ""
                        .lblHRIPLmini.Text = "" : .lblHRiPLmaxi.Text = "" : .lblERiPLmini.Text = "" : .lblERiPLmaxi.Text = ""
                    End If
                End If
                rx.e = 0 : rx.l = 0
            End If
        End With
    End Sub

End Module
