' Chooses the distance dtmin, and for nbX = 4 also dtbou, from the length lpla, the size xbou, the
' starting bound d1min, the width potCM.b and the imposed values q1 and q2. Every argument is
' ByRef, so callers read dtmin, dtbou, dxmin, xbou, q1, q2 and qp back afterwards. One branch is
' picked from rlon, the FileInt/FileCen flags and nbX. Each branch tries the imposed value first
' and falls back to a computed spacing when it does not fit.
Option Strict Off
Option Explicit On
Partial Module BL02_module_PIEDS

    Private Sub gosub_9000(ByRef dtmin As Single, ByRef FileCen As Short, ByRef FileEXT As Short, ByRef FileInt As Short, ByRef xbou As Single, ByRef xphibou As Short, ByRef nbX As Short, ByRef q1 As Single, ByRef q2 As Single, ByRef dxmin As Single, ByRef d1min As Single, ByRef dtbou As Single, ByRef rlon As Short, ByRef lpla As Single, ByRef qp As Single, ByRef potCM As METAL.Tprof)
        ' xphibou is a Short, so dividing by 10 gives xbou in tenths: xphibou 120 gives xbou 12.
        xbou = xphibou / 10
        q1 = 0
        q2 = 0
        ' An imposed value is read only when both its Vimpose flag and the matching File flag are
        ' nonzero, and And works bitwise on these Shorts. When several apply, the later assignment
        ' wins, so 16 overrides 11, which overrides 21.
        If (FileCen And Vimpose(21)) Then
            q1 = qval(2, 21)
        End If
        If (FileEXT And Vimpose(11)) Then
            q1 = qval(2, 11)
        End If

        If (FileInt And Vimpose(16)) Then
            q1 = qval(2, 16)
        End If

        If (FileEXT And nbX = 4 And Vimpose(12)) Then
            q2 = qval(2, 12)
        End If

        ' These checks only record messages through BL02_AjErr and never stop the computation.
        ' Values are shown divided by 100, and a zero value means nothing was imposed, so it is
        ' skipped.
        If (qval(2, 23) > 0 Or BL2_ToujoursTiges) Then
            If q1 <> 0 And q1 < 1.5 * xbou Then BL02_AjErr("Pince transervale=" & Format_DIM(q1 / 100, False, RTF_module.e_ZeroMode.formated) & "< mini=" & Format_DIM(1.5 * xbou / 100, False, RTF_module.e_ZeroMode.formated))
            If q2 <> 0 And q2 < 2 * xbou Then BL02_AjErr("Distance entre tige=" & Format_DIM(q2 / 100, False, RTF_module.e_ZeroMode.formated) & "< mini=" & Format_DIM(2 * xbou / 100, False, RTF_module.e_ZeroMode.formated))
        End If

        ' dxmin starts at d1min and acts as the upper bound for dtmin in the fallback branches.
        dxmin = d1min
        If rlon <> 1 Then
            'gosub9020
            If FileInt = 1 Or FileCen = 1 Then
                GoTo w14200
            End If

            If (nbX = 3) Then GoTo w14001
            If (nbX = 4) Then GoTo w14033
            GoTo w14078
        End If

        'pieds longitudinaux
        If FileInt = 1 Or FileCen = 1 Then
            GoTo w19100
        End If

        ' An nbX outside 2 to 4 falls through into the w14078 branch below.
        If nbX = 2 Then GoTo w11400
        If nbX = 3 Then GoTo w12300
        If nbX = 4 Then GoTo w13500

w14078:
        If q1 = 0 Then GoTo w14081
        ' An imposed q1 is used unchanged when the span left between the two ends still holds
        ' 2*xbou.
        If lpla - 2 * q1 >= 2 * xbou Then
            dtmin = q1
            Exit Sub
        End If

        dxmin = q1

w14081:
        ' dxmin shrinks by 0.5 until the middle span reaches 2*xbou or dxmin drops below 1.5*xbou,
        ' and then a fixed split of the length is used. Example: lpla 100, xbou 40, dxmin 45: the
        ' span fails, 44.5 is under 60, so dtmin = (100-80)/3+20 ≈ 26.67.
        If lpla - 2 * dxmin < 2 * xbou Then
            dxmin = dxmin - 0.5
            If dxmin >= 1.5 * xbou Then GoTo w14081
            dtmin = (lpla - 2 * xbou) / 3 + xbou / 2
            Exit Sub
        End If

        dtmin = dxmin
        Exit Sub

w14001:
        If q1 = 0 Then GoTo w14004
        If lpla - 2 * q1 >= 4 * xbou Then
            dtmin = q1
            Exit Sub
        End If

        dxmin = q1

