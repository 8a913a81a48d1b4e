' Fills the per-drawing-type display options from keyword records, and routes saving of those
' options to a module chosen by file name. OPTGRA_Load_Cmn is called once for each record. It
' switches on the keyword in xac(1) and copies the values at index 2 and above into the OptAffAtt
' entry for the given type, or into the BL_Tpl and BL_TPL_FileName tables for the cartouche
' records. A rotation record also calls BL_IniG3DRot, which copies the stored angles into
' G3D_rot_v and G3D_rot_h for the type held in ATT_typ. OPTGRA_save reads a type number from the
' end of the file name and calls the matching module's save routine.
Partial Module BL_GRAPH

    '--------------------------------------------------------------
    ' VARIABLES DE CARTOUCHE 
    '--------------------------------------------------------------

    '-------------------------------------------------------------

    Public Sub OPTGRA_Load_Cmn(ByRef nutyp As e_JType)
        '--------------------------
        ' lecture des legendes generales + options
        '--------------------------
        Dim i%

        ' The enum value is converted to an integer and used as the index into OptAffAtt. A
        ' keyword that matches no case below leaves every option unchanged.
        i = nutyp

        Select Case xac(1)

            Case "GEN.AXE"
                OptAffAtt(i).Axe = xai(2)

            Case "GEN.WELDS"
                OptAffAtt(i).Gen_Wld = xai(2)

            Case "GEN.NOTAS"
                OptAffAtt(i).notas = xai(2)
                OptAffAtt(i).Notas_Interligne = xas(3)
                ' A zero or negative line spacing falls back to 10. For example, a value of 0 read
                ' here is stored as 10, while 12 is kept as 12.
                If OptAffAtt(i).Notas_Interligne <= 0 Then OptAffAtt(i).Notas_Interligne = 10

            Case "GEN.AMORCES"
                OptAffAtt(i).BarP_amorceINI = xas(2)
                OptAffAtt(i).BarS_amorceINI = xas(3)

            Case "GEN.DXF"
                OptAffAtt(i).DXF_Scale = xas(2)
                OptAffAtt(i).DXF_CSize = xas(3)

            Case "GEN.ELEV.WELDS"
                OptAffAtt(i).Elev_WldP = xai(2)
                OptAffAtt(i).Elev_WldS = xai(3)

            Case "GEN.PLAT.WELDS"
                OptAffAtt(i).Plat_WldP = xai(2)
                OptAffAtt(i).Plat_WldS = xai(3)


            Case "GEN.PERS.WELDS"
                OptAffAtt(i).Pers_WldP = xai(2)
                OptAffAtt(i).Pers_WldS = xai(3)

            Case "GEN.ELEV.WELD_S.TEXT"
                OptAffAtt(i).Elev_WLD2TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.ELEV.WELD_P.TEXT"
                OptAffAtt(i).Elev_WLD1TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.PLAT.WELD_S.TEXT"
                OptAffAtt(i).Plat_WLD2TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.PLAT.WELD_P.TEXT"
                OptAffAtt(i).Plat_WLD1TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.PERS.WELD_S.TEXT"
                OptAffAtt(i).Pers_WLD2TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.PERS.WELD_P.TEXT"
                OptAffAtt(i).Pers_WLD1TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.ELEV.BOU1TXT"
                OptAffAtt(i).Elev_Bou2TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.ELEV.BOU2TXT"
                OptAffAtt(i).Elev_Bou1TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.PLAT.BOU1TXT"
                OptAffAtt(i).Plat_Bou2TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.PLAT.BOU2TXT"
                OptAffAtt(i).Plat_Bou1TXT = COMMUN.Replace(xac(3), xac(2), " ")

            Case "GEN.NBERR"
                OptAffAtt(i).Aff_NbErr = xai(2)

            Case "GEN.COTA"
                OptAffAtt(i).AffCota = xai(2)
                OptAffAtt(i).LngCotaCourt = xad(3)
                OptAffAtt(i).Cota_Csize = xad(4)
                ' The dimension text size falls back to 1 when the value read is zero or negative,
                ' so -2 is stored as 1.
                If OptAffAtt(i).Cota_Csize <= 0 Then OptAffAtt(i).Cota_Csize = 1

            Case "GEN.MODE.DESSIN"
                OptAffAtt(i).ModeDessin = xai(2)

            Case "GEN.PERS.ROT"
                OptAffAtt(i).Pers_RotV = xas(2)
                OptAffAtt(i).Pers_RotH = xas(3)
                ' BL_IniG3DRot looks at ATT_typ rather than nutyp, and it copies the angles only
                ' when that type's ModeDessin is already 1. A GEN.MODE.DESSIN record read after
                ' this one therefore does not apply these angles.
                BL_IniG3DRot()

            Case "GEN.PERS.HTXT"
                OptAffAtt(i).Pers_CSize = xad(2)

            Case "GEN.PERS.AXE"
                OptAffAtt(i).Pers_PouAxe = xai(2)
                OptAffAtt(i).Pers_Epure = xai(3)
                OptAffAtt(i).Pers_TraitCoupe = xai(4)

            Case "GEN.ELEV.NOMPROF"
                OptAffAtt(i).Elev_NomSec_P = xai(2)
                OptAffAtt(i).Elev_NomSec_S = xai(3)

            Case "GEN.ELEV.AXE"
                OptAffAtt(i).Elev_Axe_P = xai(2)
                OptAffAtt(i).Elev_Epure = xai(3)
                OptAffAtt(i).Elev_TraitCoupe = xai(4)
                OptAffAtt(i).Elev_Axe_S = xai(5)

            Case "GEN.ELEV.MSK_WLD"
                OptAffAtt(i).Elev_mskWLD_d = xai(2)
                OptAffAtt(i).Elev_mskWLD_g = xai(3)

            Case "GEN.ELEV.MSK_BAR"
                OptAffAtt(i).Elev_mskBAR_P = xai(2)
                OptAffAtt(i).Elev_mskBAR_S = xai(3)

            Case "GEN.ELEV.MSK_PLA"
                OptAffAtt(i).Elev_mskPLA_P = xai(2)
                OptAffAtt(i).Elev_mskPLA_S = xai(3)

            Case "GEN.ELEV.MSK_TX"
                OptAffAtt(i).Elev_MskTX_P = xai(2)
                OptAffAtt(i).Elev_MskTX_S = xai(3)

            Case "GEN.ELEV.DIV"
                OptAffAtt(i).Elev_nudiag = xai(2)

            Case "GEN.ELEV.ECLATEE"
                OptAffAtt(i).Elev_Eclatée = xai(2)

            Case "GEN.ELEV.ECLATEE.DIST1"
                OptAffAtt(i).Elev_Eclatée_DistP = xas(2)

            Case "GEN.ELEV.ECLATEE.DIST2"
                OptAffAtt(i).Elev_Eclatée_DistS = xas(2)

            Case "GEN.TITRE.DESSIN"
                ' A lone "*" stands for an empty title and is stored as an empty string. Any other
                ' text is kept as read.
                If xac(2) = "*" Then xac(2) = ""
                OptAffAtt(i).TitreDessin = xac(2)

            Case "GEN.MARGES"
                OptAffAtt(i).MargeD_ini = xad(2)
                OptAffAtt(i).MargeG_ini = xad(3)
                OptAffAtt(i).MargeS_ini = xad(4)
                OptAffAtt(i).MargeI_ini = xad(5)

            Case "GEN.VPLA.POS"
                OptAffAtt(i).VPLA_Pos = xai(2)
                OptAffAtt(i).VPLA_Dis_ini = xad(3)

            Case "GEN.VPLA.BOU.COT"
                ' Any nonzero value becomes True and zero becomes False. The GEN.VPLA.PLA.COT pair
                ' below follows the same rule.
                OptAffAtt(i).VPLA_bou_CotH = (xai(2) <> 0)
                OptAffAtt(i).VPLA_bou_cotV = (xai(3) <> 0)

            Case "GEN.VPLA.PLA.COT"
                OptAffAtt(i).VPLA_pla_CotH = (xai(2) <> 0)
                OptAffAtt(i).VPLA_pla_CotV = (xai(3) <> 0)

            Case "CARTOUCHE_AFF"
                ' The cartouche tables are indexed by nutyp directly. Columns 0 and 1 hold the two
                ' values, and the file names below use the same two columns.
                BL_Tpl(nutyp, 0) = xai(2)
                BL_Tpl(nutyp, 1) = xai(3)

            Case "CARTOUCHE_NOM_DON"
                BL_TPL_FileName(nutyp, 0) = xac(2)

            Case "CARTOUCHE_NOM_RES"
                BL_TPL_FileName(nutyp, 1) = xac(2)

        End Select

    End Sub

    '-------------------------------------------------------------

    Sub OPTGRA_save(ByRef f As String, Optional ByRef RECADRER As Boolean = False, Optional ByRef AjMnuDer As Boolean = True)
        '-----------------------
        ' recentrage du FIC
        '-----------------------
        Dim tt#
        ' The flag is stored in a module-level variable before the dispatch, so it is already set
        ' whenever the type-specific save runs.
        inclure_RECADRER = RECADRER
        ' Val parses the last two characters of the name. For example, a name ending in "12" gives
        ' 12, "07" gives 7, and "x5" gives 0.
        tt = Val(Right(f, 2))

        ' A value outside 1 to 14 matches no case, so no options are saved, but the recent-file
        ' step below still runs.
        Select Case tt
            Case 1
                BL01_module.BL01_OPTGRA_save(f)

            Case 2
                BL02_module_PIEDS.BL02_OPTGRA_save(f)

            Case 3
                BL03_module_ArtPou_corn.BL03_OPTGRA_save(f)

            Case 4
                BL04_module_AttCORN_Gousset.BL04_OPTGRA_save(f)

            Case 5
                BL05_module.BL05_OPTGRA_save(f)

            Case 6
                BL06_module_Eclissage.BL06_OPTGRA_save(f)

            Case 7
                BL07_Module_EncPouPou.BL07_OPTGRA_save(f)

            Case 8
                BL08_Module_EncPotPou.BL08_OPTGRA_save(f)

            Case 9
                BL09_Module_AttTUBE_Brides.BL09_OPTGRA_save(f)

            Case 10
                BL10_Module_AttTUBE_Gousset.BL10_OPTGRA_save(f)

            Case 11
                BL11_Module_AttTUBE_Soudés.BL11_OPTGRA_save(f)

            Case 12
                BL12_PiedRect.BL12_OPTGRA_save(f)

            Case 13
                BL13_PiedCirc_PLA.BL13_OPTGRA_save(f)

            Case 14
                BL14_PiedCirc_BRD.BL14_OPTGRA_save(f)


        End Select

        ' saveder is called only when both MnuDer_FicAFF and AjMnuDer are true. AjMnuDer defaults
        ' to True, so callers pass False to skip this step.
        If MnuDer_FicAFF Then
            If AjMnuDer Then saveder(f)
        End If

    End Sub

    Sub Exec_SeqTraçageRTF(ByRef c As String, ByRef simul As Boolean, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)

    End Sub

    ''' <summary>
    ''' Copies the perspective rotation angles stored for the current attachment type into the
    ''' global G3D rotation. It returns without change when ATT_typ is outside 1 to 30.
    ''' </summary>
    Sub BL_IniG3DRot()
        Dim nutyp As Byte
        '-----------------
        ' init rotations
        '------------------

        If ATT_typ < 1 Or ATT_typ > 30 Then Exit Sub
        ' The range check above keeps ATT_typ within what a Byte can hold before it is assigned
        ' here.
        nutyp = ATT_typ

        ' Any drawing mode other than 1 leaves G3D_rot_v and G3D_rot_h as they were.
        If OptAffAtt(nutyp).ModeDessin = 1 Then
            G3D_rot_v = OptAffAtt(nutyp).Pers_RotV
            G3D_rot_h = OptAffAtt(nutyp).Pers_RotH
        End If

    End Sub
End Module
