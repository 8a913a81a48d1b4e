''' <summary>
''' Declares the structures, enumerations and native entry points that managed code uses to drive
''' the FTEngineEC3 library. Input groups (hypotheses, deflection limits, material, start and end
''' sections, haunches, lateral-torsional-buckling settings, case type) are passed by value. They go
''' either all at once to InitializeFTEngineEC3 or one group at a time through the Set...
''' declarations, several of which have one overload taking loose arguments and another taking the
''' matching structure. Mesh abscissas, forces and displacements cross as a single ByRef Double, so
''' a buffer is handed over through its first element. ComputeResults takes no arguments, and each
''' GetResults... declaration fills a caller-owned structure passed ByRef for a chosen result type
''' and mesh point count. The library reads every shared structure field by field in declared order,
''' and enum values follow member order, so neither may be reordered without changing what the
''' native side receives.
''' </summary>
Module FTengineEC3_declaration

    '!-------------------- FTENGINEEC3 ---------------------!
    ' LINEAR CELL DIMENSIONS
    Public Const LIN_CELL_DIMENSION_1 As Integer = 5
    ''' <summary>
    ''' Kept as compile-time constants next to the count of 5 above, so any array sized from them
    ''' changes with them; the declarations below carry no cell layout of their own, because the
    ''' forces and displacement buffers are typed as one Double each.
    ''' </summary>
    Public Const LIN_CELL_DIMENSION_2 As Integer = 6

    ''' <summary>
    ''' Fields appear in the same order as the loose arguments of the first SetLinearDeflection
    ''' overload, so either form carries the same four values; the structure form is also the second
    ''' argument of InitializeFTEngineEC3.
    ''' </summary>
    Public Structure EC3_LINEAR_DEFLECTION
        Public DeflectionChecking As Boolean
        Public Deflection1 As Integer
        Public Deflection2 As Integer
        Public DeflectionLocation As Integer

        ''' <summary>
        ''' A VB Structure cannot declare a parameterless Sub New, so defaults are set through a
        ''' constructor with an ignored argument: New EC3_LINEAR_DEFLECTION(0) gives False, 500, 300
        ''' and 2, while a plain Dim or New EC3_LINEAR_DEFLECTION() leaves False, 0, 0 and 0.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            DeflectionChecking = False
            Deflection1 = 500
            Deflection2 = 300
            DeflectionLocation = 2
        End Sub

    End Structure

    ''' <summary>
    ''' Field order equals the argument order of the loose-argument SetMaterial overload (code,
    ''' standard, t, Fy, Fu, E, niu, TypeFy, Forming), so values can be moved between the two forms
    ''' position by position.
    ''' </summary>
    Public Structure EC3_MATERIAL
        Public MaterialCode As EC3_MATERIAL_CODE
        Public SteelStandard As EC3_STEEL_STANDARD
        Public t As Double
        Public Fy As Double
        Public Fu As Double
        Public E As Double
        Public niu As Double
        Public TypeFy As Integer
        Public Forming As Integer

        ''' <summary>
        ''' Uses the same ignored-argument pattern as the other defaulting constructors.
        ''' MaterialCode and SteelStandard default to the first member of their enums (value 0), so
        ''' a zeroed instance and a constructed one agree on those two. Only E and niu get non-zero
        ''' values, while t, Fy, Fu, TypeFy and Forming stay 0.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            MaterialCode = EC3_MATERIAL_CODE.S_235
            SteelStandard = EC3_STEEL_STANDARD.EN_10025_2
            t = 0
            Fy = 0
            Fu = 0
            ' Written out in full; the value is 2.1E11 as a Double, and it is the only large
            ' literal among the defaults.
            E = 210000000000.0
            niu = 0.3
            TypeFy = 0
            Forming = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Holds the fields of EC3_SECTION_MELODY in the same order, followed by the eight fields of
    ''' EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED. The loose-argument SetSection overload takes exactly
    ''' this sequence after its start/end flag, so this one structure covers what the other overload
    ''' path splits into SetSection plus SetSectionEffectiveCharact.
    ''' </summary>
    Public Structure EC3_SECTION

        ''' <summary>
        ''' When a structure crosses to native code, String fields default to ANSI character
        ''' pointers, so these names must be representable in the ANSI code page to arrive intact.
        ''' </summary>
        Public strSectionName As String
        Public strFamilyName As String
        Public strCatalogName As String

        ''' <summary>
        ''' Each enum field is a four-byte Integer in the layout, and its value is the member's
        ''' position in its enum, so adding a member in the middle of an enum shifts what the
        ''' library reads here.
        ''' </summary>
        Public eShape As EC3_CROSS_SECTION_SHAPE
        Public eRollingType As EC3_CROSS_SECTION_ROLLING_TYPE
        Public eClass As EC3_CROSS_SECTION_CLASS

        Public h As Double
        Public b As Double
        Public tw As Double
        Public tf As Double
        Public d As Double
        Public bInf As Double
        Public hInf As Double
        Public r1 As Double
        Public r2 As Double

        Public Sx As Double
        Public Sy As Double
        Public Sz As Double
        Public Wt As Double
        Public Wel1y As Double
        Public Wel2y As Double
        Public Wel1z As Double
        Public Wel2z As Double
        Public Wply As Double
        Public Wplz As Double

        Public Ix As Double
        Public Iy As Double
        Public Iz As Double
        Public Iw As Double

        ''' <summary>
        ''' A Boolean field inside a marshaled structure defaults to a four-byte value, not one
        ''' byte, which the native layout must match for the Double fields after it to line up.
        ''' </summary>
        Public bEffectiveCharactImposed As Boolean
        Public SxEff As Double
        Public Weff1y As Double
        Public Weff2y As Double
        Public Weff1z As Double
        Public Weff2z As Double
        Public eNy As Double
        Public eNz As Double
    End Structure

    ''' <summary>
    ''' Field order differs from the loose-argument SetCaseType overload. There, the fire flag comes
    ''' after gammaM1 instead of before CaseNumber, so copying positionally from this structure to
    ''' that call would misplace values.
    ''' </summary>
    Public Structure EC3_CASETYPE
        Public deflection_1_case As Boolean
        Public deflection_2_case As Boolean
        Public profile_case As Boolean
        Public none_case As Boolean
        Public fire_case As Boolean
        Public CaseNumber As Integer
        Public DeflectionSecurityCoeff As Double
        Public gammaM0 As Double
        Public gammaM1 As Double
        Public gammaMfi As Double
        Public LoadingLevel As Double

        ''' <summary>
        ''' All five flags start False and CaseNumber 0, while every coefficient
        ''' (DeflectionSecurityCoeff, gammaM0, gammaM1, gammaMfi, LoadingLevel) starts at 1 rather
        ''' than the 0 a plain Dim would leave.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            deflection_1_case = False
            deflection_2_case = False
            profile_case = False
            none_case = False
            fire_case = False
            CaseNumber = 0
            DeflectionSecurityCoeff = 1
            gammaM0 = 1
            gammaM1 = 1
            gammaMfi = 1
            LoadingLevel = 1
        End Sub
    End Structure

    ''' <summary>
    ''' UNKNOWN is member 0, so a zeroed EC3_STABILITY_BUCKLING_CURVES, before the library fills it,
    ''' reads UNKNOWN for every curve; CURVE_A0 through CURVE_D are 1 through 5.
    ''' </summary>
    Public Enum EC3_BUCKLING_CURVES
        UNKNOWN
        CURVE_A0
        CURVE_A
        CURVE_B
        CURVE_C
        CURVE_D
    End Enum

    ''' <summary>
    ''' Four groups with the same shape, each holding one class number plus the seven effective
    ''' values that EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED carries without its flag. The suffixes TC,
    ''' FCD, F and D tell the groups apart, and the library fills all of them in one GetResultsClass
    ''' call.
    ''' </summary>
    Public Structure EC3_CLASS
        Public iClass_TC As Integer
        Public eNy_TC As Double
        Public eNz_TC As Double
        Public SxEff_TC As Double
        Public Weff1y_TC As Double
        Public Weff1z_TC As Double
        Public Weff2y_TC As Double
        Public Weff2z_TC As Double

        Public iClass_FCD As Integer
        Public eNy_FCD As Double
        Public eNz_FCD As Double
        Public SxEff_FCD As Double
        Public Weff1y_FCD As Double
        Public Weff1z_FCD As Double
        Public Weff2y_FCD As Double
        Public Weff2z_FCD As Double

        Public iClass_F As Integer
        Public eNy_F As Double
        Public eNz_F As Double
        Public SxEff_F As Double
        Public Weff1y_F As Double
        Public Weff1z_F As Double
        Public Weff2y_F As Double
        Public Weff2z_F As Double

        Public iClass_D As Integer
        Public eNy_D As Double
        Public eNz_D As Double
        Public SxEff_D As Double
        Public Weff1y_D As Double
        Public Weff1z_D As Double
        Public Weff2y_D As Double
        Public Weff2z_D As Double
    End Structure

    ''' <summary>
    ''' Filled by GetResultsStability. It mixes Double, Integer and UInt32 fields, so its size and
    ''' offsets depend on keeping these exact types and this order.
    ''' </summary>
    Public Structure EC3_STABILITY
        Public k As Double
        Public kw As Double
        Public C1 As Double
        Public C2 As Double
        Public C3 As Double
        Public Xy As Double
        Public Xz As Double
        Public XLT As Double

        Public kyy As Double
        Public kyz As Double
        Public kzy As Double
        Public kzz As Double

        Public yg As Double
        Public yj As Double
        Public Mcr As Double

        Public MbRd As Double

        Public NcrT As Double
        Public WR1 As Double
        Public WR2 As Double

        Public Soll As Double

        Public iCase As Integer 'case number
        Public Point As Integer

        ''' <summary>
        ''' UInt32 rather than Integer, so values with the top bit set read as large positive
        ''' numbers instead of negative ones.
        ''' </summary>
        Public VerifBuck As UInt32
        Public VerifTorsBuck As UInt32
    End Structure

    ''' <summary>
    ''' NO_ERROR is 1, not 0, and the two error members are negative. A test such as "result
    ''' &lt;&gt; 0" would therefore not separate success from these errors.
    ''' </summary>
    Public Enum EC3_ERROR
        NO_ERROR = 1
        ERROR_CLASS = -1
        ERROR_W_PL = -2
    End Enum

    ''' <summary>
    ''' One structure type serves both deflection getters, so results for the first and the second
    ''' limit need separate variables if both are kept.
    ''' </summary>
    Public Structure EC3_DEFLECTION
        Public iCase As Integer
        Public dfMaxDeflection As Double
        Public dfAllDeflectionCoeff As Double
        Public dfWRMaxDeflection As Double
    End Structure

    ''' <summary>
    ''' Splits each of the two ratios that EC3_STABILITY holds as WR1 and WR2 into N, My and Mz
    ''' parts; it is filled by GetResultsStabilityIntermediateWorkRatios.
    ''' </summary>
    Public Structure EC3_STABILITY_INTERMEDIATE_WORK_RATIOS
        Public WR1_N As Double
        Public WR1_My As Double
        Public WR1_Mz As Double

        Public WR2_N As Double
        Public WR2_My As Double
        Public WR2_Mz As Double
    End Structure

    ''' <summary>
    ''' Auto_f is 0, the value of a zeroed FCoefType; SetLateralTorsionBucklingFactors takes the
    ''' matching FValue but has no parameter for this type, so the choice reaches the library only
    ''' through the structure-based calls.
    ''' </summary>
    Public Enum EC3_F_COEFFICIENT_TYPE
        Auto_f
        None_f
        Imposed_kc
        Imposed_f
    End Enum

    ''' <summary>
    ''' auto_load is 0, so an unset LoadType in EC3_LATERAL_TORSION_BUCKLING reads as auto_load.
    ''' </summary>
    Public Enum EC3_LOAD_TYPE
        auto_load
        column_load
        simple_beam_uniform_load
        fixed_beam_uniform_load
        simple_beam_punctual_load
        fixed_beam_punctual_load
        other_load
    End Enum

    ''' <summary>
    ''' Members are 0 to 3 in this order; general_case is what a zeroed LTBCurve holds.
    ''' </summary>
    Public Enum EC3_LTB_CURVE
        general_case
        rolled_weldfed_profile_case
        defavourable_case
        favourable_case
    End Enum

    ''' <summary>
    ''' auto_cmi is 0 and imposed_cmi is 1; each axis has its own selector, paired with Cmi0_Y or
    ''' Cmi0_Z in the same structure and in SetLateralTorsionBucklingFactors.
    ''' </summary>
    Public Enum EC3_UNIFORM_MOMENT_FACTOR_TYPE
        auto_cmi
        imposed_cmi
    End Enum


    ''' <summary>
    ''' None is 0, Simple 1, Fixed 2. The loose-argument SetLateralTorsionBucklingParameters takes
    ''' these as plain Integer, so a value must be converted, for example CInt(EC3_Maintien.Fixed)
    ''' gives 2.
    ''' </summary>
    Public Enum EC3_Maintien
        None
        Simple
        Fixed
    End Enum

    ''' <summary>
    ''' Auto is 0, Value 1, SuperElement 2, Element 3; it reaches the loose-argument setter as the
    ''' Integer lLongueur.
    ''' </summary>
    Public Enum EC3_LengthMode
        Auto
        Value
        SuperElement
        Element
    End Enum


    ''' <summary>
    ''' Auto is 0 and Value 1; it is used for C1Mode, C2Mode and C3Mode, and both flange setters
    ''' take the mode as a plain Integer.
    ''' </summary>
    Public Enum EC3_ValueMode
        Auto
        Value
    End Enum

    ''' <summary>
    ''' NONE_HAUNCH is 0, the same value the EC3_HAUNCH defaulting constructor assigns.
    ''' </summary>
    Public Enum HaunchMode
        NONE_HAUNCH
        UPPER_LOWER_HAUNCH
        UPPER_HAUNCH
        LOWER_HAUNCH
    End Enum

    ''' <summary>
    ''' RATIO_LENGTH_HAUNCH is 0 and is the constructor default, so LengthRatio rather than
    ''' LengthValue is the length field selected by default.
    ''' </summary>
    Public Enum LengthHaunchMode
        RATIO_LENGTH_HAUNCH
        LOCAL_LENGTH_HAUNCH
        PROJECTED_LENGTH_HAUNCH
    End Enum

    ''' <summary>
    ''' RATIO_HEIGHT_HAUNCH is 0 and is the constructor default for HeightMode.
    ''' </summary>
    Public Enum HeightHaunchMode
        RATIO_HEIGHT_HAUNCH
        IMPOSED_HEIGTH_HAUNCH
    End Enum

    ''' <summary>
    ''' Values run from S_235 at 0 to USER_CODE at 26; since the number sent is the position,
    ''' inserting a grade anywhere before USER_CODE changes the code the library receives for every
    ''' later member.
    ''' </summary>
    Public Enum EC3_MATERIAL_CODE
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

    ''' <summary>
    ''' general is 0 and the next four count up from it (france 1, UK 2, romania 3, germany 4);
    ''' unknown is fixed at 9999, so members added after germany take 5, 6 and so on without
    ''' touching it.
    ''' </summary>
    Public Enum EC3_LOCALIZATION
        general = 0
        france
        UK
        romania
        germany
        unknown = 9999
    End Enum

    ''' <summary>
    ''' Numbering starts at 1 (traction_compression 1, composed_bending 2, biaxial_bending 3), so
    ''' the 0 left in a zeroed EC3_HYPOTHESES.Computation_Modes is not any member.
    ''' </summary>
    Public Enum EC3_COMPUTATION_MODES
        traction_compression = 1
        composed_bending
        biaxial_bending
    End Enum

    ''' <summary>
    ''' EN_10025_2 is 0 and USER_STANDARD 7; the EC3_MATERIAL constructor relies on member 0 being
    ''' EN_10025_2.
    ''' </summary>
    Public Enum EC3_STEEL_STANDARD
        EN_10025_2
        EN_10025_3
        EN_10025_4
        EN_10025_5
        EN_10025_6
        EN_10210_1
        EN_10219_1
        USER_STANDARD
    End Enum

    ''' <summary>
    ''' UNKNOWN_SHAPE is 0, so a section structure left unassigned reports this shape; the remaining
    ''' 20 members follow from 1 to 20.
    ''' </summary>
    Public Enum EC3_CROSS_SECTION_SHAPE
        UNKNOWN_SHAPE
        I_SYMMETRIC
        I_DISYMMETRIC
        H_SYMMETRIC
        H_DISYMMETRIC
        T
        L
        U
        RECTANGULAR
        RECTANGULAR_HOLLOW_UNIFORM
        RECTANGULAR_HOLLOW_NON_UNIFORM
        SQUARE
        SQUARE_HOLLOW_UNIFORM
        SQUARE_HOLLOW_NON_UNIFORM
        CIRCULAR
        CIRCULAR_HOLLOW_UNIFORM
        CIRCULAR_HOLLOW_NON_UNIFORM
        BOX_UNIFORM
        BOX_NON_UNIFORM
        ANGLE_EQUAL
        ANGLE_UNEQUAL
    End Enum

    ''' <summary>
    ''' UNKNOWN is 0 and THICK_WELDED 5.
    ''' </summary>
    Public Enum EC3_CROSS_SECTION_ROLLING_TYPE
        UNKNOWN
        ROLLED
        HOT_ROLLED
        COLD_ROLLED
        WELDED
        THICK_WELDED
    End Enum

    ''' <summary>
    ''' CLASS_AUTO is 0, so CLASS_1 to CLASS_4 have numeric values equal to their class number
    ''' (CLASS_3 is 3), and UNKNOWN_CLASS is 5.
    ''' </summary>
    Public Enum EC3_CROSS_SECTION_CLASS
        CLASS_AUTO = 0
        CLASS_1
        CLASS_2
        CLASS_3
        CLASS_4
        UNKNOWN_CLASS
    End Enum

    ''' <summary>
    ''' Starts at 1: three exposed faces is 1 and four is 2, so the numeric value is not the face
    ''' count.
    ''' </summary>
    Public Enum EC3_EXPOSED_FACES
        ec3_3ExposedFaces = 1
        ec3_4ExposedFaces = 2
    End Enum

    ''' <summary>
    ''' ResultStandard is 0 through ResultMeshEnds at 4. Every GetResults... call takes one of these
    ''' together with a mesh point count, so they choose which point or points a filled structure
    ''' describes.
    ''' </summary>
    Public Enum EC3_RESULT_TYPE
        ResultStandard
        ResultStartPoint
        ResultEndPoint
        ResultIntermediatePoint
        ResultMeshEnds
    End Enum

    ''' <summary>
    ''' With default sequential layout, each Byte is followed by three padding bytes so the Single
    ''' after it starts on a four-byte boundary, giving 24 bytes in all. It is also not
    ''' interchangeable with the C-mode and value fields of EC3_LATERAL_TORSION_BUCKLING_PARAMETERS,
    ''' which use an Integer-sized enum and Double.
    ''' </summary>
    Public Structure sEC3LTB_Flange
        Public C1mode As Byte
        Public C1val As Single
        Public C2mode As Byte
        Public C2val As Single
        Public C3mode As Byte
        Public C3val As Single
    End Structure

    ''' <summary>
    ''' Same fields and order as the first part of EC3_SECTION, with Shape and RollingType spelled
    ''' without the e prefix. Passed through the second SetSection overload, it leaves the effective
    ''' values to SetSectionEffectiveCharact.
    ''' </summary>
    Public Structure EC3_SECTION_MELODY

        Public strSectionName As String
        Public strFamilyName As String
        Public strCatalogName As String

        Public Shape As EC3_CROSS_SECTION_SHAPE
        Public RollingType As EC3_CROSS_SECTION_ROLLING_TYPE
        Public eClass As EC3_CROSS_SECTION_CLASS

        Public h As Double
        Public b As Double
        Public tw As Double
        Public tf As Double
        Public d As Double
        Public bInf As Double
        Public hInf As Double
        Public r1 As Double
        Public r2 As Double

        Public Sx As Double
        Public Sy As Double
        Public Sz As Double
        Public Wt As Double
        Public Wel1y As Double
        Public Wel2y As Double
        Public Wel1z As Double
        Public Wel2z As Double
        Public Wply As Double
        Public Wplz As Double

        Public Ix As Double
        Public Iy As Double
        Public Iz As Double
        Public Iw As Double
    End Structure

    ''' <summary>
    ''' The flag here is EffectiveCharactImposed, while EC3_SECTION calls the same field
    ''' bEffectiveCharactImposed; otherwise the eight fields match the tail of EC3_SECTION in order.
    ''' </summary>
    Public Structure EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED
        Public EffectiveCharactImposed As Boolean
        Public SxEff As Double
        Public Weff1y As Double
        Public Weff2y As Double
        Public Weff1z As Double
        Public Weff2z As Double
        Public eNy As Double
        Public eNz As Double
    End Structure

    ''' <summary>
    ''' Field order matches the loose-argument SetHaunch after its start/end flag, from Exist
    ''' through R1; the structure overload and InitializeFTEngineEC3 receive it whole.
    ''' </summary>
    Public Structure EC3_HAUNCH
        Public Exist As Boolean
        Public HaunchMode As HaunchMode
        Public LengthMode As LengthHaunchMode
        Public LengthRatio As Double
        Public LengthValue As Double
        Public HeightMode As HeightHaunchMode
        Public HeightRatio As Double
        Public HeightValue As Double
        Public H As Double
        Public B As Double
        Public TW As Double
        Public TF As Double
        Public R As Double
        Public R1 As Double


        ''' <summary>
        ''' Same ignored-argument pattern as the other defaulting constructors. It selects ratio
        ''' modes for both length and height with LengthRatio 0.2 and HeightValue 0.2, and all six
        ''' dimensions start at 0. HeightRatio is not among the assigned fields and keeps the
        ''' structure default.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            Exist = False
            HaunchMode = HaunchMode.NONE_HAUNCH
            LengthMode = LengthHaunchMode.RATIO_LENGTH_HAUNCH
            LengthRatio = 0.2
            LengthValue = 0.5
            HeightMode = HeightHaunchMode.RATIO_HEIGHT_HAUNCH
            HeightValue = 0.2
            B = 0
            H = 0
            TW = 0
            TF = 0
            R = 0
            R1 = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Filled by GetResultsStabilityBucklingCurves; the three curve fields are Integer-sized enums
    ''' interleaved with Doubles, which fixes the offsets the library writes to.
    ''' </summary>
    Public Structure EC3_STABILITY_BUCKLING_CURVES
        Public BucklingCurveY As EC3_BUCKLING_CURVES
        Public BucklingCurveZ As EC3_BUCKLING_CURVES
        Public NonDimSlendernessY As Double
        Public NonDimSlendernessZ As Double
        Public LTBucklingCurve As EC3_BUCKLING_CURVES
        Public NonDimSlendernessLT As Double
        Public PHI_Y As Double
        Public PHI_Z As Double
        Public alpha_Y As Double
        Public alpha_Z As Double
        Public f As Double
        Public Kc As Double
        Public lambdaLT_0 As Double
        Public beta As Double
        Public PHI_LT As Double
        Public alpha_LT As Double
    End Structure

    ''' <summary>
    ''' Five groups (Fx, Fy, Fz, Fm, Ft) of the same six fields: case, point, an Act and Limit pair,
    ''' WR and a UInt32 Verif; the library fills all of them in one GetResultsResistance call.
    ''' </summary>
    Public Structure EC3_RESISTANCE
        Public CaseFx As Integer
        Public PointFx As Integer
        Public ActFx As Double
        Public LimitFx As Double
        Public WRFx As Double
        Public VerifFx As UInt32
        Public CaseFy As Integer
        Public PointFy As Integer
        Public ActFy As Double
        Public LimitFy As Double
        Public WRFy As Double
        Public VerifFy As UInt32
        Public CaseFz As Integer
        Public PointFz As Integer
        Public ActFz As Double
        Public LimitFz As Double
        Public WRFz As Double
        Public VerifFz As UInt32
        Public CaseFm As Integer
        Public PointFm As Integer
        Public ActFm As Double
        Public LimitFm As Double
        Public WRFm As Double
        Public VerifFm As UInt32
        Public CaseFt As Integer
        Public PointFt As Integer
        Public ActFt As Double
        Public LimitFt As Double
        Public WRFt As Double
        Public VerifFt As UInt32
    End Structure

    ''' <summary>
    ''' No defaulting constructor, so a plain Dim gives three False flags, Computation_Modes 0 (no
    ''' member), Localization general and FireTime 0. The loose-argument SetHypotheses puts the fire
    ''' flag after Localization rather than third.
    ''' </summary>
    Public Structure EC3_HYPOTHESES
        Public ResistanceChecking As Boolean
        Public StabilityChecking As Boolean
        Public FireChecking As Boolean
        Public Computation_Modes As EC3_COMPUTATION_MODES
        Public Localization As EC3_LOCALIZATION
        Public FireTime As Double

    End Structure

    ''' <summary>
    ''' The two flange structures are stored inline, so this layout contains two complete
    ''' EC3_LATERAL_TORSION_BUCKLING_PARAMETERS blocks between Ldi and FCoefType.
    ''' </summary>
    Public Structure EC3_LATERAL_TORSION_BUCKLING
        Public LateralTorsionBucklingChecking As Boolean
        Public Lds As Double
        Public Ldi As Double

        ''' <summary>
        ''' The loose-argument SetLateralTorsionBucklingParameters sets one of these two blocks per
        ''' call, chosen by bSuperiorFlange.
        ''' </summary>
        Public SuperiorFlange As EC3_LATERAL_TORSION_BUCKLING_PARAMETERS
        Public InferiorFlange As EC3_LATERAL_TORSION_BUCKLING_PARAMETERS

        ''' <summary>
        ''' This selector and FValue belong together; only FValue has a matching argument in
        ''' SetLateralTorsionBucklingFactors.
        ''' </summary>
        Public FCoefType As EC3_F_COEFFICIENT_TYPE
        Public FValue As Double

        Public LoadType As EC3_LOAD_TYPE
        Public LTBCurve As EC3_LTB_CURVE

        Public UniformMomentFactorType_Y As EC3_UNIFORM_MOMENT_FACTOR_TYPE
        Public UniformMomentFactorType_Z As EC3_UNIFORM_MOMENT_FACTOR_TYPE
        Public Cmi0_Y As Double
        Public Cmi0_Z As Double
    End Structure

    ''' <summary>
    ''' Field order, from IsProfile to ZG, is the argument order of
    ''' SetLateralTorsionBucklingParameters after its flange flag. The mode fields are enums here
    ''' but Integer there, so values must be converted when going from the structure to that call.
    ''' </summary>
    Public Structure EC3_LATERAL_TORSION_BUCKLING_PARAMETERS

        'Profile
        Public IsProfile As Boolean
        Public MaintienI As EC3_Maintien
        Public MaintienJ As EC3_Maintien
        Public LengthMode As EC3_LengthMode
        Public LengthValue As Double
        Public KMode As Integer
        Public KValue As Double
        Public KWMode As Integer
        Public KWValue As Double

        'C1, C2, C3
        Public C1Mode As EC3_ValueMode
        Public C1Value As Double
        Public C2Mode As EC3_ValueMode
        Public C2Value As Double
        Public C3Mode As EC3_ValueMode
        Public C3Value As Double

        ''' <summary>
        ''' ZJ and ZG are also the last two arguments of
        ''' SetLateralTorsionBucklingParametersForBothFlanges, which applies one pair to both
        ''' flanges.
        ''' </summary>
        Public ZJ As Double
        Public ZG As Double

    End Structure

    ''' <summary>
    ''' Declares the same fields, types and order as EC3_LATERAL_TORSION_BUCKLING, so the two have
    ''' identical layouts and their instances can be copied field by field.
    ''' </summary>
    Public Structure EC3_LATERAL_TORSION_BUCKLING_previous
        Public LateralTorsionBucklingChecking As Boolean
        Public Lds As Double
        Public Ldi As Double

        Public SuperiorFlange As EC3_LATERAL_TORSION_BUCKLING_PARAMETERS
        Public InferiorFlange As EC3_LATERAL_TORSION_BUCKLING_PARAMETERS

        Public FCoefType As EC3_F_COEFFICIENT_TYPE
        Public FValue As Double

        Public LoadType As EC3_LOAD_TYPE
        Public LTBCurve As EC3_LTB_CURVE

        Public UniformMomentFactorType_Y As EC3_UNIFORM_MOMENT_FACTOR_TYPE
        Public UniformMomentFactorType_Z As EC3_UNIFORM_MOMENT_FACTOR_TYPE
        Public Cmi0_Y As Double
        Public Cmi0_Z As Double
    End Structure


    '++++++++++++++++++++++ Declaration of functions imported from FTEngineEC3 library +++++++++++++++++++++++

    Public Declare Function InitializeFTEngineEC3 Lib "FTEngineEC3" Alias "?InitializeFTEngineEC3@@YA_NUtagEC3Hypotheses@FTENGINEEC3@@UtagEC3LinearDeflection@2@HNNNNUtagEC3LateralTorsionBuckling@2@UtagEC3_Material@2@HUVB_EC3_SECTION@2@4UtagEC3_Haunch@2@5UtagEC3_CASETYPE@2@HPANPAUFORCES_LIN_CELL@2@PAUDISPLS_LIN_CELL@2@W4tagEC3_ExposedFaces@2@@Z" _
                                                                (ByVal sHypotheses As EC3_HYPOTHESES, _
                                                                 ByVal sLinearDflection As EC3_LINEAR_DEFLECTION, _
                                                                 ByVal bBucklingChecking As Boolean, _
                                                                 ByVal dblLfy As Double, _
                                                                 ByVal dblLfz As Double, _
                                                                 ByVal dblFireLfy As Double, _
                                                                 ByVal dblFireLfz As Double, _
                                                                 ByVal sLateralTorsionBuckling As EC3_LATERAL_TORSION_BUCKLING, _
                                                                 ByVal sMaterial As EC3_MATERIAL, _
                                                                 ByVal bVariableSection As Boolean, _
                                                                 ByVal sStartSection As EC3_SECTION, _
                                                                 ByVal sEndSection As EC3_SECTION, _
                                                                 ByVal sStartHaunch As EC3_HAUNCH, _
                                                                 ByVal sEndHaunch As EC3_HAUNCH, _
                                                                 ByVal sCaseType As EC3_CASETYPE, _
                                                                 ByVal nbMesh As Integer, _
                                                                 ByRef pVecAbscissa As Double, _
                                                                 ByRef pVecForces As Double, _
                                                                 ByRef pVecDisplacements As Double, _
                                                                 ByVal sExposedFaces As EC3_EXPOSED_FACES) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)> Boolean

    ''' <summary>
    ''' Takes nothing, unlike InitializeFTEngineEC3 above, which takes every input group in one
    ''' call, including buckling lengths, mesh count, the three buffers and the exposed-faces
    ''' choice. The Set... declarations below cover the same groups one at a time, except exposed
    ''' faces. Both initializers return a Boolean marshaled as one byte (U1), while ByVal Boolean
    ''' parameters everywhere keep the default four-byte form. The library is loaded on the first
    ''' call, and a missing library or export surfaces as DllNotFoundException or
    ''' EntryPointNotFoundException at that call.
    ''' </summary>
    Public Declare Function InitializeEmptyFTEngineEC3 Lib "FTEngineEC3" Alias "?InitializeEmptyFTEngineEC3@@YA_NXZ" () As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)> Boolean

    ''' <summary>
    ''' Overloaded with the structure form further down, and VB picks the overload from the argument
    ''' list. Here bFireChecking comes after e_Localization, unlike its place in EC3_HYPOTHESES.
    ''' </summary>
    Public Declare Sub SetHypotheses Lib "FTEngineEC3" Alias "?SetHypotheses@@YAXHHW4tagEC3_Computation_Modes@FTENGINEEC3@@W4tagEC3_Localization@2@HN@Z" (ByVal bResistanceChecking As Boolean, _
                                                                                                                                                            ByVal bStabilityChecking As Boolean, _
                                                                                                                                                            ByVal eComputation_Modes As EC3_COMPUTATION_MODES, _
                                                                                                                                                            ByVal e_Localization As EC3_LOCALIZATION, _
                                                                                                                                                            ByVal bFireChecking As Boolean, _
                                                                                                                                                            ByVal dfFireTime As Double)

    ''' <summary>
    ''' Arguments follow EC3_LINEAR_DEFLECTION field order exactly; the structure overload appears
    ''' further down.
    ''' </summary>
    Public Declare Sub SetLinearDeflection Lib "FTEngineEC3" Alias "?SetLinearDeflection@@YAXHJJJ@Z" (ByVal bDeflectionChecking As Boolean, _
                                                                                                      ByVal lDeflection1 As Integer, _
                                                                                                      ByVal lDeflection2 As Integer, _
                                                                                                      ByVal lDeflectionLocation As Integer)

    ''' <summary>
    ''' The buckling flag and the lengths in the next two declarations have no structure of their
    ''' own; InitializeFTEngineEC3 takes the same values as loose arguments.
    ''' </summary>
    Public Declare Sub SetBucklingChecking Lib "FTEngineEC3" Alias "?SetBucklingChecking@@YAXH@Z" (ByVal bBucklingChecking As Boolean)
    Public Declare Sub SetBucklingLengths Lib "FTEngineEC3" Alias "?SetBucklingLengths@@YAXNN@Z" (ByVal dblLfy As Double, _
                                                                                                  ByVal dblLfz As Double)
    ''' <summary>
    ''' The fire buckling lengths are set separately from the ordinary ones, matching the separate
    ''' dblFireLfy and dblFireLfz arguments of InitializeFTEngineEC3.
    ''' </summary>
    Public Declare Sub SetFireBucklingLengths Lib "FTEngineEC3" Alias "?SetFireBucklingLengths@@YAXNN@Z" (ByVal dblFireLfy As Double, _
                                                                                                           ByVal dblFireLfz As Double)
    ''' <summary>
    ''' This flag and the two lengths in the next declaration correspond to the first three fields
    ''' of EC3_LATERAL_TORSION_BUCKLING.
    ''' </summary>
    Public Declare Sub SetLateralTorsionBucklingChecking Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingChecking@@YAXH@Z" (ByVal bLateralBucklingChecking As Boolean)
    Public Declare Sub SetLateralTorsionBucklingLengths Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingLengths@@YAXNN@Z" (ByVal dblLds As Double, _
                                                                                                                              ByVal dblLdi As Double)

    ''' <summary>
    ''' Sets one flange per call, the superior one when bSuperiorFlange is True. The remaining 17
    ''' arguments follow EC3_LATERAL_TORSION_BUCKLING_PARAMETERS order, with every mode passed as
    ''' Integer, so both flanges need two calls.
    ''' </summary>
    Public Declare Sub SetLateralTorsionBucklingParameters Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingParameters@@YAXHHJJJNJNJNJNJNJNNN@Z" _
                                                                (ByVal bSuperiorFlange As Boolean, _
                                                                    ByVal bIsProfile As Boolean, _
                                                                    ByVal lMaintienI As Integer, _
                                                                    ByVal lMaintienJ As Integer, _
                                                                    ByVal lLongueur As Integer, _
                                                                    ByVal dfLongueurValue As Double, _
                                                                    ByVal lK As Integer, _
                                                                    ByVal dfKValue As Double, _
                                                                    ByVal lKW As Integer, _
                                                                    ByVal dfKWValue As Double, _
                                                                    ByVal lC1 As Integer, _
                                                                    ByVal dfC1Value As Double, _
                                                                    ByVal lC2 As Integer, _
                                                                    ByVal dfC2Value As Double, _
                                                                    ByVal lC3 As Integer, _
                                                                    ByVal dfC3Value As Double, _
                                                                    ByVal dfZJ As Double, _
                                                                    ByVal dfZG As Double)

    ''' <summary>
    ''' Covers only the C1 to C3 modes and values plus ZJ and ZG, which is the tail of the
    ''' per-flange argument list, and applies them to both flanges at once.
    ''' </summary>
    Public Declare Sub SetLateralTorsionBucklingParametersForBothFlanges Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingParametersForBothFlanges@@YAXJNJNJNNN@Z" _
                                                               (ByVal lC1 As Integer, _
                                                                   ByVal dfC1Value As Double, _
                                                                   ByVal lC2 As Integer, _
                                                                   ByVal dfC2Value As Double, _
                                                                   ByVal lC3 As Integer, _
                                                                   ByVal dfC3Value As Double, _
                                                                   ByVal dfZJ As Double, _
                                                                   ByVal dfZG As Double)

    ''' <summary>
    ''' Matches the fields of EC3_LATERAL_TORSION_BUCKLING from FValue to Cmi0_Z in order, leaving
    ''' out FCoefType; the checking flag and lengths go through the two declarations above.
    ''' </summary>
    Public Declare Sub SetLateralTorsionBucklingFactors Lib "FTEngineEC3" Alias "?SetLateralTorsionBucklingFactors@@YAXNW4EC3_LOAD_TYPE@FTENGINEEC3@@W4EC3_LTB_CURVE@2@W4EC3_UNIFORM_MOMENT_FACTOR_TYPE@2@2NN@Z" _
                                                               (ByVal dblFValue As Double, _
                                                                ByVal eLoadType As EC3_LOAD_TYPE, _
                                                                ByVal eLTBCurve As EC3_LTB_CURVE, _
                                                                ByVal eUniformMomentFactorType_Y As EC3_UNIFORM_MOMENT_FACTOR_TYPE, _
                                                                ByVal eUniformMomentFactorType_Z As EC3_UNIFORM_MOMENT_FACTOR_TYPE, _
                                                                ByVal dblCmi0_Y As Double, _
                                                                ByVal dblCmi0_Z As Double)
    ''' <summary>
    ''' Overloaded with the structure form below; the nine arguments follow EC3_MATERIAL field
    ''' order, and five Doubles in a row mean a swapped pair still compiles.
    ''' </summary>
    Public Declare Sub SetMaterial Lib "FTEngineEC3" Alias "?SetMaterial@@YAXW4EC3_MATERIAL_CODE@FTENGINEEC3@@W4EC3_STEEL_STANDARD@2@NNNNNHH@Z" (ByVal e_MaterialCode As EC3_MATERIAL_CODE, _
                                                                                                                                                  ByVal e_SteelStandard As EC3_STEEL_STANDARD, _
                                                                                                                                                  ByVal t As Double, _
                                                                                                                                                  ByVal Fy As Double, _
                                                                                                                                                  ByVal Fu As Double, _
                                                                                                                                                  ByVal E As Double, _
                                                                                                                                                  ByVal niu As Double, _
                                                                                                                                                  ByVal iTypeFy As Integer, _
                                                                                                                                                  ByVal iForming As Integer)
    ''' <summary>
    ''' The flag passed separately here is also an argument of InitializeFTEngineEC3 placed just
    ''' before the start and end sections.
    ''' </summary>
    Public Declare Sub SetVariableSection Lib "FTEngineEC3" Alias "?SetVariableSection@@YAXH@Z" (ByVal bVariableSection As Boolean)
    ''' <summary>
    ''' After the start/end flag, the arguments follow EC3_SECTION field by field. The three names
    ''' go as ANSI strings, which is the Declare default. The long run of Double arguments means a
    ''' misplaced value compiles and is only seen in the results.
    ''' </summary>
    Public Declare Sub SetSection Lib "FTEngineEC3" Alias "?SetSection@@YAXHPAD00W4EC3_CROSS_SECTION_SHAPE@FTENGINEEC3@@W4EC3_CROSS_SECTION_ROLLING_TYPE@2@W4EC3_CROSS_SECTION_CLASS@2@NNNNNNNNNNNNNNNNNNNNNNNHNNNNNNN@Z" _
                                                               (ByVal bStartSection As Boolean, _
                                                                ByVal strSectionName As String, _
                                                                ByVal strFamilyName As String, _
                                                                ByVal strCatalogName As String, _
                                                                ByVal eShape As EC3_CROSS_SECTION_SHAPE, _
                                                                ByVal eRollingType As EC3_CROSS_SECTION_ROLLING_TYPE, _
                                                                ByVal eClass As EC3_CROSS_SECTION_CLASS, _
                                                                ByVal h As Double, _
                                                                ByVal b As Double, _
                                                                ByVal tw As Double, _
                                                                ByVal tf As Double, _
                                                                ByVal d As Double, _
                                                                ByVal bInf As Double, _
                                                                ByVal hInf As Double, _
                                                                ByVal r1 As Double, _
                                                                ByVal r2 As Double, _
                                                                ByVal Sx As Double, _
                                                                ByVal Sy As Double, _
                                                                ByVal Sz As Double, _
                                                                ByVal Wt As Double, _
                                                                ByVal Wel1y As Double, _
                                                                ByVal Wel2y As Double, _
                                                                ByVal Wel1z As Double, _
                                                                ByVal Wel2z As Double, _
                                                                ByVal Wply As Double, _
                                                                ByVal Wplz As Double, _
                                                                ByVal Ix As Double, _
                                                                ByVal Iy As Double, _
                                                                ByVal Iz As Double, _
                                                                ByVal Iw As Double, _
                                                                ByVal bEffectiveCharactImposed As Boolean, _
                                                                ByVal SxEff As Double, _
                                                                ByVal Weff1y As Double, _
                                                                ByVal Weff2y As Double, _
                                                                ByVal Weff1z As Double, _
                                                                ByVal Weff2z As Double, _
                                                                ByVal eNy As Double, _
                                                                ByVal eNz As Double)

    ''' <summary>
    ''' Arguments after bStartHaunch follow EC3_HAUNCH field order from Exist to R1; the mode
    ''' arguments take the enums directly, unlike the lateral-torsional-buckling setters.
    ''' </summary>
    Public Declare Sub SetHaunch Lib "FTEngineEC3" Alias "?SetHaunch@@YAXHHW4enumHaunchType@FTENGINEEC3@@W4enumLengthHaunchType@2@NNW4enumHeightHaunchType@2@NNNNNNNN@Z" (ByVal bStartHaunch As Boolean, _
                                                                                                                                                                        ByVal bExist As Boolean, _
                                                                                                                                                                        ByVal nHaunchType As HaunchMode, _
                                                                                                                                                                        ByVal lLengthType As LengthHaunchMode, _
                                                                                                                                                                        ByVal dfLengthRatio As Double, _
                                                                                                                                                                        ByVal dfLengthValue As Double, _
                                                                                                                                                                        ByVal lHeightType As HeightHaunchMode, _
                                                                                                                                                                        ByVal dfHeightRatio As Double, _
                                                                                                                                                                        ByVal dfHeightValue As Double, _
                                                                                                                                                                        ByVal dfH_ As Double, _
                                                                                                                                                                        ByVal dfB_ As Double, _
                                                                                                                                                                        ByVal dfTW_ As Double, _
                                                                                                                                                                        ByVal dfTF_ As Double, _
                                                                                                                                                                        ByVal dfR_ As Double, _
                                                                                                                                                                        ByVal dfR1_ As Double)

    ''' <summary>
    ''' The fire flag sits after gammaM1 here but before CaseNumber in EC3_CASETYPE, so values must
    ''' be mapped by name, not by position.
    ''' </summary>
    Public Declare Sub SetCaseType Lib "FTEngineEC3" Alias "?SetCaseType@@YAXHHHHHNNNHNN@Z" (ByVal deflection_1_case As Boolean, ByVal deflection_2_case As Boolean, ByVal profile_case As Boolean, ByVal none_case As Boolean, ByVal iCaseNumber As Integer, ByVal dfDeflectionSecurityCoeff As Double, ByVal gammaM0 As Double, ByVal gammaM1 As Double, ByVal bEC3FireCase As Boolean, ByVal dfGammaMfi As Double, ByVal dfLoadingLevel As Double)

    ''' <summary>
    ''' Structure overload of SetHypotheses; VB resolves between the two forms by argument count and
    ''' types.
    ''' </summary>
    Public Declare Sub SetHypotheses Lib "FTEngineEC3" Alias "?SetHypotheses@@YAXUtagEC3Hypotheses@FTENGINEEC3@@@Z" (ByVal sHypotheses As EC3_HYPOTHESES)
    Public Declare Sub SetLinearDeflection Lib "FTEngineEC3" Alias "?SetLinearDeflection@@YAXUtagEC3LinearDeflection@FTENGINEEC3@@@Z" (ByVal sLinearDeflection As EC3_LINEAR_DEFLECTION)
    Public Declare Sub SetLateralTorsionBuckling Lib "FTEngineEC3" Alias "?SetLateralTorsionBuckling@@YAXUtagEC3LateralTorsionBuckling@FTENGINEEC3@@@Z" (ByVal sLateralTorsionBuckling As EC3_LATERAL_TORSION_BUCKLING)
    Public Declare Sub SetMaterial Lib "FTEngineEC3" Alias "?SetMaterial@@YAXUtagEC3_Material@FTENGINEEC3@@@Z" (ByVal sMaterial As EC3_MATERIAL)
    ''' <summary>
    ''' Sends only the base geometry and properties; the effective values for the same end go
    ''' through SetSectionEffectiveCharact, which takes the same start/end flag.
    ''' </summary>
    Public Declare Sub SetSection Lib "FTEngineEC3" Alias "?SetSection@@YAXHUEC3_SECTION_MELODY@FTENGINEEC3@@@Z" (ByVal sIsStartSection As Boolean, ByVal sSection As EC3_SECTION_MELODY)
    Public Declare Sub SetSectionEffectiveCharact Lib "FTEngineEC3" Alias "?SetSectionEffectiveCharact@@YAXHUEC3_SECTION_EFFECTIVE_CHARACT_IMPOSED@FTENGINEEC3@@@Z" (ByVal sIsStartSection As Boolean, ByVal sEffectiveChar As EC3_SECTION_EFFECTIVE_CHARACT_IMPOSED)

    ''' <summary>
    ''' Sets start and end presence flags separately from the Exist field each EC3_HAUNCH carries.
    ''' </summary>
    Public Declare Sub HasHaunches Lib "FTEngineEC3" Alias "?HasHaunches@@YAXHH@Z" (ByVal sHasStartHaunch As Boolean, ByVal sHasEndHaunch As Boolean)
    Public Declare Sub SetHaunch Lib "FTEngineEC3" Alias "?SetHaunch@@YAXHUtagEC3_Haunch@FTENGINEEC3@@@Z" (ByVal sIsStartHaunch As Boolean, ByVal sHaunch As EC3_HAUNCH)
    ''' <summary>
    ''' gammaM0 and gammaM1 travel inside this structure and also through SetPartialCoefficients
    ''' below.
    ''' </summary>
    Public Declare Sub SetCaseType Lib "FTEngineEC3" Alias "?SetCaseType@@YAXUtagEC3_CASETYPE@FTENGINEEC3@@@Z" (ByVal sCaseType As EC3_CASETYPE)

    Public Declare Sub SetPartialCoefficients Lib "FTEngineEC3" Alias "?SetPartialCoefficients@@YAXNN@Z" (ByVal dblGammaM0 As Double, ByVal dblGammaM1 As Double)
    ''' <summary>
    ''' Takes only a localization; GetGammaM0 and GetGammaM1 at the end of this module return the
    ''' coefficients as Double.
    ''' </summary>
    Public Declare Sub SetDefaultPartialCoefficients Lib "FTEngineEC3" Alias "?SetDefaultPartialCoefficients@@YAXW4tagEC3_Localization@FTENGINEEC3@@@Z" (ByVal e_Localization As EC3_LOCALIZATION)

    ''' <summary>
    ''' The mesh count is set separately from the buffers below; each buffer argument receives only
    ''' the address of one Double.
    ''' </summary>
    Public Declare Sub SetMeshCellsNumber Lib "FTEngineEC3" Alias "?SetMeshCellsNumber@@YAXH@Z" (ByVal iMeshCellsNumber As Integer)
    ''' <summary>
    ''' The native side receives a pointer to a single Double, so a whole buffer is handed over by
    ''' passing the first element of a Double array, whose other elements follow it in memory.
    ''' </summary>
    Public Declare Sub SetAllAbscissaValues Lib "FTEngineEC3" Alias "?SetAllAbscissaValues@@YAXPAN@Z" (ByRef pVecAbscissa As Double)
    ''' <summary>
    ''' Also declared as one ByRef Double, so the forces reach the library as a flat sequence of
    ''' Doubles starting at the element passed.
    ''' </summary>
    Public Declare Sub SetAllLinearForcesValues Lib "FTEngineEC3" Alias "?SetAllLinearForcesValues@@YAXPAUFORCES_LIN_CELL@FTENGINEEC3@@@Z" (ByRef pArrayForces As Double)
    Public Declare Sub SetAllDisplacementsValues Lib "FTEngineEC3" Alias "?SetAllDisplacementsValues@@YAXPAUDISPLS_LIN_CELL@FTENGINEEC3@@@Z" (ByRef pArrayDisplacements As Double)

    ''' <summary>
    ''' Has no parameters, so everything it works on must already be held by the library from the
    ''' initialization and Set... calls; it returns a plain Integer.
    ''' </summary>
    Public Declare Function ComputeResults Lib "FTEngineEC3" Alias "?ComputeResults@@YAHXZ" () As Integer

    ''' <summary>
    ''' The ByRef structure is written by the library into the caller's variable. e_ResultType and
    ''' nMeshPointsNb choose which points it describes, and the caller owns the variable.
    ''' </summary>
    Public Declare Sub GetResultsDeflection1 Lib "FTEngineEC3" Alias "?GetResultsDeflection1@@YAXPAU_ec3_Deflection_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                          (ByRef pResultsDeflection1 As EC3_DEFLECTION, _
                                                           ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                           ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Uses the same EC3_DEFLECTION type as the first deflection getter and writes into whichever
    ''' variable is passed.
    ''' </summary>
    Public Declare Sub GetResultsDeflection2 Lib "FTEngineEC3" Alias "?GetResultsDeflection2@@YAXPAU_ec3_Deflection_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                              (ByRef pResultsDeflection2 As EC3_DEFLECTION, _
                                                               ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                               ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Fills an EC3_STABILITY, including its UInt32 Verif fields, in the caller's variable.
    ''' </summary>
    Public Declare Sub GetResultsStability Lib "FTEngineEC3" Alias "?GetResultsStability@@YAXPAU_ec3_Stability_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                              (ByRef pResultsStability As EC3_STABILITY, _
                                                               ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                               ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Fills the curves, slenderness values and imperfection-related Doubles of
    ''' EC3_STABILITY_BUCKLING_CURVES.
    ''' </summary>
    Public Declare Sub GetResultsStabilityBucklingCurves Lib "FTEngineEC3" Alias "?GetResultsStabilityBucklingCurves@@YAXPAUec3_StabilityBucklingCurvesMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                              (ByRef pResultsStabilityBucklingCurves As EC3_STABILITY_BUCKLING_CURVES, _
                                                               ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                               ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Fills all five groups of EC3_RESISTANCE in one call.
    ''' </summary>
    Public Declare Sub GetResultsResistance Lib "FTEngineEC3" Alias "?GetResultsResistance@@YAXPAU_ec3_Resistance_Melody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                          (ByRef pResultsResistance As EC3_RESISTANCE, _
                                                           ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                           ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Fills all four class groups of EC3_CLASS in one call.
    ''' </summary>
    Public Declare Sub GetResultsClass Lib "FTEngineEC3" Alias "?GetResultsClass@@YAXPAU_tag_ec3_ClassMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                          (ByRef pResultsClass As EC3_CLASS, _
                                                           ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                           ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' The VB name differs from the exported entry point named in the Alias, so search by the alias
    ''' text when tracing this call into the library.
    ''' </summary>
    Public Declare Sub GetResultsStabilityIntermediateWorkRatios Lib "FTEngineEC3" Alias "?GetStabilityIntermediateWorkRatios@@YAXPAUtag_ec3_StabilityIntermediateWorkRatiosMelody@@W4enumResultMelody@FTENGINEEC3@@H@Z" _
                                                          (ByRef pResultsStabilityIntermediateWorkRatios As EC3_STABILITY_INTERMEDIATE_WORK_RATIOS, _
                                                           ByVal e_ResultType As EC3_RESULT_TYPE, _
                                                           ByVal nMeshPointsNb As Integer)

    ''' <summary>
    ''' Returns a Double straight from the library, set either by SetPartialCoefficients,
    ''' SetDefaultPartialCoefficients or a case type.
    ''' </summary>
    Public Declare Function GetGammaM0 Lib "FTEngineEC3" Alias "?GetGammaM0@@YANXZ" () As Double
    Public Declare Function GetGammaM1 Lib "FTEngineEC3" Alias "?GetGammaM1@@YANXZ" () As Double

    ''' <summary>
    ''' Takes no arguments and returns nothing, so no status from closing reaches the managed side.
    ''' </summary>
    Public Declare Sub CloseFTEngineEC3 Lib "FTEngineEC3" Alias "?CloseFTEngineEC3@@YAXXZ" ()

End Module
