Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Partial Module BL10_Module_AttTUBE_Gousset

    ' --------------------------------------------------------------
    ' MODULE SPECIFIQUE ATTACHE 10 : Assemblage de Tubes par Goussets
    ' --------------------------------------------------------------

	Const attTYP As Short = 10 ' Type de CETTE attache

	Const nprg As String = "ML_ATT10" ' Nom de CE programme
    '======================================================================================================
    '- Declaration des variables : Objets ATTACHE & OPTIONS AFFICHAGE
    '======================================================================================================
    Dim OA As CMN_PTQ_ATT.t_OptAffAtt ' Options d'affichage (Env. global ici pour raccourci écriture)

	' Contour effectif gousset
	' ------------------------
    Dim L_bord_gousset As Math2d.t_line2d
    '------------------------------------------------------------------------------------------------------
    '-      |Options de calculs : |  | (fichier INI)
    '      (voir CDC_10)                0
    '------------------------------------------------------------------------------------------------------
    '-      |Parametres de CALCUL :  | (fichier INI)
    '------------------------------------------------------------------------------------------------------
    'Gousset percé
    Public O5_GChp_EGou_Def As Single ' Epaisseur de gousset par defaut
    Public O5_GChp_EChp_mini As Single ' Epaisseur de chape minimale
    ' Si Pénétration sur gousset pas assez epais :
    Public O5_Gchp_GOU_PEN As Single ' Penetration de gousset / tube
    Public O5_Gchp_Lng_PEN As Single ' Longueur pour penetration de gousset / tube
    '  Boulons
    Public O5_Gchp_Bou_Dia As Short ' Diametre de boulon par defaut Possible : 16 , 20 ou 24
    Public O5_GChp_NbBouX As Short ' Nombre de boulons d'un gousset
    ' Semelle du poteau (tube principal)
    ' * Modif. 13/5/09 : Supression de PsemFgXmin (semelle = site du poteau)

    Public Const A10_MAXDIAG As Short = 3 ' Nbre maxi de membrures (diagonales, montants) suivant l'axe VV

    ' CETTE ZONE CONTient
    ' * Les VARIABLES LOCALISEES A CE (cette) MODULE D'ATTACHE (Non STATIC)
    ' * Les CONSTANTES LOCALISEES A CE (cette) MODULE D'ATTACHE
    ' * Les TYPES       LOCALISES A CE (cette) MODULE D'ATTACHE
    Dim GconSec_xl As Single
    Dim GconSec_b As Single
    Dim GconSec_angle As Single
    Dim GconSec_c As GRAPH.t_contour

    ' ------------------------------------------------------------
    ' 2D / DEPLOIEMENT des goussets sur les 2 barres ( Gousset Angle )
    ' 1) CONTOUR ET SECTION GOUSSET
    ' ------------------------------------------------------------

    '###########################################################################################################
    '############################ - A5_Métré() -  ATTACHE D'ELEVATION à TUBES + GOUSSETS #######################
    '###########################################################################################################
	Dim lng_bar() As Single

    ' - La hauteur Ho_max des barres est par defaut le max de hauteur des sections, optionnellement
    ' donnée par l'opérateur dans A5_Pre_Def_OptDef()
    Dim h_max As Single '                                                                              h2
    '                                                        y _/@_ Ho_max
    '                                                    diag.h2 /\ \_/_______
    '                            hauteur de l'Element+Gousset     \ \/ \     |    ho ( max )               h0
    '                                   ler element               h \ @\ @___|____________
    '                          p_ang_rad                       /    / \ \    |  Ho_max
    '         y          H ___ \  @ / alpha ( ang_elem)       /    /   \ \___|____
    '         ^           ^  |   \_/____________\___________/____/_____\_\__|_____\_
    '    xo   |           |  |         Ho_max                 p                  l
    '    <----+           |  |               <----- ( r0 ) ----><------ lng_bar ----->
    '        O            |  |             ^=============================^
    '        +            |  |    lng_bar  | Element 2                   |
    '    x    \           |  |        ^    |         <-- e0 -->|         |<---------->
    '    <-----\----      |  |        |    | ( b0 )  _________________   |    l0
    '           \    |     | H  pour  |    |   ang. /| \. diag.      \  |
    '            \___|_____V__  axe(x)   |(ho) ang/_|__\_ _ _ _ _ _  \ |
    '               ( l0 ) ( lng_bar )   | ( hw) /  |     \      hw  |  \|________
    '		        hauteur du gousset      | _ ____/___|______\_______|   \_____ (t0) ___/____________
    '                                       |    |      \     F        |     \               \
    '                          LP_mat=======================================================    \
    '                          LP_axe---------------------------------------------------->\_____\________
    '                          yl_mat                                                    /    2*yl_mat    yh_mat
    '                                         Mise en plan du plat espacés de r0
    Dim p_ang_rad As Single
    Dim ang_diag_prim() As Single
    Dim ang_diag_global() As Single
    Dim pEpure As Math2d.point2D
    Dim LP_mat As Math2d.t_line2d
    Dim LP_axe As Math2d.t_line2d
    Dim yl_mat() As Single
    Dim tf As Single
    Dim r0 As Single
    Dim b0 As Single
    Dim t0 As Single
    Dim h0 As Single
    Dim fe0 As Single
    Dim e0 As Single
    Dim tw As Single
    Dim hw As Single
    Dim l_axe As Math2d.t_line2d
    Dim sgn_yl() As Short
    Dim LD_axe() As Math2d.t_line2d
    Dim LD_axe_trv() As Math2d.t_line2d

    '##############################################################################################
    '  DEPLOIEMENT : Repere global à la poutre principale (Tube 0)
    '  { sens diag}
    '    yh_mat,l_mat }------=================================================================================
    '     lg_mat', -------======================================================================================*
    '  hmat', -------======================================================================================* |   |
    '   d_mat,tf_mat,-------_______________________________________________________________________________* |  y|
    '              | \---=============================================================================/   | |___x
    '              |  ----____ \____ \_____ \_____ \ _____ \    _____ \     ____ \ __  LD_axe__ \____\__/
    '              | |   p0,l0,\    \     lg_mat    \     \     \     \     \     \ L__\__\___\_____/diag.
    '              | |  \__________\ld0\     \     \     \     \     \     \     \    \  \  \__\__/ po|  1er pt
    '    ___yl_mat_| |   \     \     \lg \     a0    a1    ald   ald1   aldn-1  \ld(n) \ ld(n-1)\___/ d|  Dec centre
    '     --------CA||-ta0-----------------------------------------------------------------------------| *   2e pt
    'Repere local  | |  do po|__________\    \     \     \                  ____\__  \__  \___C_____C.fd  1er pt
    'de la diago   | |   \ \_ \  do po|    \ld0-\               ____\ld(n-1)/ do n|     /    \_   __/     0
    ' cf orientat. lksg | |    \  ld0 do|       \___\___________p1___p2_____/_____p(n-1) ________\ |____/
    '      x       V _|_|____\_______ __|_\_____\ __\_\_\_\_\__C-----\____\__C_____\____\___\_\__|___/     0
    '      ^ y      ||   \ld0 do po|  \    \     \     \     \     \_______\     \____\ ___\  \  | /      0
    '      |__>     ||_ \__ \___    \ |  my__\__    \     \     \     \     \__  \__ldp_\__11_\___C/       0
    '               ||  	\                          \     \     \     \____  \     \   \     \/    2e pt
    '               ||___\_____\__[ntot complet (tu*nbdiag/tubhi -ta0)_\_____\_____\___\_____/ || m3 m4(nbdiag))
    'Bordure des diag.procedure Graphique   |\                               \     \ \     \/| |       Detail centre( valeurs diagonales communes )
    '                                                         1er pt    ===================================================(ho)
    '                                    La L_bord_gousset(pour CONTOUR GLOBAL)  /     |        |     |   2ème pt Renommé : F ou fd (pas déplié)
    '                           du gousset sera creees 1er pt Report dec centre/      |        |     |   Dec(sens turbulence  mm) =  tf (pour Cree_Contour_Gousset)
    '                                                                    Diag/Membrur.       2ème pt=============>

    ' ----------------------------------------------
    ' VARIABLES GLOBALES aux MODULES DE CETTE ATTACHE
    ' ----------------------------------------------

	' Enveloppe de Données concernant CETTE attache ( 1 Seule attache+Calcul à la fois )
    Public att10 As t_att10

	' --- Options d'affichage specifiques à l'elevation
	Public ED10_Points As Boolean ' Voir TOUS les points graphiques avec leur NUMERO
	Public ED10_Res_Calcul As Boolean '                avec leurs valeurs CALCULEES
	Public ED10_PWLD As Boolean ' Examen du contour soudé
	Public A10_D_SecDiag As Single ' Diametre de la section des diagonales
	Public A10_D_SecMemb As Single ' Diametre de la section de la membrure ( horizontale )

    ' --- Options de calcul
    Public A10_Elev_PGOU_ini As Boolean ' si TRUE, partir du contour de GOussset > Gousset
    Public AFF10_Cot_Dist As Single
    Public AFF10_COT_BOU As Boolean
    Public AFF10_COT_PLA As Boolean
    Public A10_Elev_SBOU_axe As Boolean ' Trace axe de symétrie sur les montants et diagonales
    Public A10_Elev_SBOU_trou As Boolean ' Trace persages montants et diagonales
    Public A10_Elev_SBOU_cotX As Boolean
    Public A10_Elev_SBOU_cotY As Boolean
    Public A10_Elev_SGOU_cotX As Boolean
    Public A10_Elev_SGOU_cotY As Boolean
    ' --- Options de Calcul
    Public A10_txt_PWLD As String
    Public A10_ElevPGOU As BL_GRAPH.t_OptAffGOUSSET

    '###########################################################################################################
    '############################ - A5_LstSec() -  Liste des Sections de l'Attache à Elevation ###########
    '###########################################################################################################

    Private Sub A10_Métré_LstBou()

		'######################### INITIALISATION #########################################################
		BOLERO1.ATT_Métré_LstBou_ini() ' DECOMPTE géré par la procedure de stockage dans la liste

        '############################### UNE BARRE PRINCIPALE #############################################
        '                                         (corresp. table fictive)

        Dim clas_bou As Single
        ' Single rather than integer so a decimal class value is kept unchanged.
        clas_bou = att10.BouClasse.ClasBou


        '################ DIAGONALES : ATTACHES GOUSSETS #######################
        Dim Lng As Single
        Dim hb As Short
        ' With nbre_diag = 0 the loop is skipped and the list keeps only what the initialisation
        ' put in it.
        For hb = 1 To att10.nbre_diag
            '#### Goussets ####
            Lng = att10.GOU_e + att10.diag(hb).gchp.GOU_e
            ' Grip length is both plate thicknesses converted to mm, e.g. (0.010 + 0.012) * 1000 =
            ' 22.
            Lng = Lng * 1000  ' mm
            With att10.diag(hb).gchp
                ' One entry per diagonal, with count Bou_NX * Bou_NY, e.g. 2 x 3 = 6 bolts; CShort
                ' fails if the product exceeds 32767.
                BOLERO1.ATT_Métré_LstBou_add(METAL.libbou, CShort(.Bou_NX * .Bou_NY), .BouDia.diabou, clas_bou, Lng)
            End With
        Next hb
    End Sub

    '#############################################################
    Private Sub A10_Métré_LstSec()

        '######################### INITIALISATION #########################################################
        BOLERO1.ATT_Métré_LstSec_ini() ' LnG / MASSE  inutilisés : mis à 0 par la procedure de stockage dans la liste

        '#################################### UNE BARRE PRINCIPALE ##########################################

        Dim hp As Short
        Dim p_lngse As Single
        ' Passed as the unit section for every plate entry in the list.
        Const section_unitaire_rien As Single = 0.001  ' 1 cm²

        ' Toile gousset prin
        Dim pl_pla(100) As METAL.t_PLR ' pas le droit d'extendre le tableau de type UDT
        Dim NbPLs As Short
        Dim DimEnteteATTACHE As Short

        ' PLA_Empile accumulates into pl_pla and NbPLs, which are read once all plates have been
        ' stacked.
        BOLERO1.PLA_Empile(att10.GOU_B, att10.GOU_e, att10.GOU_H, att10.PGOU_numat, DimEnteteATTACHE, NbPLs, pl_pla, 1)

        Dim p_aire_PGOU As Single

        For hp = 1 To att10.nbre_diag
            If att10.diag(hp).gchp.Gou_Pen Then
                ' Plate length with penetration is gusset + cap thickness + penetration length,
                ' e.g. 0.200 + 0.010 + 0.080 = 0.290; the notes compute lng_gou the same way and
                ' must stay in step.
                p_lngse = att10.diag(hp).gchp.GOU_B + att10.diag(hp).gchp.Chp_E + att10.diag(hp).gchp.Pen_L
            Else
                p_lngse = att10.diag(hp).gchp.GOU_B
            End If
            BOLERO1.PLA_Empile(att10.diag(hp).gchp.GOU_H, att10.diag(hp).gchp.GOU_e,
                p_lngse, att10.diag(hp).gchp.GOU_numat, DimEnteteATTACHE, NbPLs, pl_pla, 1)

            '5)--  Chapes et Soudures // Penetration plaque ( tubulaire uniquement )
            ' (*)Différence par rapport à A5_SecPLs : on rajoute les chapes à la liste
            If att10.diag(hp).gchp.Gou_Pen Then
                ' With penetration, caps are listed only when a thickness was computed; without
                ' penetration the cap is always listed.
                If att10.diag(hp).gchp.Chp_E > 0 Then
                    ' Quantity 2 matches the "2 Bouchons" note line (nb_chp * 2); both are emitted
                    ' only for penetration with Chp_E > 0.
                    BOLERO1.PLA_Empile(att10.diag(hp).gchp.Chp_H, att10.diag(hp).gchp.Chp_E,
                        att10.diag(hp).gchp.Chp_H, att10.diag(hp).gchp.GOU_numat, DimEnteteATTACHE, NbPLs, pl_pla, 2)
                End If
            Else
                ' Ajoute une surface minime à la liste , quand la méthode de calcul ne met pas les chapes
                If att10.diag(hp).gchp.Chp_E = 0 Then att10.diag(hp).gchp.Chp_E = 0.01
                BOLERO1.PLA_Empile(att10.diag(hp).gchp.Chp_H, att10.diag(hp).gchp.Chp_E,
                    att10.diag(hp).gchp.Chp_H, att10.diag(hp).gchp.GOU_numat, DimEnteteATTACHE, NbPLs, pl_pla, 1)
            End If
        Next hp

        ' The signed polygon area depends on the winding direction of PGOU; Abs gives the same
        ' area for either orientation.
        p_aire_PGOU = System.Math.Abs(AireSgnPoly2D(att10.PGOU, att10.PGOU_np))
        BOLERO1.ATT_Métré_LstGou_add(p_aire_PGOU, att10.PGOU_numat, 0, att10.GOU_e, att10.GOU_B, att10.GOU_H, 1) ' Avec l'epaisseur
        '############## Gestion de la liste des section (Structure, attache) ###############
        Dim nbiSMB As Short
        Dim sec As METAL.t_section
        For nbiSMB = 1 To NbPLs
            ' Turns each stacked plate (thickness e, width b) into a section for the list.
            sec = BL_Liaison_UTI.UTI_pl2sec(pl_pla(nbiSMB).e, pl_pla(nbiSMB).b)
            BOLERO1.ATT_Métré_LstSec_add(sec, pl_pla(nbiSMB).numat, pl_pla(nbiSMB).nurev, pl_pla(nbiSMB).L, pl_pla(nbiSMB).n, section_unitaire_rien)

        Next nbiSMB
    End Sub

	'#################################################################################################################################
	'- Fonctions d'échanges avec la DLL 'BOLERO' ( Functions )

	' Utilisée par la fonction callback 'BL10_GetStringCodeCB' déclaré dans le module 'MODULE_BlocATTACHE_CallBACK'
	' (*) <c> est en ASCII() avec '.', pas de Ucase(), ni de Replace("."...) !
	' ( UCase() réalisé dans  'BL10_GetStringCodeCB' pour la compatibilité usage pour libellés )
