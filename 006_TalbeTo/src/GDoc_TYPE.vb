Option Strict Off
Option Explicit On

''' <summary>
''' Types of the document list (G_DOC).
''' </summary>
Module GDoc_TYPE

    ''' <summary>
    ''' The filter column of a table entry: none, "=Table", or another (sequence) file.
    ''' </summary>
    Public Enum e_FtrMode As Byte
        FtrAucun = 0
        FtrTable = 1
        FtrAutre = 2
    End Enum

End Module
