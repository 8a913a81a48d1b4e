Option Strict Off
Option Explicit On

Partial Module CMN_PTQ_ATT

    ''' <summary>
    ''' Columns of jzz: a bar's start node (no) and end node (ns).
    ''' </summary>
    Public Enum e_bar_jzz As Short
        no = 1
        ns = 2
    End Enum

End Module
