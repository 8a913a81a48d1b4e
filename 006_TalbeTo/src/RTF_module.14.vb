Option Strict Off
Option Explicit On

Partial Module RTF_module

    ' An empty length field: Get_DIM/Get_DIMba give RTFdef_VALdef for it when vide_defaut is
    ' set, and valDIM and its kin show NoValue as an empty field again.
    Public Const NoValue As Single = -2147484.0F
    Public Const RTFdef_VALdef As Single = NoValue

End Module
