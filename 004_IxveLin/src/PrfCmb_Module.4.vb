' Builds level lists from the half-values h12 and es1, sending them either to lv through lv_gosub
' or to lc through PrfCmb_Elev_msk. Companion routines swap paired sizes and mirror the level
' lists about zero.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module PrfCmb_Module


	''' <summary>
	''' Adds four levels symmetric about zero, outer ±h12 and inner ±(h12−es1); for example h12=50
	''' and es1=5 give −50, −45, 45, 50.
	''' </summary>
	Private Sub PrfCmb_Elev_P1_U(ByRef h12 As Single, ByRef es1 As Single, ByRef y As Single, ByRef nlv As Short, ByRef lv() As Single)

		Call lv_gosub(-h12, nlv, lv)
		Call lv_gosub(-h12 + es1, nlv, lv)
		Call lv_gosub(h12 - es1, nlv, lv)


		Call lv_gosub(h12, nlv, lv)

	End Sub

	''' <summary>
	''' The outer levels go through the mask routine, but the inner two are appended straight to lc,
	''' so lc needs room for NLC+2.
	''' </summary>
	Private Sub PrfCmb_Elev_K1_Elev(ByRef h12 As Single, ByRef es1 As Single, ByRef y As Single, ByRef yMinMsk As Single, ByRef yMaxMsk As Single, ByRef nlv As Short, ByRef NLC As Short, ByRef lv() As Single, ByRef lc() As Single)

        PrfCmb_Elev_msk(yMinMsk, yMaxMsk, nlv, NLC, lv, lc, -h12)

        NLC = NLC + 1
        lc(NLC) = -h12 + es1
        NLC = NLC + 1
        lc(NLC) = h12 - es1

        PrfCmb_Elev_msk(yMinMsk, yMaxMsk, nlv, NLC, lv, lc, h12)


	End Sub

	''' <summary>
	''' Exchanges each of the three pairs, so calling it twice restores the originals.
	''' </summary>
	Private Sub PrfCmb_Elev_K1_Tourne(ByRef H1 As Single, ByRef b1 As Single, ByRef h12 As Single, ByRef b12 As Single, ByRef es1 As Single, ByRef ea1 As Single)

		Call Math2d.swap(H1, b1)
		Call Math2d.swap(h12, b12)
		Call Math2d.swap(es1, ea1)

    End Sub

	''' <summary>
	''' Same four levels as the P1 routine, all passed through the mask routine.
	''' </summary>
	Private Sub PrfCmb_Elev_I1_Elev(ByRef h12 As Single, ByRef es1 As Single, ByRef yMinMsk As Single, ByRef yMaxMsk As Single, ByRef nlv As Short, ByRef NLC As Short, ByRef lv() As Single, ByRef lc() As Single)

		PrfCmb_Elev_msk(yMinMsk, yMaxMsk, nlv, NLC, lv, lc, -h12)
		PrfCmb_Elev_msk(yMinMsk, yMaxMsk, nlv, NLC, lv, lc, -h12 + es1)
		PrfCmb_Elev_msk(yMinMsk, yMaxMsk, nlv, NLC, lv, lc, h12 - es1)


		PrfCmb_Elev_msk(yMinMsk, yMaxMsk, nlv, NLC, lv, lc, h12)


	End Sub


	''' <summary>
	''' Reverses and negates through the scratch arrays, because in-place writes would overwrite
	''' unread entries; an ascending list such as −50, −45, 45, 50 stays ascending.
	''' </summary>
	Private Sub PrfCmb_Elev_rot180(ByRef nlv As Short, ByRef lv() As Single, ByRef lc() As Single, ByRef LVx() As Single, ByRef LCx() As Single, ByRef fLC As Boolean, ByRef NLC As Short)

		Dim i As Short

		For i = 1 To nlv
			LVx(nlv + 1 - i) = -lv(i)
		Next i

		For i = 1 To nlv
			lv(i) = LVx(i)
		Next i

        If fLC = True Then
            For i = 1 To NLC
                LCx(NLC + 1 - i) = -lc(i)
            Next i

            For i = 1 To NLC
                lc(i) = LCx(i)
            Next i
        End If


	End Sub

	''' <summary>
	''' Writes negated copies of entries 1..nlv into 2·nlv down to nlv+1; for example (10, 20)
	''' becomes (10, 20, −20, −10), so the arrays need room for twice the count.
	''' </summary>
	Private Sub PrfCmb_Elev_Sym(ByRef nlv As Short, ByRef lv() As Single, ByRef lc() As Single, ByRef fLC As Boolean, ByRef NLC As Short)

		Dim i, iSym As Short

		iSym = 2 * nlv + 1
		For i = 1 To nlv
			iSym = iSym - 1
			lv(iSym) = -lv(i)
		Next i

		nlv = nlv * 2

		If fLC = True Then
			iSym = 2 * NLC + 1
			For i = 1 To NLC
				iSym = iSym - 1
				lc(iSym) = -lc(i)
			Next i

			NLC = NLC * 2
		End If

	End Sub
End Module
