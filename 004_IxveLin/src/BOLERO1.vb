' Holds the shared state of the attachment calculation and computes its force envelope. For each
' attachment position, BLcalcul fills a case table, clears the per-position extremes with
' ini_gosub, and fills them with calculCMB. calculCMB gets its candidates from comb_gosub and then
' rescans ELU cases and flagged combinations through compar_eff_gosub. max_gosub then merges the
' per-position extremes into effCM, iCmbMax and iPosMax. effCM rows are 1 minimum axial, 2 maximum
' axial, 3 largest absolute shear, 4 maximum moment and 5 minimum moment. Its columns are Nx, Ty
' and Mz, and the result then goes to the encastrement forms or to CalculPied.
Imports IxveLin.GRAPH
Imports IxveLin.CMN
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Partial Module BOLERO1

    '0041,      0015
    Public Const maxpha As Short = 10

    ''' <summary>
    ''' Declared with upper bound maxpha, so it has indices 0 to 10 (eleven entries).
    ''' </summary>
    Public PHA_tab(maxpha) As t_pha

    Public TabFic_FileToOpen As String

    '10/05/2013
    Public AD_InitialFileName As String

    Public Structure t_pha
        Dim enCours As Boolean
        Dim MRefPtq As Boolean
        Dim bkp As Boolean
        Dim Cas As String
    End Structure

    '0041,      0017
    Public Métré_Bou(maxpha) As t_Métré_Bou
    Public Métré_nBou As Short
    Public Métré_Sec(maxpha) As t_Métré_Sec
    Public Métré_nSec As Short
    Public Métré_Gou(maxpha) As t_Métré_Gou
    Public Métré_nGou As Short

    '0041,      0018
    Public EffMax_NomMax As Boolean
    Public EffMax_nuMAX As Boolean
    Public EffMax_LibCmb As Boolean
    Public EffMax_nuATT As Boolean

    '0041,      0020
    Public MnuDer_FicBLF As Boolean
    Public MnuDer_FicUTI As Boolean

    '0041,      0022
    Public AttOptED(30) As t_AttOptED

    '0041,      0023

    ' Configuration
    Public Const JVMAXNOE As Short = 300
    ''' <summary>
    ''' BLcalcul reads entries 1 to nbAtt for the Base_Isection type, taking eff(1, case,
    ''' component); entry 0 is not read there.
    ''' </summary>
    Public ATT_info(40) As t_ATT_InfoEff

    ' ECRAN
    Public DS1_Screen As Short
    Public DS3_Screen As Short

    ''' <summary>
    ''' BLcalcul raises a zero value to 1, so at least one attachment is always processed.
    ''' </summary>
    Public nbAtt As Short
    Public ATT_nugrp As Short
    Public ATT_nbbar As Short

    ' noms structure/attache

    Public TitreStructure As String
    Public TitreAttache As String

    Private Const ABAQ_MAXP As Short = 50
    Private Const ABAQ_MAXC As Short = 30
    Private AbaqPlaq1_NbC As Short
    Private AbaqPlaq1_LstC(ABAQ_MAXC) As Single
    Private AbaqPlaq1_Init As Boolean
    Private AbaqPlaq2_NbC As Short
    Private AbaqPlaq2_LstC(ABAQ_MAXC) As Single
    Private AbaqPlaq2_Init As Boolean
    Private AbaqPlaq3_NbC As Short
    Private AbaqPlaq3_LstC(ABAQ_MAXC) As Single
    Private AbaqPlaq3_Init As Boolean
    Private AbaqPlaq4_NbC As Short
    Private AbaqPlaq4_LstC(ABAQ_MAXC) As Single
    Private AbaqPlaq4_Init As Boolean
    Private AbaqPlaq1_NbX As Short
    Private AbaqPlaq1_LstX(ABAQ_MAXP) As Single
    Private AbaqPlaq2_NbX As Short
    Private AbaqPlaq2_LstX(ABAQ_MAXP) As Single
    Private AbaqPlaq3_NbX As Short
    Private AbaqPlaq3_LstX(ABAQ_MAXP) As Single
    Private AbaqPlaq4_NbX As Short
    Private AbaqPlaq4_LstX(ABAQ_MAXP) As Single

    Public Const NBCAR_NOM As Short = 10

    Public Const MAXGRP As Short = 900

    Public nef As Short

    '0014,      0008
    Public ZoneAuto As Short
    Public PP_str As Single

    '0015,      0005
    Public nbPNT As Short

    Public ML_CalOptim As Short
    Public NBarRuin As Short
    Public NbIDR As Short
    Public NbIDE As Short

    Public OptMajCmb As Boolean
    Public exit_auto_uti As Boolean

    Public UseWinFont As Boolean
    Public Nota_Font As t_Font

    Public OpenData_OnMnuNew As Short
    Public CalculerFicDer As Boolean
    Public Open01by07 As Boolean
    Public OpenData_OnFileByCmdLine As Boolean

    Public AttLin_Draw As t_trait
    Public PotSec_Draw As t_trait
    Public PotAxe_draw As t_trait
    Public PouSec_draw As t_trait
    Public PouAxe_draw As t_trait

    Public PouTxt_draw As t_trait
    Public AttTxt_draw As t_trait

    Public CotAtt_Taille As Single
    Public Cot_Taille_Fleche As Single
    Public Cot_Taille As Single
    Public StructureNoeDep As Boolean

    '0023,      0004
    Public sigmae As Single
    Public nuf As Single
    Public Classe As Short
    Public FormRaidExt As Short

    Public Noe As Short
    Public gpoto As Short
    Public bpoto As Short
    Public gacro As Short
    Public bacro As Short
    Public gtrad As Short
    Public btrad As Short
    Public gtrag As Short
    Public btrag As Short
    ''' <summary>
    ''' "G" makes BLcalcul read effg and autreposg, while "D" or "P" makes it read effd and
    ''' autreposd. Any other value leaves the case table as it was.
    ''' </summary>
    Public tra As String

    ''' <summary>
    ''' trax, renx and ang feed the encastrement geometry in calculCMB; ang is in degrees and is
    ''' converted to radians before use.
    ''' </summary>
    Public trax As Tprof
    Public renx As TRen
    Public plx As Tpla
    Public ang As Single

    ' BL23
    Public nuposMinF1 As Short
    Public nuposMaxF1 As Short
    Public nuposMaxAbsF2 As Short
    Public nuposMaxMz As Short
    Public nuposMinMz As Short

    '0023,      0006
    Public Const BOULONS_EXT_SUP As Short = 1
    Public Const BOULONS_EXT_INF As Short = -1
    Public Const BOULONS_INT_SUP As Short = 2
    Public Const BOULONS_INT_INF As Short = -2

    Public NbtrcSup As Short
    Public NbtrcInf As Short

    Public MaxSupS1 As Single
    Public MaxSupTm As Single
    Public MaxSupTn As Single
    Public MaxSupQ1 As Single
    Public MaxSupS2 As Single

    Public MaxInfS1 As Single
    Public MaxInfTm As Single
    Public MaxInfTn As Single
    Public MaxInfQ1 As Single
    Public MaxInfS2 As Single

    Public BL1_elev As Short
    ''' <summary>
    ''' Caps the extra positions read from autreposd (NbPosD) or autreposg (NbPosG); the position
    ''' loop exits once the index exceeds the cap.
    ''' </summary>
    Public NbPosD As Short
    Public NbPosG As Short
    Public retourUTI As Short
    Public Const retourBOLERO As Short = 0
    Public Const retourCalculG As Short = 1
    Public Const retourCalculD As Short = 2
    Public Const retourCalculP As Short = 4

    Public Const revenirUTI As Short = 3


    Public UTI_Note_DrawPortal As Short

    '0023,      0007
    Public edUTI_Recap As Boolean
    Public edUTI_Recap_triTYP As Boolean
    Public edUTI_recap_colTYP As Boolean
    Public edUTI_Recap_colGRP As Boolean
    Public edUTI_Recap_colCAL As Boolean
    Public edUTI_Recap_colSEC As Boolean
    Public edUTI_Recap_colBOU As Boolean
    Public EdUTImtrBOU As Short
    Public EdUTImtrPLA As Short
    Public edUTI_LstCmbRdm As Short

    Public edUTI_DecCAS As Short
    Public edUTI_lieux As Boolean

    Public UTI_SeqATTdraw_Portal As Boolean
    Public UTI_SeqATTdraw_Joint As Boolean

    Public UTI_SeqATTnote_PortalMode As PrnScrFormat
    Public UTI_SeqATTnote_JointMode As PrnScrFormat
    Public UTI_SeqATTnote_Recap As Short
    '/0023,      0007

    Public sigmaxsup As Single
    Public txtrvmax As Single
    Public sigmaxinf As Single
    Public okcis2 As Short
    Public effN As Short
    Public okbou As Short
    Public okmz As Short
    Public pince As String
    Public okass As Boolean
    Public nuficbatch As Short

    '0035
    Public BLimpr_Direct As Boolean
    Public BLIMPR_retour As e_periphRTF
    Public NDCajout As Short

    'vérificateur spécifiques
    Public nusav As Short
    Public sigBETON As Single
    Public sigACIER As Single
    Public txtrvACIER As Single
    Public txTrvBeton As Single

    ''' <summary>
    ''' These line numbers equal the effCM row indices used by max_gosub: min axial 1, max axial 2,
    ''' max absolute shear 3, max moment 4, min moment 5.
    ''' </summary>
    Public Const LigneMaxF1 As Short = 2
    Public Const ligneMinF1 As Short = 1
    Public Const LigneMaxAbsF2 As Short = 3
    Public Const LigneMaxMz As Short = 4
    Public Const LigneMinMz As Short = 5

    '0036,      0022
    Public conseil As String
    Public EquilibreInf As Short
    Public EquilibreSup As Short
    Public dBordMini As Short
    Public dBoulMini As Short
    Public dBordMaxi As Short
    Public dBoulMaxi As Short
    Public DefautEncas_FAITAGE As TdefautEncas
    Public DefautEncas_ARBA_POT As TdefautEncas
    Public DefautEncas_POU_POT As TdefautEncas
    Public DefautEncas_POU_POU As TdefautEncas
    Public DefautEncas_POT_POU As TdefautEncas

    Public DLG_retour As Short

    Public cod(JVMAXNOE) As Short

    Public izz(JVMAXNOE) As Single

    Public Structure TefforTS
        Dim ts(,) As Single
    End Structure

    '0023,      0008
    Public effd(80, 3) As Double
    Public effCM(5, 3) As Double
    Public effg(80, 3) As Double

    ' BL23

    Public iCmbMax(maxpha) As t_NewNuCmb
    ''' <summary>
    ''' Only indices 1 to 5 are written here, one per effCM row; each holds the combination and
    ''' position that produced that row.
    ''' </summary>
    Public iPosMax(maxpha) As Short

    Public iCmbMinF1 As t_NewNuCmb
    Public iCmbMaxF1 As t_NewNuCmb
    Public iCmbMaxAbsF2 As t_NewNuCmb
    Public iCmbMaxMz As t_NewNuCmb
    Public iCmbMinMz As t_NewNuCmb

    ''' <summary>
    ''' Index 1 to 40 is an extra position; BLcalcul reads only up to NbPosD or NbPosG, and index 0
    ''' is taken from effd or effg instead.
    ''' </summary>
    Public autreposd(40) As TautrePos
    Public autreposg(40) As TautrePos



    Public DLG_v(40) As Single

    ' Fichier 1222     ' F1222

    Private Sub iniGRPMAX(ByRef GRP_Max As t_MaxNfo, ByRef NomMax As String, ByRef nulin As Short, ByRef nucol As Short)
        GRP_Max.nom = NomMax
        GRP_Max.nucmb = iCmbMax(nulin)
        GRP_Max.nuatt = iPosMax(nulin)
        GRP_Max.nubar = 1
        GRP_Max.v = CSng(effCM(nulin, nucol))
    End Sub

    ''' <summary>
    ''' The global envelope is reset, then each position contributes its extremes. Those extremes
    ''' are reduced for the encastrement case when ecretage is on, and the method then hands over to
    ''' the form or calculation for the attachment type.
    ''' </summary>
    Public Sub BLcalcul(Optional ByRef Pied_NoMsgErr As Boolean = False)

        Dim eff(80, 3) As Double
        Dim FCM(5, 3) As Double

        Dim z As Single
        Dim ar1 As Single

        Dim GRP_MaxRY As t_MaxNfo
        Dim GRP_MinRY As t_MaxNfo
        Dim GRP_MaxAbsRX As t_MaxNfo
        Dim GRP_MaxMZ As t_MaxNfo
        Dim GRP_MinMZ As t_MaxNfo

        Dim i As Short
        Dim j As Short

        Dim k As Double
        Dim iatt As Short

        Dim Ty As Double
        Dim Mz As Double

        Dim xbMaxF1 As t_NewNuCmb = Nothing
        Dim xbMinF1 As t_NewNuCmb = Nothing
        Dim xbMaxAbsF2 As t_NewNuCmb = Nothing
        Dim xbMaxMz As t_NewNuCmb = Nothing
        Dim xbMinMz As t_NewNuCmb = Nothing

        ReTestHasp()

        ' When serie is 999 or negative, the option is reported as missing and the method returns
        ' before any envelope state is reset.
        If serie = 999 Or serie < 0 Then
            MsgBox("option <Attaches Portiques> absente, veuillez contacter votre revendeur")
            Exit Sub
        End If

        ' Only rows 1 to 5 are cleared; iCmbMax keeps its other fields and only Base is zeroed,
        ' and iPosMax becomes 0.
        For j = 1 To 5
            For i = 1 To 3
                effCM(j, i) = 0
            Next i
            iCmbMax(j).Base = 0
            iPosMax(j) = Nothing
        Next j

        If nbAtt = 0 Then nbAtt = 1
        GRP_MaxRY = Nothing
        GRP_MinRY = Nothing
        GRP_MaxAbsRX = Nothing
        GRP_MaxMZ = Nothing
        GRP_MinMZ = Nothing

        ' BL23MAXD
        Select Case CMN_PTQ_ATT.ATT_typ
            ' Each attachment is treated as one position: only cases 1 to nbcas are copied from
            ' its table, then the three passes run in the same order as in the general branch.
            Case e_JType.Base_Isection
                For iatt = 1 To nbAtt
                    For i = 1 To nbcas
                        For j = 1 To 3
                            eff(i, j) = ATT_info(iatt).eff(1, i, j)
                        Next j
                    Next i
                    ini_gosub(FCM)
                    calculCMB(eff, FCM, xbMaxF1, xbMinF1, xbMaxAbsF2, xbMaxMz, xbMinMz)
                    max_gosub(xbMinMz, xbMaxMz, xbMaxAbsF2, Ty, Mz, iatt, xbMinF1, xbMaxF1, k, FCM)
                Next iatt
                ' Ry maps to the axial column 1, Rx to the shear column 2 and Mz to column 3,
                ' taken from the envelope rows named by the second argument.
                iniGRPMAX(GRP_MaxRY, "MaxRy", 2, 1)
                iniGRPMAX(GRP_MinRY, "MinRy", 1, 1)
                iniGRPMAX(GRP_MaxAbsRX, "MaxAbsRx", 3, 2)
                iniGRPMAX(GRP_MaxMZ, "MaxMz", 4, 3)
                iniGRPMAX(GRP_MinMZ, "MinMz", 5, 3)
                ' A record is stacked only when its value is non-zero, in the order MaxAbsRx,
                ' MinRy, MaxRy, MinMz, MaxMz, before the stacked efforts are computed.
                pied.MaxNb = 0
                If GRP_MaxAbsRX.v Then Max_Empile_nuCmb(pied.MaxNb, pied.MaxNfo, GRP_MaxAbsRX) : ' BL24MAXA
                If GRP_MinRY.v Then Max_Empile_nuCmb(pied.MaxNb, pied.MaxNfo, GRP_MinRY)
                If GRP_MaxRY.v Then Max_Empile_nuCmb(pied.MaxNb, pied.MaxNfo, GRP_MaxRY)
                If GRP_MinMZ.v Then Max_Empile_nuCmb(pied.MaxNb, pied.MaxNfo, GRP_MinMZ)
                If GRP_MaxMZ.v Then Max_Empile_nuCmb(pied.MaxNb, pied.MaxNfo, GRP_MaxMZ)
                Max_CalculEff(pied.MaxNb, pied.MaxNfo, pied.MaxEff, 3)
            Case Else
                ' Pass 0 is the main position from effd or effg; passes 1 to 40 are the extra
                ' positions until the D/P or G count is exceeded.
                For iatt = 0 To 40
                    If iatt = 0 Then
                        Select Case tra
                            Case "G"
                                For i = 1 To 80
                                    For j = 1 To 3
                                        eff(i, j) = effg(i, j)
                                    Next j
                                Next i
                            Case "D", "P"
                                For i = 1 To 80
                                    For j = 1 To 3
                                        eff(i, j) = effd(i, j)
                                    Next j
                                Next i
                        End Select
                    Else
                        Select Case tra
                            Case "D", "P"
                                If iatt > NbPosD Then Exit For
                                For i = 1 To 80
                                    For j = 1 To 3
                                        eff(i, j) = autreposd(iatt).eff(i, j)
                                    Next j
                                Next i
                            Case "G"
                                If iatt > NbPosG Then Exit For
                                For i = 1 To 80
                                    For j = 1 To 3
                                        eff(i, j) = autreposg(iatt).eff(i, j)
                                    Next j
                                Next i
                        End Select
                    End If

                    ' FCM must be cleared before calculCMB, because calculCMB only replaces values
                    ' that beat what FCM already holds; max_gosub then merges the result into
                    ' effCM.
                    ini_gosub(FCM)
                    calculCMB(eff, FCM, xbMaxF1, xbMinF1, xbMaxAbsF2, xbMaxMz, xbMinMz)
                    max_gosub(xbMinMz, xbMaxMz, xbMaxAbsF2, Ty, Mz, iatt, xbMinF1, xbMaxF1, k, FCM)
                Next iatt

        End Select

        ' Reduces the magnitude of each row's moment by |Ty|·poto.h/2/1000/cos(ang) and keeps its
        ' sign. For example, Mz 100, Ty 20, h 500 and ang 0 give 100 − 5 = 95; a reduction larger
        ' than |Mz| flips the sign, so 3 − 5 gives −2.
        If CMN_PTQ_ATT.ATT_typ = e_JType.enc And typ_enc1 = e_typ_enc1.POUPOT And ecretage Then

            z = CSng(ang / 180 * 3.14159265358979)
            ar1 = CSng(Math.Cos(z)) '0003,      0014

            For i = 1 To 5
                effCM(i, 3) = (Math.Abs(effCM(i, 3)) - Math.Abs(effCM(i, 2)) * poto.h / 2 / 1000 / ar1) * Math.Sign(effCM(i, 3))
            Next i
        End If
        If Not BL_Liaison_ADM.ModeBatch Then his("' Fin calcul", False, False)

        ' Encastrement recalculates and redraws in batch mode, otherwise it opens the assembly
        ' form; Base_Isection goes to CalculPied and redraws; other types do nothing further.
        Select Case CMN_PTQ_ATT.ATT_typ
            Case e_JType.enc
                If BL_Liaison_ADM.ModeBatch Then
                    sys(20) = 1
                    BL01_Calcul("INI")
                    BL01_Calcul("RECALCUL")
                    redess()
                Else
                    Encas_Main_Form = New BL_ASS
                    Encas_CtrlA_Form = New BL_CTRLA
                    VB6.ShowForm(Encas_Main_Form, 0, My.Forms.MainForm)
                End If
            Case e_JType.Base_Isection
                '0003,      0015
                CalculPied(Pied_NoMsgErr)
                sys(20) = 1
                redess()
        End Select

    End Sub

    ''' <summary>
    ''' Each row is replaced whole, with its combination and position, only when it is strictly
    ''' better. Axial minimum must also be negative, axial maximum positive, and moments likewise.
    ''' For example, effCM(1,1) = −50 and FCM(1,1) = −80 replaces row 1, while a tie keeps the
    ''' earlier position.
    ''' </summary>
    Private Sub max_gosub(ByRef xbMinMz As t_NewNuCmb, ByRef xbMaxMz As t_NewNuCmb, ByRef xbMaxAbsF2 As t_NewNuCmb,
                          ByRef Ty As Double, ByRef Mz As Double, ByRef nupos As Short, ByRef xbMinF1 As t_NewNuCmb, ByRef xbMaxF1 As t_NewNuCmb, ByRef Nx As Double, ByRef FCM(,) As Double)
        Dim j As Short

        'axial mini
        Nx = FCM(1, 1)
        If Nx < 0 And Nx < effCM(1, 1) Then
            iCmbMinF1 = xbMinF1
            iCmbMax(1) = iCmbMinF1
            nuposMinF1 = nupos
            iPosMax(1) = nupos
            For j = 1 To 3
                effCM(1, j) = FCM(1, j)
            Next j

        End If

        'axial maxi
        Nx = FCM(2, 1)
        If Nx > 0 And Nx > effCM(2, 1) Then
            iCmbMaxF1 = xbMaxF1
            iCmbMax(2) = iCmbMaxF1
            nuposMaxF1 = nupos
            iPosMax(2) = nupos
            For j = 1 To 3
                effCM(2, j) = FCM(2, j)
            Next j

        End If

        'effort tranchant maxi
        Ty = Math.Abs(FCM(3, 2))
        ' Shear compares magnitudes, so the sign of the stored Ty is kept but does not decide.
        If Ty > Math.Abs(effCM(3, 2)) Then

            iCmbMaxAbsF2 = xbMaxAbsF2
            iCmbMax(3) = xbMaxAbsF2
            nuposMaxAbsF2 = nupos
            iPosMax(3) = nupos
            For j = 1 To 3
                effCM(3, j) = FCM(3, j)
            Next j

        End If
        'moment maxi
        Mz = FCM(4, 3)
        If Mz > 0 And Mz > effCM(4, 3) Then
            iCmbMaxMz = xbMaxMz
            iCmbMax(4) = xbMaxMz
            nuposMaxMz = nupos
            iPosMax(4) = nupos
            For j = 1 To 3
                effCM(4, j) = FCM(4, j)
            Next j

        End If
        'moment mini
        Mz = FCM(5, 3)
        If Mz < 0 And Mz < effCM(5, 3) Then
            iCmbMinMz = xbMinMz
            iCmbMax(5) = xbMinMz
            nuposMinMz = nupos
            iPosMax(5) = nupos
            For j = 1 To 3
                effCM(5, j) = FCM(5, j)
            Next j

        End If

    End Sub

    ''' <summary>
    ''' Clears the per-position extremes; iPosMax and effCM are left alone, so the global envelope
    ''' carries over between positions.
    ''' </summary>
    Private Sub ini_gosub(ByRef FCM(,) As Double)
        Dim i, j As Short
        For i = 1 To 5
            For j = 1 To 3
                FCM(i, j) = 0
            Next j
        Next i
        nuposMinF1 = 0
        nuposMaxF1 = 0
        nuposMaxAbsF2 = 0
        nuposMinMz = 0
        nuposMaxMz = 0

    End Sub

    ''' <summary>
    ''' Seeds FCM from the extremes returned by comb_gosub: rows with a non-zero combination go
    ''' through effCM_gosub, and the others through effCMnul_gosub. ELU cases and flagged
    ''' combinations are then rescanned, which can overwrite those seeds.
    ''' </summary>
    Public Sub calculCMB(ByRef eff(,) As Double, ByRef FCM(,) As Double, ByRef xbMaxF1 As t_NewNuCmb, ByRef xbMinF1 As t_NewNuCmb, ByRef xbMaxAbsF2 As t_NewNuCmb,
                 ByRef xbMaxMz As t_NewNuCmb, ByRef xbMinMz As t_NewNuCmb)

        Dim i As Short
        Dim z As Single
        Dim typ_calculENC As Boolean
        Dim k As Single
        Dim coef As Single

        Dim exex(80) As Single
        Dim kNx As Single

        Dim IDX As Short
        Dim ncas As Short
        Dim voil As Double
        Dim MaxMzkNx, MinMzkNx As Single

        Dim hpali, hb, hati, hathati, aire As Single
        Dim j As Short

        Dim NxMin, NxMax, MzMin, MzMax, TyMax, TyMin As Single
        Dim Nx, Ty, Mz As Double
        Dim xbMaxAbsTy, cbMaxTy, cbMinTy, cbMinF1, cbMaxF1, cbMinMz, cbMaxMz As t_NewNuCmb

        typ_calculENC = CMN_PTQ_ATT.ATT_typ = e_JType.enc

        ' Effective section along the rafter slope. For example, with ang 0, h 300, tf 10, renx
        ' height 0, tw 6 and b 150, hpali is 280, aire is 4680, hati is 290, and kNx =
        ' 290·150·10/4680/1000 ≈ 0.093.
        If typ_calculENC Then
            z = CSng(ang / 180 * 3.14159265358979)
            k = CSng(Math.Cos(z))
            hb = trax.h / k
            hathati = trax.tf / k
            hpali = hb - 2 * hathati + renx.sec.h
            aire = hpali * trax.tw + 2 * trax.b * hathati
            hati = hpali + hathati
            kNx = hati * trax.b * hathati / aire / 1000
        End If

        comb_gosub(eff, NxMin, NxMax, MzMin, MzMax, TyMax, TyMin, cbMaxTy, cbMinTy, cbMinF1, cbMaxF1, cbMinMz, cbMaxMz)

        ' Picks whichever shear combination has the larger magnitude; on equal magnitudes the
        ' maximum one wins.
        xbMaxAbsTy = CType(IIf(Math.Abs(TyMin) > Math.Abs(TyMax), cbMinTy, cbMaxTy), t_NewNuCmb)

        'calcul Max effCM
        xbMaxF1 = cbMaxF1
        IDX = 2
        If xbMaxF1.Base Then
            effCM_gosub(exex, z, IDX, eff, typ_calculENC, xbMaxF1, voil, FCM)
        Else
            effCMnul_gosub(IDX, FCM)
        End If
        'min effort normal
        xbMinF1 = cbMinF1
        IDX = 1
        If xbMinF1.Base Then
            effCM_gosub(exex, z, IDX, eff, typ_calculENC, xbMinF1, voil, FCM)
        Else
            effCMnul_gosub(IDX, FCM)
        End If
        'max effort tranchant vertical
        xbMaxAbsF2 = xbMaxAbsTy
        IDX = 3
        If xbMaxAbsF2.Base Then
            effCM_gosub(exex, z, IDX, eff, typ_calculENC, xbMaxAbsF2, voil, FCM)
        Else
            effCMnul_gosub(IDX, FCM)
        End If
        'max effort moment fléchissant
        xbMaxMz = cbMaxMz
        IDX = 4
        If xbMaxMz.Base Then
            effCM_gosub(exex, z, IDX, eff, typ_calculENC, xbMaxMz, voil, FCM)
        Else
            effCMnul_gosub(IDX, FCM)
        End If
        'min effort moment fléchissant
        xbMinMz = cbMinMz
        IDX = 5
        If xbMinMz.Base Then
            effCM_gosub(exex, z, IDX, eff, typ_calculENC, xbMinMz, voil, FCM)
        Else
            effCMnul_gosub(IDX, FCM)
        End If

        ' The current moment extremes become the thresholds, so the later candidates must beat the
        ' seeded values to replace them.
        MaxMzkNx = FCM(4, 3)
        MinMzkNx = FCM(5, 3)

        ' Only ELU cases are rescanned; a winning case i is recorded as Base −i.
        For i = 1 To nbcas
            If nat(i) = e_CaseType.ELU Then
                Nx = eff(i, 1)
                Ty = Math.Abs(eff(i, 2))
                Mz = eff(i, 3)
                compar_eff_gosub(FCM, Nx, Ty, Mz, xbMinF1, xbMaxF1, i, typ_calculENC,
                                 z, kNx, xbMaxAbsF2, xbMaxMz, xbMinMz, MaxMzkNx, MinMzkNx)
            End If
        Next i

        ' Combinations flagged BARcm are rebuilt from their case coefficients, skipping zero
        ' coefficients. They are recorded with index j + 1000, so combination 3 becomes Base −1003
        ' and stays distinct from case numbers.
        For j = 1 To CBU_Module.nbcmb
            With CBU_Module.cmb_tab(j)
                If .BARcm Then

                    i = j + 1000

                    Nx = 0 : Ty = 0 : Mz = 0
                    CBU_Get_Coefs(j)
                    For ncas = 1 To nbcas
                        coef = CBU_Module.CombCoefs(ncas)
                        If coef Then
                            Nx += eff(ncas, 1) * coef
                            Ty += eff(ncas, 2) * coef
                            Mz += eff(ncas, 3) * coef
                        End If
                    Next

                    ' The shear magnitude is taken after summation, so opposite-signed case shears
                    ' cancel before the comparison.
                    Ty = Math.Abs(Ty)

                    compar_eff_gosub(FCM, Nx, Ty, Mz, xbMinF1, xbMaxF1, i, typ_calculENC,
                                     z, kNx, xbMaxAbsF2, xbMaxMz, xbMinMz, MaxMzkNx, MinMzkNx)

                End If
            End With
        Next j

    End Sub

    ''' <summary>
    ''' Updates the five extremes in FCM with one candidate. For encastrement, Mz may first be
    ''' reduced, and the moment used for selection (nMz) is corrected by the rotated axial force.
    ''' The Mz stored in every row is the reduced value, not nMz.
    ''' </summary>
    Private Sub compar_eff_gosub(ByRef FCM(,) As Double, ByVal Nx As Double, ByVal Ty As Double, ByVal Mz As Double,
                                 ByRef xbMinF1 As t_NewNuCmb, ByRef xbMaxF1 As t_NewNuCmb, ByRef i As Short, ByRef bl1 As Boolean, ByRef ar1 As Single,
                                 ByRef kNx As Single, ByRef xbMaxAbsF2 As t_NewNuCmb, ByRef xbMaxMz As t_NewNuCmb, ByRef xbMinMz As t_NewNuCmb,
                                 ByRef MaxMzkNx As Single, ByRef MinMzkNx As Single)
        Dim exNx As Single
        Dim nMz As Single
        Dim vNx As Single
        nMz = CSng(Mz)
        If bl1 Then
            If CMN_PTQ_ATT.ATT_typ = e_JType.enc And typ_enc1 = e_typ_enc1.POUPOT And ecretage Then

                ' Mz is passed by value, so this reduction affects only the stored and compared
                ' values of this candidate.
                Mz = (Math.Abs(Mz) - Math.Abs(Ty) * poto.h / 2 / 1000 / Math.Cos(ar1)) * Math.Sign(Mz)
            End If
            ' 0003,      0027
            vNx = CSng(Nx * Math.Cos(ar1) - Ty * Math.Sin(ar1))
            exNx = CSng(Nx * Math.Sin(ar1) + Ty * Math.Cos(ar1))
            nMz = CSng(Mz)
            ' The axial correction applies only when |vNx|·kNx is below |Mz|. For example, Mz 50,
            ' vNx −100 and kNx 0.1 give nMz = (50 − 10) = 40.
            If Math.Abs(vNx) * kNx < Math.Abs(Mz) Then

                nMz = CSng((Math.Abs(Mz) + vNx * kNx) * Math.Sign(Mz))
            End If
        Else
            nMz = CSng(Mz)
        End If

        'axial mini
        If Nx < 0 And Nx < FCM(1, 1) Then
            xbMinF1.Base = CShort(-i)
            FCM(1, 1) = Nx
            FCM(1, 2) = Ty
            FCM(1, 3) = Mz
        End If
        'axial maxi
        If Nx > 0 And Nx > FCM(2, 1) Then
            xbMaxF1.Base = CShort(-i)
            FCM(2, 1) = Nx
            FCM(2, 2) = Ty
            FCM(2, 3) = Mz
        End If

        'effort tranchant maxi
        If Math.Abs(Ty) > Math.Abs(FCM(3, 2)) Then
            xbMaxAbsF2.Base = CShort(-i)
            FCM(3, 1) = Nx
            FCM(3, 2) = Ty
            FCM(3, 3) = Mz
        End If

        'moment maxi
        If nMz > 0 And nMz > MaxMzkNx Then
            xbMaxMz.Base = CShort(-i)
            FCM(4, 1) = Nx
            FCM(4, 2) = Ty
            FCM(4, 3) = Mz
            MaxMzkNx = CSng(Mz)
        End If

        'moment mini
        If nMz < 0 And nMz < MinMzkNx Then
            xbMinMz.Base = CShort(-i)
            FCM(5, 1) = Nx
            FCM(5, 2) = Ty
            FCM(5, 3) = Mz
            MinMzkNx = CSng(Mz)
        End If

    End Sub

End Module
