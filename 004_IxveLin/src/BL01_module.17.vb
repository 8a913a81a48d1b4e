Option Strict Off
Option Explicit On

Partial Module BL01_module

    ''' <summary>
    ''' Columns of the table of extreme forces (ini_rtftab_effmax): position, "Max" label and
    ''' combination, beside NuColEff1..3. 0 when the column is not in the table.
    ''' </summary>
    Public NuColPos As Short
    Public NuColMax As Short
    Public NuColCmb As Short

End Module
