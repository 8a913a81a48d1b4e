''' <summary>
''' The part of module CONSTANT that only the beam-to-beam end plate joint (BL07) uses.
''' </summary>
Partial Module CONSTANT

    ''' <summary>
    ''' Display option slots (OptAffAtt) of the detailed production drawings. The bolt dimensions
    ''' of an end plate take their text size and short dimension length from the options of the
    ''' joint that draws the plate, the beam-to-beam end plate joint.
    ''' </summary>
    Public Enum e_GR_Att_ProductionDetaillee As Short
        PLA_mp_bou_ep1_num = COMMUN.e_JType.Enc_PouPou
    End Enum

End Module
