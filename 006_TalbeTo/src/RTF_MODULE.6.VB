Imports MsgBox = TalbeTo.MSGBOX_MODULE
Imports TalbeTo.CSTES
Imports TalbeTo.COMMUN
Imports RTFENGINECOMLib


Partial Module RTF_module

#Region "INITIALISATIONS"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '# Paramètres de type INI -> BASE_REG
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '<KEYWORD Name="EDCMN_LHEADER.LOGO_TYPE">

    '<KEYWORD Name="EDCMN_LHEADER.LOGO_FILE">


    '<KEYWORD Name="]MELODY/AUTO_NUM_FICH">
    ' Numérotation automatique des fichiers

    '<KEYWORD Name="]MELODY/SAV_DER_MENU">
    ' Mode de sauvegarde des répertoires de fichiers par menu


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '# Caracteristiques des unités
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''

    '#N found       : UNITE_DIS

    '#N found       : UNITE_DIM

    '#N found       : UNITE_DIMba

    '#N found       : UNITE_DIM3

    '#N found       : UNITE_DIM4

    '#N found       : UNITE_DEP

    '#N found       : UNITE_SEC

    '#N found       : UNITE_VOL

    '#N found       : UNITE_PNT

    '#N found       : UNITE_ROT

    '#N found       : UNITE_EFS

    '#N found       : UNITE_EFP

    '#N found       : UNITE_EFL

    '#N found       : UNITE_MOM

    '#N found       : UNITE_PRS

    '#N found       : UNITE_PRSba

    '#N found       : UNITE_SRF

    '#N found       : UNITE_PDS

    '#N found       : UNITE_PRX

    '#N found       : UNITE_PRU


    '#N found       : UNITE_VIT

    '#N found       : UNITE_VLV

    '#N found       : UNITE_DBI

    '#N found       : UNITE_DEN

    ' Unités par défaut

#End Region

#Region "DECLARATIONS ET INITS"

    '***************************************************
    ' Paramètres pour l'édition RTF (Directeur en chef)
    '***************************************************

    '#N Found       : ED_UNIT

    '#N Found       : ED_STP_AUTO

    ' Format des éditions RTF

    '#N Found       : ED_MARGES
    '#1 Marges (cm)

    '#N Found       : ED_PAPIER
    '#1 Sens papier]
    '#2 Format

    '#N Found       : ED_NOTACN

#End Region

