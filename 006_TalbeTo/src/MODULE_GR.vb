Option Strict Off
Option Explicit On

''' <summary>
''' Shared list-view types.
''' </summary>
Module MODULE_GR

    ''' <summary>
    ''' Sort order of a list view column, with the values of ListView.Sorting.
    ''' </summary>
    Public Enum e_ListSort As Short
        Ascending = 1
        Descending = 2
    End Enum

End Module