#Region "BL10_TplCodes()"
	''' <summary>
	''' Unknown codes under a known prefix return "" because those branches have no Else; only codes
	''' outside every prefix return "???".
	''' </summary>
	Public Function BL10_TplCodes(ByRef c As String) As String

		' --- Init. REsultat = valeur par defaut
		BL10_TplCodes = ""

		' ------------------------------------------------------
		' - Chaine = Barre d'ASSEMBLAGE ( Type Plaque seule )
		' ------------------------------------------------------
		If COMMUN.wStrLeft(c, "BAR0.") Then
            ' These branches compare c with bare codes such as "SEC_NOM", so they depend on c no
            ' longer holding its "BAR0." prefix after the test above.
            If c = "SEC_NOM" Then
                BL10_TplCodes = LibelléSection(att10.sec_ini, False, 1, 1000, False, -1)
            ElseIf COMMUN.wStrLeft(c, "SEC.") Then
                ' - Sous chaine STRUCTURE ( *> Appel récursif )
                wSECTION(c, BL10_TplCodes, att10.sec_ini.pro, 1)
            ElseIf c = "MAT" Then
                BL10_TplCodes = NomMateriau(att10.P_numat)
            ElseIf c = "REV" Then
                ' IIf evaluates both branches, so rev(att10.P_nurev).nom is read even when P_nurev
                ' is 0, and rev(0) must therefore be a valid element.
                BL10_TplCodes = IIf(att10.P_nurev <> 0, rev(att10.P_nurev).nom, "")

            End If

            ' -----------------------
            ' - Chaine = GOUSSET 0
            ' -----------------------
        ElseIf COMMUN.wStrLeft(c, "GOU0.") Then
            Select Case c
                Case "SURF"
                    ' Abs for the same reason as in the section list: the sign follows the polygon
                    ' orientation.
                    BL10_TplCodes = valSEC(System.Math.Abs(AireSgnPoly2D(att10.PGOU, att10.PGOU_np)))
                Case "E"
                    BL10_TplCodes = valDIM(att10.GOU_e, False, False)
                Case "H"
                    BL10_TplCodes = valDIM(att10.GOU_H, False, False)
                Case "B"
                    BL10_TplCodes = valDIM(att10.GOU_B, False, False)
                Case "MAT"
                    BL10_TplCodes = NomMateriau(att10.PGOU_numat)
                Case "MAT.FY"
                    BL10_TplCodes = valPRS(att10.PGOU_fy)
                Case "TXTRV"
                    BL10_TplCodes = FormatTX(att10.PGOU_txtrv)
                Case "DEBORD1" To "DEBORD3"
                    ' - GOUSSET : Debord / montant ou Diagonale
                    Dim h_diag As Short
                    ' The last character of codes "DEBORD1" to "DEBORD3" picks the diagonal, 1 to
                    ' 3, e.g. "DEBORD2" reads att10.diag(2).
                    h_diag = Val(Right(c, 1))
                    BL10_TplCodes = valDIM(att10.diag(h_diag).gchp.debord, False, False)
            End Select

            ' ---------------------
            ' - Chaine = SOUDURE
            ' ---------------------
        ElseIf COMMUN.wStrLeft(c, "WLD0.") Then
            ' Weld codes are resolved by the shared weld module from the main gusset weld data.
            BL10_TplCodes = BL_Soudures.TplCodes_Weld(c, att10.PWLD)

            ' -----------------------------
            ' - Chaine = OPTIONS d'AFFICHAGE
            ' -----------------------------
        ElseIf COMMUN.wStrLeft(c, "OPT.AFF_") Then
            ' Display option codes are resolved by the shared graphics module, independent of
            ' att10.
            BL10_TplCodes = BL_GRAPH.OptAffAtt_TplCodes(c)

            ' -------------
            ' - Autres
            ' -------------
        Else
            Select Case c
                ' The ":" lets each Case and its assignment share one line.
                Case "TITRE_STRUCTURE" : BL10_TplCodes = TitreStructure
                Case "TITRE_ATTACHE" : BL10_TplCodes = TitreAttache
                Case "NBERR" : BL10_TplCodes = CStr(att10.nberr)
                Case "TXTRV" : BL10_TplCodes = FormatTX(att10.txtrv)
                Case Else : BL10_TplCodes = "???"
            End Select
        End If

        ' ------------------------------------
        ' - DECIMAL = POINT ( et Non Virgule)
        ' ------------------------------------
        BL10_TplCodes = COMMUN.Replace(BL10_TplCodes, ",", ".", 1, -1, CompareMethod.Binary)
    End Function
