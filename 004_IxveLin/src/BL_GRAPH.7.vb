' Collects points for a chain of dimensions measured along y and hands them to tracerLPx for
' drawing. Each routine reads a position option, lets poscoty set nuLP and nDV, and does nothing
' more when nuLP is not positive. Candidate points are picked in local coordinates, keyed by their
' local y and passed to tribul with ipc carried alongside, then framed by the points at iPymin and
' iPymax taken from p. Counters such as i, nPc and nbPcota are ByRef, so the caller sees their
' final values.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module BL_GRAPH

    Private Sub CotY_GOU_Av(ByRef nbPcota As Short, ByRef nPc As Short, ByRef posCOT As Short, ByRef Np As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef i As Short, ByRef ipc() As Short, ByRef lc() As Single, ByRef PLoc() As Math2d.point2D, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPymin As Short, ByRef iPymax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)

        posCOT = optaff.cotGouY_Av

        Call poscoty(posCOT, nuLP, nDV)

        If nuLP > 0 Then
            nPc = 0
            For i = 1 To Np
                ' Keeps only points strictly between the lowest and highest local y, with a 0.0001
                ' margin, and with larger local x than the highest point; with ymin 0 and ymax 50,
                ' a point at y 0.00005 is dropped, so the endpoints are not repeated.
                If PLoc(iPymin).y + 0.0001 < PLoc(i).y And PLoc(i).y < PLoc(iPymax).y - 0.0001 AndAlso PLoc(iPymax).x < PLoc(i).x Then
                    nPc = nPc + 1
                    ipc(nPc) = i
                    lc(nPc) = PLoc(i).y
                End If
            Next i
            ' With no intermediate point nothing is drawn, even though both endpoints exist.
            If nPc > 0 Then
                Call tribul(nPc, lc, ipc)
                nbPcota = 1
                ' Selection used PLoc, but the chain is built from p at the same indices.
                Pcota(1) = p(iPymin)
                For i = 1 To nPc
                    nbPcota = nbPcota + 1
                    Pcota(nbPcota) = p(ipc(i))
                Next i
                ' Closes the chain; with 3 middle points nbPcota ends at 5.
                nbPcota = nbPcota + 1
                Pcota(nbPcota) = p(iPymax)
                Call tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
            End If
        End If

    End Sub

    Private Sub CotY_GOU_Ar(ByRef nbPcota As Short, ByRef nPc As Short, ByRef posCOT As Short, ByRef Np As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef i As Short, ByRef ipc() As Short, ByRef lc() As Single, ByRef PLoc() As Math2d.point2D, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPymin As Short, ByRef iPymax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)

        posCOT = optaff.cotGouY_Ar
        Call poscoty(posCOT, nuLP, nDV)

        If nuLP > 0 Then
            nPc = 0
            For i = 1 To Np
                ' Same filter as the previous routine, but keeps points with smaller local x than
                ' the highest point.
                If PLoc(iPymin).y + 0.0001 < PLoc(i).y And PLoc(i).y < PLoc(iPymax).y - 0.0001 AndAlso PLoc(iPymax).x > PLoc(i).x Then
                    nPc = nPc + 1
                    ipc(nPc) = i
                    lc(nPc) = PLoc(i).y
                End If
            Next i
            If nPc > 0 Then
                Call tribul(nPc, lc, ipc)
                nbPcota = 1
                Pcota(1) = p(iPymin)
                For i = 1 To nPc
                    nbPcota = nbPcota + 1
                    Pcota(nbPcota) = p(ipc(i))
                Next i
                nbPcota = nbPcota + 1
                Pcota(nbPcota) = p(iPymax)
                Call tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
            End If
        End If

    End Sub

    Private Sub CotY_BOU(ByRef pbou() As Math2d.point2D, ByRef nubou As Short, ByRef BOUloc() As Math2d.point2D, ByRef bou() As t_BOUgou, ByRef NbBou As Short, ByRef nbPcota As Short, ByRef nPc As Short, ByRef posCOT As Short, ByRef p() As Math2d.point2D, ByRef optaff As t_OptAffGOUSSET, ByRef COTcvDIM As Single, ByRef i As Short, ByRef ipc() As Short, ByRef lc() As Single, ByRef CHoriz As Short, ByRef dv As Single, ByRef iPymin As Short, ByRef iPymax As Short, ByRef lp() As Math2d.t_line2d, ByRef nuLP As Short, ByRef nDV As Short, ByRef sLP() As Short, ByRef Pcota() As Math2d.point2D)

        posCOT = optaff.cotBouY
        Call poscoty(posCOT, nuLP, nDV)

        If nuLP > 0 Then
            nPc = 0
            ' Takes every entry from 1 to NbBou without filtering; NbBou of zero or less leaves
            ' nPc at zero, so nothing is drawn.
            For nubou = 1 To NbBou
                nPc = nPc + 1
                lc(nPc) = BOUloc(nubou).y
                ipc(nPc) = nubou
            Next nubou
            If nPc > 0 Then
                Call tribul(nPc, lc, ipc)
                nbPcota = 1
                Pcota(1) = p(iPymin)
                For i = 1 To nPc
                    nbPcota = nbPcota + 1
                    ' Middle points come from pbou by entry number, while both endpoints still
                    ' come from p.
                    Pcota(nbPcota) = pbou(ipc(i))
                Next i
                nbPcota = nbPcota + 1
                Pcota(nbPcota) = p(iPymax)
                Call tracerLPx(COTcvDIM, CHoriz, dv, lp, nuLP, nDV, sLP, nbPcota, Pcota)
            End If
        End If

    End Sub

End Module
