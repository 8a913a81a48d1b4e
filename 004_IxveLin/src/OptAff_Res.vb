Option Strict Off
Option Explicit On

''' <summary>
''' Display options of the results (menu "Options d'affichage / Résultats" beside OptAff_Don for
''' the data): the results shown on the structure are the joints' results (symbols, work ratio,
''' bolts, sections), whose options the study screen's dialog BL_UTI_AFF holds.
''' </summary>
Friend Class OptAff_Res
    Inherits BL_UTI_AFF
End Class