#End Region

    '#################################################################################################################################
    '- Liste des erreurs
    Private Sub BL10_AjErr(ByRef lieu As String, ByVal msgerr As String)
        BL_AjErr(lieu, msgerr, att10.nberr, att10.lsterr)
    End Sub

    Public Sub BL10_Graph_LstErr()
        ' The count, error list and display option for attachment type 10 are all handed to the
        ' shared error display.
        BL_GRAPH.BL_Graph_LstErr(att10.nberr, att10.lsterr, CMN_PTQ_ATT.OptAffAtt(attTYP).Aff_NbErr)
    End Sub

    '#################################################################################################################################
    '- Notas : lignes de texte (COMMUN.xac) et indicateurs de depassement (COMMUN.xai)
    Private Sub BL10_Graph_Notas(ByRef nlin As Short)

        Dim fx_max As Single
        Dim lng_gou As Single
        Dim nb_bou As Short
        Dim nb_chp As Short
        Dim nb_gou As Short
        Dim hd As Short
        Dim h_mat As Short
        Dim tx_chp As Single

        ' Only xai is reset; xac beyond the final nlin keeps old text, so callers must stop at the
        ' returned nlin.
        COMMUN.Mat_raz(COMMUN.xai, 0)
        ' nlin is ByRef and returns the number of lines written.
        nlin = 0

        ' --- Barre principale
        nlin = nlin + 1
        COMMUN.xac(nlin) = "Barre principale"
        COMMUN.xai(nlin) = 1
        nlin = nlin + 1
        COMMUN.xac(nlin) = "  Section :" & LibelléSection(att10.sec_ini, False, 1, 1000, False, -1)
        h_mat = att10.P_numat
        If h_mat > 0 Then COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & NomMateriau(h_mat)

        ' --- Gousset principal
        nlin = nlin + 1
        h_mat = att10.PGOU_numat
        COMMUN.xac(nlin) = "1 Gousset :" & valDIM(att10.GOU_H, False, False) & "x" & valDIM(att10.GOU_B, False, False) & "x" & valDIM(att10.GOU_e, False, False)
        If h_mat > 0 Then COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & NomMateriau(h_mat)
        ' The "0%" format scales by 100, e.g. 0.85 prints as "85%"; the flag below marks rates
        ' above 1, that is above 100%.
        COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & VB6.Format(att10.PGOU_txtrv, "0%")
        ' CShort of a Boolean gives -1 for True and 0 for False, so overrun flags are -1 while
        ' heading lines use 1; readers of xai must test for non-zero rather than for 1.
        COMMUN.xai(nlin) = CShort(att10.PGOU_txtrv > 1)

        ' --- Soudures du gousset principal
        nlin = nlin + 1
        COMMUN.xac(nlin) = "2 soudures: a=" & valDIM(att10.PWLD.a_cal, False, False) & Unit_DIM() & " " & valDIM(att10.PWLD.lng, False, False) & Unit_DIM() & " " & Format_TX(att10.PWLD.txtrv, False)
        COMMUN.xai(nlin) = CShort(att10.PWLD.txtrv > 1)

        ' --- Barres secondaires
        For hd = 1 To att10.nbre_diag
            nlin = nlin + 1
            ' Blank separator line before each secondary bar.
            COMMUN.xac(nlin) = ""

            nlin = nlin + 1
            COMMUN.xac(nlin) = "Barre secondaire " & CStr(hd)
            COMMUN.xai(nlin) = 1

            nlin = nlin + 1
            COMMUN.xac(nlin) = "  Section :" & LibelléSection(att10.diag(hd).sec_ini, False, 1, 1000, False, -1)
            h_mat = att10.diag(hd).numat
            If h_mat > 0 Then COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & NomMateriau(h_mat)
            ' When bar checks are switched off, the bar rate is left out of the line.
            If Not att10.SBAR_NoVerif Then
                COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & Format_TX(att10.diag(hd).BAR_txtrv, False)
            End If
            If att10.diag(hd).gchp.Gou_Pen Then
                COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & Format_TX(att10.diag(hd).gchp.Pen_Tub_txtrv, False)
                ' Only penetration joints carry a tube rate and its overrun flag on the section
                ' line.
                COMMUN.xai(nlin) = CShort(att10.diag(hd).gchp.Pen_Tub_txtrv > 1)
            End If

            ' Effort maxi
            fx_max = att10.diag(hd).gchp.fxmax
            nlin = nlin + 1
            COMMUN.xac(nlin) = "  Fx Maxi :" & Format_EFP(fx_max, False, RTF_module.e_ZeroMode.formated)

            ' Goussets
            nb_gou = 1
            nlin = nlin + 1
            If nb_gou = 1 Then
                COMMUN.xac(nlin) = "1 Gousset :"
            Else
                COMMUN.xac(nlin) = CStr(nb_gou) & " Goussets:"
            End If
            If att10.diag(hd).gchp.Gou_Pen Then
                ' Same length rule as the section list, so the printed size matches the listed
                ' plate.
                lng_gou = att10.diag(hd).gchp.GOU_B + att10.diag(hd).gchp.Chp_E + att10.diag(hd).gchp.Pen_L
            Else
                lng_gou = att10.diag(hd).gchp.GOU_B
            End If
            COMMUN.xac(nlin) = COMMUN.xac(nlin) & valDIM(att10.diag(hd).gchp.GOU_H, False, False) & "x" & valDIM(lng_gou, False, False) & "x" & valDIM(att10.diag(hd).gchp.GOU_e, False, False)
            COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & Format_TX(att10.diag(hd).gchp.SGOU_txtrv, False)
            COMMUN.xai(nlin) = CShort(att10.diag(hd).gchp.SGOU_txtrv > 1)
            h_mat = att10.diag(hd).gchp.GOU_numat
            ' A gusset without its own material takes the diagonal's material for the printed
            ' name.
            If h_mat = 0 Then h_mat = att10.diag(hd).numat
            If h_mat > 0 Then COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & NomMateriau(h_mat)

            ' Soudures de penetration
            If att10.diag(hd).gchp.Gou_Pen Then
                nlin = nlin + 1
                COMMUN.xac(nlin) = "4 Soudures: " & valDIM(att10.diag(hd).gchp.Gou_Asoud, False, False) & "x" & FormatDIM(att10.diag(hd).gchp.Pen_L)
                h_mat = att10.WLD_numat
                If h_mat > 0 Then COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & NomMateriau(h_mat)
                COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & Format_TX(att10.diag(hd).gchp.Pen_Sou_txtrv, False)
                COMMUN.xai(nlin) = CShort(att10.diag(hd).gchp.Pen_Sou_txtrv > 1)
            End If

            ' Bouchons / Chapes
            nb_chp = 1
            If att10.diag(hd).gchp.Gou_Pen Then
                ' Matches the section list: with penetration, caps appear only when Chp_E > 0.
                If att10.diag(hd).gchp.Chp_E > 0 Then
                    nlin = nlin + 1
                    COMMUN.xac(nlin) = CStr(nb_chp * 2) & " Bouchons:" & valDIM(att10.diag(hd).gchp.Chp_H, False, False) & "x" & valDIM(att10.diag(hd).gchp.Chp_B, False, False) & "x" & valDIM(att10.diag(hd).gchp.Chp_E, False, False)
                End If
            Else
                nlin = nlin + 1
                If nb_chp = 1 Then
                    COMMUN.xac(nlin) = "1 Chape   :"
                Else
                    COMMUN.xac(nlin) = CStr(nb_chp) & " Chapes  :"
                End If
                ' Writes 0.01 back into att10, not into a local copy, so the ratio below never
                ' divides by zero; the section list sets the same value, so either routine may run
                ' first.
                If att10.diag(hd).gchp.Chp_E = 0 Then att10.diag(hd).gchp.Chp_E = 0.01
                ' A ratio above 1 means the cap plate is thinner than its required minimum, e.g.
                ' 12 / 10 = 1.2 prints as 120% and sets the flag.
                tx_chp = att10.diag(hd).gchp.Chp_E_mini / att10.diag(hd).gchp.Chp_E
                COMMUN.xac(nlin) = COMMUN.xac(nlin) & valDIM(att10.diag(hd).gchp.Chp_H, False, False) & "x" & valDIM(att10.diag(hd).gchp.Chp_B, False, False) & "x" & valDIM(att10.diag(hd).gchp.Chp_E, False, False) & " " & Format_TX(tx_chp, False)
                COMMUN.xai(nlin) = CShort(tx_chp > 1)

                nlin = nlin + 1
                COMMUN.xac(nlin) = "  Soudure Gousset/Chape : " & FormatDIM(att10.diag(hd).gchp.Gou_Asoud) & " " & Format_TX(att10.diag(hd).gchp.W_ChpGou_txtrv, False)
                COMMUN.xai(nlin) = CShort(att10.diag(hd).gchp.W_ChpGou_txtrv > 1)

                nlin = nlin + 1
                COMMUN.xac(nlin) = "  Soudure Chape/Tube    : " & FormatDIM(att10.diag(hd).gchp.Chp_Asoud) & " " & Format_TX(att10.diag(hd).gchp.W_TubChp_txtrv, False)
                COMMUN.xai(nlin) = CShort(att10.diag(hd).gchp.W_TubChp_txtrv > 1)
            End If

            ' Boulons
            nlin = nlin + 1
            ' With nb_chp at 1 the count equals Bou_NX * Bou_NY, the same figure as in the bolt
            ' list, e.g. 2 * 2 * 1 = 4.
            nb_bou = att10.diag(hd).gchp.Bou_NX * att10.diag(hd).gchp.Bou_NY * nb_chp
            COMMUN.xac(nlin) = "  Boulons :" & CStr(nb_bou) & METAL.libbou & CStr(att10.diag(hd).gchp.BouDia.diabou) & " " & ChgComma(CStr(att10.BouClasse.ClasBou), "", "", "", "", "", "")
            ' Skips the percentage when the class strength is 0, which would be a division by
            ' zero.
            If att10.BouClasse.sig > 0 Then
                COMMUN.xac(nlin) = COMMUN.xac(nlin) & " " & VB6.Format(att10.diag(hd).gchp.Bou_Sigma / att10.BouClasse.sig, "0%")
            End If
            ' Evaluated even when sig is 0, in which case any positive Bou_Sigma is flagged though
            ' no percentage is printed.
            COMMUN.xai(nlin) = CShort(att10.diag(hd).gchp.Bou_Sigma > att10.BouClasse.sig)
        Next hd
    End Sub

End Module
