' Declares shared data shapes: pen and font styles that each carry a t_VisibleIn set of
' per-context flags, a load-case record, and enumerations for data kinds, sorting, draw styles,
' positions and wind regions. None of these types hold any logic. Code elsewhere fills and reads
' them, so changing an enum's numeric values or a structure's field order can change what stored
' or compared values mean.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Partial Module COMMUN
    ''' <summary>
    ''' A pen's visibility is a whole t_VisibleIn value, so each display context has its own flag
    ''' rather than one shared switch.
    ''' </summary>
    Public Structure t_PEN
        Dim Color As Integer
        Dim Width As Short
        Dim Name As String
        Dim Title As String
        Dim Style As e_drawstyle
        Dim Visible As t_VisibleIn
    End Structure
    Public Structure t_FNT
        Dim Name As String
        Dim Title As String
        '---------taille de l'étoile de repère tournant des longueurs
        Dim CSize As Single
        Dim RSize As Single
        Dim Width As Short
        Dim Color As Integer
        Dim Visible As t_VisibleIn
    End Structure
    ''' <summary>
    ''' Members before _distance number 0 to 5. _distance is pinned at 10 and the rest follow on
    ''' from it, so _dim is 11 and _volume is 19, and 6 to 9 are left unused.
    ''' </summary>
    Public Enum e_datatype
        _unknown
        _integer
        _single
        _text
        _boolean
        _enum
        _distance = 10
        _dim
        _dim2
        _dim3
        _dim4
        _depl
        _effort
        _moment
        _contrainte
        _volume
    End Enum

    ''' <summary>
    ''' One load case's settings. AccType is a plain Integer rather than an enum, so any number can
    ''' be stored in it and no enum check applies when it is set.
    ''' </summary>
    Public Structure t_tab_cha
        Dim phi As Single
        Dim dir As e_Direction
        Dim Qtype As e_QType
        Dim psi0 As Single
        Dim psi1 As Single
        Dim psi2 As Single
        Dim cpi As Single
        Dim nuCpe As Short
        Dim CDir As Single
        Dim CsCd As Single
        Dim WType As e_WType
        Dim Iso_EffType As ISO_EFFTYPE
        Dim Iso_PhiType As ISO_PHITYPE
        Dim Color As Integer               'couleur du cas à l'affichage
        Dim nucasSIS_inv As Short          'Numéro dans le système Inventor
        Dim nucasINI As Short              'Numéro dans le fichier d'origine
        Dim ClimaticCode As e_GARBEROClimaticCode
        Dim EC1_NA As e_EC1_NA
        Dim TempType As e_TempType
        Dim PermType As e_PermType
        Dim AccType As Integer             'type de cas accidentel (e_AccType d'IxveLin)
        Dim EC8_PHImode As e_EC8_coefPHI_mode
        Dim EC8_coefPHI_fixed As Single
        Dim EC8_coefPHI_calcul As Single
End Structure
    Public Enum e_mode_nb
        imposé
        longmax
        rapport
    End Enum
    Public Enum e_mode_angle
        local
        _global
    End Enum

    ''' <summary>
    ''' abs sits at 0 between min at -1 and max at +1.
    ''' </summary>
    Public Enum e_typmax
        abs = 0
        min = -1
        max = 1
    End Enum
    Public Enum e_type_eff As Short
        unknown
        NO
        PP
        TE
        CO
        UN
        TI
        TS
        TR
        DE
    End Enum
    ''' <summary>
    ''' Numbering starts at 1, so a field of this type left at its default of 0 matches no member.
    ''' </summary>
    Public Enum e_dir_eff As Short
        XL = 1
        YL = 2
        rz = 3
        XG = 4
        YG = 5
        XP = 6
        YP = 7
    End Enum
    Public Enum e_sens
        x
        y
        z
    End Enum
    Public Enum e_unit
        none
        EFP
        EFL
        EFS
        MOM
    End Enum
    Public Enum e_mode_aff
        never
        saisie
        always
        calcul_toujours
        calcul_si_nécessaire
    End Enum

    Public Enum e_pos_z
        sup
        mil
        inf
End Enum
    Public Enum e_drawstyle
        plein
        Tiret
        Point
        Tiret_Point
        Tiret_Point_Point
        transparent
        Int_plein
    End Enum
    Public Enum e_genre
        masculin
        feminin
    End Enum
    Public Enum e_lorgs
        centre
        dessus
        droite
        dessous
        gauche
    End Enum
    Public Structure t_VisibleIn
        Dim inALL As Boolean
        Dim inPTQ As Boolean
        Dim inATT As Boolean
        Dim inPLN As Boolean
        Dim inBAT As Boolean
        Dim inROU As Boolean
    End Structure
    Public Structure t_Font
        Dim Name As String
        Dim size As Byte
        Dim bold As Boolean
        Dim Underline As Boolean
        Dim italic As Boolean
    End Structure
    Public Enum e_plntrv
        xy
        r
    End Enum
    ''' <summary>
    ''' Members up to Réunion number 0 to 8 in declaration order. Mayotte is pinned at 11, and Vb0
    ''' and Qb at 9 and 10, so no two members share a value even though the declaration order does
    ''' not follow the numbers.
    ''' </summary>
    Public Enum e_WindRegion
        None
        Region1
        Region2
        Region3
        Region4
        Guadeloupe
        Guyane
        Martinique
        Réunion
        Mayotte = 11
        Vb0 = 9
        Qb = 10
    End Enum
    Public Enum e_sorting As Short
        num
        xg
        yg
        name
        title
        type
        supportID
        taux
        sec
        len
        CMBname
        CMBdetail
    End Enum
    ''' <summary>
    ''' VBFixedString sets each field's length for the Visual Basic file functions, which makes this
    ''' a fixed record of 3 + 77 + 2 = 82 characters.
    ''' </summary>
    Structure libout
        <VBFixedString(3)> Dim num As String
        <VBFixedString(77)> Dim txt As String
        <VBFixedString(2)> Dim cr As String
    End Structure
	
	
End Module
