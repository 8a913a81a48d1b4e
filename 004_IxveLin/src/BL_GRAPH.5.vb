' Saves the display options of one entry in OptAffAtt into the settings file for that entry's
' type, one key per option group. Each key is "OptAff_" followed by a group name. Most groups are
' turned to text and written with COMMUN.WCfgStr. Groups with several values are joined with
' single spaces in a fixed order. Numeric or Boolean pairs go through the list writers with the
' unused trailing slots filled with zeros or False, and the two auto flags go through the integer
' writer.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module BL_GRAPH

    ''' <summary>
    ''' nutyp picks both the target file and the OptAffAtt element to save, so that element must
    ''' exist for the given type.
    ''' </summary>
    Public Sub OptAffAtt_Wcfg(ByRef nutyp As COMMUN.e_JType)
        Dim Fich As String
        Dim Section As String
        Dim sFicINI As String

        ' The type is formatted as at least two digits, so type value 3 writes to "ML_ATT03" and
        ' 12 writes to "ML_ATT12".
        Fich = "ML_ATT" & VB6.Format(nutyp, "00")
        ' Every key below begins with this prefix, so the first key written is
        ' "OptAff_ELEV.BOU1TXT".
        Section = "OptAff_"

        With OptAffAtt(nutyp)

            sFicINI = Section & "ELEV.BOU1TXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Elev_Bou1TXT, False)
            sFicINI = Section & "ELEV.BOU2TXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Elev_Bou2TXT, False)
            sFicINI = Section & "PLAT.BOU1TXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Plat_Bou1TXT, False)
            sFicINI = Section & "PLAT.BOU2TXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Plat_Bou2TXT, False)
            sFicINI = Section & "AXES"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Axe), False)

            ' The notas value is converted to an integer and fills the first list slot, with the
            ' line spacing second and the five remaining slots set to zero.
            COMMUN.WCfgLstSng(Fich, Section & "NOTAS", CInt(.notas), .Notas_Interligne, 0, 0, 0, 0, 0)
            sFicINI = Section & "COTA"
            ' The three cotation values are stored as one space-separated line in this order: the
            ' display flag, the text size, then the short length.
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.AffCota) & " " & CStr(.Cota_Csize) & " " & CStr(.LngCotaCourt), False)
            sFicINI = Section & "NBERR"
            ' The error-count option is converted to an integer before being turned to text, so
            ' its numeric form is stored rather than its default text form.
            COMMUN.WCfgStr(Fich, sFicINI, CStr(CInt(.Aff_NbErr)), False)
            sFicINI = Section & "TITRE"
            COMMUN.WCfgStr(Fich, sFicINI, .TitreDessin, False)
            sFicINI = Section & "DESSIN"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.ModeDessin), False)

            sFicINI = Section & "ELEV.AXE"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_Axe_P) & " " & CStr(.Elev_Epure) & " " & CStr(.Elev_TraitCoupe) & " " & CStr(.Elev_Axe_S), False)
            ' Only the first two slots carry data, the primary and secondary hidden-line flags,
            ' and the other nine are padded with False.
            COMMUN.WCfgLstBln(Fich, Section & "ELEV.LCACH", .ElevP_LigneCaché, .ElevS_LigneCaché, False, False, False, False, False, False, False, False, False)
            sFicINI = Section & "ELEV.NOMPROF"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_NomSec_P) & " " & CStr(.Elev_NomSec_S), False)

            sFicINI = Section & "PERS.AXE"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Pers_PouAxe) & " " & CStr(.Pers_Epure) & " " & CStr(.Pers_TraitCoupe) & " " & CStr(.Pers_LigneCaché), False)
            sFicINI = Section & "PERS.HTXT"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Pers_CSize), False)
            sFicINI = Section & "PERS.ROT"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Pers_RotV) & " " & CStr(.Pers_RotH), False)

            sFicINI = Section & "ELEV.ECLATEE"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_Eclatée) & " " & CStr(.Elev_Eclatée_DistP) & " " & CStr(.Elev_Eclatée_DistS), False)

            COMMUN.WCfgLstSng(Fich, Section & "AMORCES", .BarP_amorceINI, .BarS_amorceINI, 0, 0, 0, 0, 0)
            COMMUN.WCfgLstSng(Fich, Section & "DXF", .DXF_Scale, .DXF_CSize, 0, 0, 0, 0, 0)

            sFicINI = Section & "POS.PLA"
            ' The plate view position is stored as an integer, followed by a space and its initial
            ' distance.
            COMMUN.WCfgStr(Fich, sFicINI, CStr(CInt(.VPLA_Pos)) & " " & CStr(.VPLA_Dis_ini), False)

            COMMUN.WCfgLstBln(Fich, Section & "VPLA.BOU.COT", .VPLA_bou_CotH, .VPLA_bou_cotV, False, False, False, False, False, False, False, False, False)
            COMMUN.WCfgLstBln(Fich, Section & "VPLA.PLA.COT", .VPLA_pla_CotH, .VPLA_pla_CotV, False, False, False, False, False, False, False, False, False)

            sFicINI = Section & "MARGES"
            ' The four margins are written in a fixed order: D, G, S, then I.
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.MargeD_ini) & " " & CStr(.MargeG_ini) & " " & CStr(.MargeS_ini) & " " & CStr(.MargeI_ini), False)

            sFicINI = Section & "ELEV.MSK"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_mskBAR_P) & " " & CStr(.Elev_mskBAR_S) & " " & CStr(.Elev_mskPLA_P) & " " & CStr(.Elev_mskPLA_S), False)

            sFicINI = Section & "ELEV.MSK_WLD"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_mskWLD_g) & " " & CStr(.Elev_mskWLD_d), False)
            sFicINI = Section & "ELEV.MSK_TX"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_MskTX_P) & " " & CStr(.Elev_MskTX_S), False)

            sFicINI = Section & "WELDS"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Gen_Wld), False)

            sFicINI = Section & "ELEV.WELDS"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Elev_WldP) & " " & CStr(.Elev_WldS), False)
            sFicINI = Section & "PLAT.WELDS"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Plat_WldP) & " " & CStr(.Plat_WldS), False)
            sFicINI = Section & "PERS.WELDS"
            COMMUN.WCfgStr(Fich, sFicINI, CStr(.Pers_WldP) & " " & CStr(.Pers_WldS), False)

            sFicINI = Section & "PLAT.WELD_P.TEXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Plat_WLD1TXT, False)
            sFicINI = Section & "PLAT.WELD_S.TEXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Plat_WLD2TXT, False)
            sFicINI = Section & "PERS.WELD_P.TEXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Pers_WLD1TXT, False)
            sFicINI = Section & "PERS.WELD_S.TEXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Pers_WLD2TXT, False)
            sFicINI = Section & "ELEV.WELD_P.TEXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Elev_WLD1TXT, False)
            sFicINI = Section & "ELEV.WELD_S.TEXT"
            COMMUN.WCfgStr(Fich, sFicINI, .Elev_WLD2TXT, False)

            sFicINI = Section & "AutoLoad"
            ' AutoLoad and AutoSave are narrowed with CShort because they are written with the
            ' integer writer instead of the string writer.
            COMMUN.wcfgInt(Fich, sFicINI, CShort(.AutoLoad))
            sFicINI = Section & "AutoSave"
            COMMUN.wcfgInt(Fich, sFicINI, CShort(.AutoSave))

        End With
    End Sub

End Module
