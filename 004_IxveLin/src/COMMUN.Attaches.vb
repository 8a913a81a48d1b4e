Option Strict Off
Option Explicit On

''' <summary>
''' Members of the shared COMMUN module that only the joint modules of IxveLin call.
''' </summary>
Partial Module COMMUN

    ''' <summary>
    ''' Yield and ultimate strengths of a material of the material table.
    ''' </summary>
    Public Sub numat2fyfu(ByVal numat As Short, ByRef fy As Single, ByRef fu As Single)
        fy = Materiau(numat).fy
        fu = Materiau(numat).fu
    End Sub

    ''' <summary>
    ''' Copies the values 1 to n of a list of Singles into another list.
    ''' </summary>
    Public Sub Mat1S_Copy(ByVal n As Short, ByRef src() As Single, ByRef dst() As Single)
        Dim i As Short
        For i = 1 To n
            dst(i) = src(i)
        Next
    End Sub

End Module