#Region "NOTES ET VALEURS PAR DEFAUT"

    Public Sub Note_Load_CMN(ByRef X() As String, ByRef v() As Single)

        ' Analyse d'une ligne INI et chargement en mémoire

        Select Case X(1)

            Case "NOTATIONS"        ' BASE_REGLEMENT
                If RTF_Notations <> v(2) Then
                    RTF_Notations = CShort(v(2))
                    Ini_Notations()
                End If

            Case "UNIT"             ' Unité affichage
                Ed_Unit = CShort(v(2))

            Case "STP_AUTO"         ' Sauts de page auto
                Ed_STP_auto = (v(2) <> 0)

            Case "MARGES"           ' Marges
                RTF_LeftMargin = v(2)
                RTF_RightMargin = v(3)
                RTF_BottomMargin = v(4)
                RTF_TopMargin = v(5)


            Case "PAPIER"           ' Format papier
                RTF_Landscape = (v(2) <> 0)
                RTF_PaperSize = CType(CInt(v(3)), GrRtfEnginePaperSizeConstants)

            Case "FOOTER.LEFT"      ' PIED DE PAGE GAUCHE
                LeftFooter = Replace(X(3), X(2), " ")
            Case "FOOTER.RIGHT"     ' PIED DE PAGE DROIT
                RightFooter = Replace(X(3), X(2), " ")
            Case "FOOTER.CENTRAL"   ' PIED DE PAGE CENTRAL
                CentralFooter = Replace(X(3), X(2), " ")
            Case "HEADER.CENTRAL"   ' ENTETE CENTRALE
                CentralHeader = Replace(X(3), X(2), " ")

            Case "LHEADER.LOGO_TYPE"    ' Type de logo en entete
                RTF_LeftHeader_LogoTyp = CShort(v(2))
            Case "LHEADER.LOGO_FILE"    ' Fichier pour le logo utilisateur
                RTF_LeftHeader_UserLogoFile = Replace(X(3), X(2), " ")

            Case "UNIT_DBI"
                Note_Load_cv(X, v, RTF_cvDBI)
            Case "UNIT_DEN"
                Note_Load_cv(X, v, RTF_cvDEN)
            Case "UNIT_DIS"
                Note_Load_cv(X, v, RTF_cvDIS)
            Case "UNIT_VOL"
                Note_Load_cv(X, v, RTF_cvVOL)
            Case "UNIT_PNT"
                Note_Load_cv(X, v, RTF_cvPNT)
            Case "UNIT_ROT"
                Note_Load_cv(X, v, RTF_cvROT)
            Case "UNIT_SEC"
                Note_Load_cv(X, v, RTF_cvSEC)
            Case "UNIT_DEP"
                Note_Load_cv(X, v, RTF_cvDEP)
            Case "UNIT_DIM"
                Note_Load_cv(X, v, RTF_cvDIM)
            Case "UNIT_DIMBA"
                Note_Load_cv(X, v, RTF_cvDIMba)
            Case "UNIT_DIM3"
                Note_Load_cv(X, v, RTF_cvDIM3)
            Case "UNIT_DIM4"
                Note_Load_cv(X, v, RTF_cvDIM4)
            Case "UNIT_EFS"
                Note_Load_cv(X, v, RTF_cvEFS)
            Case "UNIT_EFP"
                Note_Load_cv(X, v, RTF_cvEFP)
            Case "UNIT_EFL"
                Note_Load_cv(X, v, RTF_cvEFL)
            Case "UNIT_MOM"
                Note_Load_cv(X, v, RTF_cvMOM)
            Case "UNIT_PRS"
                Note_Load_cv(X, v, RTF_cvPRS)
            Case "UNIT_PRSBA"
                Note_Load_cv(X, v, RTF_cvPRSba)
            Case "UNIT_SRF"
                Note_Load_cv(X, v, RTF_cvSRF)
            Case "UNIT_PRX"
                Note_Load_cv(X, v, RTF_cvPRX)
            Case "UNIT_PRU"
                Note_Load_cv(X, v, RTF_cvPRU)

            Case "UNIT_VIT"
                Note_Load_cv(X, v, RTF_cvVIT)
            Case "UNIT_VLV"
                Note_Load_cv(X, v, RTF_cvVLV)
            Case "UNIT_PDS"
                Note_Load_cv(X, v, RTF_cvPDS)

        End Select

    End Sub
#End Region