w14004:
        ' This is the same shrink loop, but the middle must hold 4*xbou and the fallback splits
        ' the length into quarters.
        If lpla - 2 * dxmin < 4 * xbou Then
            dxmin = dxmin - 0.5
            If dxmin >= 1.5 * xbou Then GoTo w14004
            dtmin = (lpla - 3 * xbou) / 4 + xbou / 2
            Exit Sub
        End If

        dtmin = dxmin
        Exit Sub

w14033:
        ' Both q1 and q2 are kept only when the span left after two q1 still fits q2 plus 4*xbou.
        ' Otherwise each imposed value is tried on its own.
        If q1 = 0 Or q2 = 0 Then GoTo w17002
        If lpla - 2 * q1 < q2 + 4 * xbou Then GoTo w17002
        dtmin = q1
        dtbou = q2
        Exit Sub

w17002:
        If q1 = 0 Then GoTo w17008
        If lpla - 2 * q1 < 6 * xbou Then GoTo w17008
        dtmin = q1
        dtbou = (lpla - 2 * q1) / 3
        Exit Sub

w17008:
        If q2 = 0 Then GoTo w17013
        If lpla - q2 < 7 * xbou Then GoTo w17017
        dtbou = q2
        ' Jumping to w18021 keeps this computed dtmin, and otherwise dxmin replaces it, so dtmin
        ' ends as the smaller of the two.
        dtmin = 1.5 / 7 * (lpla - dtbou)
        If dxmin >= dtmin Then GoTo w18021
        dtmin = dxmin
        Exit Sub

w17013:
        If q1 = 0 Then GoTo w17017
        dxmin = q1

w17017:
        ' This test uses <=, so an exact fit also shrinks dxmin, unlike the other loops.
        If lpla - 2 * dxmin <= 6 * xbou Then
            dxmin = dxmin - 0.5
            If dxmin >= 1.5 * xbou Then GoTo w17017
            dtmin = (lpla - 4 * xbou) / 5 + xbou / 2
            dtbou = (lpla - 4 * xbou) / 5 + xbou
            Exit Sub
        End If

        dtmin = dxmin
        dtbou = (lpla - 2 * dtmin) / 3
        Exit Sub

w14200:
        'gosub9000
        If q1 = 0 Then GoTo w14202
        If lpla - 2 * q1 >= 4 * xbou Then
            dtmin = q1
            Exit Sub
        End If

        dxmin = q1

w14202:
        ' Only half of lpla is compared with dxmin here.
        If lpla / 2 - dxmin < 2 * xbou Then
            dxmin = dxmin - 0.5
            If dxmin >= 1.5 * xbou Then GoTo w14202
            dtmin = (lpla / 2 - xbou) / 2 + xbou / 2
            Exit Sub
        End If

        dtmin = dxmin
        Exit Sub

w11400:
        If q1 = 0 Then GoTo w11403
        ' q1 is rejected when lpla/2 - q1 falls within 2*xbou either side of potCM.b/2, or leaves
        ' less than xbou.
        If lpla / 2 - q1 < potCM.b / 2 + 2 * xbou And lpla / 2 - q1 > potCM.b / 2 - 2 * xbou Then GoTo w11403
        If lpla / 2 - q1 < xbou Then GoTo w11403
        dtmin = q1
        Exit Sub

w11403:
        ' The test compares a seventh of the length beyond potCM.b with a sixth of potCM.b.
        ' Example: lpla 300, b 60: 240/7 ≈ 34.3 ≥ 10, so dtmin = 1.5/7*240 ≈ 51.4, and dxmin may
        ' then cap it.
        If (lpla - potCM.b) / 7 >= potCM.b / 6 Then
            dtmin = 1.5 / 7 * (lpla - potCM.b)
            If dxmin >= dtmin Then GoTo w18021
            dtmin = dxmin
            Exit Sub
        End If

        dtmin = lpla / 2 - potCM.b / 6
        Exit Sub

w12300:
        If q1 = 0 Then GoTo w12303
        If lpla / 2 - q1 < potCM.b / 2 + 2 * xbou And lpla / 2 - q1 > potCM.b / 2 - 2 * xbou Then GoTo w12303
        If lpla / 2 - q1 < 2 * xbou Then GoTo w12303
        dtmin = q1
        Exit Sub

w12303:
        If (lpla - potCM.b) / 7 >= potCM.b / 8 Then
            dtmin = 1.5 / 7 * (lpla - potCM.b)
            If dxmin >= dtmin Then GoTo w18021
            dtmin = dxmin
            Exit Sub
        End If

        dtmin = lpla / 2 - potCM.b / 4
        Exit Sub

