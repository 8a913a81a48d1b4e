''' <summary>
''' The part of module COMMUN that the splice joint (BL06) uses.
''' </summary>
Partial Module COMMUN

    ''' <summary>
    ''' Drawing mode of a joint (OptAffAtt.ModeDessin): plane projections, or a perspective.
    ''' </summary>
    Public Enum e_VueDessin As Short
        Projection = 0
        perspective = 1
    End Enum

End Module
