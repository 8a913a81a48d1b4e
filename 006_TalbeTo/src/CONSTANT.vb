' Holds the application's shared constants and enums, plus helpers that turn the horizontal and
' vertical position enums into labels and fill a ComboBox with them. Lib_PosH and Lib_PosV map
' each member to a message token and pass it to MsgNum. ini_cmb_PosH and ini_cmb_PosV clear the
' box, then loop over the enum's numeric range and add each label together with its value. Those
' loops depend on e_PosH and e_PosV running consecutively from -1 to 1. The module also holds the
' show_input field, which any code in the project can read and write.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Module CONSTANT
    ''' <summary>
    ''' left, middle and right are -1, 0 and 1, so the combo fill loop visits them in that order. A
    ''' member added outside this range would not be reached by the loop.
    ''' </summary>
    Public Enum e_PosH
        left = -1
        middle
        right
    End Enum
    Public Enum e_PosV
        Dessous = -1
        middle
        Dessus
    End Enum
    ''' <summary>
    ''' LEFT, RIGHT and MIDDLE are the distinct bits 1, 2 and 4, so several buttons can be combined
    ''' with Or and tested with And, while NONE is 0.
    ''' </summary>
    Public Enum e_MouseButton
        NONE
        LEFT
        RIGHT = 2
        MIDDLE = 4
    End Enum
    Public Enum e_show_input
        SHOW_DEFAULT_PROPERTIES
        SHOW_SELECTED_PROPERTIES
        SHOW_PROPERTIES
        SHOW_SINGLE_INPUT
        TEMPO_SAVE_FICPRO_SELEC
        TEMPO_SAVE_FICPRO_TOUT
        SHOW_PAN_DEFAULT_PROPERTIES
        SHOW_SOL_DEFAULT_PROPERTIES
        SHOW_LIS_DEFAULT_PROPERTIES
    End Enum
    ''' <summary>
    ''' Visual Basic strings have no escape characters, so this holds two backslash characters, not
    ''' one.
    ''' </summary>
    Public Const STRTAB As String = "\\"
    Public Const SelecXXX_Mark As String = "X"
    ''' <summary>
    ''' Holds SHOW_DEFAULT_PROPERTIES, the enum's zero value, until some code assigns it.
    ''' </summary>
    Public show_input As e_show_input
	
    Public Const numsg_ChgPosText As Short = -370
	
    Public Const numsg_ChgDirText As Short = -371
    Public Const vbOrange As Integer = 33023

    Public Const JAMAIS As Short = 0
    Public Const TOUJOURS As Short = 1
    ''' <summary>
    ''' SI_DEPASS and SI_AFFICH share the value 2, so a stored 2 cannot tell them apart.
    ''' </summary>
    Public Const SI_DEPASS As Short = 2
    Public Const SI_AFFICH As Short = 2

    ''' <summary>
    ''' kN_kg is exactly 1000 times kN_ton (98.1 against 0.0981). kN_daN is a Short, so 2.5 * kN_daN
    ''' widens it and gives 250 as a Double.
    ''' </summary>
    Public Const kN_daN As Short = 100
    Public Const kN_kg As Double = 98.1
    Public Const kN_ton As Double = 0.0981
    Public Const kg_daN As Double = 1.0194
	
	
    ''' <summary>
    ''' A member that is not listed leaves Msg empty before the MsgNum call. The middle position
    ''' uses the same token as in Lib_PosV, so both combos show the same word for it.
    ''' </summary>
    Public Function Lib_PosH(ByRef PosH As e_PosH) As String
        Dim Msg As String
        Msg = ""
        Select Case PosH
            Case e_PosH.middle
                Msg = "#-504#"
            Case e_PosH.left
                Msg = "#-675#"
            Case e_PosH.right
                Msg = "#-676#"
        End Select
        Return MsgNum(Msg, False)
    End Function
	
    Public Function Lib_PosV(ByRef PosV As e_PosV) As String
        Dim Msg As String
        Msg = ""
        Select Case PosV
            Case e_PosV.middle
                Msg = "#-504#"
            Case e_PosV.Dessus
                Msg = "#-663#"
            Case e_PosV.Dessous
                Msg = "#-664#"
        End Select
        Return MsgNum(Msg, False)
    End Function
	
	
    ''' <summary>
    ''' Items.Clear comes first so that calling this again on the same box does not duplicate
    ''' entries. The value passed with each label is -1, 0 or 1 while the list positions are 0, 1
    ''' and 2, so code must not treat one as the other.
    ''' </summary>
    Public Sub ini_cmb_PosH(ByRef cmb As ComboBox)	
		
        Dim ii As e_PosH
		
        cmb.Items.Clear()		
        For ii = e_PosH.left To e_PosH.right			
            Call CMB_AddItemData(cmb, Lib_PosH(ii), ii)			
        Next ii		
		
    End Sub
	
    ''' <summary>
    ''' Uses the same pattern as ini_cmb_PosH. The loop runs from Dessous (-1) to Dessus (1), so the
    ''' list reads Dessous, middle, Dessus in that order.
    ''' </summary>
    Public Sub ini_cmb_PosV(ByRef cmb As ComboBox)	
		
        Dim ii As e_PosV
		
        cmb.Items.Clear()		
        For ii = e_PosV.Dessous To e_PosV.Dessus			
            Call CMB_AddItemData(cmb, Lib_PosV(ii), ii)			
        Next ii		
		
    End Sub	



		
		
    ''' <summary>
    ''' Members encode a 3 by 3 grid: value = 3 × column + row + 1, with gauche, milieu and droite
    ''' as columns 0 to 2 and inf, mil and sup as rows 0 to 2. For example, sup_milieu is 3 × 1 + 2
    ''' + 1 = 6.
    ''' </summary>
    Public Enum e_lorg
        inf_gauche = 1
        mil_gauche
        sup_gauche
        inf_milieu
        mil_milieu
        sup_milieu
        inf_droite
        mil_droite
        sup_droite
        ' a label along a bar from its lower left corner, or turned end for end from its lower right
        STR_BGDt = inf_gauche
        ''' <summary>
        ''' Both aliases share their values with inf_gauche (1) and inf_droite (7), so ToString on
        ''' such a value may give either name.
        ''' </summary>
        STR_DTBg = inf_droite
    End Enum

    '----------------arrangement
    Public Enum e_arrange
        none
        autoleft
        autotop
    End Enum
    Public Enum e_Mode_CMDialog
        ShowSave = 2
        ShowOpen = 1
    End Enum
	
	
    Public Enum e_alignt_plan
        Centré
        Devant
        Derriere
    End Enum
    Public Enum e_alignt_horiz
        left
        right
        center
    End Enum
    Public Enum e_alignt_vertical
        MILIEU
        DESSUS
        DESSOUS
        ''' <summary>
        ''' These are DESSUS and DESSOUS plus 10 (1 + 10 and 2 + 10), which leaves 3 to 10 unused.
        ''' </summary>
        DESSUS_PRECEDENT = 11
        DESSOUS_PRECEDENT = 12
    End Enum

    Public Const kEFFORTS As String = "EFFORTS"
    Public Const kVERIFIER As String = "VERIFIER"
    Public Const kOPTIM As String = "OPTIMISER"
    Public Const kQUITTER As String = "QUITTER"
    Public Const kVALIDER As String = "VALIDER"
    Public Const kAPPLIQUER As String = "APPLIQUER"
    Public Const kENREG As String = "ENREG"
    Public Const kENREG_SOUS As String = "ENREG_SOUS"
    Public Const kAIDE As String = "AIDE"
    Public Const kCFG_COULEURS As String = "CFG_COULEURS"
    Public Const kVAL_DEFAUT As String = "VAL_DEFAUT"

    Public Const kOUVRIR As String = "OUVRIR"
    Public Const kMAXI As String = "SELECTION_MAXI"
    Public Const kMINI As String = "SELECTION_MINI"
    Public Const kIMPR As String = "IMPRIMER"
    Public Const kCFG_IMPR As String = "CFG_IMPR"
    Public Const kEDIT As String = "EDITER"
    Public Const kOUVRE_SELCAS As String = "OUVRE.LSTCASCMB"

    Public Const kPRECEDENT As String = "PRECEDENT"
    Public Const kSUIVANT As String = "SUIVANT"
    Public Const kINVERSE As String = "INVERSER"
    Public Const kRECHERCHER As String = "RECHERCHER"
    Public Const kMODIF As String = "MODIFIER"
    Public Const kSUPPRIMER As String = "SUPPRIMER"
    Public Const kUNDO As String = "UNDO"
    Public Const kPLNTRV As String = "PLNTRV"
    Public Const kAJOUTER As String = "AJOUTER"
    Public Const kTRACER As String = "TRACER"
    Public Const kAFFICHER As String = "AFFICHER"

    '---------------- "Success"
    Public Const ok As Boolean = True
    '----------------"Failure" 
    Public Const NOT_OK As Boolean = False
    ''' <summary>
    ''' The OK_ codes are Short values, separate from the Boolean ok and NOT_OK. They run 1 to 4
    ''' here and 101 to 103 and 109 to 112 below, so none of them collide.
    ''' </summary>
    Public Const OK_PREVIOUS As Short = 1
    Public Const OK_NEXT As Short = 2
    Public Const OK_POTELETS As Short = 3
    Public Const OK_PLANCHERS As Short = 4
    '----------------- <Module Saisie>
    Public Const OK_AJ_NEF As Short = 101
    Public Const OK_AJ_APPENTI As Short = 102
    Public Const OK_AJ_AUVENT As Short = 103
    Public Const OK_VAL_NV As Short = 109
    Public Const OK_VAL_ACRO As Short = 110
    Public Const OK_VAL_POTELET As Short = 111
    Public Const OK_VAL_PLANCHER As Short = 112
    '----------------- </Module Saisie>
    Public Const rac2 As Double = 1.414
	
    '-------------------------------------- Constantes non définies dans Visual Basic
    Public Const IvwSmallIcon As Short = 2
    Public Const IvwIcon As Short = 0
    Public Const IvwList As Short = 3
    Public Const PORTRAIT As Short = 1 '--- Imprimante
    Public Const LANDSCAPE As Short = 2
    ''' <summary>
    ''' Each flag is a single bit, so flags combine with Or: OFN_PATHMUSTEXIST Or OFN_FILEMUSTEXIST
    ''' gives 2048 + 4096 = 6144.
    ''' </summary>
    Public Const OFN_OVERWRITEPROMPT As Integer = 2 '0x00000002
    Public Const OFN_SHOWHELP As Integer = 16 '0x00000010
    Public Const OFN_PATHMUSTEXIST As Integer = 2048 '0x00000800
    Public Const OFN_FILEMUSTEXIST As Integer = 4096 '0x00001000
    Public Const CF_PRINTERFONTS As Integer = 2 '0x00000002
    Public Const CF_EFFECTS As Integer = 256 '0x00000100
    Public Const CF_ANSIONLY As Integer = 1024 '0x00000400
    Public Const CF_FIXEDPITCHONLY As Integer = 16384 '0x00004000
    Public Const CF_FORCEFONTEXIST As Integer = 65536 '0x00010000
    Public Const CC_RGBINIT As Integer = 1 '0x00000001

    Public Const MODAL As Short = 1
    Public Const NOMODAL As Short = 0
    ''' <summary>
    ''' HWnd_TopMost and HWnd_NoTopMost are negative values, while the Swp_ values are single bits,
    ''' so Swp_NoActivate Or Swp_ShowWindow gives 16 + 64 = 80.
    ''' </summary>
    Public Const HWnd_TopMost As Short = -1

    Public Const HWnd_NoTopMost As Short = -2

    Public Const Swp_NoActivate As Integer = 16 '16 (&H10)

    Public Const Swp_ShowWindow As Integer = 64 '64 (&H40)


    ''' <summary>
    ''' EXCEL is 5 and 3 and 4 are unassigned, so code comparing against these codes must not assume
    ''' they are consecutive.
    ''' </summary>
    Public Const ANNULER As Short = 0
    Public Const EDITER As Short = 1
    Public Const IMPRIMER As Short = 2
    Public Const EXCEL As Short = 5

    '--------------------------------- titres des menus
    Public Const Titre_ATTACHE As String = "MELODY Attaches"
    Public Const Titre_PORTIQUE As String = "MELODY Portique"

    Public Const Titre_PLANCHER As String = "MELODY Plancher"

    Public Const Titre_BATIMENT As String = "MELODY Batiment"

    Public Const Titre_ROULE As String = "MELODY Roule"


    ''' <summary>
    ''' These equal Integer.MaxValue, Integer.MinValue and Short.MaxValue. Adding 1 to MAXINTLNG in
    ''' Integer arithmetic raises OverflowException under the default overflow checks.
    ''' </summary>
    Public Const MAXINTLNG As Integer = 2147483647
    Public Const MININTLNG As Integer = -2147483648
    Public Const max_int As Short = 32767
	
	
End Module