#Region "CONFIGURATIONS"

    Public Sub RTF_LoadCfg()
        ' Chargement des paramètres registre

        Dim FR As Boolean
        Dim K As Short


        'Style de bordure de première page ////////////////////////////////////////
        K = 50
        RTFtab_Init_BorderStyle(K)

        '### FORMAT EDITIONS RTF
        K = -1
        If Windows_NotNT() Then K = 0

        uRTF = (GCfgInt(Prog, "FORMAT_RTF", K) <> 0)
        RTF_AutoNumFile = (GCfgInt(Prog, "RTF_AutoNumFile", 0) <> 0)
        RTF_SavDerMnu = (GCfgInt(Prog, "RTF_SavDerMnu", 0) <> 0)

        '##############################################################################
        ' TYPE EDITIONS => FICHIER INI <=
        ' MISE EN PAGE
        '##############################################################################
        DecompCfgStr("ED_UNIT", "1", False, "")
        Ed_Unit = xai(1)

        'Sauts de page automatiques
        DecompCfgStr("ED_STP_AUTO", "", False, "")
        Ed_STP_auto = (xai(1) <> 0)

        DecompCfgStr("ED_SAV_PAGE_OPTIONS", "0", False, "")
        EdSavMisePage = (xai(1) <> 0)

        ' MARGES
        DecompCfgStr("ED_MARGES", "1.5 1.5 1.5 1.5", False, "MELODY")
        RTF_LeftMargin = xas(1)
        RTF_RightMargin = xas(2)
        RTF_BottomMargin = xas(3)
        RTF_TopMargin = xas(4)

        ' NOTATIONS
        RTF_Notations = GCfgInt("MELODY", "RTF_Notations", 0)
        Ini_Notations()

        ' FORMAT PAPIER
        DecompCfgStr("ED_PAPIER", "0 " & CStr(4), False, "MELODY")
        RTF_Landscape = (xai(1) <> 0)
        RTF_PaperSize = CType(xai(2), GrRtfEnginePaperSizeConstants)


        'CHARGEMENT DES VARIABLES BASE_REG
        '#######################################################################################

        RTF_LeftHeader_LogoTyp = GCfgInt("MELODY", "EDCMN_LHEADER.LOGO_TYPE", 0)
        RTF_LeftHeader_UserLogoFile = GCfgStr("MELODY", "EDCMN_LHEADER.LOGO_FILE", "", False)


        '#############################################################
        ' TYPE EDITION => BASE_REG <=
        ' PIED DE PAGE ET EN TETE
        '#############################################################
        DecompCfgStr("EDRTF_INI", "-1", False, "MELODY")
        FR = (xai(1) <> 0)

        LeftHeader = GCfgStr("MELODY", "ED_HEADER.LEFT", "", False)
        CentralHeader = GCfgStr("MELODY", "ED_HEADER.CENTRAL", "", False)
        RightHeader = GCfgStr("MELODY", "ED_HEADER.RIGHT", "", False)

        LeftFooter = GCfgStr("MELODY", "ED_FOOTER.LEFT", "", False)
        CentralFooter = GCfgStr("MELODY", "ED_FOOTER.CENTRAL", "", False)
        RightFooter = GCfgStr("MELODY", "ED_FOOTER.RIGHT", "", False)


        '/////////////////////////////////////////////////////////////////////
        ' Compatibilité avec version 1.2.5
        ' Note : si compatible-> FR=0
        If FR Then
            If LeftHeader = "" Then LeftHeader = "%PROG_NOM_LONG%"
            If CentralHeader = "" Then CentralHeader = "%TITRE%"
            If RightHeader = "" Then RightHeader = "(c) WELVIDEX"

            If LeftFooter = "" Then LeftFooter = "Fichier %FICHIER_NOM_COURT%"
            If RightFooter = "" Then RightFooter = "Page \PAGENUM/\NUMPAGES"
        End If

        ' LOAD_UNITES_DECLARATION
        'Parametres par defaut
        RTFdef_cvDBI.coef = 1
        RTFdef_cvDBI.Forma = "0.00"
        RTFdef_cvDBI.Label = "m3/s"
        RTFdef_cvDBI.TXTwidth = 5
        RTFdef_cvDBI.RTFwidth = 2

        RTFdef_cvDIS.coef = 1
        RTFdef_cvDIS.Forma = "0.000"
        RTFdef_cvDIS.Label = "m"
        RTFdef_cvDIS.TXTwidth = 7
        RTFdef_cvDIS.RTFwidth = 2

        RTFdef_cvDEN.coef = 1
        RTFdef_cvDEN.Forma = "0.00"
        RTFdef_cvDEN.Label = "t/m3"
        RTFdef_cvDEN.TXTwidth = 0
        RTFdef_cvDEN.RTFwidth = 2

        RTFdef_cvDEP.coef = 1000
        RTFdef_cvDEP.Forma = "0.0"
        RTFdef_cvDEP.Label = "mm"
        RTFdef_cvDEP.TXTwidth = 5
        RTFdef_cvDEP.RTFwidth = 2

        RTFdef_cvDIM.coef = 1000
        RTFdef_cvDIM.Forma = "0"
        RTFdef_cvDIM.Label = "mm"
        RTFdef_cvDIM.TXTwidth = 4
        RTFdef_cvDIM.RTFwidth = 1

        RTFdef_cvDIMBA.coef = 100
        RTFdef_cvDIMBA.Forma = "0.#"
        RTFdef_cvDIMBA.Label = "cm"
        RTFdef_cvDIMBA.TXTwidth = 5
        RTFdef_cvDIMBA.RTFwidth = 1

        RTFdef_cvDIM3.coef = 1000000
        RTFdef_cvDIM3.Forma = "#####0"
        RTFdef_cvDIM3.Label = "cm³"
        RTFdef_cvDIM3.TXTwidth = 6
        RTFdef_cvDIM3.RTFwidth = 1.5

        RTFdef_cvDIM6.coef = 1.0E+12
        RTFdef_cvDIM6.Forma = "########0"
        RTFdef_cvDIM6.Label = "cm" & RTFexposant("6")
        RTFdef_cvDIM6.TXTwidth = 6
        RTFdef_cvDIM6.RTFwidth = 2

        RTFdef_cvDIM4.coef = 100000000
        RTFdef_cvDIM4.Forma = "#####0"
        RTFdef_cvDIM4.Label = "cm" & RTFexposant("4")
        RTFdef_cvDIM4.TXTwidth = 8
        RTFdef_cvDIM4.RTFwidth = 1.5

        RTFdef_cvEFS.coef = 1
        RTFdef_cvEFS.Forma = "0"
        RTFdef_cvEFS.Label = "kg/m²"
        RTFdef_cvEFS.TXTwidth = 5
        RTFdef_cvEFS.RTFwidth = 2

        RTFdef_cvEFL.coef = 1
        RTFdef_cvEFL.Forma = "0.000"
        RTFdef_cvEFL.Label = "ton/m"
        RTFdef_cvEFL.TXTwidth = 7
        RTFdef_cvEFL.RTFwidth = 2

        RTFdef_cvEFP.coef = 1
        RTFdef_cvEFP.Forma = "0.000"
        RTFdef_cvEFP.Label = "ton"
        RTFdef_cvEFP.TXTwidth = 7
        RTFdef_cvEFP.RTFwidth = 2

        RTFdef_cvPRS.coef = 0.001
        RTFdef_cvPRS.Forma = "0.00"
        RTFdef_cvPRS.Label = "kg/mm²"
        RTFdef_cvPRS.TXTwidth = 5
        RTFdef_cvPRS.RTFwidth = 2

        RTFdef_cvPRSba.coef = 0.00981
        RTFdef_cvPRSba.Forma = "0.0"
        RTFdef_cvPRSba.Label = "MPa"
        RTFdef_cvPRSba.TXTwidth = 5
        RTFdef_cvPRSba.RTFwidth = 2

        RTFdef_cvMOM.coef = 1
        RTFdef_cvMOM.Forma = "0.000"
        RTFdef_cvMOM.Label = "ton.m"
        RTFdef_cvMOM.TXTwidth = 7
        RTFdef_cvMOM.RTFwidth = 2

        RTFdef_cvSRF.coef = 1
        RTFdef_cvSRF.Forma = "0.00"
        RTFdef_cvSRF.Label = "m²"
        RTFdef_cvSRF.TXTwidth = 5
        RTFdef_cvSRF.RTFwidth = 2

        RTFdef_cvPDS.coef = 1000
        RTFdef_cvPDS.Forma = "#####0"
        RTFdef_cvPDS.Label = "kg"
        RTFdef_cvPDS.TXTwidth = 7
        RTFdef_cvPDS.RTFwidth = 2

        RTFdef_cvPRX.coef = 1
        RTFdef_cvPRX.Forma = "#####0"
        RTFdef_cvPRX.Label = "€"
        RTFdef_cvPRX.TXTwidth = 7
        RTFdef_cvPRX.RTFwidth = 2.5

        RTFdef_cvPRU.coef = 1
        RTFdef_cvPRU.Forma = "##0.00"
        RTFdef_cvPRU.Label = "€"
        RTFdef_cvPRU.TXTwidth = 7
        RTFdef_cvPRU.RTFwidth = 2.5

        RTFdef_cvSEC.coef = 10000
        RTFdef_cvSEC.Forma = "0.00"
        RTFdef_cvSEC.Label = "cm²"
        RTFdef_cvSEC.TXTwidth = 7
        RTFdef_cvSEC.RTFwidth = 2

        RTFdef_cvVOL.coef = 1
        RTFdef_cvVOL.Forma = "0.000"
        RTFdef_cvVOL.Label = "m³"
        RTFdef_cvVOL.TXTwidth = 7
        RTFdef_cvVOL.RTFwidth = 3

        RTFdef_cvPNT.coef = 100
        RTFdef_cvPNT.Forma = "0.0"
        RTFdef_cvPNT.Label = "%"
        RTFdef_cvPNT.TXTwidth = 5
        RTFdef_cvPNT.RTFwidth = 2

        RTFdef_cvROT.coef = 57.29578
        RTFdef_cvROT.Forma = "0.00"
        RTFdef_cvROT.Label = "deg"
        RTFdef_cvROT.TXTwidth = 6
        RTFdef_cvROT.RTFwidth = 2

        RTFdef_cvVIT.coef = 1
        RTFdef_cvVIT.Forma = "0.#"
        RTFdef_cvVIT.Label = "m/s"
        RTFdef_cvVIT.TXTwidth = 5
        RTFdef_cvVIT.RTFwidth = 2

        RTFdef_cvVLV.coef = 60
        RTFdef_cvVLV.Forma = "0"
        RTFdef_cvVLV.Label = "m/min"
        RTFdef_cvVLV.TXTwidth = 5
        RTFdef_cvVLV.RTFwidth = 2

        RTFdef_cvTX.coef = 100
        RTFdef_cvTX.Forma = "0"
        RTFdef_cvTX.Label = "%"
        RTFdef_cvTX.TXTwidth = 5
        RTFdef_cvTX.RTFwidth = 1.5

        Dim c As String
        Select Case GARBERO_Country
            Case e_Country.Madagascar
                c = "MADA"
            Case Else
                c = "FRA"
        End Select
        LoadDefaultUnit(c)

        ' !!!! Unités personnalisables
        RTF_LoadCfgUnit(RTF_cvDBI, "DBI")
        RTF_LoadCfgUnit(RTF_cvDIS, "DIS")
        RTF_LoadCfgUnit(RTF_cvDEN, "DEN")

        RTF_LoadCfgUnit(RTF_cvSEC, "SEC")

        RTF_LoadCfgUnit(RTF_cvROT, "ROT")
        RTF_LoadCfgUnit(RTF_cvPNT, "PNT")
        RTF_LoadCfgUnit(RTF_cvVOL, "VOL")

        RTF_LoadCfgUnit(RTF_cvDEP, "DEP")

        RTF_LoadCfgUnit(RTF_cvDIM, "DIM")
        RTF_LoadCfgUnit(RTF_cvDIMba, "DIMBA")
        RTF_LoadCfgUnit(RTF_cvDIM3, "DIM3")
        RTF_LoadCfgUnit(RTF_cvDIM4, "DIM4")

        RTF_LoadCfgUnit(RTF_cvEFS, "EFS")
        RTF_LoadCfgUnit(RTF_cvEFL, "EFL")
        RTF_LoadCfgUnit(RTF_cvEFP, "EFP")
        RTF_LoadCfgUnit(RTF_cvMOM, "MOM")
        RTF_LoadCfgUnit(RTF_cvPRS, "PRS")
        RTF_LoadCfgUnit(RTF_cvPRSba, "PRSBA")
        RTF_LoadCfgUnit(RTF_cvSRF, "SRF")
        RTF_LoadCfgUnit(RTF_cvPRX, "PRX")
        RTF_LoadCfgUnit(RTF_cvPRU, "PRU")

        RTF_LoadCfgUnit(RTF_cvPDS, "PDS")

        RTF_LoadCfgUnit(RTF_cvVIT, "VIT")
        RTF_LoadCfgUnit(RTF_cvVLV, "VLV")

        RTF_LoadCfgUnit(RTF_cvTX, "TX")

    End Sub

#End Region

End Module
