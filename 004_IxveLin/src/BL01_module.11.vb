' Derives weld throats, angle coefficients and section dimensions for a beam end, possibly with a
' haunch under it, and uses them to size plates and show plate ranges. IniCalcul must run first:
' it reads the slope angle, beam, haunch and plate data, then fills the caller's sin/cos/tan
' tables, the module fields for flange and web dimensions, the rounded weld throats and EfNorMax.
' PredimEPL_sub then reads ASOUSPL2, ASOUAPL and the clearance fields to search a plate thickness.
' BL1_AffiDimPla writes a min/max range to the main form and sets BL1_ok for both interactive and
' batch runs.
Partial Module BL01_module
    '=== Type
    Public hss As Single
    Public eas As Single
    Public ha As Single
    Public hsi As Single
    Public eai As Single
    Public BL1_ar1 As Single

    '=== poutre
    Public ASOUCP As Single     'Congé
    Public ASOUART As Single    'Renfort d'âme
    Public ASOURPL1 As Single    'Raidisseur P.L. accroissement
    Public ASOUSPL1 As Single
    Public ASOURRT As Single
    Public ASOUSRT1 As Single
    Public ASOUTP As Single
    Public ASOUSRT2 As Single
    Public SOUART As Single
    Public SOUSRT As Single

    ''' <summary>
    ''' BL1_ok is set before the batch exit, so batch callers still get the range test. The code d
    ''' is matched without regard to case. An unknown code only sets BL1_ok, and an empty range (Min
    ''' &gt; max) disables the input.
    ''' </summary>
    Private Sub BL1_AffiDimPla(ByRef d As String, ByRef Min As Short, ByRef max As Short)
        BL1_ok = Min <= max
        If ModeBatch Then Exit Sub
        With Encas_Main_Form
            Select Case UCase(d)
                Case "ERI"
                    .lblERiPLmini.Text = CStr(Min) : .lblERiPLmaxi.Text = CStr(max)
                    .cmbERiPL.Enabled = BL1_ok
                Case "ERS"
                    .lblERSPLmini.Text = CStr(Min) : .lblERSplMaxi.Text = CStr(max)
                    .cmbERSPL.Enabled = BL1_ok
                Case "HRI"
                    .lblHRIPLmini.Text = CStr(Min) : .lblHRiPLmaxi.Text = CStr(max)
                    .txtHRiPL.Enabled = BL1_ok
                Case "HRS"
                    .lblHRsPLmini.Text = CStr(Min) : .lblHRsPLmaxi.Text = CStr(max)
                    .txtHRsPL.Enabled = BL1_ok
                Case "S21"
                    .lblS21PLmini.Text = CStr(Min) : .lblS21PLmaxi.Text = CStr(max)
                    .txtS21PL.Enabled = BL1_ok
                Case "S22"
                    .lblS22PLmini.Text = CStr(Min) : .lblS22PLmaxi.Text = CStr(max)
                    .txtS22PL.Enabled = BL1_ok
                Case "A61"
                    .lblA61PLmini.Text = CStr(Min) : .lblA61PLmaxi.Text = CStr(max)
                    .txtA61PL.Enabled = BL1_ok
                Case "A62"
                    .lblA62PLmini.Text = CStr(Min) : .lblA62PLmaxi.Text = CStr(max)
                    .txtA62PL.Enabled = BL1_ok
                Case "A8"
                    .lblA8PLmini.Text = CStr(Min) : .lblA8PLmaxi.Text = CStr(max)
                    .txtA8PL.Enabled = BL1_ok
            End Select : End With
    End Sub

    '-------------------------------------------------------------------
    '                            IniCalcul
    '-------------------------------------------------------------------
    Private Sub IniCalcul(ByRef sINF() As Single, ByRef COSF() As Single, ByRef TANF() As Single, ByRef ADR As Single, ByRef cs1 As Single, ByRef l As Single, ByRef ar2 As Single)
        ' The three arrays must accept indexes up to 11, because IniCalcul writes to index 11.
        Dim i As Short
        ' Indexes 1 to 3 default to a zero angle, with sin 0 and cos 1.
        For i = 1 To 3
            sINF(i) = 0 : COSF(i) = 1 : TANF(i) = 0
        Next
        ' Indexes 4 to 8 default to 45 degrees (0.707 ≈ cos 45°, tan 1). Indexes 9 and 10 are
        ' written only in the haunch branch.
        For i = 1 To 5
            COSF(i + 3) = 0.707 : sINF(i + 3) = 0.707
            TANF(i + 3) = 1
        Next
        COSF(11) = 0.707 : sINF(11) = 0.707
        '----------------------------------
        BL1_ar1 = (ang * PI / 180)
        ' With ang = 0, cs1 = 1 and htb = trax.h. A sloped beam shows a taller vertical cut, h /
        ' cos.
        cs1 = Math.Cos(BL1_ar1) : htb = trax.h / cs1
        hss = trax.b : eas = trax.tw : ess = trax.tf / cs1
        ' A positive haunch height selects the haunched geometry. Otherwise the lower-flange
        ' values copy the upper ones.
        If (renx.sec.h > 0) Then
            hsi = renx.sec.b : eai = renx.sec.tw
            l = renx.lng - (poto.h / 2)
            ' ar2 is the angle of the haunch's lower edge: its rise over l is the beam slope plus
            ' the haunch height. For example, ang = 0, l = 1000 and sec.h = 200 give ar2 =
            ' atan(0.2) ≈ 0.197 rad.
            ar2 = Math.Atan(((Math.Tan(BL1_ar1) * l) + renx.sec.h) / l)
            BL1_cs2 = Math.Cos(ar2) : esi = renx.tf / BL1_cs2
            ' This is the clear height between the two flanges, using thicknesses measured along
            ' the cut.
            ha = (trax.h / cs1) - ess + renx.sec.h - esi
            htbr = htb + renx.sec.h
        Else
            htbr = htb : hsi = hss : eai = eas : esi = ess
            ar2 = BL1_ar1 : ha = (trax.h / cs1) - (2 * ess)
            BL1_cs2 = cs1
        End If
        '-----------------------------------------------------------------
        '   Calcul des coefficients inf(HC.02.3-2.1) ang = j(Beta)        j
        '                                                                 j
        '-----------------------------------------------------------------
        If ang <> 0 Then
            ' When ang = 0 the defaults already hold these values, so recomputation is skipped.
            COSF(1) = Math.Cos(BL1_ar1) : sINF(1) = Math.Sin(BL1_ar1)
            TANF(1) = Math.Tan(BL1_ar1)
            COSF(4) = Math.Cos(BL1_ar1 + PI / 4) : sINF(4) = Math.Sin(BL1_ar1 + PI / 4)
            COSF(5) = Math.Cos(PI / 4 - BL1_ar1 / 2)
            sINF(5) = Math.Sin(PI / 4 - BL1_ar1 / 2)
            COSF(6) = Math.Cos(PI / 4 + BL1_ar1 / 2)
            sINF(6) = Math.Sin(PI / 4 + BL1_ar1 / 2)
        End If
        If (renx.sec.h > 0) Then
            ' With ar1 = 0 and ar2 = 0.197, ADR ≈ 1.571 − 0.197 = 1.374 rad.
            ADR = (PI / 2) - ar2 + BL1_ar1
            '-----------------------------------------------------------------
            '   Calcul des coefficients inf(HC.02.3-2.2)                      
            '-----------------------------------------------------------------
            COSF(2) = Math.Cos(ar2) : sINF(2) = Math.Sin(ar2)
            TANF(2) = Math.Tan(ar2)
            COSF(7) = Math.Cos(PI / 4 - ar2 / 2)
            sINF(7) = Math.Sin(PI / 4 - ar2 / 2)
            COSF(8) = Math.Cos(PI / 4 + ar2 / 2)
            sINF(8) = Math.Sin(PI / 4 + ar2 / 2)
            COSF(9) = Math.Cos((ar2 - BL1_ar1) / 2)
            sINF(9) = Math.Sin((ar2 - BL1_ar1) / 2)
            COSF(10) = Math.Cos(((BL1_ar1 - ar2) / 2) + PI / 2)
            sINF(10) = Math.Sin(((BL1_ar1 - ar2) / 2) + PI / 2)
            '-----------------------------------------------------------------
            '   Calcul des coefficients inf(HC.02.3-1.4.1)                    
            '    cos de l'angle de rotation de la section en rotule plastique 
            '-----------------------------------------------------------------
            COSF(11) = Math.Cos(PI / 4 - BL1_ar1)
            sINF(11) = Math.Sin(PI / 4 - BL1_ar1)
            '-----------------------------------------------------------------
            '   Choix de l'angle opposé à la direction de la charge          
            '   Suivant l'angle H (penché ou non pnch)                        
            '-----------------------------------------------------------------
            COSF(3) = Math.Cos(ADR)
        End If
        '------------------------------------------------------------------
        '               calcul des épaisseurs de soudure               
        '------------------------------------------------------------------
        SOUSPL = EpSou1p(trax.tf, plx.ewf) : SOUAPL = EpSou1p(trax.tw, plx.eww)
        ' The stiffener welds reuse the flange weld, and the web reinforcement weld reuses the web
        ' weld.
        SOURPL = SOUSPL : SOUART = SOUAPL : SOUSRT = SOUSPL

        '-------------------------------------------------------------------
        '               Epaisseur de soudure majorée
        '-------------------------------------------------------------------
        ASOUART = SOUART * 1.414 : ASOUAPL = SOUAPL * 1.414
        'Raidisseur P.L. accroissement 
        ASOUSPL1 = -Int(-SOUSPL / COSF(5)) : ASOUSPL2 = -Int(-SOUSPL / COSF(6))
        ASOURPL1 = -Int(-SOURPL / COSF(7)) : ASOURPL2 = -Int(-SOURPL / COSF(8))
        ' COSF(9) and COSF(10) are set only when a haunch exists. Without one, ASOUSRT1 and
        ' ASOUSRT2 keep their earlier values.
        If renx.sec.h > 0 Then ASOUSRT1 = -Int(-SOUSRT / COSF(9)) : ASOUSRT2 = -Int(-SOUSRT / COSF(10))

        '-----------------
        'Semelle P.Lam    
        SOUCP = EpSou1p(plx.rdinf.ep, plx.rdinf.ew) : ASOUCP = SOUCP * 1.414
        SOUTP = EpSou1p(plx.rdsup.ep, plx.rdsup.ew) : ASOUTP = SOUTP * 1.414
        '-----------------
        'Renfort d'âme          
        SOURRT = EpSou1p(renx.rdt.ep, renx.rdt.ew) : ASOURRT = SOURRT * 1.414
        '••••••••••••••••••••••••••••••••••••••••••••••••••••••••••
        EfNorMax = 0
        ' Only rows 1 to 5 with a nonzero column 3 count. For example, column-1 values −12.5 and 8
        ' give 12.5, which is scaled to 12500. If no row qualifies, the result is 0.
        For i = 1 To 5 : If effCM(i, 3) <> 0 Then
                EfNorMax = Math2d.maxi(EfNorMax, Math.Abs(effCM(i, 1)))
            End If
        Next : EfNorMax = EfNorMax * 1000
        '••••••••••••••••••••••••••••••••••••••••••••••••••••••••••
    End Sub

    '-------------------------------------------------------------------
    '                           PredimEPL
    '              épaisseur en toutes hypothèses
    '-------------------------------------------------------------------
    Private Sub PredimEPL_sub(ByRef ELM As Single, ByRef epl As Single)
        ' The loop raises epl by 1 from the caller's value until a test passes. The test sits at
        ' the loop end, so one pass always runs, even when epl starts above 50.
        Do
            ELM = epl
            ' For beam-to-column joints the working thickness ELM cannot exceed the column flange
            ' thickness.
            If typ_enc1 = e_typ_enc1.POUPOT And epl > poto.tf Then ELM = poto.tf
            '•••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••
            BL1_Smax = 15 * ELM
            BL1_Smin = trax.b - 12 * ELM
            '•••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••
            If 6 * ELM >= 1.5 * BL1_dtr Then
                ' The three empty branches skip the window test and fall through to the thickness
                ' test below.
                If ASOUSPL2 + BL1_cle + 1.5 * BL1_dtr > 4 * BL1_dtr + 6 * ELM Then
                ElseIf 2 * (1.5 * BL1_dtr + BL1_cle + ASOUAPL) + trax.tw > 15 * ELM + 12 * ELM Then
                ElseIf 1.5 * BL1_dtr + BL1_cle + ASOUSPL2 > (4 * BL1_dtr) + 6 * ELM Then
                Else
                    ' The window is then clamped: the upper bound to the beam width, the lower
                    ' bound to the web plus two welds and clearances.
                    If trax.b < BL1_Smax Then BL1_Smax = trax.b
                    If BL1_Smin < trax.tw + 2 * (ASOUAPL + BL1_cle) Then BL1_Smin = trax.tw + 2 * (ASOUAPL + BL1_cle)
                    ' An empty window keeps the search going only while ELM is under 2 × BL1_db
                    ' (and under the column flange for POUPOT). Otherwise the current epl is
                    ' accepted.
                    If typ_enc1 = e_typ_enc1.POUPOT And BL1_Smin > BL1_Smax And ELM < 2 * BL1_db And ELM < poto.tf Then
                        GoTo suivant
                    ElseIf typ_enc1 <> e_typ_enc1.POUPOT And BL1_Smin > BL1_Smax And ELM < 2 * BL1_db Then
                        GoTo suivant
                    Else : Exit Sub
                    End If
                End If
                '•••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••
            End If
            ' Both non-empty branches lead to the next thickness. The search stops when ELM
            ' reaches 2 × BL1_db or the column flange thickness.
            If typ_enc1 = e_typ_enc1.POUPOT And ELM < 2 * BL1_db And ELM < poto.tf Then
            ElseIf ELM < 2 * BL1_db And ELM < poto.tf Then
            Else : Exit Sub ' semelle du raidisseur suffisante
            End If
            '•••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••••
suivant:
            ' Each failed pass raises the thickness by 1.
            epl = epl + 1
        Loop Until epl > 50
        ' The loop exits with epl = 51, so the result is capped back to 50.
        epl = 50
    End Sub

End Module
