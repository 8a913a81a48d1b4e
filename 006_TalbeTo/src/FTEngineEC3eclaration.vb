' Declares the calling surface of the native FTEngineEC3 library: the constants, enumerations and
' structures exchanged with it, and the exported entry points. The native side keeps state between
' calls. Either InitializeFTEngineEC3 loads every input at once, or InitializeEmptyFTEngineEC3 is
' followed by the Set* routines one at a time. ComputeResults takes no arguments, so it can only
' work on what earlier calls stored, and the GetResults* routines then copy output into
' caller-owned structures. Because data crosses by position, every field order, enum number and
' array size here must match the native definitions exactly.
Imports System.Runtime.InteropServices

Module FTEngineEC3eclaration
    '-------------------------------------------------------------------------------
    '******** S'EN TENIR A LA DECLARATION CI-DESSOUS ! ***************
    'Messages d'erreurs
    '-------------------------------------------------------------------------------
    Public Const MAX_NB_OF_TRONCONS As Integer = 20
    Public Const LIN_CELL_DIMENSION_1 As Integer = 5
    Public Const LIN_CELL_DIMENSION_2 As Integer = 6

    'Enumerated Types 
    Public Enum EC3_COMPUTATION_MODES
        ''' <summary>
        ''' Numbering starts at 1, so a zero-initialised EC3_HYPOTHESES carries mode 0, which no
        ''' member names; set eComputation_Modes explicitly before passing the structure.
        ''' </summary>
        ec3_traction_compression = 1
        ec3_composed_bending = 2
        ec3_biaxial_bending = 3
    End Enum
    Public Enum EC3_LOCALIZATION
        ''' <summary>
        ''' ec3_unknown jumps to 99 rather than following on at 6, so code that treats localizations
        ''' as a dense 0..5 range must special-case it.
        ''' </summary>
        ec3_general = 0
        ec3_france = 1
        ec3_UK = 2
        ec3_romania = 3
        ec3_germany = 4
        ec3_czech = 5
        ec3_unknown = 99
    End Enum
    Public Enum EC3_LOAD_TYPE
        ''' <summary>
        ''' Zero is ec3_auto_load, which is therefore what an unassigned eLoadType field sends.
        ''' </summary>
        ec3_auto_load = 0
        ec3_column_load = 1
        ec3_simple_beam_uniform_load = 2
        ec3_fixed_beam_uniform_load = 3
        ec3_simple_beam_punctual_load = 4
        ec3_fixed_beam_punctual_load = 5
        ec3_other_load = 6
    End Enum
    Public Enum EC3_LTB_CURVE
        ec3_general_case = 0
        ec3_rolled_weldfed_profile_case = 1
        ec3_defavourable_case = 2
        ec3_favourable_case = 3
    End Enum
    Public Enum EC3_UNIFORM_MOMENT_FACTOR_TYPE
        ec3_auto_cmi = 0
        ec3_imposed_cmi = 1 '' case where C1 unknow
    End Enum
    Public Enum EC3_BUCKLING_CURVES
        ''' <summary>
        ''' Zero is reserved for UNKNOWN_BUCKLING_CURVE, so real curves run from A0 = 1 to D = 5 and
        ''' a result structure left untouched by the native side reads as unknown.
        ''' </summary>
        UNKNOWN_BUCKLING_CURVE = 0
        CURVE_A0 = 1
        CURVE_A = 2
        CURVE_B = 3
        CURVE_C = 4
        CURVE_D = 5
    End Enum
    Public Enum EC3_CROSS_SECTION_SHAPE
        ''' <summary>
        ''' Every shape carries an explicit number, so reordering or grouping these lines keeps the
        ''' values passed inside the section structures stable.
        ''' </summary>
        UNKNOWN_SHAPE = 0
        I_SYMMETRIC = 1
        I_DISYMMETRIC = 2
        H_SYMMETRIC = 3
        H_DISYMMETRIC = 4
        T = 5
        L = 6
        U = 7

        RECTANGULAR = 8
        RECTANGULAR_HOLLOW_UNIFORM = 9
        RECTANGULAR_HOLLOW_NON_UNIFORM = 10

        SQUARE = 11
        SQUARE_HOLLOW_UNIFORM = 12
        SQUARE_HOLLOW_NON_UNIFORM = 13

        CIRCULAR = 14
        CIRCULAR_HOLLOW_UNIFORM = 15
        CIRCULAR_HOLLOW_NON_UNIFORM = 16

        BOX_UNIFORM = 17
        BOX_NON_UNIFORM = 18

        ANGLE_EQUAL = 19
        ANGLE_UNEQUAL = 20
    End Enum
    Public Enum EC3_MATERIAL_CODE
        ''' <summary>
        ''' These members have no explicit values and number implicitly from S_235 = 0 to USER_CODE
        ''' = 26; inserting or reordering a line shifts every later number and changes what the
        ''' native library receives.
        ''' </summary>
        S_235
        S_275
        S_355
        S_450
        S_275_N_NL
        S_355_N_NL
        S_420_N_NL
        S_460_N_NL
        S_275_M_ML
        S_355_M_ML
        S_420_M_ML
        S_460_M_ML
        S_235_W
        S_355_W
        S_460_Q_QL_QL1
        S_235_H
        S_275_H
        S_355_H
        S_275_NH_NLH
        S_355_NH_NLH
        S_420_NH_NHL
        S_460_NH_NLH
        S_275_MH_MLH
        S_355_MH_MLH
        S_420_MH_MLH
        S_460_MH_MLH
        USER_CODE
    End Enum
    Public Enum EC3_STEEL_STANDARD
        ''' <summary>
        ''' Implicit numbering again: EN_10025_2 is 0 and USER_STANDARD is 7, and the same caution
        ''' about reordering applies.
        ''' </summary>
        EN_10025_2
        EN_10025_3
        EN_10025_4
        EN_10025_5
        EN_10025_6
        EN_10210_1
        EN_10219_1
        USER_STANDARD
    End Enum

    Public Enum EC3_CROSS_SECTION_ROLLING_TYPE
        ''' <summary>
        ''' UNKNOWN is 0, so a section whose eRollingType is never set is sent as unknown rolling
        ''' rather than any real process.
        ''' </summary>
        UNKNOWN
        ROLLED
        HOT_ROLLED
        COLD_ROLLED
        WELDED
        THICK_WELDED
    End Enum

    Public Enum EC3_LengthMode
        ''' <summary>
        ''' Value 1 means a length is imposed through the matching numeric field, such as
        ''' dfLongueurValue. The other modes leave the length to the engine's own choice of basis.
        ''' </summary>
        Auto = 0
        Value = 1
        SuperElement = 2
        Element = 3
    End Enum

    Public Enum EC3_ValueMode
        Auto = 0
        Value = 1
    End Enum

    Public Enum EC3_Maintien
        None = 0
        Simple = 1
        Fixed = 2
    End Enum

    Public Enum EC3_ERROR
        ' no error
        None = 1
        ' internal error
        _CLASS = -1
        W_PL = -2
        CLASS_4_TUBE = -3
        SHEAR_BUCKLING = -4
        TRONCONS = -9
        End Enum

    Public Enum EC3_CROSS_SECTION_CLASS
        ''' <summary>
        ''' UNKNOWN_CLASS has no explicit value and follows CLASS_4, so it is 5. CLASS_AUTO = 0 is
        ''' what an unset eClass sends.
        ''' </summary>
        CLASS_AUTO = 0
        CLASS_1 = 1
        CLASS_2 = 2
        CLASS_3 = 3
        CLASS_4 = 4
        UNKNOWN_CLASS
    End Enum

    Public Enum EC3_F_COEFFICIENT_TYPE
        ''' <summary>
        ''' Imposed_kc and Imposed_f indicate that a value is supplied; the one value field next to
        ''' eFCoefType in EC3_LATERAL_TORSION_BUCKLING is dfFValue.
        ''' </summary>
        Auto_f = 0
        None_f = 1 ' useless
        Imposed_kc = 2
        Imposed_f = 3
    End Enum

    Public Enum EC3_RESULT_TYPE
        ''' <summary>
        ''' Passed as e_ResultType to each GetResults* routine to choose which kind of result point
        ''' is copied back.
        ''' </summary>
        ResultStandard = 0
        ResultStartPoint = 1
        ResultEndPoint = 2
        ResultIntermediatePoint = 3
        ResultMeshEnds = 4
    End Enum

    Public Enum EC3_EXPOSED_FACES
        ''' <summary>
        ''' Numbering starts at 1, so an unset EC3_EXPOSED_FACES value of 0 matches neither member.
        ''' </summary>
        ec3_3ExposedFaces = 1
        ec3_4ExposedFaces = 2
    End Enum
    'end of enumerated types

    'structures
    Public Structure EC3_HYPOTHESES
        ''' <summary>
        ''' The six fields, in order, are the same as the parameters of the scalar SetHypotheses
        ''' overload, so either overload can pass the same data.
        ''' </summary>
        Public bResistanceChecking As Boolean
        Public bStabilityChecking As Boolean
        Public bFireChecking As Boolean
        Public eComputation_Modes As EC3_COMPUTATION_MODES
        Public e_Localization As EC3_LOCALIZATION
        Public dfFireTime As Double
    End Structure
    '==============================

    Public Structure EC3_LINEAR_DEFLECTION
        Public bDeflectionChecking As Boolean
        Public lDeflection1 As Integer
        Public lDeflection2 As Integer
        Public lDeflectionLocation As Integer

        ''' <summary>
        ''' VB structures cannot declare a parameterless constructor, so this ignored argument
        ''' exists only to run the defaults. New EC3_LINEAR_DEFLECTION() without it leaves every
        ''' field zero.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            bDeflectionChecking = False
            lDeflection1 = 500
            lDeflection2 = 300
            lDeflectionLocation = 2
        End Sub
    End Structure
    '==============================

    Public Structure EC3_MATERIAL
        Public e_MaterialCode As EC3_MATERIAL_CODE
        Public e_SteelStandard As EC3_STEEL_STANDARD
        Public df_t As Double
        Public df_Fy As Double
        'ajout Fy, Fu, E and niu
        Public df_Fu As Double
        Public df_E As Double
        Public df_niu As Double
        Public iTypeFy As Integer
        Public iForming As Integer

        ''' <summary>
        ''' As with the other dummy constructors, the argument is ignored. Skipping it leaves df_E
        ''' and df_niu at zero instead of the steel defaults set here.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            e_MaterialCode = EC3_MATERIAL_CODE.S_235
            e_SteelStandard = EC3_STEEL_STANDARD.EN_10025_2
            df_t = 0.0
            df_Fy = 0.0
            df_Fu = 0.0
            ' A value of 2.1e11 matches steel's elastic modulus expressed in pascals, so stresses
            ' such as df_Fy and df_Fu passed with it should use the same units.
            df_E = 210000000000.0
            df_niu = 0.3
            iTypeFy = 0
            iForming = 0
        End Sub
    End Structure

    Public Enum eHaunchType As Integer
        NONE_HAUNCH = 0
        UPPER_LOWER_HAUNCH = 1
        UPPER_HAUNCH = 2
        LOWER_HAUNCH = 3
    End Enum

    Public Enum eLengthHaunchType
        RATIO_LENGTH_HAUNCH = 0
        LOCAL_LENGTH_HAUNCH = 1
        PROJECTED_LENGTH_HAUNCH = 2
    End Enum

    Public Enum eHeightHaunchType
        RATIO_HEIGHT_HAUNCH = 0
        IMPOSED_HEIGTH_HAUNCH = 1
    End Enum

    ' Attention doit être cohérant avec la structure de posclass.h
    <StructLayout(LayoutKind.Sequential)> Public Structure EC3_HAUNCH
        ''' <summary>
        ''' This structure and the others sent to the native side use default Boolean field
        ''' marshaling, which is a four-byte Win32 BOOL, not one byte.
        ''' </summary>
        Public bExist As Boolean
        Public nHaunchType As eHaunchType
        Public lLengthType As eLengthHaunchType
        Public dfLengthRatio As Double
        Public dfLengthValue As Double
        Public lHeightType As eHeightHaunchType
        Public dfHeightRatio As Double
        Public dfHeightValue As Double
        Public dfH As Double
        Public dfB As Double
        Public dfTW As Double
        Public dfTF As Double
        Public dfR As Double
        Public dfR1 As Double

        Public Sub New(ByVal dummy As Integer)
            ' The haunch starts absent with type NONE_HAUNCH. The ratio defaults only matter once
            ' bExist is set and a ratio-based length or height type is in use.
            bExist = False
            nHaunchType = eHaunchType.NONE_HAUNCH
            lLengthType = eLengthHaunchType.RATIO_LENGTH_HAUNCH
            dfLengthRatio = 0.2
            dfLengthValue = 0.5
            lHeightType = eHeightHaunchType.RATIO_HEIGHT_HAUNCH
            dfHeightRatio = 0.2
            dfB = 0
            dfH = 0
            dfTW = 0
            dfTF = 0
            dfR = 0
            dfR1 = 0
        End Sub
    End Structure
    '==============================

    Public Structure EC3_CASETYPE
        ''' <summary>
        ''' The flags mark which kinds of check a load case takes part in; iCaseNumber identifies
        ''' the case in the iCase fields of result structures.
        ''' </summary>
        Public b_ec3_deflection_1_case As Boolean
        Public b_ec3_deflection_2_case As Boolean
        Public b_ec3_profile_case As Boolean
        Public b_ec3_none_case As Boolean
        Public b_ec3_fire_case As Boolean
        Public iCaseNumber As Integer
        Public dfDeflectionSecurityCoeff As Double
        Public df_gammaM0 As Double
        Public df_gammaM1 As Double
        Public df_gammaMfi As Double
        Public dfLoadingLevel As Double

        ''' <summary>
        ''' All partial factors and the loading level start at 1.0. SetPartialCoefficients or
        ''' SetDefaultPartialCoefficients can later replace gammaM0 and gammaM1.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            b_ec3_deflection_1_case = False
            b_ec3_deflection_2_case = False
            b_ec3_profile_case = False
            b_ec3_none_case = False
            b_ec3_fire_case = False
            iCaseNumber = 0
            dfDeflectionSecurityCoeff = 1.0
            df_gammaM0 = 1.0
            df_gammaM1 = 1.0
            df_gammaMfi = 1.0
            dfLoadingLevel = 1.0
        End Sub
    End Structure
    '==============================

    ' Attention doit être cohérant avec la structure de posdim.h
    <StructLayout(LayoutKind.Sequential)> Public Structure EC3_SECTION_MELODY
        ''' <summary>
        ''' LPTStr fields go across as string pointers. The marshaler builds unmanaged copies for
        ''' the call, so the native side cannot change these VB strings.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPTStr)> Public strSectionName As String
        <MarshalAs(UnmanagedType.LPTStr)> Public strFamilyName As String
        <MarshalAs(UnmanagedType.LPTStr)> Public strCatalogName As String
        ''' <summary>
        ''' Enum fields travel as 32-bit integers, so the numeric values declared above, not the
        ''' names, are what the native layout sees.
        ''' </summary>
        Public eShape As EC3_CROSS_SECTION_SHAPE
        Public eRollingType As EC3_CROSS_SECTION_ROLLING_TYPE
        Public eClass As EC3_CROSS_SECTION_CLASS
        Public df_h As Double ' Hauteur
        Public df_b As Double ' Largeur
        Public df_tw As Double ' Epaisseur d'ame
        Public df_tf As Double ' Epaisseur d'aile
        Public df_d As Double ' Hauteur du bord libre de l'âme
        Public df_bInf As Double
        Public df_hInf As Double
        Public df_r1 As Double ' Rayon d'arrondi de l'ame / l'aile
        Public df_r2 As Double ' Rayon d'arrondi des ailes
        Public df_Sx As Double ' Moment statique
        Public df_Sy As Double
        Public df_Sz As Double
        Public df_Wt As Double ' Module de torsion
        Public df_Wel1y As Double ' Module de flexion elastique
        Public df_Wel2y As Double
        Public df_Wel1z As Double
        Public df_Wel2z As Double
        Public df_Wply As Double ' Module de flexion plastique
        Public df_Wplz As Double
        Public df_Ix As Double ' Moment d'inertie sur l'axe longitudinale x
        Public df_Iy As Double
        Public df_Iz As Double
        Public df_Iw As Double ' Moment d'inertie de gauchissement
    End Structure

    Public Structure EC3_SECTION
        ''' <summary>
        ''' The first 29 fields repeat EC3_SECTION_MELODY in the same order, and the last eight
        ''' repeat EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED. SetSection plus SetSectionEffectiveCharact
        ''' therefore carry the same data that InitializeFTEngineEC3 receives in one EC3_SECTION.
        ''' </summary>
        Public strSectionName As String
        Public strFamilyName As String
        Public strCatalogName As String
        Public eShape As EC3_CROSS_SECTION_SHAPE
        Public eRollingType As EC3_CROSS_SECTION_ROLLING_TYPE
        Public eClass As EC3_CROSS_SECTION_CLASS
        Public df_h As Double ' Hauteur
        Public df_b As Double ' Largeur
        Public df_tw As Double ' Epaisseur d'ame
        Public df_tf As Double ' Epaisseur d'aile
        Public df_d As Double ' Hauteur du bord libre de l'âme
        Public df_bInf As Double
        Public df_hInf As Double
        Public df_r1 As Double ' Rayon d'arrondi de l'ame / l'aile
        Public df_r2 As Double ' Rayon d'arrondi des ailes
        Public df_Sx As Double ' Moment statique
        Public df_Sy As Double
        Public df_Sz As Double
        Public df_Wt As Double ' Module de torsion
        Public df_Wel1y As Double ' Module de flexion elastique
        Public df_Wel2y As Double
        Public df_Wel1z As Double
        Public df_Wel2z As Double
        Public df_Wply As Double ' Module de flexion plastique
        Public df_Wplz As Double
        Public df_Ix As Double ' Moment d'inertie sur l'axe longitudinale x
        Public df_Iy As Double
        Public df_Iz As Double
        Public df_Iw As Double ' Moment d'inertie de gauchissement

        ''' <summary>
        ''' When this flag is False, the effective values below are filled by the engine rather than
        ''' taken from the caller.
        ''' </summary>
        Public bEffectiveCharactImposed As Boolean ' les champs qui suivent sont renseignés par EC3
        Public df_SxEff As Double ' Moment statique effectif
        Public df_Weff1y As Double ' Module de flexion elastique effective
        Public df_Weff2y As Double ' Module de flexion elastique effective
        Public df_Weff1z As Double ' Module de flexion elastique effective
        Public df_Weff2z As Double ' Module de flexion elastique effective
        Public df_eNy As Double
        Public df_eNz As Double
    End Structure

    ''' <summary>
    ''' Sent with SetSectionEffectiveCharact for the start or end section, so callers using the Set*
    ''' path can impose effective properties without the string fields.
    ''' </summary>
    Public Structure EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED

        Public bEffectiveCharactImposed As Boolean ' les champs qui suivent sont renseignés par EC3
        Public df_SxEff As Double ' Moment statique effectif
        Public df_Weff1y As Double ' Module de flexion elastique effective
        Public df_Weff2y As Double ' Module de flexion elastique effective
        Public df_Weff1z As Double ' Module de flexion elastique effective
        Public df_Weff2z As Double ' Module de flexion elastique effective
        Public df_eNy As Double
        Public df_eNz As Double
    End Structure

    '==============================
    Public Structure EC3_STABILITY
        'Données d'entree
        ' coef embase
        Public dfk As Double
        ''' <summary>
        ''' EC3_STABILITY is an output block that GetResultsStability writes into by position, so
        ''' every field's type and order here must follow the native structure.
        ''' </summary>
        Public dfkw As Double

        'LTB Parameters
        Public df_C1 As Double
        Public df_C2 As Double
        Public df_C3 As Double
        Public df_Xy As Double
        Public df_Xz As Double
        Public df_XLT As Double
        'stability
        Public dfkyy As Double
        Public dfkyz As Double
        Public dfkzy As Double
        Public dfkzz As Double
        'LTB Parameters
        Public df_yg As Double
        Public df_yj As Double
        Public df_Mcr As Double
        Public df_MbRd As Double
        Public df_NcrT As Double
        'LTB
        Public dfWR1 As Double
        Public dfWR2 As Double
        Public dfSoll As Double
        Public iCase As Integer
        Public iPoint As Integer
        ''' <summary>
        ''' Verification flags are unsigned 32-bit values, unlike the signed iCase and iPoint, which
        ''' identify the governing load case and point.
        ''' </summary>
        Public ulVerifBuck As UInteger
        Public ulVerifTorsBuck As UInteger
        'Uniform moment factors
        Public df_Cmy0 As Double
        Public df_Cmz0 As Double
        'lambda means
        Public df_NcrTF As Double
        Public df_LambdaMax As Double
        Public df_Lambda0 As Double
        Public df_Lambda0limit As Double
        'Cm's
        Public df_Cmy As Double
        Public df_Cmz As Double
        Public df_CmLT As Double
        Public df_muy As Double
        Public df_muz As Double
        'wens
        Public df_wy As Double
        Public df_wz As Double
        Public df_npl As Double
        Public df_bLT As Double
        Public df_cLT As Double
        Public df_dLT As Double
        Public df_eLT As Double
        Public df_Cyy As Double
        Public df_Cyz As Double
        Public df_Czy As Double
        Public df_Czz As Double

    End Structure
    '=============================================
    Public Structure EC3_DEFLECTION
        ''' <summary>
        ''' One layout serves both deflection limits: GetResultsDeflection1 and
        ''' GetResultsDeflection2 each fill their own instance of it.
        ''' </summary>
        Public iCase As Integer
        Public dfMaxDeflection As Double
        Public dfAllDeflectionCoeff As Double
        Public dfWRMaxDeflection As Double
    End Structure

    Public Structure EC3_CLASS
        ''' <summary>
        ''' Four groups of eight fields repeat the same pattern, with suffixes _TC, _FCD, _F and _D.
        ''' Each group holds a class as a plain Integer plus its effective properties, so a new
        ''' field must be added to all four in step with the native side.
        ''' </summary>
        Public iClass_TC As Integer
        Public df_eNy_TC As Double
        Public df_eNz_TC As Double
        Public df_SxEff_TC As Double
        Public df_Weff1y_TC As Double
        Public df_Weff1z_TC As Double
        Public df_Weff2y_TC As Double
        Public df_Weff2z_TC As Double

        Public iClass_FCD As Integer
        Public df_eNy_FCD As Double
        Public df_eNz_FCD As Double
        Public df_SxEff_FCD As Double
        Public df_Weff1y_FCD As Double
        Public df_Weff1z_FCD As Double
        Public df_Weff2y_FCD As Double
        Public df_Weff2z_FCD As Double

        Public iClass_F As Integer
        Public df_eNy_F As Double
        Public df_eNz_F As Double
        Public df_SxEff_F As Double
        Public df_Weff1y_F As Double
        Public df_Weff1z_F As Double
        Public df_Weff2y_F As Double
        Public df_Weff2z_F As Double

        Public iClass_D As Integer
        Public df_eNy_D As Double
        Public df_eNz_D As Double
        Public df_SxEff_D As Double
        Public df_Weff1y_D As Double
        Public df_Weff1z_D As Double
        Public df_Weff2y_D As Double
        Public df_Weff2z_D As Double
    End Structure
    '=============================================
    Public Structure EC3_RESISTANCE
        ''' <summary>
        ''' Five groups of six fields (Fx, Fy, Fz, Fm, Ft) each give the governing case and point,
        ''' the acting and limit values, their work ratio, and a verification flag.
        ''' </summary>
        Public iCaseFx As Integer
        Public iPointFx As Integer
        Public dfActFx As Double
        Public dfLimitFx As Double
        Public dfWRFx As Double
        Public ulVerifFx As UInteger

        Public iCaseFy As Integer
        Public iPointFy As Integer
        Public dfActFy As Double
        Public dfLimitFy As Double
        Public dfWRFy As Double
        Public ulVerifFy As UInteger

        Public iCaseFz As Integer
        Public iPointFz As Integer
        Public dfActFz As Double
        Public dfLimitFz As Double
        Public dfWRFz As Double
        Public ulVerifFz As UInteger

        Public iCaseFm As Integer
        Public iPointFm As Integer
        Public dfActFm As Double
        Public dfLimitFm As Double
        Public dfWRFm As Double
        Public ulVerifFm As UInteger

        Public iCaseFt As Integer
        Public iPointFt As Integer
        Public dfActFt As Double
        Public dfLimitFt As Double
        Public dfWRFt As Double
        Public ulVerifFt As UInteger
    End Structure

    Public Structure EC3_LATERAL_TORSION_BUCKLING_PARAMETERS
        ''' <summary>
        ''' One instance describes each flange. iNumberOfTroncons says how many of the 20 array
        ''' slots below hold meaningful entries.
        ''' </summary>
        Public bIsProfile As Boolean
        Public iNumberOfTroncons As Integer
        ''' <summary>
        ''' SizeConst:=20 makes the marshaler copy these arrays inline as exactly 20 elements, so
        ''' allocate each with 20 slots (bounds 0 to 19 in VB) before passing the parent structure.
        ''' </summary>
        <Marshalas(unmanagedtype.byvalarray, sizeconst:=20)> Public vecAbscissa As Double()
        <Marshalas(unmanagedtype.byvalarray, sizeconst:=20)> Public vecMaintien As Integer()
        <Marshalas(unmanagedtype.byvalarray, sizeconst:=20)> Public vecLengthOfTroncon As Double()
        ''' <summary>
        ''' Each mode field is paired with the value field after it, which is read when the mode
        ''' selects an imposed value.
        ''' </summary>
        Public lLongueur As EC3_LengthMode
        Public dfLongueurValue As Double
        Public lK As Integer
        Public dfKValue As Double
        Public lKW As Integer
        Public dfKWValue As Double
        Public lC1 As EC3_ValueMode
        Public dfC1Value As Double
        Public lC2 As EC3_ValueMode
        Public dfC2Value As Double
        Public lC3 As EC3_ValueMode
        Public dfC3Value As Double
        Public dfZJ As Double
        Public dfZG As Double
    End Structure

    Public Structure EC3_TUBE_CLASS4_INFO_MELODY
        ''' <summary>
        ''' No StructLayout attribute is given, but VB structures default to sequential layout, so
        ''' field order still defines the native view.
        ''' </summary>
        Public bIsClass4Tube As Boolean
        Public iCylinderLength As Integer
        ''' <summary>
        ''' The enum used here is declared just below; VB resolves module-level types regardless of
        ''' declaration order.
        ''' </summary>
        Public iQualityOfFabrication As eCircularTubeQuality
        Public dfC_xb As Double
        Public dfC_x As Double
        Public dfLlambda_px As Double
        Public dfLambda_0x As Double
        Public dfCSI_x As Double
        Public dfN_Rk As Double
    End Structure

    Public Enum eCircularTubeQuality ' correspondance a repr probleme
        Class_A = 0
        ''' <summary>
        ''' Class_B stays at 1 between Class_A = 0 and Class_C = 2, and the native side reads only
        ''' that number.
        ''' </summary>
        Class_B = 1 'changer définition pour contourner l'aspect unique du class
        Class_C = 2
    End Enum

    ' Attention doit etre cohérant avec la structure de posclass.h
    <StructLayout(LayoutKind.Sequential)> Public Structure EC3_LATERAL_TORSION_BUCKLING

        ''' <summary>
        ''' The two flange parameter blocks are embedded by value, each with its three 20-element
        ''' arrays, so passing this structure copies all of them.
        ''' </summary>
        Public bLateralTorsionBucklingChecking As Boolean
        Public dfLds As Double ' Longueur libre de deversement
        Public dfLdi As Double
        Public sSuperiorFlange As EC3_LATERAL_TORSION_BUCKLING_PARAMETERS  ' Longueur inter-restraints
        Public sInferiorFlange As EC3_LATERAL_TORSION_BUCKLING_PARAMETERS ' Longueur inter-restraints
        Public eFCoefType As EC3_F_COEFFICIENT_TYPE
        Public dfFValue As Double
        Public eLoadType As EC3_LOAD_TYPE
        Public eLTBCurve As EC3_LTB_CURVE
        Public eUniformMomentFactorType_Y As EC3_UNIFORM_MOMENT_FACTOR_TYPE
        Public eUniformMomentFactorType_Z As EC3_UNIFORM_MOMENT_FACTOR_TYPE
        Public dfCmi0_Y As Double ' User entry imposed Cmi0 factor
        Public dfCmi0_Z As Double
        Public lQualityOfFabrication As Integer

    End Structure

    Public Structure sEC3LTB_Flange
        ''' <summary>
        ''' Byte modes and Single values give this a different size and layout from
        ''' EC3_LATERAL_TORSION_BUCKLING_PARAMETERS, so the two cannot stand in for each other
        ''' across the boundary.
        ''' </summary>
        Public C1mode As Byte
        Public C1val As Single
        Public C2mode As Byte
        Public C2val As Single
        Public C3mode As Byte
        Public C3val As Single
    End Structure

    Public Structure EC3_STABILITY_BUCKLING_CURVES
        ''' <summary>
        ''' Filled by GetResultsStabilityBucklingCurves. A curve left at 0 reads as
        ''' UNKNOWN_BUCKLING_CURVE.
        ''' </summary>
        Public iBucklingCurveY As EC3_BUCKLING_CURVES
        Public iBucklingCurveZ As EC3_BUCKLING_CURVES
        Public df_NonDimSlendernessY As Double
        Public df_NonDimSlendernessZ As Double
        Public iLTBucklingCurve As EC3_BUCKLING_CURVES
        Public df_NonDimSlendernessLT As Double

        Public df_PHI_Y As Double
        Public df_PHI_Z As Double
        Public df_alpha_Y As Double
        Public df_alpha_Z As Double
        Public df_f As Double
        Public df_Kc As Double
        Public df_lambdaLT_0 As Double
        Public df_beta As Double
        Public df_PHI_LT As Double
        Public df_alpha_LT As Double
    End Structure


    Public Structure EC3_STABILITY_INTERMEDIATE_WORK_RATIOS
        ''' <summary>
        ''' The work ratios are split by axial force and the two bending moments, for the two ratio
        ''' groups that EC3_STABILITY holds as dfWR1 and dfWR2.
        ''' </summary>
        Public dfWR1_N As Double
        Public dfWR1_My As Double
        Public dfWR1_Mz As Double
        Public dfWR2_N As Double
        Public dfWR2_My As Double
        Public dfWR2_Mz As Double
    End Structure


    '-------------------------------------------------------------------------------
    'Functions declaration
    Public Declare Function InitializeFTEngineEC3 Lib "FTEngineEC3" Alias "?InitializeFTEngineEC3@@YA_NUtagEC3Hypotheses@FTENGINEEC3@@UtagEC3LinearDeflection@2@HNNNNUtagEC3LateralTorsionBuckling@2@UtagEC3_Material@2@HUVB_EC3_SECTION@2@4UtagEC3_Haunch@2@5UtagEC3_CASETYPE@2@HPANPAUFORCES_LIN_CELL@2@PAUDISPLS_LIN_CELL@2@W4tagEC3_ExposedFaces@2@@Z" (ByVal sHypotheses As EC3_HYPOTHESES, ByVal sLinearDflection As EC3_LINEAR_DEFLECTION, ByVal bBucklingChecking As Boolean, ByVal dblLfy As Double, ByVal dblLfz As Double, ByVal dblFireLfy As Double, ByVal dblFireLfz As Double, ByVal sLateralTorsionBuckling As EC3_LATERAL_TORSION_BUCKLING, ByVal sMaterial As EC3_MATERIAL, ByVal bVariableSection As Boolean, ByVal sStartSection As EC3_SECTION, ByVal sEndSection As EC3_SECTION, ByVal sStartHaunch As EC3_HAUNCH, ByVal sEndHaunch As EC3_HAUNCH, ByVal sCaseType As EC3_CASETYPE, ByVal nbMesh As Integer, ByRef pVecAbscissa As Double, ByRef pVecForces As Double, ByRef pVecDisplacements As Double, ByVal sExposedFaces As EC3_EXPOSED_FACES) As <MarshalAs(UnmanagedType.U1)> Boolean
    ''' <summary>
    ''' Starts the engine with no data, after which the Set* routines below load inputs. The U1
    ''' return attribute reads the result as a one-byte bool rather than the four-byte default.
    ''' </summary>
    Public Declare Function InitializeEmptyFTEngineEC3 Lib "FTEngineEC3" Alias "?InitializeEmptyFTEngineEC3@@YA_NXZ" () As <MarshalAs(UnmanagedType.U1)> Boolean
    ''' <summary>
    ''' This SetHypotheses and the one taking EC3_HYPOTHESES share a VB name. They are overloads
    ''' resolved by argument types, and each Alias binds to a different exported symbol.
    ''' </summary>
    Public Declare Sub SetHypotheses Lib "FTEngineEC3" Alias "?SetHypotheses@@YAXHHW4tagEC3_Computation_Modes@FTENGINEEC3@@W4tagEC3_Localization@2@HN@Z" (ByVal bResistanceChecking As Boolean, ByVal bStabilityChecking As Boolean, ByVal eComputation_Modes As EC3_COMPUTATION_MODES, ByVal e_Localization As EC3_LOCALIZATION, bFireChecking As Boolean, ByVal dfFireTime As Double)
    Public Declare Sub SetLinearDeflection Lib "FTEngineEC3" Alias "?SetLinearDeflection@@YAXHJJJ@Z" (ByVal bDeflectionChecking As Boolean, ByVal lDeflection1 As Integer, ByVal lDeflection2 As Integer, ByVal lDeflectionLocation As Integer)
    ''' <summary>
    ''' Boolean parameters without MarshalAs go across as a four-byte BOOL; parameters in Declare
    ''' statements are ByVal by default when no keyword is written.
    ''' </summary>
    Public Declare Sub SetBucklingChecking Lib "FTEngineEC3" Alias "?SetBucklingChecking@@YAXH@Z" (bBucklingChecking As Boolean)
    Public Declare Sub SetBucklingLengths Lib "FTEngineEC3" Alias "?SetBucklingLengths@@YAXNN@Z" (ByVal dblLfy As Double, ByVal dblLfz As Double)
    Public Declare Sub SetFireBucklingLengths Lib "FTEngineEC3" Alias "?SetFireBucklingLengths@@YAXNN@Z" (ByVal dblFireLfy As Double, ByVal dblFireLfz As Double)
    Public Declare Sub SetLateralTorsionBucklingChecking Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingChecking@@YAXH@Z" (bLateralBucklingChecking As Boolean)
    ''' <summary>
    ''' These two lengths correspond to the dfLds and dfLdi fields of EC3_LATERAL_TORSION_BUCKLING,
    ''' for callers that set them without sending the whole structure.
    ''' </summary>
    Public Declare Sub SetLateralTorsionBucklingLengths Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingLengths@@YAXNN@Z" (ByVal dblLds As Double, ByVal dblLdi As Double)
    Public Declare Sub SetVariableSection Lib "FTEngineEC3" Alias "?SetVariableSection@@YAXH@Z" (bVariableSection As Boolean)
    Public Declare Sub SetHypotheses Lib "FTEngineEC3" Alias "?SetHypotheses@@YAXUtagEC3Hypotheses@FTENGINEEC3@@@Z" (ByVal sHypotheses As EC3_HYPOTHESES)
    Public Declare Sub SetLinearDeflection Lib "FTEngineEC3" Alias "?SetLinearDeflection@@YAXUtagEC3LinearDeflection@FTENGINEEC3@@@Z" (ByVal sLinearDeflection As EC3_LINEAR_DEFLECTION)
    ''' <summary>
    ''' Sends the full lateral-torsion buckling block, including both flanges' fixed arrays, in one
    ''' call.
    ''' </summary>
    Public Declare Sub SetLateralTorsionBuckling Lib "FTEngineEC3" Alias "?SetLateralTorsionBuckling@@YAXUtagEC3LateralTorsionBuckling@FTENGINEEC3@@@Z" (ByVal sLateralTorsionBuckling As EC3_LATERAL_TORSION_BUCKLING)

    Public Declare Sub SetMaterial Lib "FTEngineEC3" Alias "?SetMaterial@@YAXUtagEC3_Material@FTENGINEEC3@@@Z" (ByVal sMaterial As EC3_MATERIAL)

    ''' <summary>
    ''' The Boolean selects the start or end section. A variable section (see SetVariableSection)
    ''' therefore needs two calls, one for each end.
    ''' </summary>
    Public Declare Sub SetSection Lib "FTEngineEC3" Alias "?SetSection@@YAXHUEC3_SECTION_MELODY@FTENGINEEC3@@@Z" (sIsStartSection As Boolean, ByVal sSection As EC3_SECTION_MELODY)

    Public Declare Sub SetSectionEffectiveCharact Lib "FTEngineEC3" Alias "?SetSectionEffectiveCharact@@YAXHUEC3_SECTION_EFFECTIVE_CHARACT_IMPOSED@FTENGINEEC3@@@Z" (sIsStartSection As Boolean, ByVal sEffectiveChar As EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED)

    ''' <summary>
    ''' The two flags say whether a start and an end haunch exist, separately from the SetHaunch
    ''' call that supplies each haunch's data.
    ''' </summary>
    Public Declare Sub HasHaunches Lib "FTEngineEC3" Alias "?HasHaunches@@YAXHH@Z" (sHasStartHaunch As Boolean, sHasEndHaunch As Boolean)
    'Return type: void
    'Argument #1: int
    'Argument #2: int

    Public Declare Sub SetHaunch Lib "FTEngineEC3" Alias "?SetHaunch@@YAXHUtagEC3_Haunch@FTENGINEEC3@@@Z" (sIsStartHaunch As Boolean, ByVal sHaunch As EC3_HAUNCH)

    ''' <summary>
    ''' Replaces the whole case description, including the partial factors it carries.
    ''' </summary>
    Public Declare Sub SetCaseType Lib "FTEngineEC3" Alias "?SetCaseType@@YAXUtagEC3_CASETYPE@FTENGINEEC3@@@Z" (ByVal sCaseType As EC3_CASETYPE)

    Public Declare Sub SetPartialCoefficients Lib "FTEngineEC3" Alias "?SetPartialCoefficients@@YAXNN@Z" (ByVal dblGammaM0 As Double, ByVal dblGammaM1 As Double)

    ''' <summary>
    ''' Sets gammaM0 and gammaM1 according to the localization; GetGammaM0 and GetGammaM1 below read
    ''' the values currently in force.
    ''' </summary>
    Public Declare Sub SetDefaultPartialCoefficients Lib "FTEngineEC3" Alias "?SetDefaultPartialCoefficients@@YAXW4tagEC3_Localization@FTENGINEEC3@@@Z" (ByVal e_Localization As EC3_LOCALIZATION)

    ''' <summary>
    ''' The count is sent on its own because the three buffer routines below receive only a pointer
    ''' and no length.
    ''' </summary>
    Public Declare Sub SetMeshCellsNumber Lib "FTEngineEC3" Alias "?SetMeshCellsNumber@@YAXH@Z" (ByVal iMeshCellsNumber As Integer)

    ''' <summary>
    ''' ByRef Double passes the address of the element given, so callers pass the first element of a
    ''' contiguous Double array. The native side then reads the rest of the buffer from that
    ''' address.
    ''' </summary>
    Public Declare Sub SetAllAbscissaValues Lib "FTEngineEC3" Alias "?SetAllAbscissaValues@@YAXPAN@Z" (ByRef pVecAbscissa As Double)

    ''' <summary>
    ''' The native side receives this Double address as a pointer to a cell type of its own, so the
    ''' buffer must be laid out as those cells in sequence.
    ''' </summary>
    Public Declare Sub SetAllLinearForcesValues Lib "FTEngineEC3" Alias "?SetAllLinearForcesValues@@YAXPAUFORCES_LIN_CELL@FTENGINEEC3@@@Z" (ByRef pArrayForces As Double)

    Public Declare Sub SetAllDisplacementsValues Lib "FTEngineEC3" Alias "?SetAllDisplacementsValues@@YAXPAUDISPLS_LIN_CELL@FTENGINEEC3@@@Z" (ByRef pArrayDisplacements As Double)

    ''' <summary>
    ''' Takes no arguments and runs on whatever the initialisation and Set* calls have stored, so it
    ''' must follow them and precede every GetResults* call. The Integer it returns is the only
    ''' status it gives.
    ''' </summary>
    Public Declare Function ComputeResults Lib "FTEngineEC3" Alias "?ComputeResults@@YAHXZ" () As Integer

    ''' <summary>
    ''' Fills the caller's structure through the ByRef pointer. e_ResultType selects the kind of
    ''' result and the integer is sent alongside; the same pattern holds for every getter below.
    ''' </summary>
    Public Declare Sub GetResultsDeflection1 Lib "FTEngineEC3" Alias "?GetResultsDeflection1@@YAXPAU_ec3_Deflection_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsDeflection1 As EC3_DEFLECTION, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    Public Declare Sub GetResultsDeflection2 Lib "FTEngineEC3" Alias "?GetResultsDeflection2@@YAXPAU_ec3_Deflection_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsDeflection2 As EC3_DEFLECTION, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    Public Declare Sub GetResultsStability Lib "FTEngineEC3" Alias "?GetResultsStability@@YAXPAU_ec3_Stability_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsStability As EC3_STABILITY, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    Public Declare Sub GetResultsStabilityBucklingCurves Lib "FTEngineEC3" Alias "?GetResultsStabilityBucklingCurves@@YAXPAUec3_StabilityBucklingCurvesMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsStabilityBucklingCurves As EC3_STABILITY_BUCKLING_CURVES, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    Public Declare Sub GetResultsResistance Lib "FTEngineEC3" Alias "?GetResultsResistance@@YAXPAU_ec3_Resistance_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsResistance As EC3_RESISTANCE, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    Public Declare Sub GetResultsClass Lib "FTEngineEC3" Alias "?GetResultsClass@@YAXPAU_tag_ec3_ClassMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsClass As EC3_CLASS, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' The VB name differs from the exported symbol named in the Alias, so searching the native
    ''' exports for the VB name will not find it.
    ''' </summary>
    Public Declare Sub GetResultsStabilityIntermediateWorkRatios Lib "FTEngineEC3" Alias "?GetStabilityIntermediateWorkRatios@@YAXPAUtag_ec3_StabilityIntermediateWorkRatiosMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pResultsStabilityIntermediateWorkRatios As EC3_STABILITY_INTERMEDIATE_WORK_RATIOS, ByVal e_ResultType As EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' The types here are written with the module prefix, which is equivalent to the unqualified
    ''' names used in the neighbouring getters.
    ''' </summary>
    Public Declare Sub GetTubeClass4ResultsInfo Lib "FTEngineEC3" Alias "?GetTubeClass4ResultsInfo@CFTEngineEC3@@QAEXPAU_tag_ec3_TubeClass4InfoMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" (ByRef pTubeClass4ResultsInfo As FTEngineEC3eclaration.EC3_TUBE_CLASS4_INFO_MELODY, ByVal e_ResultType As FTEngineEC3eclaration.EC3_RESULT_TYPE, ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Returns the value in force after SetPartialCoefficients, SetDefaultPartialCoefficients or
    ''' SetCaseType, whichever of them the native side applied last.
    ''' </summary>
    Public Declare Function GetGammaM0 Lib "FTEngineEC3" Alias "?GetGammaM0@@YANXZ" () As Double

    Public Declare Function GetGammaM1 Lib "FTEngineEC3" Alias "?GetGammaM1@@YANXZ" () As Double

    ''' <summary>
    ''' Ends the session. Results already copied into VB structures stay valid, but any later Set*
    ''' or GetResults* call needs a fresh initialisation first.
    ''' </summary>
    Public Declare Sub CloseFTEngineEC3 Lib "FTEngineEC3" Alias "?CloseFTEngineEC3@@YAXXZ" ()
   
End Module
