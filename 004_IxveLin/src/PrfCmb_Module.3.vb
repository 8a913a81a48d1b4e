' Computes, for one assembly code, the positions of the lines that describe two profiles assembled
' on one face. p1's and p2's dimensions become full and half sizes, and the branch for
' Math.Abs(jcod) appends positions to lv (counted by nlv) and lc (counted by NLC). The sign of
' jcod picks a variant: either a separate branch, or the finished positive layout passed to
' PrfCmb_Elev_rot180. Many branches also pass the lists to PrfCmb_Elev_Sym. The list helpers all
' receive the same counters and arrays, so entries build up in call order, and both lists go
' through Math2d.TriSng at the end.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports METAL

Partial Module PrfCmb_Module

    ''' <summary>Détermination des mesures d'une CAE assemblée par éléments sur une face priv1-priv2</summary>
    ''' <param name="jcod">Famille de CAE </param>
    ''' <param name="Je1">Entrefer </param>
    ''' <param name="nlv">Nb de lignes verticales définissant la position des autres éléments (diaphragmes ou autres) perpendiculairement à la face priv1-priv2 (valeur renvoyée)</param>
    ''' <param name="lv">Abscisses des lignes verticales (tableau de Single, valeur renvoyée)</param>
    ''' <param name="fLC">Indicatrice de position horizontale de la CAE par rapport à la face priv1-priv2</param>
    Public Sub PrfCmb_Elev(ByVal jcod As e_cmbprf, ByVal p1 As Tprof, ByVal p2 As Tprof, _
                           ByVal Je1 As Single, ByRef nlv As Short, ByRef lv() As Single, _
                           ByRef fLC As Boolean, ByRef NLC As Short, ByRef lc() As Single, _
                           ByVal Je2 As Single, _
                           ByVal Jr1 As Boolean, ByVal Jr2 As Boolean)

        ' ecart is the running position handed to the list helpers; sign and nsign are the pair
        ' passed with it to msk_gosub, PrfCmb_Elev_msk and the K1/I1 helpers.
        Dim ecart As Single, sign As Single, nsign As Single
        Dim d1l As Single, d1 As Single, d1l2 As Single, d1b As Single
        Dim laile As Single, decal As Single, d3 As Single
        Dim h3 As Single, h4 As Single
        Dim prt As Single, ssh1 As Single, prt2 As Single, ssh2 As Single
        Dim d1f As Single, d1f2 As Single
        Dim prl As Single, d2 As Single, prl2 As Single, d2l2 As Single
        Dim vs As Single, vs2 As Single
        Dim Jm(8) As Single
        ' lc_temp and lv_temp (indices 0 to 20) are only handed to PrfCmb_Elev_rot180 as working
        ' arrays; nothing else in this method reads them.
        Dim lc_temp(20) As Single, lv_temp(20) As Single
        ' hdemi is the half extent chosen by cases 8701-8704, 703 and 704; ecartl and ecartr are
        ' the two edge positions compared in case 7803.
        Dim hdemi As Single, ecartl As Single, ecartr As Single

        ' vs is half the gap Je1 (Je1 = 10 gives vs = 5); cases 601, 105, 301, 501, 801, 802 and
        ' the negative forms of 701 and 702 offset their lines by it.
        vs = Je1 / 2
        ' prl, prt, d1l and d1f copy p1's h, tw, b and tf. The branches work from these copies,
        ' except where p1's fields are read directly, as in 7803, 7110 and the height tests of the
        ' 81xx cases.
        prl = p1.h
        prt = p1.tw
        d1l = p1.b
        d1f = p1.tf
        ssh1 = prt / 2
        '---------------------------
        d2 = prl / 2
        ' d2 and d1 are p1's half height and half width, so the pairs ±d2 and ±d1 span p1 centred
        ' on zero; h = 200 and b = 100 give d2 = 100 and d1 = 50.
        d1 = d1l / 2
        '------------------------------------
        nlv = 0 : NLC = 0
        ' Same mapping for p2: prl2, prt2, d1l2 and d1f2 take h, tw, b and tf. Both counts were
        ' set to zero just before, so the inline appends write their first entry at index 1.
        prl2 = p2.h : prt2 = p2.tw : d1l2 = p2.b : d1f2 = p2.tf
        ' The halves d2l2, d1b and ssh2 are taken once, before any Jr2 swap. A branch that swaps
        ' full sizes and also reads their halves has to swap the halves too, as 7803, 7110 and
        ' 3104 do.
        d2l2 = prl2 / 2 : d1b = d1l2 / 2 : ssh2 = prt2 / 2
        '------------------------------------------------------------
        vs2 = Je2 / 2

        ' Only the magnitude selects the family; the sign is tested again inside it. A code whose
        ' magnitude matches no Case adds nothing, so both counts are still 0 when they reach
        ' Math2d.TriSng.
        Select Case Math.Abs(jcod)
            '----------------------------------------------------------
            Case 7803
                ' With Jr2 set, p2's width/height pair and its halves go through Math2d.swap
                ' before any position below is computed from them.
                If Jr2 Then ' permutation de l'épaisseur du profile support
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(d1b, d2l2)
                End If
                d3 = (p1.h - d1l2) / 2 - p1.tf

                ' ecart is the centre about which p2's extent ecart ± d2l2 is laid: half of (p1
                ' width − p2 height) plus the gap. With b = 200, prl2 = 100 and Je1 = 10, ecart =
                ' 60.
                ecart = (p1.b - prl2) / 2 + Je1
                ' ecartl is p2's lower edge; ecartr is one web thickness in from p1's negative
                ' edge. In the example, ecartl = 10 and, with tw = 9, ecartr = −91, so ecart is
                ' kept.
                ecartl = ecart - prl2 / 2
                ecartr = -p1.b / 2 + p1.tw
                ' When the edge would fall below ecartr, ecart is reset so that ecart − prl2/2
                ' equals ecartr exactly. For b = 200, prl2 = 300, tw = 9, Je1 = 0: ecart = −50 and
                ' ecartl = −200 < −91, so ecart becomes 59 and the edge sits at −91.
                If ecartl < ecartr Then ecart = p1.tw + (prl2 - p1.b) / 2

                ' Lines at d1 and −d1 span p1's width. The lc entry −d1 + prt sits one web
                ' thickness in from the negative side.
                lv_gosub(d1, nlv, lv)
                lc_gosub(-d1 + prt, NLC, lc)
                lv_gosub(-d1, nlv, lv)

                ' 1er masques
                sign = d1 : nsign = -sign
                ' Both masks use the pair −d1, d1 and sit at p2's two faces ecart ± d2l2. The lc
                ' entry between them is one p2 flange thickness inside the upper face.
                msk_gosub(ecart + d2l2, nsign, sign, nlv, NLC, lv, lc)
                lc_gosub(ecart + d2l2 - d1f2, NLC, lc)
                ' 2eme masques
                msk_gosub(ecart - d2l2, nsign, sign, nlv, NLC, lv, lc)

                ' A negative code reuses the positive layout and passes it, with fLC and the two
                ' working arrays, to PrfCmb_Elev_rot180; the same pattern recurs in the other
                ' families.
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 7110
                If Jr2 Then ' permutation de l'épaisseur du profile support
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(d1b, d2l2)
                End If

                ' Same placement as 7803 with a different limit. If p2's lower edge ecart − prl2/2
                ' lies below half the web, ecart becomes (tw + prl2)/2, which puts that edge at
                ' exactly tw/2. For b = 100, prl2 = 120, Je1 = 0, tw = 9: ecart = −10, edge −70 <
                ' 4.5, so ecart = 64.5.
                ecart = (p1.b - prl2) / 2 + Je1
                If ecart - prl2 / 2 < p1.tw / 2 Then ecart = (p1.tw + prl2) / 2
                lv_gosub(d1, nlv, lv)

                ' 1er masques
                sign = d1 : nsign = -sign
                msk_gosub(ecart + d2l2, nsign, sign, nlv, NLC, lv, lc)
                lc_gosub(ecart + d2l2 - d1f2, NLC, lc)
                ' 2eme masques
                msk_gosub(ecart - d2l2, nsign, sign, nlv, NLC, lv, lc)

                ' ±ssh1 go to lc after p2's masks, and −d1 closes lv; entries are appended in the
                ' order of these calls.
                lc_gosub(ssh1, NLC, lc)
                lc_gosub(-ssh1, NLC, lc)
                lv_gosub(-d1, nlv, lv)

                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 7109, 7802
                ' Les 2 profiles supports sont à la même hauteur
                If Jr2 Then
                    ' Width/height and web/flange thickness of p2 go through Math2d.swap; d2l2 and
                    ' d1b are not touched, and this branch does not read them.
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(prt2, d1f2)
                End If
                ' Positions run down from d2: p1's face, its flange inside d2 − d1f, one p2 flange
                ' below that in lc, then p2's far face after subtracting prl2. With d2 = 100, d1f
                ' = 10, d1f2 = 8, prl2 = 150 this gives 100, 90, 82 and −60.
                lv_gosub(d2, nlv, lv)
                ecart = d2 - d1f
                lv_gosub(ecart, nlv, lv)
                lc_gosub(ecart - d1f2, NLC, lc)
                ecart -= prl2
                ' Only the last position depends on the sign: lv for a positive code, lc for a
                ' negative one. This family then goes to PrfCmb_Elev_Sym instead of
                ' PrfCmb_Elev_rot180.
                If jcod > 0 Then
                    lv_gosub(ecart, nlv, lv)
                Else
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 3802
                If Jr2 Then
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(prt2, d1f2)
                End If
                ' ecart is where p2 starts. If p2's width d1l2 is less than the clear depth prl −
                ' 2·d1f between p1's flanges, it starts one web in from −d1; otherwise it starts
                ' at d1. For prl = 200, d1f = 10, d1l2 = 150 < 180, it starts at −d1 + prt.
                If d1l2 < prl - 2 * d1f Then
                    ecart = -d1 + prt
                Else
                    ecart = d1
                End If
                lv_gosub(d1, nlv, lv)
                lc_gosub(-d1 + ssh1, NLC, lc)
                lv_gosub(-d1, nlv, lv)
                ' lc entries sit one p2 flange thickness inside each face, ecart and ecart + prl2.
                ' The mask at the far face ecart + prl2 uses the pair −d1, d1.
                lc_gosub(ecart + d1f2, NLC, lc)
                lc_gosub(ecart + prl2 - d1f2, NLC, lc)
                sign = d1 : nsign = -sign
                msk_gosub(ecart + prl2, nsign, sign, nlv, NLC, lv, lc)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 3105
                If Jr2 Then
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(prt2, d1f2)
                End If
                lv_gosub(d1, nlv, lv)
                lc_gosub(ssh1, NLC, lc)
                ' Same width test as 3802, but the start is measured from zero: prt when p2 fits
                ' between the flanges, d1 otherwise.
                If d1l2 < prl - 2 * d1f Then
                    ecart = prt
                Else
                    ecart = d1
                End If
                lc_gosub(ecart + d1f2, NLC, lc)
                lc_gosub(ecart + prl2 - d1f2, NLC, lc)
                sign = d1 : nsign = -sign
                msk_gosub(ecart + prl2, nsign, sign, nlv, NLC, lv, lc)
                ' PrfCmb_Elev_Sym always runs here, and PrfCmb_Elev_rot180 follows it for a
                ' negative code.
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 3801, 3101, 3102
                ' This condition covers every positive code of the three and −3101. −3801 and
                ' −3102 take the two other branches.
                If jcod > 0 Or Math.Abs(jcod) = 3101 Then
                    If Jr2 Then
                        Math2d.swap(d1b, d2l2)
                        Math2d.swap(prt2, d1f2)
                    End If
                    ' Positive codes put a line at d1b and masks at d2 and d2 − d1f with the pair
                    ' ±d1b. −3101 instead puts lines at d2 and d2 − d1f and one mask at d1b with
                    ' the pair ±d2.
                    If jcod > 0 Then
                        sign = d1b : nsign = -sign
                        lv_gosub(sign, nlv, lv)
                        msk_gosub(d2, nsign, sign, nlv, NLC, lv, lc)
                        msk_gosub(d2 - d1f, nsign, sign, nlv, NLC, lv, lc)
                        lv_gosub(d1b, nlv, lv)
                    Else
                        lv_gosub(d2, nlv, lv)
                        lv_gosub(d2 - d1f, nlv, lv)
                        sign = d2 : nsign = -sign
                        msk_gosub(d1b, nsign, sign, nlv, NLC, lv, lc)
                    End If
                    ' Both sub-branches add lc at d1b − prt2, one p2 web thickness inside d1b.
                    lc_gosub(d1b - prt2, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 3801 Then
                    sign = d2 : nsign = -sign
                    lv_gosub(d2, nlv, lv)
                    ' This lc entry uses p2's flange thickness before the Jr2 swap, while the mask
                    ' and the next lc entry use the values after it. Moving the swap above this
                    ' line would change this entry.
                    lc_gosub(d2 - d1f2, NLC, lc)
                    If Jr2 Then
                        Math2d.swap(d1b, d2l2)
                        Math2d.swap(prt2, d1f2)
                    End If
                    msk_gosub(d1b, nsign, sign, nlv, NLC, lv, lc)
                    lc_gosub(d1b - d1f2, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    If Jr2 Then
                        Math2d.swap(d1l2, prl2)
                        Math2d.swap(prt2, d1f2)
                    End If
                    sign = d1 : nsign = -sign
                    lv_gosub(sign, nlv, lv)
                    ' For −3102, d3 is p1's full width when p2's width exceeds the clear depth prl
                    ' − 2·d1f, else p1's web thickness. The mask then sits at prl2 + d3, e.g. 100
                    ' + 8 = 108 when p2 fits.
                    If d1l2 > prl - 2 * d1f Then
                        d3 = d1l
                    Else
                        d3 = prt
                    End If
                    ecart = prl2 + d3
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    lc_gosub(ecart - d1f2, NLC, lc)
                    ' The two lc entries at ssh1 and ssh1 + d1f2 do not depend on d3.
                    lc_gosub(ssh1 + d1f2, NLC, lc)
                    lc_gosub(ssh1, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 3103
                If Jr2 Then
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(prt2, d1f2)
                End If
                ' Positions from d2 + prl2 down to −d2: p2's far face and its two flange insides,
                ' then p1's face and flange inside on both sides. With d2 = 100, prl2 = 120, d1f2
                ' = 8, d1f = 10 this gives 220, lc 212 and 108, 100, 90, −90, −100.
                lv_gosub(d2 + prl2, nlv, lv)
                lc_gosub(d2 + prl2 - d1f2, NLC, lc)
                lc_gosub(d2 + d1f2, NLC, lc)
                lv_gosub(d2, nlv, lv)
                lv_gosub(d2 - d1f, nlv, lv)
                lv_gosub(-(d2 - d1f), nlv, lv)
                lv_gosub(-d2, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 3104
                ' With Jr2, all three pairs of p2 go through Math2d.swap, halves included.
                If Jr2 Then
                    Math2d.swap(d1l2, prl2)
                    Math2d.swap(d1b, d2l2)
                    Math2d.swap(prt2, d1f2)
                End If
                ' Positive: the upper run of 3103 without the negative side, then PrfCmb_Elev_Sym.
                ' Negative: a line at p2's half width d1b, one mask at d1, and lc at d1b − prt2
                ' and ssh1.
                If jcod > 0 Then
                    lv_gosub(d2 + prl2, nlv, lv)
                    lc_gosub(d2 + prl2 - d1f2, NLC, lc)
                    lc_gosub(d2 + d1f2, NLC, lc)
                    lv_gosub(d2, nlv, lv)
                    lv_gosub(d2 - d1f, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    sign = d1b : nsign = -sign
                    lv_gosub(d1b, nlv, lv)
                    msk_gosub(d1, nsign, sign, nlv, NLC, lv, lc)
                    lc_gosub(d1b - prt2, NLC, lc)
                    lc_gosub(ssh1, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 601
                If jcod > 0 Then
                    ' Positive 601 stacks p1 above the half gap: prl + vs, one flange lower, and
                    ' vs. With prl = 200, d1f = 10, Je1 = 10 this gives 205, 195 and 5.
                    ecart = prl + vs
                    lv_gosub(ecart, nlv, lv)
                    ecart -= d1f
                    lv_gosub(ecart, nlv, lv)
                    lv_gosub(vs, nlv, lv)
                Else
                    ' This branch appends inline (counter first, then the element at the new
                    ' count) rather than through the helpers, so its entries land at index 1
                    ' because both counts are still 0.
                    nlv = nlv + 1
                    lv(nlv) = d2
                    NLC = NLC + 1
                    lc(NLC) = ssh1
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 6401
                ' Inline appends: p2's far face d2 + prl2, its flange inside, p1's face d2, and an
                ' lc entry one p1 web thickness inside d2.
                If jcod > 0 Then
                    nlv = nlv + 1
                    lv(nlv) = d2 + prl2
                    nlv = nlv + 1
                    lv(nlv) = d2 + prl2 - d1f2
                    nlv = nlv + 1
                    lv(nlv) = d2
                    NLC = NLC + 1
                    lc(NLC) = d2 - prt
                Else
                    ' Negative 6401 uses p2's half width d1b both as the line and as the mask
                    ' pair. lc gets ssh2 and d2 − prt; the second of these is appended after the
                    ' mask.
                    sign = d1b
                    nsign = -d1b
                    nlv = nlv + 1
                    lv(nlv) = d1b
                    NLC = NLC + 1
                    lc(NLC) = ssh2
                    msk_gosub(d2, nsign, sign, nlv, NLC, lv, lc)
                    NLC = NLC + 1
                    lc(NLC) = d2 - prt
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 6402
                ' 6402 has no sign test, so both signs give the same sequence. Masks at d2, d2 +
                ' prl2 and d2 + prl2 − d1f2 all use the pair ±d1b.
                sign = d1b
                nsign = -d1b
                lv_gosub(d1b, nlv, lv)
                lc_gosub(ssh2, NLC, lc)
                msk_gosub(d2, nsign, sign, nlv, NLC, lv, lc)
                lc_gosub(d2 - prt, NLC, lc)
                ecart = d2 + prl2
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart -= d1f2
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5113, 5101
                ' Five lines: both faces ±d2, both flange insides, and d2 + prt2 beyond the
                ' positive face. With d2 = 100, d1f = 10, prt2 = 8 this gives −100, −90, 90, 100
                ' and 108.
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2 + d1f
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5112, 5103
                ' Positive codes of both values place p2's web below p1's negative face: −(d2 +
                ' prt2), −d2 and −d2 + d1f, then PrfCmb_Elev_Sym.
                If jcod > 0 Then
                    ecart = -(d2 + prt2)
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lv_gosub(ecart, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 5112 Then
                    ' −5112 puts a line at d2l2 and masks with the pair ±d2l2 at vs and vs + d1l2.
                    ' lc gets vs + d1b ∓ ssh2, p2's web on each side of vs + d1b. With Je1 = 10,
                    ' d1l2 = 100, ssh2 = 4: masks at 5 and 105, lc at 51 and 59.
                    ecart = d2l2
                    lv_gosub(ecart, nlv, lv)
                    sign = d2l2
                    nsign = -d2l2
                    ecart = vs
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = vs + d1b - ssh2
                    lc_gosub(ecart, NLC, lc)
                    ecart = vs + d1b + ssh2
                    lc_gosub(ecart, NLC, lc)
                    ecart = vs + d1l2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' −5103 adds three masks with the pair ±d2l2 at −d1, −d1b and −ssh1; it adds
                    ' no line or lc entry itself.
                    nsign = -d2l2
                    sign = d2l2
                    ecart = -d1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d1b
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -ssh1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 105
                ' Like positive 601 with one more line at vs + d1f, so p1's flange thickness is
                ' marked at both ends.
                If jcod > 0 Then
                    ecart = prl + vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = prl + vs - d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = vs + d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = vs
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative: a line at d1 and lc at ssh1, then PrfCmb_Elev_Sym.
                    ecart = d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = ssh1
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5601
                If jcod > 0 Then
                    ' Positive 5601 puts p1 above p2's half height: prl + d2l2, one flange lower,
                    ' and d2l2. With prl = 200, d1f = 10, d2l2 = 60 this gives 260, 250 and 60.
                    ecart = prl + d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart -= d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = d2l2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ecart = d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = ssh1
                    lc_gosub(ecart, NLC, lc)
                    ' Negative adds one mask at ssh2 with the pair ±d1, after the d1 line and the
                    ' ssh1 lc entry.
                    sign = d1
                    nsign = -d1
                    ecart = ssh2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 8401, 8402
                ' h3 is p2's clear depth h − 2·tf. When p1 is taller than h3, h4 comes from
                ' Math.Sqrt of Math2d.car(d2) minus Math2d.car(h3/2), plus d1b. Otherwise h4 =
                ' (prl − d1l2)/2 + prt2; for prl = 200, d1l2 = 100, prt2 = 8 that gives 58.
                h3 = p2.h - 2 * p2.tf
                If prl > h3 Then
                    h4 = Math.Sqrt(Math2d.car(d2) - Math2d.car(h3 / 2)) + d1b
                Else
                    h4 = (prl - d1l2) / 2 + prt2
                End If
                ' The inner Select repeats the magnitude test so that 8401 and 8402 share h4. 8401
                ' reaches its negative form through rotation; 8402 has a separate branch for it.
                Select Case Math.Abs(jcod)
                    Case 8401
                        ecart = d2
                        lc_gosub(ecart, NLC, lc)
                        ecart = d2 - prt
                        lc_gosub(ecart, NLC, lc)
                        ' Lines at h4 ∓ d1b and lc at h4 + d1b − prt2. With h4 = 58, d1b = 50,
                        ' prt2 = 8 this gives lines at 8 and 108 and lc at 100.
                        ecart = h4 - d1b
                        lv_gosub(ecart, nlv, lv)
                        ecart = h4 + d1b
                        lv_gosub(ecart, nlv, lv)
                        ecart = h4 + d1b - prt2
                        lc_gosub(ecart, NLC, lc)
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + prt
                        lc_gosub(ecart, NLC, lc)
                        If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                    Case 8402
                        ' Positive 8402 repeats the first five entries of 8401, then ends with
                        ' PrfCmb_Elev_Sym instead of the −d2 side.
                        If jcod > 0 Then
                            ecart = d2
                            lc_gosub(ecart, NLC, lc)
                            ecart = d2 - prt
                            lc_gosub(ecart, NLC, lc)
                            ecart = h4 - d1b
                            lv_gosub(ecart, nlv, lv)
                            ecart = h4 + d1b
                            lv_gosub(ecart, nlv, lv)
                            ecart = h4 + d1b - prt2
                            lc_gosub(ecart, NLC, lc)
                            PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                        Else
                            ' Negative 8402: p2's half height d2l2 is both the line and the mask
                            ' pair; lc goes one flange inside it, a mask sits at d2, and lc at d2
                            ' − prt.
                            sign = d2l2
                            nsign = -d2l2
                            ecart = d2l2
                            lv_gosub(ecart, nlv, lv)
                            ecart = d2l2 - d1f2
                            lc_gosub(ecart, NLC, lc)
                            ecart = d2
                            msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                            ecart = d2 - prt
                            lc_gosub(ecart, NLC, lc)
                            PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                        End If
                End Select
                '----------------------------------------------------------
            Case 7801
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f
                lv_gosub(ecart, nlv, lv)
                ' 7801 measures p2 from Je2, not from p1's faces: Je2 − d1l2, Je2 − d1f2 and Je2,
                ' next to p1's faces and flange insides. With Je2 = 150, d1l2 = 100, d1f2 = 8 this
                ' gives 50, 142 and 150.
                ecart = Je2 - d1l2
                lv_gosub(ecart, nlv, lv)
                ecart = Je2 - d1f2
                lv_gosub(ecart, nlv, lv)
                ecart = Je2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -(d2 - d1f)
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5507, 5508
                ' 5507 and 5508 give the same three lines, ±d2 and d2 + prt2, and call neither
                ' PrfCmb_Elev_Sym nor PrfCmb_Elev_rot180.
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + prt2
                lv_gosub(ecart, nlv, lv)
                '----------------------------------------------------------
            Case 4101
                ' ecart is the middle of p1's flange, d2 − d1f/2, and sign and nsign are p2's
                ' faces d2l2 on each side of it. With d2 = 100, d1f = 10, d2l2 = 60: ecart = 95,
                ' sign = 155, nsign = 35.
                ecart = d2 - d1f / 2
                sign = ecart + d2l2
                nsign = ecart - d2l2
                ecart = sign
                lv_gosub(ecart, nlv, lv)
                ecart = sign - prt2
                lc_gosub(ecart, NLC, lc)
                ecart = nsign
                lv_gosub(ecart, nlv, lv)
                ecart = nsign + prt2
                lc_gosub(ecart, NLC, lc)
                ecart = d2
                ' Lines go at both p2 faces with lc one p2 web inside each. The masks at p1's face
                ' d2 and flange inside d2 − d1f use the pair nsign, sign (35 and 155 in the
                ' example).
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = d2 - d1f
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -(d2 - d1f)
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 4102
                If jcod > 0 Then
                    ' Positive 4102 is 4101 without the −d2 side and ends with PrfCmb_Elev_Sym
                    ' instead of rotation.
                    ecart = d2 - d1f / 2
                    sign = ecart + d2l2
                    nsign = ecart - d2l2
                    ecart = sign
                    lv_gosub(ecart, nlv, lv)
                    ecart = sign - prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = nsign
                    lv_gosub(ecart, nlv, lv)
                    ecart = nsign + prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = d2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = d2 - d1f
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ' Negative: p2 beyond −d1, with lines at −prl2 − d1 and −d1, lc one p2 web
                    ' inside each, and lc at −ssh1. With prl2 = 100, d1 = 50, prt2 = 8, ssh1 = 4
                    ' this gives −150, lc −142, lc −58, −50, lc −4.
                    ecart = -prl2 - d1
                    lv_gosub(ecart, nlv, lv)
                    ecart += prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -prt2 - d1
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 702
                If jcod > 0 Then
                    ecart = prl + vs2
                    lv_gosub(ecart, nlv, lv)
                    ecart = prl - d1f + vs2
                    lc_gosub(ecart, NLC, lc)
                    ecart = vs2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative uses p1's width d1l instead of its height, with lc one web inside.
                    ' With d1l = 100, prt = 8, Je1 = 10 this gives 105, lc 97, and 5.
                    ecart = d1l + vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = d1l - prt + vs
                    lc_gosub(ecart, NLC, lc)
                    ecart = vs
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5805
                ' ecart is passed to PrfCmb_Elev_P1_U, but it is assigned again below before it is
                ' read here.
                PrfCmb_Elev_P1_U(d2, d1f, ecart, nlv, lv)
                sign = d2
                nsign = -d2
                ' p2's height d2l2 on each side of Je1 gives the two masks, both with the pair
                ' ±d2; d2l2 = 60 and Je1 = 10 give −50 and 70.
                ecart = -d2l2 + Je1
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = d2l2 + Je1
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5802
                ' Same start as 5805, with one line at d2 + prt2 in place of the masks.
                PrfCmb_Elev_P1_U(d2, d1f, ecart, nlv, lv)
                ecart = d2 + prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5803, 5806, 5804
                ' Every code ≤ 0 in this group shares one layout; the positive codes split by
                ' value below. With d2l2 = 60, Je1 = 10, d1l = 100, prt = 8: line −60, masks at −5
                ' and −105, lc −13.
                If jcod <= 0 Then
                    sign = d2l2
                    nsign = -d2l2
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -Je1 / 2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart -= d1l
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -prt - Je1 / 2
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 5803 Then
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lv_gosub(ecart, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 5806 Then
                    ' 5806 stacks two p2 webs and p1's depth below −d2. With d2 = 100, prt2 = 8,
                    ' prl = 200, d1f = 10 this gives −316, −308, −298, −118, −108, −100 and −90.
                    ecart = -d2 - prt2 - prl - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 - prt2 - prl
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 - prt2 - prl + d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 - prt2 - d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lv_gosub(ecart, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' Positive 5804 is built around −ssh2: −prt2 − prl − ssh2, −prl − ssh2 and one
                    ' flange above it, then −ssh2 and one flange below it.
                    ecart = -prt2 - prl - ssh2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -prl - ssh2
                    lv_gosub(ecart, nlv, lv)
                    ecart += d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh2
                    lv_gosub(ecart, nlv, lv)
                    ecart -= d1f
                    lv_gosub(ecart, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 5801
                If jcod > 0 Then
                    ' Positive 5801 puts a line at −d2l2, then lays p1's width beyond −d2l2 − Je1
                    ' with masks at both ends (pair ±d2l2) and lc one web inside. With d2l2 = 60,
                    ' Je1 = 10, prt = 8, d1l = 100: masks at −70 and 30, lc −62.
                    sign = d2l2
                    nsign = -d2l2
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2l2 - Je1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart += prt
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2l2 + d1l - Je1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ' Negative: p2's web below −d2 as two lines, with p1's flange inside −d2 + d1f
                    ' in lc.
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5701
                ' No sign branch here: lines at −d2, d2 − d1f, d2 and d2 + prt2, rotated for a
                ' negative code.
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5702
                ' 5702 uses p1's half width instead: −d1, d1 − prt, d1 and d1 + prt2.
                ecart = -d1
                lv_gosub(ecart, nlv, lv)
                ecart = d1 - prt
                lv_gosub(ecart, nlv, lv)
                ecart = d1
                lv_gosub(ecart, nlv, lv)
                ecart = d1 + prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5401
                ' p2's height lies below −d2. p1's faces go to lv and its flange insides to lc;
                ' with d2 = 100, prl2 = 120, d1f = 10 this gives lv −220, −100, 100 and lc −90,
                ' 90.
                ecart = -d2 - prl2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2 + d1f
                lc_gosub(ecart, NLC, lc)
                ecart = d2 - d1f
                lc_gosub(ecart, NLC, lc)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5402
                ' Positive takes the first three entries of 5401. Negative drops the −d2 − prl2
                ' line and adds one at −ssh2. Both end with PrfCmb_Elev_Sym.
                If jcod > 0 Then
                    ecart = -d2 - prl2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lc_gosub(ecart, NLC, lc)
                Else
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lc_gosub(ecart, NLC, lc)
                    ecart = -ssh2
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5404
                ' 5404 ignores the sign: the positive 5402 entries plus a line at −ssh2.
                ecart = -d2 - prl2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2 + d1f
                lc_gosub(ecart, NLC, lc)
                ecart = -ssh2
                lv_gosub(ecart, nlv, lv)
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 301
                If jcod > 0 Then
                    ' Positive 301 adds only −d2 and, in lc, one flange inside it, then
                    ' PrfCmb_Elev_Sym.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lc_gosub(ecart, NLC, lc)
                Else
                    ' Negative lays p1's width beyond −vs: −d1l − vs, lc one web inside it, lc at
                    ' −vs − prt, and −vs. With d1l = 100, Je1 = 10, prt = 8 this gives −105, −97,
                    ' −13 and −5.
                    ecart = -d1l - vs
                    lv_gosub(ecart, nlv, lv)
                    ecart += prt
                    lc_gosub(ecart, NLC, lc)
                    ecart = -vs - prt
                    lc_gosub(ecart, NLC, lc)
                    ecart = -vs
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 501
                ' 501 adds lines only: −d2 for a positive code; −prt − vs and −Je1/2 (equal to
                ' −vs) for a negative one.
                If jcod > 0 Then
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ecart = -prt - vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = -Je1 / 2
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 8104, 8107
                If jcod > 0 Then
                    ' If p2 fits in p1's clear depth, p1's face and flange inside are lines, p2's
                    ' face a line and its flange inside lc. Otherwise p2's face stays a line and
                    ' p1's two positions become masks with the pair ±d2l2.
                    If p2.h < p1.h - 2 * p1.tf Then
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2 + d1f2
                        lc_gosub(ecart, NLC, lc)
                    Else
                        ecart = -d2l2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2 + d1f2
                        lc_gosub(ecart, NLC, lc)
                        nsign = -d2l2
                        sign = d2l2
                        ecart = -d2
                        msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                        ecart = -d2 + d1f
                        msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 8104 Then
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                    ' −8104 branches three ways: p2 within p1's clear depth, p1 within p2's clear
                    ' depth, or neither.
                    If p2.h < p1.h - 2 * p1.tf Then
                        ecart = -d1
                        lv_gosub(ecart, nlv, lv)
                        nsign = -d1
                        sign = d1
                        ' p2 starts Je1 beyond −ssh1 and runs d1l2 further, with masks at both
                        ' ends (pair ±d1) and lc one p2 web back. With ssh1 = 4, Je1 = 10, d1l2 =
                        ' 100, prt2 = 8: masks at −14 and −114, lc at −106.
                        ecart = -ssh1 - Je1
                        msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                        ecart -= d1l2
                        msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                        ecart += prt2
                        lc_gosub(ecart, NLC, lc)
                    ElseIf p1.h < p2.h - 2 * p2.tf Then
                        ' p1 within p2's clear depth: lc at −Je1 − d1, a line one p2 web further,
                        ' and a line d1l2 back. With Je1 = 10, d1 = 50, prt2 = 8, d1l2 = 100: lc
                        ' −60, lines −68 and 32.
                        ecart = -Je1 - d1
                        lc_gosub(ecart, NLC, lc)
                        ecart -= prt2
                        lv_gosub(ecart, nlv, lv)
                        ecart += d1l2
                        lv_gosub(ecart, nlv, lv)
                    Else
                        ' Neither fits: lines at −Je1 − d1 and d1l2 beyond it, with lc one p2 web
                        ' back; the same numbers give −60, −160 and lc −152.
                        ecart = -Je1 - d1
                        lv_gosub(ecart, nlv, lv)
                        ecart -= d1l2
                        lv_gosub(ecart, nlv, lv)
                        ecart += prt2
                        lc_gosub(ecart, NLC, lc)
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' −8107: p1's face and flange inside are lines; p2's face and flange inside
                    ' are masks with the pair ±d2.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lv_gosub(ecart, nlv, lv)
                    sign = d2
                    nsign = -d2
                    ecart = -d2l2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d2l2 + d1f2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 8105, 8103
                If jcod > 0 Then
                    Dim q0p2 As Single = p2.h
                    ' p2.h picks the list for p1's −d2 and −d2 + d1f. Under p1's clear depth both
                    ' go to lv; between clear and full depth −d2 goes to lv and −d2 + d1f to lc;
                    ' at p1.h or above both go to lc. For p1.h = 200, tf = 10: 170, 190 and 200
                    ' fall in the three ranges.
                    If q0p2 < p1.h - 2 * p1.tf Then
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2 + d1f2
                        lv_gosub(ecart, nlv, lv)
                    ElseIf q0p2 < p1.h Then
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lc_gosub(ecart, NLC, lc)
                        ecart = -d2l2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2 + d1f2
                        lv_gosub(ecart, nlv, lv)
                    Else
                        ecart = -d2
                        lc_gosub(ecart, NLC, lc)
                        ecart = -d2 + d1f
                        lc_gosub(ecart, NLC, lc)
                        ecart = -d2l2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2 + d1f2
                        lv_gosub(ecart, nlv, lv)
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 8105 Then
                    Dim q0p2 As Single = p2.h
                    ' −8105 splits at p1's full height. p1's two positions are lines in both
                    ' cases. Below p1.h both p2 positions go to lc; otherwise −d2l2 is a line and
                    ' −d2l2 + d1f2 goes to lc.
                    If q0p2 < p1.h Then
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2
                        lc_gosub(ecart, NLC, lc)
                        ecart = -d2l2 + d1f2
                        lc_gosub(ecart, NLC, lc)
                    Else
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2l2 + d1f2
                        lc_gosub(ecart, NLC, lc)
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' −8103 starts with a line at d1 and lc at ssh1; masks below use the pair ±d1.
                    sign = d1
                    nsign = -d1
                    ecart = d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = ssh1
                    lc_gosub(ecart, NLC, lc)
                    ' d3 is Je1 beyond p1's half web when p2 fits in p1's clear depth, else Je1
                    ' beyond p1's half width. For Je1 = 10, tw = 8, b = 100 that is 14 or 60.
                    If p2.h < p1.h - 2 * p1.tf Then
                        d3 = p1.tw / 2
                    Else
                        d3 = p1.b / 2
                    End If
                    d3 = Je1 + d3
                    ecart = d3
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ' After the mask at d3, lc entries sit one p2 web thickness (d3 + prt2) and
                    ' one p2 width (d3 + d1l2) away.
                    ecart = d3 + prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = d3 + d1l2
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 8108
                ' 8108 puts both ±ssh1 in lc first, then branches on the same two clear-depth
                ' tests as −8104.
                ecart = -ssh1
                lc_gosub(ecart, NLC, lc)
                ecart = ssh1
                lc_gosub(ecart, NLC, lc)
                If p2.h < p1.h - 2 * p1.tf Then
                    nsign = -d1
                    sign = d1
                    ' p2 within p1's clear depth: masks at ssh1 + Je1 and d1l2 beyond it, lc one
                    ' p2 web back. With ssh1 = 4, Je1 = 10, d1l2 = 100, prt2 = 8 this gives 14,
                    ' 114 and lc 106.
                    ecart = ssh1 + Je1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart += d1l2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart -= prt2
                    lc_gosub(ecart, NLC, lc)
                    ' Here PrfCmb_Elev_rot180 runs before the ±d1 lines are appended, so those two
                    ' lines are not in the lists it receives.
                    If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                    ecart = d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1
                    lv_gosub(ecart, nlv, lv)
                ElseIf p1.h < p2.h - 2 * p2.tf Then
                    ' p1 within p2's clear depth: lines at −d1 − prt2 and d1l2 above it, lc at
                    ' −d1; this range calls no rotation for a negative code.
                    ecart = -d1 - prt2 + d1l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1
                    lc_gosub(ecart, NLC, lc)
                Else
                    ' Otherwise: lines at d1 + d1l2 and ±d1, lc one p2 web inside d1 + d1l2, then
                    ' rotation for a negative code.
                    ecart = d1 + d1l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = d1 + d1l2 - prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1
                    lv_gosub(ecart, nlv, lv)
                    If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 8106
                ' d3 is chosen by the same clear-depth test and gap as in −8103.
                If p2.h < p1.h - 2 * p1.tf Then
                    d3 = p1.tw / 2
                Else
                    d3 = p1.b / 2
                End If
                d3 = Je1 + d3
                ecart = -d1
                lv_gosub(ecart, nlv, lv)
                ecart = -ssh1
                lc_gosub(ecart, NLC, lc)
                ' PrfCmb_Elev_Sym runs after the −d1 line and the −ssh1 entry but before the three
                ' masks, so the masks are appended after it; rotation for a negative code comes
                ' last.
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                sign = d1
                nsign = -d1
                ecart = d3
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = d3 + prt2
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = d3 + d1l2
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5111, 5110
                If jcod > 0 Then
                    Dim hs2 As Single = d2l2
                    ' Positive: p2's half height hs2 is compared with p1. Up to the flange inside
                    ' d2 − d1f, both p1 positions are lines; below d2 the flange inside moves to
                    ' lc; at d2 or beyond both go to lc. −d2l2 is then a line in every case. For
                    ' d2 = 100, d1f = 10: hs2 = 90, 95 and 100 hit the three cases.
                    If hs2 <= d2 - d1f Then
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lv_gosub(ecart, nlv, lv)
                    ElseIf hs2 < d2 Then
                        ecart = -d2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d2 + d1f
                        lc_gosub(ecart, NLC, lc)
                    Else
                        ecart = -d2
                        lc_gosub(ecart, NLC, lc)
                        ecart = -d2 + d1f
                        lc_gosub(ecart, NLC, lc)
                    End If
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 5111 Then
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2l2
                    ' −5111: −d2l2 goes to lc when p2 is shallower than p1 (d2l2 < d2), otherwise
                    ' to lv.
                    If d2l2 < d2 Then
                        lc_gosub(ecart, NLC, lc)
                    Else
                        lv_gosub(ecart, nlv, lv)
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' −5110: when p2's half height exceeds p1's flange inside, p2's web gives
                    ' lines at −d1 − prt2 and −d1. Otherwise −d1 is a line and −ssh1 − prt2 goes
                    ' to lc. Both add −ssh1 to lc.
                    If d2l2 > d2 - d1f Then
                        ecart = -d1 - prt2
                        lv_gosub(ecart, nlv, lv)
                        ecart = -d1
                        lv_gosub(ecart, nlv, lv)
                    Else
                        ecart = -d1
                        lv_gosub(ecart, nlv, lv)
                        ecart = -ssh1 - prt2
                        lc_gosub(ecart, NLC, lc)
                    End If
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 5502
                ' Positive puts p2's web below −d2 as two lines. Negative puts p2's face −d2l2 as
                ' a line and −ssh2 in lc.
                If jcod > 0 Then
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh2
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5501
                ' 5501 ignores the sign apart from rotation: ±d2 and d2 + prt2.
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5504
                If jcod > 0 Then
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative 5504 starts from p2's face −d2l2, adds lc at Je1 beyond it and then
                    ' prt further. With d2l2 = 60, Je1 = 10, prt = 8: line −60, lc −50 and −42.
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart += Je1
                    lc_gosub(ecart, NLC, lc)
                    ecart += prt
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5505, 5506
                ' For 5506, p2's web thickness and height go through Math2d.swap, so prl2 below
                ' holds whatever that leaves.
                If Math.Abs(jcod) = 5506 Then
                    Math2d.swap(prt2, prl2)
                End If
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ' The line at d2 − Je1 is added only for a positive gap; at Je1 = 0 it would equal
                ' d2, which is appended next. With d2 = 100, prl2 = 50, Je1 = 5: −100, 45, 95,
                ' 100.
                ecart = d2 - prl2 - Je1
                lv_gosub(ecart, nlv, lv)
                If Je1 > 0 Then
                    ecart = d2 - Je1
                    lv_gosub(ecart, nlv, lv)
                End If
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 101
                If jcod > 0 Then
                    ' Positive 101: −d2 and one flange inside it, both as lines.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart += d1f
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative lays p1's width from Je1: d1l + Je1, lc at the web d1 ± ssh1 + Je1,
                    ' and Je1. With d1l = 100, ssh1 = 4, Je1 = 10: 110, lc 64 and 56, then 10.
                    ecart = d1l + Je1
                    lv_gosub(ecart, nlv, lv)
                    ecart = d1 + ssh1 + Je1
                    lc_gosub(ecart, NLC, lc)
                    ecart = d1 - ssh1 + Je1
                    lc_gosub(ecart, NLC, lc)
                    ecart = Je1
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 7302, 7304
                If jcod > 0 Then
                    ' PrfCmb_Elev_K1_Tourne receives p1's derived sizes for positive 7304 and
                    ' negative 7302, before any position is computed from them. Positive 7302 and
                    ' negative 7304 skip it.
                    If Math.Abs(jcod) = 7304 Then
                        PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                    End If
                    sign = -d2 + prl2
                    nsign = -d2
                    ' p2 is laid from p1's face −d2: lines at −d2, −d2 + d1f2 and −d2 + prl2, lc
                    ' at −d2 + d1f. With d2 = 100, d1f = 10, d1f2 = 8, prl2 = 120: −100, −92, 20,
                    ' lc −90.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2 + d1f2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + prl2
                    lv_gosub(ecart, nlv, lv)
                Else
                    If Math.Abs(jcod) = 7302 Then
                        PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                    End If
                    ' Negative: p2's width below −d2, with lc at −d2 − prt2 and one p1 web inside
                    ' −d2.
                    ecart = -d2 - d1l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 - prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2 + prt
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 7301, 7303
                ' Only 7303 sends p1's sizes through PrfCmb_Elev_K1_Tourne. The pair d2 − prl2, d2
                ' is set before PrfCmb_Elev_K1_Elev receives it with d2, d1f and ecart.
                If Math.Abs(jcod) = 7303 Then
                    PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                End If
                nsign = d2 - prl2
                sign = d2
                PrfCmb_Elev_K1_Elev(d2, d1f, ecart, nsign, sign, nlv, NLC, lv, lc)
                ' Then lines at d2 − d1f2 and d2 − prl2, measuring p2 down from p1's face.
                ecart = d2 - d1f2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - prl2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5303, 5304
                ' For positive codes 5304 sends p1's sizes through PrfCmb_Elev_K1_Tourne; for
                ' negative codes 5303 does.
                If jcod > 0 Then
                    If Math.Abs(jcod) = 5304 Then
                        PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                    End If
                    PrfCmb_Elev_K1_Elev(d2, d1f, ecart, nsign, sign, nlv, NLC, lv, lc)
                    ' The second line is the first one negated: d2 = 100 and prt2 = 8 give −108
                    ' and 108.
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ecart
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative sets the ±d2l2 pair before PrfCmb_Elev_K1_Elev, then adds masks at
                    ' both p2 faces with it.
                    nsign = -d2l2
                    sign = d2l2
                    If Math.Abs(jcod) = 5303 Then
                        PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                    End If
                    PrfCmb_Elev_K1_Elev(d2, d1f, ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d2l2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = d2l2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                End If
                '----------------------------------------------------------
            Case 5307
                If jcod > 0 Then
                    nsign = -d2l2
                    sign = d2l2
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ' Positive 5307 walks from p2's face: mask at −d2l2 − Je1, lc one flange in,
                    ' lc a p1 height lower, mask one flange back. With d2l2 = 60, Je1 = 5, d1f =
                    ' 10, prl = 200: −65, −55, −255, −245.
                    ecart -= Je1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart += d1f
                    lc_gosub(ecart, NLC, lc)
                    ' d1f + prl − d1f reduces to prl, so this step moves down by one p1 height.
                    ecart -= d1f + prl - d1f
                    lc_gosub(ecart, NLC, lc)
                    ecart += d1f
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ' Negative: p2's web beyond −d1 as lines, lc one p1 web inside −d1.
                    ecart = -d1 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1
                    lv_gosub(ecart, nlv, lv)
                    ecart += prt
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5308
                If jcod > 0 Then
                    nsign = -d2l2
                    sign = d2l2
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart -= Je1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart += prt
                    lc_gosub(ecart, NLC, lc)
                    ' prt + d1l − prt reduces to d1l. With d2l2 = 60, Je1 = 5, prt = 8, d1l = 100:
                    ' masks at −65 and −149, lc at −57 and −157.
                    ecart -= prt + d1l - prt
                    lc_gosub(ecart, NLC, lc)
                    ecart += prt
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ecart = -d2 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart += d1f
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5301, 5302
                ' 5302 sends p1's sizes through PrfCmb_Elev_K1_Tourne first. Both codes then add a
                ' line at d2 + prt2 after PrfCmb_Elev_K1_Elev.
                If Math.Abs(jcod) = 5302 Then
                    PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                End If
                PrfCmb_Elev_K1_Elev(d2, d1f, ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = d2 + prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5305, 5306
                If Math.Abs(jcod) = 5306 Then
                    PrfCmb_Elev_K1_Tourne(prl, d1l, d2, d1, d1f, prt)
                End If
                PrfCmb_Elev_K1_Elev(d2, d1f, ecart, nsign, sign, nlv, NLC, lv, lc)
                ' As 5301/5302, but the line is at d2 − prt2.
                ecart = d2 - prt2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 4501
                If jcod > 0 Then
                    ' Positive 4501: p2 below −d2, lines at both faces, lc one web inside each.
                    ' With d2 = 100, prl2 = 120, prt2 = 8: −220, lc −212 and −108, then −100.
                    ecart = -d2 - prl2
                    lv_gosub(ecart, nlv, lv)
                    ecart += prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2 - prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative: p2's half width −d1b as a line with lc one web in, plus −ssh1.
                    ecart = -d1b
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1b + prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 7502
                If jcod > 0 Then
                    ' Positive 7502: −d2, then p2's flange inside and far face measured up from
                    ' −d2.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + prl2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative lays p2 from −ssh1 to −ssh1 − d1l2, with lc one p2 web from −ssh1.
                    ecart = -ssh1 - d1l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh1 - prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -ssh1
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 7501
                ' 7501 ignores the sign apart from rotation: −d2, then p2 measured down from d2
                ' (d2 − prl2, d2 − d1f2) and d2.
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - prl2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f2
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5106, 5107
                ' Every code ≤ 0 shares one layout: an inline line at d1, a mask at −ssh1 − prl2,
                ' and lc at −ssh1. PrfCmb_Elev_msk takes the position as its last argument, unlike
                ' msk_gosub.
                If jcod <= 0 Then
                    sign = d1
                    nsign = -d1
                    nlv = nlv + 1
                    lv(nlv) = d1
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -ssh1 - prl2)
                    NLC = NLC + 1
                    lc(NLC) = -ssh1
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                ElseIf Math.Abs(jcod) = 5106 Then
                    ' 5106 adds lines at ±(Je1 − ssh2) and ±(Je1 + ssh2) after
                    ' PrfCmb_Elev_I1_Elev; Je1 = 50 and ssh2 = 4 give 46, −46, 54, −54.
                    PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                    ecart = Je1 - ssh2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ecart
                    lv_gosub(ecart, nlv, lv)
                    ecart = Je1 + ssh2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ecart
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' 5107 adds only p2's web at ±ssh2 after PrfCmb_Elev_I1_Elev.
                    PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                    lv_gosub(-ssh2, nlv, lv)
                    lv_gosub(ssh2, nlv, lv)
                End If
                '----------------------------------------------------------
            Case 5105
                PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                ' 5105 appends Je1 ∓ ssh2 inline, on the positive side only, and rotates for a
                ' negative code.
                nlv = nlv + 1
                lv(nlv) = Je1 - ssh2
                nlv = nlv + 1
                lv(nlv) = Je1 + ssh2
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5109
                If jcod > 0 Then
                    ' Positive 5109 uses the pair −d2, −d2 + prt2, with masks at p1's flange
                    ' inside and at p2's web face.
                    sign = -d2 + prt2
                    nsign = -d2
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d2 + prt2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ' Negative: a line at −d1 − prl2, a line at −d1, and lc at −ssh1.
                    ecart = -d1 - prl2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 3501, 3502
                ' 3502 sends all three pairs of p2, halves included, through Math2d.swap, then
                ' shares the code of 3501.
                If Math.Abs(jcod) = 3502 Then
                    Math2d.swap(prl2, d1l2)
                    Math2d.swap(d2l2, d1b)
                    Math2d.swap(d1f2, prt2)
                End If
                If jcod > 0 Then
                    ' Positive: p2 below −d2 with lc one flange inside each face. Negative: p2's
                    ' half width with lc one web in, plus −ssh1.
                    ecart = -d2 - prl2
                    lv_gosub(ecart, nlv, lv)
                    ecart += d1f2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2 - d1f2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ecart = -d1b
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1b + prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 802
                If jcod > 0 Then
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' Negative 802 lays p1's width beyond −vs with lc one web inside. The lines at
                    ' −vs and vs are appended only after PrfCmb_Elev_Sym.
                    ecart = -d1l - vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1l + prt - vs
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                    ecart = -vs
                    lv_gosub(ecart, nlv, lv)
                    ' At Je1 = 0, vs and −vs are both zero, so the second line is added only for a
                    ' non-zero gap.
                    If vs <> 0 Then
                        lv_gosub(vs, nlv, lv)
                    End If
                End If
                '----------------------------------------------------------
            Case 801
                If jcod > 0 Then
                    ' Positive 801 adds nothing after PrfCmb_Elev_I1_Elev and calls no symmetry or
                    ' rotation. Negative lays p1's width beyond −vs: −vs − d1l, −vs, and lc one
                    ' web inside −vs.
                    PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ecart = -vs - d1l
                    lv_gosub(ecart, nlv, lv)
                    ecart = -vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = -vs - prt
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 7103, 7104
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2 + d1f
                lv_gosub(ecart, nlv, lv)
                ' Only formI2L_ame_dessus takes the gap-dependent offset: a negative gap measures
                ' from −d2, a non-negative one from d2, each moved by −Je1. d2 = 100 gives decal =
                ' −80 for Je1 = −20 and 80 for Je1 = 20. Every other value of jcod here uses decal
                ' = Je1.
                If jcod = e_cmbprf.formI2L_ame_dessus Then
                    If Je1 < 0 Then
                        decal = -d2 - Je1
                    Else
                        decal = d2 - Je1
                    End If
                Else
                    decal = Je1
                End If
                ' p2 ends at decal: lines at decal − prl2, decal − d1f2 and decal, next to p1's
                ' faces and flange insides. This family applies neither symmetry nor rotation.
                ecart = -prl2 + decal
                lv_gosub(ecart, nlv, lv)
                ecart = -d1f2 + decal
                lv_gosub(ecart, nlv, lv)
                ecart = decal
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                '----------------------------------------------------------
            Case 7105
                ' 7105 appends inline: p1's faces and flange insides, p2 under the positive flange
                ' inside (d2 − d1f − prl2), and lc one p2 flange below d2 − d1f. With d2 = 100,
                ' d1f = 10, prl2 = 50, d1f2 = 8: −100, −90, 40, 90, 100, lc 82.
                nlv = nlv + 1
                lv(nlv) = -d2
                nlv = nlv + 1
                lv(nlv) = -d2 + d1f
                nlv = nlv + 1
                lv(nlv) = d2 - d1f - prl2
                nlv = nlv + 1
                lv(nlv) = d2 - d1f
                nlv = nlv + 1
                lv(nlv) = d2
                NLC = NLC + 1
                lc(NLC) = d2 - d1f - d1f2
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 7107
                ' 7107 puts p2 above p1's positive face instead: a line at d2 + prl2 and lc at d2
                ' + d1f2.
                nlv = nlv + 1
                lv(nlv) = -d2
                nlv = nlv + 1
                lv(nlv) = -d2 + d1f
                nlv = nlv + 1
                lv(nlv) = d2 - d1f
                nlv = nlv + 1
                lv(nlv) = d2
                nlv = nlv + 1
                lv(nlv) = d2 + prl2
                NLC = NLC + 1
                lc(NLC) = d2 + d1f2
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 7106
                If jcod > 0 Then
                    nlv = nlv + 1
                    ' Positive 7106 keeps only the upper part of 7105, then PrfCmb_Elev_Sym.
                    lv(nlv) = d2 - d1f - prl2
                    nlv = nlv + 1
                    lv(nlv) = d2 - d1f
                    nlv = nlv + 1
                    lv(nlv) = d2
                    NLC = NLC + 1
                    lc(NLC) = d2 - d1f - d1f2
                Else
                    nlv = nlv + 1
                    lv(nlv) = d1
                    NLC = NLC + 1
                    lc(NLC) = ssh1
                    nsign = -d1
                    sign = d1
                    ' Masks with the pair ±d1 at d1 + Je1 and d1l2 below it, then lc one p2 web
                    ' inside the first. With d1 = 50, Je1 = 10, d1l2 = 100, prt2 = 8: masks at 60
                    ' and −40, lc 52.
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d1 + Je1)
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d1 + Je1 - d1l2)
                    NLC = NLC + 1
                    lc(NLC) = d1 + Je1 - prt2
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 7108
                If jcod > 0 Then
                    ' Positive 7108: p1's flange inside and face, p2 above the face, lc one p2
                    ' flange above d2.
                    nlv = nlv + 1
                    lv(nlv) = d2 - d1f
                    nlv = nlv + 1
                    lv(nlv) = d2
                    nlv = nlv + 1
                    lv(nlv) = d2 + prl2
                    NLC = NLC + 1
                    lc(NLC) = d2 + d1f2
                Else
                    NLC = NLC + 1
                    lc(NLC) = ssh1
                    sign = d1 + Je1
                    nsign = sign - d1l2
                    nlv = nlv + 1
                    lv(nlv) = sign
                    nlv = nlv + 1
                    lv(nlv) = nsign
                    nlv = nlv + 1
                    lv(nlv) = sign - prt2
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d1)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 8109
                nlv = nlv + 1
                lv(nlv) = -d2
                nlv = nlv + 1
                lv(nlv) = -d2 + d1f
                ' If p1's width fits p2's clear depth, p2's web lies beyond d2: lines d2 + prt2 −
                ' d1l2 and d2 + prt2, lc d2. Otherwise p2 runs from d2 over d1l2 with lc one web
                ' back. d2 = 100, prt2 = 8, d1l2 = 100, d1f = 10: 8, 108, lc 100; or 90, 100, 200,
                ' lc 192.
                If p1.b < p2.h - 2 * p2.tf Then
                    nlv = nlv + 1
                    lv(nlv) = d2 + prt2 - d1l2
                    nlv = nlv + 1
                    lv(nlv) = d2 + prt2
                    NLC = NLC + 1
                    lc(NLC) = d2
                Else
                    nlv = nlv + 1
                    lv(nlv) = d2 - d1f
                    nlv = nlv + 1
                    lv(nlv) = d2
                    nlv = nlv + 1
                    lv(nlv) = d2 + d1l2
                    NLC = NLC + 1
                    lc(NLC) = d2 + d1l2 - prt2
                End If
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 8110
                If jcod > 0 Then
                    ' Positive 8110 is 8109 without the −d2 side and ends with PrfCmb_Elev_Sym
                    ' instead of rotation.
                    If p1.b < p2.h - 2 * p2.tf Then
                        nlv = nlv + 1
                        lv(nlv) = d2 + prt2 - d1l2
                        nlv = nlv + 1
                        lv(nlv) = d2 + prt2
                        NLC = NLC + 1
                        lc(NLC) = d2
                    Else
                        nlv = nlv + 1
                        lv(nlv) = d2 - d1f
                        nlv = nlv + 1
                        lv(nlv) = d2
                        nlv = nlv + 1
                        lv(nlv) = d2 + d1l2
                        NLC = NLC + 1
                        lc(NLC) = d2 + d1l2 - prt2
                    End If
                Else
                    ' Negative: a line at p2's half height, lc one flange inside it, lc at ssh1,
                    ' and a mask at d1 with the pair ±d2l2.
                    nlv = nlv + 1
                    lv(nlv) = d2l2
                    NLC = NLC + 1
                    lc(NLC) = d2l2 - d1f2
                    NLC = NLC + 1
                    lc(NLC) = ssh1
                    nsign = -d2l2
                    sign = d2l2
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d1)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 1105
                If jcod > 0 Then
                    nlv = nlv + 1
                    ' Positive 1105: p2 below −d2 − Je1 with both flange insides, then p1's face
                    ' and flange inside. With d2 = 100, Je1 = 10, prl2 = 120, d1f2 = 8, d1f = 10:
                    ' −230, −222, −118, −110, −100, −90.
                    lv(nlv) = -d2 - Je1 - prl2
                    nlv = nlv + 1
                    lv(nlv) = -d2 - Je1 - prl2 + d1f2
                    nlv = nlv + 1
                    lv(nlv) = -d2 - Je1 - d1f2
                    nlv = nlv + 1
                    lv(nlv) = -d2 - Je1
                    nlv = nlv + 1
                    lv(nlv) = -d2
                    nlv = nlv + 1
                    lv(nlv) = -d2 + d1f
                Else
                    ' Negative: a line at −d1b, lc at −ssh2 and −ssh1, and a mask at d1 with the
                    ' pair ±d1b.
                    nlv = nlv + 1
                    lv(nlv) = -d1b
                    NLC = NLC + 1
                    lc(NLC) = -ssh2
                    NLC = NLC + 1
                    lc(NLC) = -ssh1
                    sign = d1b
                    nsign = -d1b
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d1)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 1106, 1107
                ' h4 is Je1 + d2 plus half p2's web when p2's clear depth exceeds p1's width, else
                ' plus half p2's width. With d2 = 100, Je1 = 10, ssh2 = 4, d1b = 50 that is 114 or
                ' 160.
                h3 = p2.h - 2 * p2.tf
                If h3 > d1l Then
                    h4 = Je1 + d2 + ssh2
                Else
                    h4 = Je1 + d2 + d1b
                End If
                ' This inner Select tests the signed code against formIrenfH, −1106, formIrenf2H
                ' and −1107. A value that matches none leaves both lists empty.
                Select Case jcod
                    Case e_cmbprf.formIrenfH, -1106
                        ' The pair h4 ± d1b bounds masks at −d2, −d2 + d1f and d2 − d1f; then lc
                        ' at d2, lines at h4 ∓ d1b, and p2's web h4 ± ssh2 in lc. h4 = 114 and d1b
                        ' = 50 give the pair 64 and 164.
                        sign = h4 + d1b
                        nsign = h4 - d1b
                        PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d2)
                        PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d2 + d1f)
                        PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d2 - d1f)
                        NLC = NLC + 1
                        lc(NLC) = d2
                        nlv = nlv + 1
                        lv(nlv) = h4 - d1b
                        NLC = NLC + 1
                        lc(NLC) = h4 - ssh2
                        NLC = NLC + 1
                        lc(NLC) = h4 + ssh2
                        nlv = nlv + 1
                        lv(nlv) = h4 + d1b
                        If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                    Case e_cmbprf.formIrenf2H
                        ' formIrenf2H uses the pair around −h4: lines at −h4 ± d1b and at h4 −
                        ' d1b, lc at −h4 ± ssh2, and masks at −d2 and −d2 + d1f, before
                        ' PrfCmb_Elev_Sym.
                        sign = -h4 + d1b
                        nsign = -h4 - d1b
                        nlv = nlv + 1
                        lv(nlv) = sign
                        nlv = nlv + 1
                        lv(nlv) = nsign
                        nlv = nlv + 1
                        lv(nlv) = h4 - d1b
                        NLC = NLC + 1
                        lc(NLC) = -h4 - ssh2
                        NLC = NLC + 1
                        lc(NLC) = -h4 + ssh2
                        nlv = nlv + 1
                        lv(nlv) = -h4 + d1b
                        PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d2)
                        PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d2 + d1f)
                        PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                    Case -1107
                        ' −1107: p2's half width as a line and as the pair, its flange inside as a
                        ' line, a mask at −d1, and lc at −ssh1.
                        sign = d1b
                        nsign = -d1b
                        nlv = nlv + 1
                        lv(nlv) = -d1b
                        nlv = nlv + 1
                        lv(nlv) = -d1b + d1f2
                        PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d1)
                        NLC = NLC + 1
                        lc(NLC) = -ssh1
                        PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End Select
                '----------------------------------------------------------
            Case 7101
                ' 7101 sets the pair d2 − prl2, d2 before PrfCmb_Elev_I1_Elev, then adds p2's far
                ' face as a line and lc one flange inside d2.
                sign = d2
                nsign = d2 - prl2
                PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                ecart = d2 - prl2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f2
                lc_gosub(ecart, NLC, lc)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 7102
                If jcod > 0 Then
                    ' Positive 7102: four masks with the pair −d2, prl2 − d2 at p1's face and
                    ' flange inside and at p2's flange inside and far face. With d2 = 100, prl2 =
                    ' 120, d1f = 10, d1f2 = 8: pair −100, 20; masks at −100, −90, −92, 20.
                    nsign = -d2
                    sign = -(d2 - prl2)
                    msk_gosub(-d2, nsign, sign, nlv, NLC, lv, lc)
                    msk_gosub(-d2 + d1f, nsign, sign, nlv, NLC, lv, lc)
                    msk_gosub(-d2 + d1f2, nsign, sign, nlv, NLC, lv, lc)
                    msk_gosub(-d2 + prl2, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ' Negative: p2's width beyond −d1, lc one p2 web inside, then a line at −d1
                    ' and lc at −ssh1.
                    ecart = -d1 - d1l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1 - d1l2 + prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d1
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 1102
                PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                ' d2 + Je1 is added only for a non-zero gap, since at Je1 = 0 it equals d2. With
                ' d2 = 100, Je1 = 10, prl2 = 120, d1f2 = 8 the lines are 110, 118, 222 and 230.
                If Je1 <> 0 Then
                    lv_gosub(d2 + Je1, nlv, lv)
                End If
                ecart = d2 + Je1 + d1f2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + Je1 + prl2 - d1f2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + Je1 + prl2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 8102
                If jcod > 0 Then
                    ' Positive 8102 puts p2's width beyond each face as lines ±(d2 + d1l2) and
                    ' ±(d2 + prt2) in lc, with PrfCmb_Elev_I1_Elev called between the negative and
                    ' positive sides.
                    lv_gosub(-(d2 + d1l2), nlv, lv)
                    lc_gosub(-(d2 + prt2), NLC, lc)
                    PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                    lv_gosub(d2 + d1l2, nlv, lv)
                    lc_gosub(d2 + prt2, NLC, lc)
                Else
                    sign = d2l2
                    nsign = -d2l2
                    ' Negative: p2's face −d2l2 and its flange inside as lines, a mask at −d1 with
                    ' the pair ±d2l2, and lc at −ssh1.
                    ecart = -d2l2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2l2 + d1f2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -ssh1
                    lc_gosub(ecart, NLC, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 8101
                ' 8101 is the positive side of 8102 alone, rotated for a negative code.
                PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                lv_gosub(d2 + d1l2, nlv, lv)
                lc_gosub(d2 + prt2, NLC, lc)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 6102
                PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                ' 6102 adds p2's flange inside and far face above d2 after PrfCmb_Elev_I1_Elev.
                lv_gosub(d2 + prl2 - d1f2, nlv, lv)
                lv_gosub(d2 + prl2, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5108
                sign = d2
                ' 5108 uses the pair d2 − prt2, d2 for PrfCmb_Elev_I1_Elev and for one mask at d2
                ' − prt2.
                nsign = d2 - prt2
                PrfCmb_Elev_I1_Elev(d2, d1f, nsign, sign, nlv, NLC, lv, lc)
                msk_gosub(d2 - prt2, nsign, sign, nlv, NLC, lv, lc)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 8701, 8702
                ' hdemi is prl/2 (equal to d2) for 8701 and d1l/2 (equal to d1) for 8702.
                If Math.Abs(jcod) = 8701 Then
                    hdemi = prl / 2
                Else
                    hdemi = d1l / 2
                End If
                ecart = hdemi
                lv_gosub(ecart, nlv, lv)
                ' Lines at −hdemi + d1f, −hdemi and p2's width below −hdemi, with lc one p2 web
                ' below −hdemi.
                ecart = -hdemi + d1f
                lv_gosub(ecart, nlv, lv)
                ecart = -hdemi
                lv_gosub(ecart, nlv, lv)
                ecart = -hdemi - prt2
                lc_gosub(ecart, NLC, lc)
                ecart = -hdemi - d1l2
                lv_gosub(ecart, nlv, lv)
                ' In the 87xx families rotation is applied to the positive code, not the negative
                ' one.
                If jcod > 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 8703, 8704
                If Math.Abs(jcod) = 8703 Then
                    hdemi = prl / 2
                Else
                    hdemi = d1l / 2
                End If
                ' nsign is p2's web face −hdemi − prt2 and sign lies d1l2 above it. Both become
                ' lines and bound masks at hdemi and −hdemi + d1f, with −hdemi in lc. hdemi = 100,
                ' prt2 = 8, d1l2 = 100 give −108 and −8.
                nsign = -hdemi - prt2
                sign = nsign + d1l2
                ecart = sign
                lv_gosub(ecart, nlv, lv)
                ecart = hdemi
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = -hdemi + d1f
                msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                ecart = -hdemi
                lc_gosub(ecart, NLC, lc)
                ecart = nsign
                lv_gosub(ecart, nlv, lv)
                If jcod > 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 704, 703
                ' hdemi is d1 for 704 and d2 for 703. Lines go at ±hdemi and one flange inside the
                ' positive one; there is no entry for p2.
                If Math.Abs(jcod) = 704 Then
                    hdemi = d1
                Else
                    hdemi = d2
                End If
                ecart = hdemi
                lv_gosub(ecart, nlv, lv)
                ecart = hdemi - d1f
                lv_gosub(ecart, nlv, lv)
                ecart = -hdemi
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 701
                If jcod > 0 Then
                    ' Positive 701: −prl − vs2, −d1f − vs2 and vs2. Negative uses p1's width and
                    ' web with vs. With prl = 200, d1f = 10, Je2 = 20 the positive lines are −210,
                    ' −20 and 10.
                    ecart = -prl - vs2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d1f - vs2
                    lv_gosub(ecart, nlv, lv)
                    ecart = vs2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ecart = -d1l - vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = -prt - vs
                    lv_gosub(ecart, nlv, lv)
                    ecart = vs
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5102
                ' 5102: ±d2, both flange insides, and d2 + prl2, putting p2's full height above
                ' p1.
                ecart = -d2
                lv_gosub(ecart, nlv, lv)
                ecart = -d2 + d1f
                lv_gosub(ecart, nlv, lv)
                ecart = d2 - d1f
                lv_gosub(ecart, nlv, lv)
                ecart = d2
                lv_gosub(ecart, nlv, lv)
                ecart = d2 + prl2
                lv_gosub(ecart, nlv, lv)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 5104
                If jcod > 0 Then
                    ' Positive 5104: p2 below −d2 plus p1's face and flange inside, then
                    ' PrfCmb_Elev_Sym.
                    ecart = -(d2 + prl2)
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f
                    lv_gosub(ecart, nlv, lv)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' Negative: the pair ±ssh2 bounds masks at −d1, −ssh2 and −ssh1.
                    nsign = -ssh2
                    sign = ssh2
                    ecart = -d1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -ssh2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -ssh1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
                '----------------------------------------------------------
            Case 3503
                If jcod > 0 Then
                    ' Positive 3503: p2 from −d2 to −d2 + prl2, with both flange insides in lc.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + d1f2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2 + prl2 - d1f2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -d2 + prl2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ' Negative lays p2's width beside −ssh1, with lc one web in from each end.
                    ecart = -ssh1 - d1l2
                    lv_gosub(ecart, nlv, lv)
                    ecart += prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -ssh1 - prt2
                    lc_gosub(ecart, NLC, lc)
                    ecart = -ssh1
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 5503
                If jcod > 0 Then
                    ' 5503 adds lines only: −d2 and −d2 + prl2 for a positive code, −ssh1 − prt2
                    ' and −ssh1 for a negative one.
                    ecart = -d2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -d2 + prl2
                    lv_gosub(ecart, nlv, lv)
                Else
                    ecart = -ssh1 - prt2
                    lv_gosub(ecart, nlv, lv)
                    ecart = -ssh1
                    lv_gosub(ecart, nlv, lv)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 1103
                If jcod > 0 Then
                    ' Positive 1103: five masks with the pair ±d1, at p2's far face, its flange
                    ' insides, −ssh1 and p1's edge −d1. With ssh1 = 4, prl2 = 120, d1f2 = 8, d1 =
                    ' 50: −124, −116, −50, −12, −4.
                    nsign = -d1
                    sign = d1
                    ecart = -(ssh1 + prl2)
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -(ssh1 + prl2 - d1f2)
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -(ssh1 + d1f2)
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -ssh1
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                Else
                    ' Negative: four masks with the pair ±d1b at p1's face and flange inside and
                    ' at −d1b and −ssh2.
                    nsign = -d1b
                    sign = d1b
                    ecart = -d2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d2 + d1f
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -d1b
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                    ecart = -ssh2
                    msk_gosub(ecart, nsign, sign, nlv, NLC, lv, lc)
                End If
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 1104, 6104
                lv_gosub(-d2, nlv, lv)
                lv_gosub(-d2 + d1f, nlv, lv)
                ' 1104 and 6104 differ only by sign: −d1b goes to lc for a positive code and to lv
                ' for a negative one, and −ssh2 is lc either way.
                If jcod > 0 Then
                    lc_gosub(-d1b, NLC, lc)
                Else
                    lv_gosub(-d1b, nlv, lv)
                End If
                lc_gosub(-ssh2, NLC, lc)
                PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                '----------------------------------------------------------
            Case 1101
                ' 1101 adds no direct line or lc entry: seven masks with the pair ±d1, from −d1
                ' over p1's web to p2's far face. With ssh1 = 4, d1f2 = 8, prl2 = 120, d1 = 50:
                ' −50, −4, 4, 12, 50, 116, 124.
                nsign = -d1
                sign = d1
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d1)
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -ssh1)
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, ssh1)
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, ssh1 + d1f2)
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, d1)
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, ssh1 + prl2 - d1f2)
                PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, ssh1 + prl2)
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 6101
                ' 6101 sets the count to 2 and writes ±d1l/2 at indices 1 and 2 directly.
                nlv = 2
                lv(1) = -d1l / 2
                lv(2) = -lv(1)
                ' laile is p1's flange outstand (b − tw)/2, and p2's positions become lines only
                ' where they reach beyond it. With b = 200, tw = 10, prl2 = 120, d1f2 = 10: laile
                ' = 95, lines at 115 and 125.
                laile = (d1l - prt) / 2
                If laile < prl2 - d1f2 Then
                    nlv = nlv + 1
                    lv(nlv) = ssh1 + prl2 - d1f2
                End If
                If laile < prl2 Then
                    nlv = nlv + 1
                    lv(nlv) = ssh1 + prl2
                End If
                ' lc is filled only when fLC is set. It restarts at 2 with ±prt/2 and takes the
                ' positions that stay inside the outstand. A position where laile equals prl2 or
                ' prl2 − d1f2 exactly goes to neither list.
                If fLC Then
                    NLC = 2
                    lc(1) = -prt / 2
                    lc(2) = -lc(1)
                    If laile > prl2 - d1f2 Then
                        NLC = NLC + 1
                        lc(NLC) = ssh1 + prl2 - d1f2
                    End If
                    If laile > prl2 Then
                        NLC = NLC + 1
                        lc(NLC) = ssh1 + prl2
                    End If
                End If
                If jcod < 0 Then PrfCmb_Elev_rot180(nlv, lv, lc, lc_temp, lv_temp, fLC, NLC)
                '----------------------------------------------------------
            Case 6103
                ' Both counts are reset again, though nothing has been appended since the start of
                ' the method.
                nlv = 0
                NLC = 0
                ' Positive applies the same outstand test as 6101 on the negative side: positions
                ' beyond laile become lines and those within it go to lc. The fLC block appends
                ' the lc positions and −prt/2.
                laile = (d1l - prt) / 2
                If jcod > 0 Then
                    If laile < prl2 Then
                        nlv = nlv + 1
                        lv(nlv) = -(ssh1 + prl2)
                    End If
                    If laile < prl2 - d1f2 Then
                        nlv = nlv + 1
                        lv(nlv) = -(ssh1 + prl2 - d1f2)
                    End If
                    nlv = nlv + 1
                    lv(nlv) = -d1l / 2
                    If laile > prl2 Then
                        NLC = NLC + 1
                        lc(NLC) = -(ssh1 + prl2)
                    End If
                    If laile > prl2 - d1f2 Then
                        NLC = NLC + 1
                        lc(NLC) = -(ssh1 + prl2 - d1f2)
                    End If
                    If fLC Then
                        If laile > prl2 Then
                            NLC = NLC + 1
                            lc(NLC) = -(ssh1 + prl2)
                        End If
                        If laile > prl2 - d1f2 Then
                            NLC = NLC + 1
                            lc(NLC) = -(ssh1 + prl2 - d1f2)
                        End If
                        NLC = NLC + 1
                        lc(NLC) = -prt / 2
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                Else
                    ' Negative: masks at p1's face and flange inside with the pair ±d1b, a line at
                    ' −d1b, and −prt2/2 in lc only when fLC is set.
                    nsign = -d1b
                    sign = d1b
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d2)
                    PrfCmb_Elev_msk(nsign, sign, nlv, NLC, lv, lc, -d2 + d1f)
                    nlv = nlv + 1
                    lv(nlv) = -d1b
                    If fLC Then
                        NLC = NLC + 1
                        lc(NLC) = -prt2 / 2
                    End If
                    PrfCmb_Elev_Sym(nlv, lv, lc, fLC, NLC)
                End If
        End Select

        ' Every branch reaches this point, so both lists go through Math2d.TriSng after all
        ' appends, symmetry and rotation, even when a count is still 0.
        Math2d.TriSng(nlv, lv, True, 0)
        Math2d.TriSng(NLC, lc, True, 0)
    End Sub

End Module
