Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib
Imports VB = Microsoft.VisualBasic

Partial Module BL02_module_PIEDS
    '------------------------------------------------------------------------
    '   DESSIN D'UN PIED DE POTEAU
    '------------------------------------------------------------------------

    Const attTYP As Short = 2
    Private Const nprg As String = "ML_ATT02"

    'optimisations
    Dim OA As CMN_PTQ_ATT.t_OptAffAtt

    'variables utilisateur
    Private HPLMAXI As Single

    '[ fichiers utilisateur
    Public UTI2_A02_Fic_PiedsART As String
    Public UTI2_A02_Fic_PiedsENC As String
    '] fichiers utilisateur
    Dim whc As String               ' epaisseur mini ame de poteau
    Dim wtfc As String              ' epaisseur mini semelle superieure du poteau  (J'ai enlevé boulon cette semelle)
    Dim wtwc As String, wbc As String
    Dim whp As String, wtp As String, wbp As String
    Dim wBb As String, wHb As String
    Dim BL2_wtig_ts1 As String                  ' epaisseur  des tiges  cotes sup
    Dim bL2_wtig_ts2 As String                  '  "     "       "       cote inf
    Dim BL2_wL1min_1 As String                  ' longeur mini des tiges   cotes sup
    Dim BL2_wL1min_2 As String                  '        "     "       "       "  inf
    Public BL2_Enc_RaidL_SigmaVonMises As Single
    Public BL2_Enc_RaidT_SigmaVonMises As Single

    '----------------------------------------
    '   VARIABLES EXPORTEES DST :
    ' queues d'ancrage , nombres de plaquettes etc ...
    ' les epaisseurs de platines calculees
    '-----------------------------------------

    '---------------------------------------
    ' classe 'beton'  mots clés pour poteau et pieds identiques
    '-----------------------------------------
    Public BETON_SigmaAdm, BETON_Platine_SigmaAdm As Single
    Public BL2_BETON_KMAS As Single
    Public BL2_KMAS_formule As String
    '-----------------------------------------
    ' classe 'Pied'  Dessin commun aux pieds et aux poteaux
    '-----------------------------------------
    Public BL2_VueElev As Short, BL2_VueDessus As Short
    Public BL2_Elev_AffCot_LongBeche As Short
    Public BL2_Elev_AffCot_Niveau As Short
    Public BL2_Elev_AffPlaquettes As Short
    Public BL2_Elev_AffCot_BarAncr As Short
    Public BL2_Dessus_DessinPoteau As Short
    Public BL2_Dessus_AffCot_DimPlatine As Short
    Public BL2_Dessus_Beche As Short
    Public BL2_Dessus_Tiges As Short
    Public BL2_Dessus_Plaquettes As Short
    Public BL2_Côté_AffLignesCachées As Short
    Public BL2_CotPot As Short
    Public BL2_VueCote As Short
    Public BL2_Coté_AffPlaquettes As Short
    Public Const TIGE_PAS_DESSIN As Short = 0      'affichage tige pour article ET encastre..
    Public Const TIGE_AMORCE As Short = 1
    Public Const TIGE_TOUT As Short = 2
    Public BL2_AffTige As Short
    Private epcal As Single          'épaisseur calculée de la platine
    Private DxPlatine As Single
    Private Epla As Single           'épaisseur de la platine
    Private RTrouPLA As Single       'diamêtre des trous des plats et platine
    Private ixG, ixD As Short        'nombre maxi des lignes de tiges
    Public Ebeton As Single, sigbet As Single, lmas As Single, hmas As Single, rotmax As Single, psiac As Single
    Public psiac_enc As Single, psiac_art As Single
    Public qval(2, 57) As Single    ' 1=poteau    2=Pied
    Public Vimpose(60) As Short    ' the note reads 1 to 60
    Public Const MAXTYANCR As Short = 4
    Public lonMINI(MAXTYANCR) As Short
    Public LGANCR As Single        'longueur minimum d'ancrage des tiges
    'maxima cumules des differentes combinaisons
    Public MomenMax As Single
    Public vertimax As Single, horizmax As Single, fasou As Single
    '*********************
    ' classe 'tiges'
    '****************
    Public sigmTigeAdm As Single                'contrainte admissible de la tige type de l'utilisateur
    Public sigmTigeMax As Single, sigmTigeMax_f1 As String, sigmTigeMax_f2 As String, sigmTigeMax_numax As String
    Public ArTige As Single                     ' Air de la tige type sous le poteau
    '---------------------------------------
    ' classe 'sous platine'
    '-----------------------------------------
    Public Const MAX_RCTAB1 As Short = 11
    Public Const MAX_RCTAB2 As Short = 14
    Public Const MAX_RCTAB5 As Short = 22
    Public RcTab1(MAX_RCTAB1) As Single                       ' les CC cote gauche et droit
    Public RcTab2(MAX_RCTAB2) As Single                       ' les diamètres des plats
    Public rctab5(5, MAX_RCTAB5) As Single                      ' rctab5(md,j) contrainte dans le béton sous la semelle
    Public RcTab3_n As Short, RcTab3_x() As Single, RcTab3_y() As Single
    Public RcTab125_n As Short, RcTab125_x() As Single, RcTab125_y() As Single     'tableau de recherche des diamètres des plats
    ' «««««««« Bêche «««««««««
    Public O2_UseDefaultFile(1) As Short
    Public O2_DefaultFileName(1) As String
    Public pBECHE As METAL.Tprof, gamBECHE As String, refBECHE As Single
    Public BL2_Beche_nugam As Short, NuPrfBECHE As Short
    Public Pied_numat As Short
    Public Plats_sigmaAdm As Single         'material used for platines and beche
    Public Beche_numat As Short, Beche_SigmaAdm As Single
    Public beche_Vadm_mini As Single                '  = 0.47 * Av * Piedpoteau.Sigmadm
    Public beche_txtrv As Single                    ' ratio d'utilisation  Cisaillement
    Public BECHE_SigmaB As Single                   ' compression du béton
    Public beche_Av As Single
    Public Beche_NoVerif_DIM As Boolean             'pas de verif dim min si false

    Public BL2_encas As Boolean                    'pied encastré (J'ai enlevé boulon platine d'encastrement sur poteaux)
    Public BL2_EpPla_Out As Boolean                'utilise cmn_01_calcplats.exe pour calculer l'epaisseur des platines
    Public BL2_EpPla_min As Short                  'epaisseur minimale des plaquettes d'ancrage
    '   BL2_EpPlaMode : définti les matériaux pour les plaquettes d'encastrement (À ne pas  confondre avec BL2_EpPla_min, épaisseur minimale des plaquettes d'ancrage)
    '           =0      utilisation des tables, 12 mm, matériau article  ( BL2_EpPla_min=10   )
    '           =1      mode utilisateur
    '           if -encastré et RaidL  then BL2_EpPlaMode=2 vérification sans utilisation des tables, calcul des platines de cornière avec côté libre BL2_EpPla_min et des matériaux de l'articulation.
    '           if BL2_EpPlaMode = 1 ou BL2_EpPlaMode = 2 (pour tous types d'encastrement) 
    '                  utilisation de l'utilisation de la puissance 4 ou de la puissance 2 de l'effort normal de l'âme du poteau
    '                  BL2_Pla_Sigma4 contrainte admissible calcul plat d'encastrement  
    '           if BL2_EpPlaMode = 3 soudure droite aux platines de cornière 
    Public BL2_EpPlaMode As Short
    Public BL2_Pla_Sigma4 As Single

    ' ------------------
    '   autres OPTIONS
    '--------------------

    Public BL2_EpMaxPlaEncNoRaid As Short 'epaisseur maxi de contreplaquettes (BL2_encas=True , RaidL=False  , RaidT=False )
    Public ED02_ResSoud As Short           'affichage des resultats souds 0=non affic 1=affic affichage des longs souds; 2= +soudure du tube rond pour les articulations; 4=affic. platine sous poutre (RtrouPlaAImpose=True)
    Public ED02_TigeAdd80 As Short             'affiche largeur bêche + écrou +80
    Public ED02_PotoArt_AmeTraction As Short       'ame de poteaux pour articulation 0:calcul classique 1:calcul en traction
    Public ED02_PotoArt_PlaTraction As Short       'platine des tiges d'articulation 0 : calcul classique 1 : calcul en traction

    '------------------------
    '   CARACTERISTIQUES DES PLATINES
    '-------------------
    Private yPLAinf As Single, yPLAsup As Single        'Cote des platines par rapport à YBARANCR
    Private yCoupeTige As Single                        'Cote sur la tige si elle est coupée
    '-------------------------
    'caracteristique du poteau
    Private file2 As Short, File1 As Short, file3 As Short
    '--------------------------------------------
    Private YbarAncr As Single
    Private dc As Single, dg As Single
    Private nusav As Short
    Public BL2_NoEffHoriz As Short
    Public BL2_ToujoursTiges As Short
    Public BL2_ToujoursBeche As Short
    Public BL2_ENC_Beche_Pos As Short

    Public don2 As t_bl2

    Public pied As t_Pied = New t_Pied(0)


    ''' <summary>
    ''' Writes the shear-key rows of the report. Nothing is written when qval(2, 33) is zero or when
    ''' horizontal forces are switched off. The detailed check rows appear only when sys(20) = 1.
    ''' </summary>
    Private Sub BL02_Ed_Beche(ByRef rtf As GrRtfDocumentEngine)
        Dim Exced_Vadm As Boolean
        Dim TXT As String
        ' A zero qval(2, 33) is the no-shear-key case. Only heading 258 may be written then, and
        ' only when sys(20) = 1. No table is started, so no RTFtab_end is needed on this path.
        If qval(2, 33) = 0 Then
            If sys(20) = 1 Then
                RTF_module.rtfPtitre(rtf, 258, "")
            End If
            Exit Sub
        End If
        ' Not works bitwise on a Short, so this exits only when BL2_NoEffHoriz is -1 (True). Any
        ' other nonzero value, such as 1, carries on and prints the shear-key rows. The exit comes
        ' before the table is opened.
        If (Not BL2_NoEffHoriz) = 0 Then Exit Sub
        RTF_module.rtfPtitre(rtf, 259, " " & gamBECHE & refBECHE)
        ' Once the table is started here, every path must reach RTFtab_end at the bottom of the
        ' method.
        RTF_module.RTFTab_LineStart(rtf, "", True, False, , , "-320", 7)
        ' The stored strength is scaled by 1000 for display, so 0.235 is printed as 235.
        RTF_module.RTFTab_LinePRS(rtf, imag(260) & " (\symbol s\sub e \nosupersub )", Beche_SigmaAdm * 1000,
                     "")
        ' The depth is divided by 100 for display, so 1500 is printed as 15.
        RTF_module.RTFTab_LineDIM(rtf, (-95), qval(2, 34) / 100, "")

        If sys(20) = 1 Then

            ' The comparison is strict: a force exactly equal to beche_Vadm_mini is not flagged.
            Exced_Vadm = qval(2, 36) > beche_Vadm_mini
            ' Bold must be set before the force row and reset right after it. Otherwise the
            ' following rows would also be printed in bold.
            RTF_module.RTFtab_set_bold(Exced_Vadm, 1)
            RTF_module.RTFTab_LineEFP(rtf, 262, qval(2, 36) / 1000, IIf(Exced_Vadm, "!!!!!", ""))

            RTF_module.rtftab_reset_bold()

            ' Av is divided by 1,000,000 for display, so 2,400,000 is printed as 2.4.
            RTF_module.RTFTab_LineSEC(rtf, 165, beche_Av / 1000000.0, imag(167))

            TXT = "\par Chapitre 6.12b 'résistance au cisaillement de l'ame du poteau'" &
                  " des recommandations du cticm d'octobre 97 " &
                  " pour les encastrements par platine d'about"
            ' The printed formula text has to match how beche_Vadm_mini is computed (0.47 * Av *
            ' sigma e). The value itself is shown divided by 1000.
            RTF_module.RTFTab_LineEFP(rtf, 166, beche_Vadm_mini / 1000, "=\symbol s\sub e \nosupersub " & "*0.47*Av" & TXT)

            ' The ratio is printed as a percentage rounded to two decimals, so 1.03456 shows as
            ' 103.46 %. The warning appears only above 1, so exactly 100 % is not marked.
            RTF_module.RTFTab_Line(rtf, 304, Math.Round(beche_txtrv * 100, 2), "%",
                                   imag(180) & IIf(beche_txtrv > 1, " !!!!!", ""))

            ' Allowed concrete pressure, printed on the same ×1000 scale as the pressure row below
            ' so the two can be compared directly.
            RTF_module.RTFTab_LinePRSba(rtf, 163, BETON_SigmaAdm * 1000, imag(179))
            ' The warning is strict, so a pressure equal to BETON_SigmaAdm is not marked.
            RTF_module.RTFTab_LinePRSba(rtf, 162, BECHE_SigmaB * 1000, IIf(BECHE_SigmaB > BETON_SigmaAdm, "!!!!", ""))

        End If

        RTF_module.RTFtab_end(rtf)
    End Sub

End Module
