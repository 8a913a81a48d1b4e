Option Strict Off
Option Explicit On

Partial Module Math2d

    ''' <summary>
    ''' Spreads a bit list over an array: itb(j) is 1 when bit j - 1 of lst is set, else 0, for j
    ''' from 1 to the array's upper bound (16 bits at most).
    ''' </summary>
    Public Sub Bit2MatI(ByVal lst As Short, ByRef itb() As Short)
        Dim j As Short
        Dim bits As Integer = lst And &HFFFF
        For j = 1 To Math.Min(UBound(itb), 16)
            itb(j) = IIf((bits And (1 << (j - 1))) <> 0, 1, 0)
        Next
    End Sub

End Module
