' Writes the attachment data as keyword lines grouped in blocks that each end with FIN, and reads
' the general and diagonal blocks back. The readers call LectDecode for each line and dispatch on
' the tokens it leaves in xac, xas, xai and xad. They stop at FIN or end of file, so each FIN
' written by the save routine marks where one reader hands over to the next. NoLoadAll makes the
' readers skip most keys, and the data lives in the shared don5, effd and effg.
Partial Module BL05_module
    Private Const attTYP As Short = 5
    Private Const nprg As String = "ML_ATT05"
    Private OA As CMN_PTQ_ATT.t_OptAffAtt
    Private Ybou_centraux As Single
    Public O5_UseDefaultFile(6) As Short
    Public O5_DefaultFileName(6) As String
    Public BL5_OptCal_NoVerifElément As Short
    Public don5 As BL05_module.t_don5
    Public res5 As BL05_module.t_res5


    Public Sub BL05_Save(ByRef fx As String)
        Dim NoVerif As Boolean
        Dim printAll As Boolean
        Dim na As Short
        Dim i As Short
        Dim Nufic As Short
        Const FileTyp = COMMUN.e_JType.Tube
        '------------------------------------------------------
        ATT_Save_Deb(fx, FileTyp, printAll, Nufic, NoVerif, False)
        If printAll Then
            PrintLine(Nufic, "  NBR_DIAG " & CStr(don5.nbre_diag))
            ' Only GLOBAL or LOCAL is written; LectGEN keeps just the first letter, and "G"
            ' selects global while anything else selects local.
            PrintLine(Nufic, "  ANGLE_DIAG " & IIf(don5.mode_angle_diag = COMMUN.e_mode_angle._global, "GLOBAL", "LOCAL"))
            PrintLine(Nufic, "  TYPE_ATT " & don5.TypAtt)
        End If
        '------------------------------------------------------------------------------------------------
        If don5.Soud_numat > 0 Then
            ' The weld material line is written only when a material number above zero is set, and
            ' LectGEN maps the name back through NuMaterio.
            PrintLine(Nufic, "  Q_SOUD  " & NomMateriau(don5.Soud_numat))
        End If
        '------------------------------------------------------
        If Not NoVerif Then
            PrintLine(Nufic, "")
            BL_Save_taux(Nufic, don5.txtrvmax, "")
            PrintLine(Nufic, "   'NBERR " & CStr(0)) '0=non utilisé
            PrintLine(Nufic, "   'REGLE CM66")
        End If
        '------------------------------------------------------
        PrintLine(Nufic, "FIN")
        '------------------------------------------------------
        ' saving main section
        '------------------------------------------------------
        If printAll Then
            ' The section header depends on the attachment type: MONTANT for the ridge plate type,
            ' PRIM for every other type.
            If don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
                PrintLine(Nufic, "MONTANT")
            Else
                PrintLine(Nufic, "PRIM")
            End If
            PrintLine(Nufic, "  MAT " & NomMateriau(don5.prim_numat))
            PrintLine(Nufic, "  ANGLE " & COMMUN.ChgComma(don5.prim_angle, "", "", "", "", "", ""))
            SaveSec(Nufic, "SECTION", don5.prim_section, False)
            If don5.prim_section.pro.typ = e_SectionForm.K Or don5.prim_section.pro.typ = e_SectionForm.I Then
                PrintLine(Nufic, "  TOURNE_SEC " & CStr(CShort(don5.prim_tourne)))
            End If
            ' effort
            Sauv__eff(Nufic, effg)
            '
            PrintLine(Nufic, "FIN")
        End If
        '------------------------------------------------------
        ' saving diag
        '------------------------------------------------------
        If printAll Then
            For i = 1 To don5.nbre_diag
                PrintLine(Nufic, "DIAG_" & CStr(i))
                With don5.diag(i)
                    PrintLine(Nufic, "  ANGLE " & COMMUN.ChgComma(.angle, "", "", "", "", "", ""))
                    PrintLine(Nufic, "  MAT " & NomMateriau(.numat))
                    SaveSec(Nufic, "SECTION", .section, False)
                    PrintLine(Nufic, "  TOURNE_SEC " & CStr(CShort(.tourne)))
                    ' Cases 1 to 80 are scanned, which matches the range LecDiag accepts back. RDM
                    ' cases and zero efforts are not written, and LecDiag does not clear effd
                    ' first, so an entry that is missing from the file keeps its previous value.
                    For na = 1 To 80
                        ' Not binds looser than =, so this reads as "case is not RDM and effort is
                        ' not zero"; And evaluates both sides.
                        If Not nat(na) = COMMUN.e_CaseType.RDM And Not effd(na, i) = 0 Then
                            PrintLine(Nufic, "  EFF " & CStr(na) & " " & COMMUN.ChgComma(effd(na, i), "", "", "", "", "", ""))
                        End If
                    Next na
                    PrintLine(Nufic, "FIN")
                End With
            Next i
        End If

        '------------------------------------------------------
        ' saving platine
        '------------------------------------------------------
        Select Case don5.TypAtt
            ' The plate block depends only on the attachment type and is written even when
            ' printAll is False.
            Case e5_typatt.e5_att_plat_poteau, e5_typatt.e5_att_plat_faitage

                PrintLine(Nufic, "PLATINE")
                If don5.Poteau_Coupe = True Then PrintLine(Nufic, "  TETE_POTEAU")
                ' The values are joined with single spaces into one string before ChgComma is
                ' applied, so the whole line is processed at once.
                PrintLine(Nufic, "  DIM    " & COMMUN.ChgComma(don5.Plat_E_ini & " " & don5.Plat_B_ini & " " & don5.Plat_H_ini & " " & don5.Plat_numat, "", "", "", "", "", ""))
                PrintLine(Nufic, "  DEBORD " & COMMUN.ChgComma(don5.Plat_débord_sup & " " & don5.Plat_débord_inf, "", "", "", "", "", ""))
                PrintLine(Nufic, "  BOU_1  " & COMMUN.ChgComma(don5.bou_cls & " " & don5.BOU_Dia & " " & don5.Bou_dy_ini, "", "", "", "", "", ""))
                PrintLine(Nufic, "  BOU_2  " & COMMUN.ChgComma(don5.bou_pinf_ini & " " & don5.bou_psup_ini, "", "", "", "", "", ""))
                ' Each stiffener line is left out when its e value is zero or less, because of the
                ' test in BL05_Save_Raid.
                BL05_Save_Raid(Nufic, "RAID_POT", don5.RaidPot)
                BL05_Save_Raid(Nufic, "RAID_PLA_SUP", don5.RaidPlaSup)
                BL05_Save_Raid(Nufic, "RAID_PLA_INF", don5.RaidPlaInf)
                BL05_Save_Raid(Nufic, "RAID_PLA_BOU_CENTR", don5.RaidPlaBouCent)
                BL05_Save_Raid(Nufic, "RAID_POT_BOU_CENTR", don5.RaidPotBouCent)

                PrintLine(Nufic, "  POS_RAID " & COMMUN.ChgComma(don5.PosRaidPlaInf & " " & don5.PosRaidPlaSup & " " & don5.PosRaidPotInf & " " & don5.PosRaidPotSup & " " & don5.NRaidPot, "", "", "", "", "", ""))
                PrintLine(Nufic, "  BOU_CNTR " & COMMUN.ChgComma(don5.bou_centraux_ajust & " " & don5.bou_centraux_nb & " " & don5.bou_centraux_dx, "", "", "", "", "", ""))
                ' Print adds no line break, so every distance goes on this line followed by a
                ' space, and the PrintLine after the loop ends it. With zero central bolts only
                ' the keyword is written.
                Print(Nufic, "  BOU_CNTR_DIST ")
                For i = 1 To don5.bou_centraux_nb
                    Print(Nufic, COMMUN.ChgComma(don5.bou_centraux_dist(i), "", "", "", "", "", "") & " ")
                Next i
                PrintLine(Nufic, "")
                PrintLine(Nufic, "  GOUSSET " & COMMUN.ChgComma(don5.gous_e & " " & don5.gous_b_ini & " " & don5.gous_asoud_ini, "", "", "", "", "", ""))
                PrintLine(Nufic, "  G_COIN_SUP " & COMMUN.ChgComma(don5.G_Coin_sup_x & " " & don5.G_Coin_sup_y, "", "", "", "", "", ""))
                PrintLine(Nufic, "  G_COIN_INF " & COMMUN.ChgComma(don5.G_Coin_inf_x & " " & don5.G_Coin_inf_y, "", "", "", "", "", ""))
                PrintLine(Nufic, "FIN")

        End Select

        '------------------------------------------------------
        'saving cmb
        '------------------------------------------------------
        If printAll Then

            CBU_PrintFile(Nufic, True)

            CmbAuto_PrintFile(Nufic)

        End If
        '------------------------------------------------------
        'saving data for calculator
        '------------------------------------------------------
        PrintLine(Nufic, "OPT_CAL")
        ' Given two arguments, PrintLine writes the keyword and the value in successive print
        ' zones instead of joining them with a space.
        PrintLine(Nufic, "  NOETUB_OPT_CALCUL", BL5_OptCal_NoVerifElément)
        PrintLine(Nufic, "FIN")

        ' The file is closed before the message and before OnSaveBLF is given its path, so that
        ' routine sees the finished file.
        FileClose(Nufic)
        affmsg(-17, fx, "", "", "")
        If printAll Then
            OnSaveBLF(fx)
        End If
    End Sub

    ''' <summary>
    ''' Writes one stiffener line under the given keyword only when e is positive, so an e of zero
    ''' or less means no line in the file.
    ''' </summary>
    Public Sub BL05_Save_Raid(ByRef nusav As Short, ByRef nom As String, ByRef r As BL05_module.t5_raid)
        With r
            If .e > 0 Then
                PrintLine(nusav, "  " & nom & "   " & COMMUN.ChgComma(.e & " " & .b_ini & " " & .H_ini & " " & .asoud_ini, "", "", "", "", "", ""))
            End If
        End With
    End Sub


    ''' <summary>
    ''' Reads the general block until FIN or end of file. EXCENTR, BOU_CLS, TYPE_ATT and Q_SOUD are
    ''' always loaded. NBR_DIAG and ANGLE_DIAG are skipped when NoLoadAll is set, and every other
    ''' non-empty key except NOEUD and XY goes to BL_LoadGen_Cmn.
    ''' </summary>
    Private Sub LectGEN(ByRef NoLoadAll As Boolean, ByRef nufic As Short)
        ' Reset first, so a file without an EXCENTR line gives 0 and not a value left from an
        ' earlier load.
        don5.excentr = 0
        ' test type attache
        Do Until EOF(nufic)

            LectDecode(nufic, True, False)

            Select Case COMMUN.xac(1)
                    'lecture des types d'attaches
                Case "EXCENTR"
                    don5.excentr = xas(2)
                Case "BOU_CLS"
                    don5.bou_cls = xad(2)
                Case "NOEUD"
                Case "XY"
                Case "NBR_DIAG"
                    If NoLoadAll Then
                    Else
                        don5.nbre_diag = xai(2)
                    End If
                Case "ANGLE_DIAG"
                    If NoLoadAll Then
                    Else
                        don5.mode_angle_diag = IIf(Left$(xac(2), 1) = "G", COMMUN.e_mode_angle._global, COMMUN.e_mode_angle.local)
                    End If
                Case "TYPE_ATT"
                    don5.TypAtt = xai(2)

                Case "Q_SOUD"
                    don5.Soud_numat = COMMUN.NuMaterio(xac(2), False, -2147484)
                Case ""
                Case "FIN"
                    Exit Do
                Case Else
                    BL_LoadGen_Cmn(NoLoadAll, COMMUN.e_JType.Tube)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Reads one DIAG_n block into don5.diag(nudiag) and effd(·, nudiag) until FIN or end of file.
    ''' GCHP and NUM_ELT lines are accepted and ignored, and an unknown key is reported through
    ''' affmsg while reading goes on.
    ''' </summary>
    Private Sub LecDiag(ByRef NoLoadAll As Boolean, ByRef nufic As Short, ByRef nudiag As Short, ByRef nucas As Short)

        Dim ID As Integer

        ID = nudiag

        Do Until EOF(nufic)

            LectDecode(nufic, True, False)

            Select Case COMMUN.xac(1)
                Case "GCHP"
                Case "MAT"
                    If NoLoadAll Then
                    Else
                        don5.diag(ID).numat = COMMUN.NuMaterio(xac(2), False, -2147484)
                    End If
                Case "ANGLE"
                    If NoLoadAll Then
                    Else
                        don5.diag(ID).angle = CSng(xas(2))
                    End If
                Case "NUM_ELT"

                Case "SECTION"
                    If NoLoadAll Then
                    Else
                        LoadSec_mm(don5.diag(ID).section, "", 0, 2)
                    End If
                Case "TOURNE_SEC"
                    If NoLoadAll Then
                    Else
                        ' Any nonzero value counts as True, so both the -1 written by BL05_Save
                        ' and 1 turn the flag on.
                        don5.diag(ID).tourne = If(xai(2) = 0, False, True)
                    End If
                Case "EFF"
                    If NoLoadAll Then
                    Else
                        ' nucas is passed ByRef, so the caller keeps the case number of the last
                        ' EFF line read, even one outside the accepted range.
                        nucas = xai(2)
                        ' Cases outside 1 to 80 are dropped without a message; for example "EFF 81
                        ' 5" stores nothing.
                        If 0 < nucas And nucas <= 80 Then
                            effd(nucas, nudiag) = xad(3)
                        End If
                    End If
                Case ""
                Case "FIN"
                    Exit Do
                Case Else
                    affmsg(-62, COMMUN.fic, "", xac(1), "")
            End Select
        Loop

    End Sub


    '------------------------------------------------------------------------
    '   histograms
    '------------------------------------------------------------------------
    Private LP_mat As Math2d.t_line2d
    ''' <summary>
    ''' These fields are shared by every procedure of BL05_module in both partial files, not just
    ''' the ones near them.
    ''' </summary>
    Private GconSec_xl As Single
    Private GconSec_angle As Single
    Private GconSec_c As GRAPH.t_contour

    Private Pla_Xmin1 As Single, Pla_Xmax1 As Single
    Private Pla_Xmin2 As Single, Pla_Xmax2 As Single

    Public O5_jeu_ecrou_soud As Single

    Public O5_nuMatDef_PlatRect As Short
    Public O5_EDef_Plat_Pot As Single
    Public O5_BDef_Plat_Pot As Single
    Public O5_EDef_Plat_Fai As Single
    Public O5_BDef_Plat_Fai As Single
    Public O5_EGDef_Plat_Pot As Single
    Public O5_EGDef_Plat_Fai As Single
    Public O5_BGDef_Plat_Pot As Single
    Public O5_BGDef_Plat_Fai As Single
    Public O5_GCoinInfDef_Plat_Pot As Single
    Public O5_GCoinSupDef_Plat_Pot As Single
    Public O5_GCoinInfDef_Plat_Fai As Single
    Public O5_GCoinSupDef_Plat_Fai As Single
    Public O5Plat_Bou_Cls As Single
    Public O5PlatFai_Bou_Dia As Short
    Public O5PlatPot_Bou_Dia As Short

End Module