w13500:
        If q1 = 0 Or q2 = 0 Then GoTo w13502
        If lpla / 2 - q1 < potCM.b / 2 + 2 * xbou And lpla / 2 - q1 > potCM.b / 2 - 2 * xbou Then GoTo w13502
        If lpla / 2 - q1 < q2 / 2 + 2 * xbou Then GoTo w13502
        If q2 / 2 < potCM.b / 2 + 2 * xbou And q2 / 2 > potCM.b / 2 - 2 * xbou Then GoTo w13502
        dtmin = q1
        dtbou = q2
        Exit Sub

w13502:
        If q1 = 0 Then GoTo w13508
        If lpla / 2 - q1 < potCM.b / 2 + 2 * xbou And lpla / 2 - q1 > potCM.b / 2 - 2 * xbou Then GoTo w13508
        If lpla / 2 - q1 < 6 * xbou Then GoTo w13508
        If lpla / 2 - q1 >= potCM.b / 2 Then
            ' Example: lpla 200, q1 30, b 40: 70 ≥ 20, so qp = (70-20)/2 = 25, which exceeds b/6 ≈
            ' 6.67, so dtbou = 20+25 = 45. qp also returns to the caller.
            qp = (lpla / 2 - q1 - potCM.b / 2) / 2
            If qp <= potCM.b / 6 Then
                dtbou = potCM.b / 3
            Else
                dtbou = potCM.b / 2 + qp
            End If
        Else
            dtbou = (lpla / 2 - q1) * 2 / 3
        End If

        If dtbou < 2 * xbou Then GoTo w13508
        If dtbou / 2 < potCM.b / 2 + 2 * xbou And dtbou / 2 > potCM.b / 2 - 2 * xbou Then GoTo w13508
        dtmin = q1
        Exit Sub

w13508:
        If q2 = 0 Then GoTo w13514
        If q2 / 2 < potCM.b / 2 + 2 * xbou And q2 / 2 > potCM.b / 2 - 2 * xbou Then GoTo w13514
        ' A q2 at least as wide as potCM.b splits the remaining half length in two. A narrower q2
        ' compares the two ratios before choosing a spacing.
        If q2 >= potCM.b Then
            dtmin = (lpla / 2 - q2 / 2) / 2
            If dxmin < dtmin Then dtmin = dxmin
        ElseIf (lpla - potCM.b) / 7 >= (potCM.b - q2) / 8 Then
            dtmin = 1.5 / 7 * (lpla - potCM.b)
            If dxmin < dtmin Then dtmin = dxmin
        Else
            dtmin = (lpla - q2) / 2 - (potCM.b - q2) / 4
        End If

        ' dtmin is accepted with q2 only if it is at least 1.5*xbou, stays clear of the ±2*xbou
        ' zone around potCM.b/2, and q2+2*dtmin reaches 4*xbou.
        If dtmin < 1.5 * xbou Then GoTo w13514
        If lpla / 2 - dtmin < potCM.b / 2 + 2 * xbou And lpla / 2 - dtmin > potCM.b / 2 - 2 * xbou Then GoTo w13514
        If q2 + 2 * dtmin < 4 * xbou Then GoTo w13514
        dtbou = q2
        Exit Sub

w13514:
        ' With no usable imposed value, one of three fixed proportions of lpla and potCM.b is
        ' picked.
        If (lpla - potCM.b) / 11 > potCM.b / 6 Then
            dtmin = (lpla - potCM.b) * 1.5 / 11
            dtbou = potCM.b + (lpla - potCM.b) * 2 / 5.5
            If dxmin < dtmin Then dtmin = dxmin

            Exit Sub
        End If

        If potCM.b / 10 > (lpla - potCM.b) / 7 Then
            dtmin = (lpla - potCM.b) / 2 + potCM.b / 5
            dtbou = potCM.b / 5
            Exit Sub
        End If

        dtmin = 1.5 / 7 * (lpla - potCM.b)
        dtbou = potCM.b / 3
        If dxmin < dtmin Then dtmin = dxmin
        Exit Sub

w19100:
        'gosub9100
        If q1 = 0 Then GoTo w19104
        If lpla / 2 - q1 < potCM.b / 2 + 2 * xbou And lpla / 2 - q1 > potCM.b / 2 - 2 * xbou Then GoTo w19104
        If lpla / 2 - q1 < 2 * xbou Then GoTo w19104
        dtmin = q1
        Exit Sub

w19104:
        If (lpla - potCM.b) / 7 >= potCM.b / 8 Then
            dtmin = 1.5 / 7 * (lpla - potCM.b)
            If dxmin < dtmin Then dtmin = dxmin
            Exit Sub
        End If

        dtmin = lpla / 2 - potCM.b / 4
        Exit Sub

' Reaching this label leaves dtmin as computed, without capping it by dxmin.
w18021:
    End Sub

End Module
