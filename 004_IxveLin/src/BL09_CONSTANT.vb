''' <summary>
''' The part of module CONSTANT that the tube flange joint (BL09) uses for its views.
''' </summary>
Partial Module CONSTANT

    ''' <summary>
    ''' Drawing mode of a joint (OptAffAtt.ModeDessin): plane views, or a perspective.
    ''' </summary>
    Public Enum e_DessPers As Short
        de_face = 0
        perspective = 1
    End Enum

    ''' <summary>
    ''' Where the plate view stands beside the elevation (OptAffAtt.VPLA_Pos), in the values the
    ''' display options dialog gives them: -2 below, -1 left, 0 none, 1 right, 2 above.
    ''' </summary>
    Public Enum e_PosPlan As Short
        en_bas = -2
        a_gauche = -1
        aucun = 0
        a_droite = 1
        en_haut = 2
    End Enum

End Module
