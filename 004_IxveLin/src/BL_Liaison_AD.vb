''' <summary>
''' Loads the ML_ATT.AD ONSAVE_NOTE value through GCfgInt into a module-wide Short field.
''' </summary>
Module BL_Liaison_AD

    Public AD_onSAVE_Note As Short

    Public Sub AD_LoadCfg()

        AD_onSAVE_Note = GCfgInt("ML_ATT.AD", "ONSAVE_NOTE", 2)

    End Sub
End Module
