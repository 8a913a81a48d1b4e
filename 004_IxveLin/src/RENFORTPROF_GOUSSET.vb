Module RENFORTPROF_GOUSSET

    ' Shape given to a gusset after its outline is built (Att04.PGOU_PostTrait, the order of
    ' cmb_PGOU_PostTrait): as built, some edges removed, its enclosing rectangle.
    Public Enum e_PostTrait
        Aucune = 0
        SupprBord = 1
        EnvRectangle = 2
    End Enum

End Module
