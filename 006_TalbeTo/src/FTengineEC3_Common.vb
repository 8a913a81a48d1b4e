' Converts profile, section-property and material records from the METAL and COMMUN modules into
' the EC3 engine's section and material structures, filling any property left at zero with a
' fallback value. It also maps EC3 enumerations (national annex, steel standard, material code,
' buckling and LTB curves, rolling type) to and from display labels and combo-box entries.
' EC3_ListLocalization supplies the one ordered annex list used for name lookup, the annex combo
' and the steel-code menu. Ini_MnuCal_CodeSteel builds that menu in a fixed item order, and
' MnuCalEC3_Refresh relies on that order by index. The current annex lives in EC3_NA, which the
' name functions read when called without an argument.
Imports TalbeTo.FTEngineEC3eclaration
Imports TalbeTo.COMMUN
Imports TalbeTo.Math2d
Imports TalbeTo.System_Renamed
Module FTengineEC3_Common

    ''' <summary>
    ''' Current national annex. EC3_NA_ShortName and EC3_NA_Name fall back to it when passed -1, and
    ''' MnuCalEC3_Refresh uses it to pick which annex menu item is checked.
    ''' </summary>
    Public EC3_NA As EC3_LOCALIZATION
    ''' <summary>
    ''' Position choices whose display labels come from wZgMode. Auto is the only one with a fixed
    ''' text.
    ''' </summary>
    Public Enum eZgMode As Byte
        Auto = 0
        Dessous = 1
        Milieu = 2
        Dessus = 3
    End Enum
    ''' <summary>
    ''' Unpacks a METAL section into its profile number, profile and property record, then builds
    ''' the EC3 section with the default class (CLASS_AUTO) and rolling type (UNKNOWN).
    ''' </summary>
    Public Function EC3Section_fromMELsec(ByVal SEC As METAL.t_section) As EC3_SECTION_MELODY
        EC3Section_fromMELsec = EC3Section_fromMELpro(SEC.nuprf, SEC.pro, SEC.car)
    End Function
    '-----------------------------------------------------------------------------------
    Public Sub EC3Section_fromMELpro_iniDIM(ByRef EC3Sec As EC3_SECTION_MELODY, ByVal pro As METAL.Tprof)
        With EC3Sec
            .df_h = Math.Round(pro.h, 5)
            .df_b = Math.Round(pro.b, 5)
            .df_tw = Math.Round(pro.tw, 5)
            .df_tf = Math.Round(pro.tf, 5)
            .df_d = Math.Round(METAL.pro_hw(pro), 5)
            .df_bInf = 0
            .df_hInf = 0
            .df_r1 = Math.Round(Math.Abs(pro.r), 5)
            .df_r2 = 0
        End With

    End Sub
    ''' <summary>
    ''' Builds an EC3 section from a METAL profile and its properties: names, shape, rolling type
    ''' and class first, then dimensions, moduli and inertias, then fallbacks for any property that
    ''' came in as zero. The fallbacks run last because they read fields filled earlier.
    ''' </summary>
    Public Function EC3Section_fromMELpro(ByVal nuprf As Short, ByVal pro As METAL.Tprof _
                                          , ByVal car As METAL.Tcar _
                                          , Optional ByVal SectionClass As EC3_CROSS_SECTION_CLASS = EC3_CROSS_SECTION_CLASS.CLASS_AUTO _
                                          , Optional ByVal RollingType As EC3_CROSS_SECTION_ROLLING_TYPE = EC3_CROSS_SECTION_ROLLING_TYPE.UNKNOWN) As EC3_SECTION_MELODY
        With EC3Section_fromMELpro

            Dim Iz As Single, Name As String, pail As Single

            ' A profile number of 0 leaves all three catalogue names empty. Otherwise PROFlab
            ' fills Name and pail, and the section name is their plain concatenation, e.g. Name
            ' "HEA" with pail 200 gives "HEA200".
            If nuprf <> 0 Then
                Name = ""
                METAL.PROFlab(nuprf, Name, pail)
                .strCatalogName = "MELODY"
                .strFamilyName = Name
                .strSectionName = Name & pail
            Else
                .strCatalogName = ""
                .strFamilyName = ""
                .strSectionName = ""
            End If
            .eShape = EC3SectionType_fromMELpro(pro)

            ' An explicit rolling type always wins. Otherwise the radius sign decides: r > 0 gives
            ' ROLLED, and r <= 0 (including a negative radius that iniDIM stores as positive)
            ' gives WELDED.
            If RollingType <> EC3_CROSS_SECTION_ROLLING_TYPE.UNKNOWN Then
                .eRollingType = RollingType
            ElseIf pro.r > 0 Then
                .eRollingType = EC3_CROSS_SECTION_ROLLING_TYPE.ROLLED
            Else
                .eRollingType = EC3_CROSS_SECTION_ROLLING_TYPE.WELDED
            End If

            ' CLASS_AUTO is passed through unchanged except for T shapes, which are forced to
            ' CLASS_3. Any explicit class is kept for every shape.
            If SectionClass = EC3_CROSS_SECTION_CLASS.CLASS_AUTO Then
                .eClass = SectionClass
                If .eShape = EC3_CROSS_SECTION_SHAPE.T Then .eClass = EC3_CROSS_SECTION_CLASS.CLASS_3 '(NON GERE POUR TS6)
            Else
                .eClass = SectionClass
            End If

            ' Passes the function's own result by reference so the rounded dimensions land in the
            ' structure being built, before the property fields below are set.
            EC3Section_fromMELpro_iniDIM(EC3Section_fromMELpro, pro)
            .df_Sx = car.a
            .df_Sy = car.Avz
            .df_Sz = car.Avy
            .df_Wt = car.Wt 'a vérifier
            .df_Wel1y = car.WelYs
            .df_Wel2y = car.WelYi
            .df_Wel2z = car.WelZ

            ' The second minor-axis modulus depends on the form: U sections reuse df_Wel2z, C
            ' sections compute it from the height alone, and all other forms pass the whole
            ' profile to car_WelZi.
            If pro.typ = METAL.e_SectionForm.U Then
                .df_Wel1z = .df_Wel2z
            ElseIf pro.typ = METAL.e_SectionForm.C Then
                .df_Wel1z = METAL.car_WelZi(pro.h, car)
            Else
                .df_Wel1z = METAL.car_WelZi(pro, car)
            End If
            .df_Wplz = car.Wplz
            .df_Wply = car.Wply
            .df_Ix = car.It : .df_Iy = car.iy : .df_Iz = car.Iz
            ' A zero warping constant is replaced by Iz*ho²/4 with ho = h - tf. For example, Iz
            ' 100, h 20 and tf 2 give ho 18 and Iw = 100*324/4 = 8100.
            Iz = car.Iw
            Dim ho As Single
            If Iz = 0 Then
                ho = pro.h - pro.tf
                Iz = car.Iz * ho * ho / 4
            End If
            .df_Iw = Iz
            ' Fallbacks for missing properties. Wt defaults to Sx*h/10. The plastic moduli default
            ' to the smaller elastic modulus of their axis. Sy defaults to half the area, and Sz
            ' then copies Sy. For example, Sx 10 with both shear areas at 0 gives Sy 5 and Sz 5.
            ' Ix defaults to a tenth of the smaller bending inertia.
            If .df_Wt = 0 Then .df_Wt = .df_Sx * pro.h / 10
            If .df_Wplz = 0 Then .df_Wplz = mini(.df_Wel1z, .df_Wel2z)
            If .df_Wply = 0 Then .df_Wply = mini(.df_Wel1y, .df_Wel2y)
            If .df_Sy = 0 Then .df_Sy = 0.5 * .df_Sx
            If .df_Sz = 0 Then .df_Sz = .df_Sy
            If .df_Ix = 0 Then .df_Ix = mini(.df_Iy, .df_Iz) / 10
        End With
    End Function
    ''' <summary>
    ''' Maps a METAL section form to an EC3 shape. O and K forms are refined by their dimensions. Q
    ''' silently gives UNKNOWN_SHAPE, while any unlisted form also gives UNKNOWN_SHAPE but first
    ''' shows a message box unless NoWarning is set. EC3Section_fromMELpro calls it without
    ''' NoWarning, so that dialog can appear there.
    ''' </summary>
    Public Function EC3SectionType_fromMELpro(ByVal pro As METAL.Tprof _
                                              , Optional ByVal NoWarning As Boolean = False) As EC3_CROSS_SECTION_SHAPE
        Select Case pro.typ
            Case METAL.e_SectionForm.I, METAL.e_SectionForm.H
                Return EC3_CROSS_SECTION_SHAPE.I_SYMMETRIC
            Case METAL.e_SectionForm.U, METAL.e_SectionForm.C
                Return EC3_CROSS_SECTION_SHAPE.U
            Case METAL.e_SectionForm.R
                Return EC3_CROSS_SECTION_SHAPE.RECTANGULAR
            Case METAL.e_SectionForm.O
                ' A circular form with zero wall thickness is treated as solid; any nonzero tw
                ' makes it hollow.
                If pro.tw = 0 Then Return EC3_CROSS_SECTION_SHAPE.CIRCULAR
                Return EC3_CROSS_SECTION_SHAPE.CIRCULAR_HOLLOW_UNIFORM
            Case METAL.e_SectionForm.K
                ' Square versus rectangular is an exact floating-point equality test of h and b.
                If pro.h = pro.b Then
                    Return EC3_CROSS_SECTION_SHAPE.SQUARE_HOLLOW_UNIFORM
                Else
                    Return EC3_CROSS_SECTION_SHAPE.RECTANGULAR_HOLLOW_UNIFORM
                End If
            Case METAL.e_SectionForm.L
                Return EC3_CROSS_SECTION_SHAPE.L
            Case METAL.e_SectionForm.T
                Return EC3_CROSS_SECTION_SHAPE.T
            Case METAL.e_SectionForm.Q
                Return EC3_CROSS_SECTION_SHAPE.UNKNOWN_SHAPE
            Case Else
                If Not NoWarning Then MsgBox("La forme de section " & CInt(pro.typ) & " n'est pas gérée")
                Return EC3_CROSS_SECTION_SHAPE.UNKNOWN_SHAPE
        End Select
    End Function
    '-----------------------------------------------------
    '--- Code de la table COMMUN.SteelCode
    '
    Public Sub ProgCodes_SteelCode(ByRef w$) 'COMMUN.SteelCode
        SteelCode_ProgCodes(w$)
    End Sub
    ''' <summary>
    ''' Uses w as both key and result: "NUM", "NAME" or "SHORTNAME" (case-insensitive) is replaced
    ''' by the matching value of the current steel code. Any other key leaves w unchanged.
    ''' </summary>
    Public Sub SteelCode_ProgCodes(ByRef w$)
        Select Case UCase$(w$)
            Case "NUM" : w = CStr(COMMUN.SteelCode)
            Case "NAME" : w = COMMUN.GARBEROSteelCode_Name()
            Case "SHORTNAME" : w = COMMUN.GARBEROSteelCode_ShortName()
        End Select
    End Sub
    '------ Retourne l'ABBREVIATION LA NA CODE
    '
    Public Function EC3_NA_ShortName(Optional ByVal NA As EC3_LOCALIZATION = -1) As String
        ' Passing -1, which is the default, means "use the module's current EC3_NA".
        If NA = -1 Then NA = EC3_NA
        Select Case NA
            Case EC3_LOCALIZATION.ec3_france : Return "FR"
            Case EC3_LOCALIZATION.ec3_germany : Return "DE"
            Case EC3_LOCALIZATION.ec3_general : Return "XX"
            Case EC3_LOCALIZATION.ec3_romania : Return "RO"
            Case EC3_LOCALIZATION.ec3_UK : Return "UK"
            Case EC3_LOCALIZATION.ec3_czech : Return "CZ"
            ' An unlisted value yields "?" followed by its number, e.g. 9 gives "?9".
            Case Else : Return "?" & CInt(NA)
        End Select
    End Function
    ''' <summary>
    ''' Resolves text to an annex by matching it, case-insensitively, against each listed short
    ''' name, or numerically against the enum value when the text is numeric. For example, "fr"
    ''' matches ec3_france. Anything that matches nothing gives ec3_unknown.
    ''' </summary>
    Public Function EC3_NA_SName2Localization(ByVal name As String) As EC3_LOCALIZATION
        Dim lst(100) As String, code(100) As EC3_LOCALIZATION
        Dim i As Short, n As Short

        EC3_NA_LstSNames(n, lst, code)
        For i = 0 To n - 1
            If UCase$(name) = UCase$(lst(i)) Then Return code(i)
            If UCase$(name) = UCase$(EC3_NA_ShortName(code(i))) Then Return code(i)
            If IsNumeric(name) AndAlso Val(name) = code(i) Then Return code(i)
        Next
        Return EC3_LOCALIZATION.ec3_unknown
    End Function
    Public Function EC3_NA_Name(Optional ByVal NA As EC3_LOCALIZATION = -1) As String
        ' Like EC3_NA_ShortName, -1 selects the current EC3_NA, and an unlisted value gives
        ' "inconnu" followed by its number.
        If NA = -1 Then NA = EC3_NA
        Select Case NA
            Case EC3_LOCALIZATION.ec3_france : Return "France"
            Case EC3_LOCALIZATION.ec3_germany : Return "Allemagne"
            Case EC3_LOCALIZATION.ec3_general : Return "General"
            Case EC3_LOCALIZATION.ec3_romania : Return "Roumanie"
            Case EC3_LOCALIZATION.ec3_UK : Return "Royaume-Uni"
            Case EC3_LOCALIZATION.ec3_czech : Return "Tchéquie"
            Case Else : Return "inconnu" & CInt(NA)
        End Select
    End Function
    ''' <summary>
    ''' Fills Lst from index 0 with the six supported annexes, general first, and sets Nb to 6. The
    ''' caller's array must hold at least six elements. This order fixes the order of the annex
    ''' combo and of the annex menu items.
    ''' </summary>
    Public Sub EC3_ListLocalization(ByRef Nb As Short, ByRef Lst() As EC3_LOCALIZATION)
        Nb = 0
        Lst(Nb) = EC3_LOCALIZATION.ec3_general : Nb += 1
        Lst(Nb) = EC3_LOCALIZATION.ec3_france : Nb += 1
        Lst(Nb) = EC3_LOCALIZATION.ec3_germany : Nb += 1
        Lst(Nb) = EC3_LOCALIZATION.ec3_romania : Nb += 1
        Lst(Nb) = EC3_LOCALIZATION.ec3_UK : Nb += 1
        Lst(Nb) = EC3_LOCALIZATION.ec3_czech : Nb += 1
    End Sub
    ''' <summary>
    ''' Short names in list order. code receives the same annexes, so lst(i) and code(i) correspond.
    ''' </summary>
    Public Sub EC3_NA_LstSNames(ByRef n As Short, ByRef lst() As String, ByRef code() As EC3_LOCALIZATION)
        EC3_ListLocalization(n, code)
        For i As Short = 0 To n - 1
            lst(i) = EC3_NA_ShortName(code(i))
        Next
    End Sub
    ''' <summary>
    ''' Display names in list order, paired index by index with code.
    ''' </summary>
    Public Sub EC3_NA_LstNames(ByRef n As Short, ByRef lst() As String, ByRef code() As EC3_LOCALIZATION)
        EC3_ListLocalization(n, code)
        For i As Short = 0 To n - 1
            lst(i) = EC3_NA_Name(code(i))
        Next
    End Sub
    ''' <summary>
    ''' Adds one item per annex, with the display name as text and the enum value as item data, then
    ''' selects the item whose data equals SelectedItemData. The local arrays hold 21 entries,
    ''' enough for the six annexes.
    ''' </summary>
    Sub EC3_NA_ini_cmb(ByRef cmb As ComboBox, ByVal SelectedItemData As Short)
        Dim i As Short, nb As Short
        Dim name(20) As String, code(20) As EC3_LOCALIZATION

        EC3_NA_LstNames(nb, name, code)
        For i = 0 To nb - 1
            CMB_AddItemData(cmb, name(i), CShort(code(i)))
        Next

        Cmb_ListIndex_ItemData(cmb, SelectedItemData, -2)
    End Sub

    ''' <summary>
    ''' Builds an EC3 material from the COMMUN material table. The EC3 code and standard are copied
    ''' as stored, the yield and ultimate strengths are converted, and E, Poisson's ratio 0.3 and
    ''' the remaining fields are fixed values rather than read from the material.
    ''' </summary>
    Public Function Material_MEL2EC3(ByVal numat As Short) As EC3_MATERIAL
        Dim mat As COMMUN.Tmat = COMMUN.Materiau(numat)
        With Material_MEL2EC3
            .e_MaterialCode = mat.EC3code
            .e_SteelStandard = mat.EC3standard
            .df_t = 0 'a voir
            .df_Fy = kg2N(mat.fy) * 0.001 'on passe en N/mm2
            .df_Fu = kg2N(mat.fu) * 0.001 'on passe en N/mm2
            .df_E = 210000000000 'E habituel pour un acier
            .df_niu = 0.3
            .iTypeFy = 0
            .iForming = 0
        End With
    End Function
    ''' <summary>
    ''' Maps a material code to its steel standard. Every code listed here appears under the same
    ''' standard in SteelStandard_ListMaterialCode, and any other code, USER_CODE included, gives
    ''' USER_STANDARD.
    ''' </summary>
    Public Function SteelStandard(ByVal MaterialCode As EC3_MATERIAL_CODE) As EC3_STEEL_STANDARD
        Select Case MaterialCode
            Case EC3_MATERIAL_CODE.S_235, EC3_MATERIAL_CODE.S_275 _
               , EC3_MATERIAL_CODE.S_355, EC3_MATERIAL_CODE.S_450
                Return EC3_STEEL_STANDARD.EN_10025_2
            Case EC3_MATERIAL_CODE.S_275_N_NL, EC3_MATERIAL_CODE.S_355_N_NL _
               , EC3_MATERIAL_CODE.S_420_N_NL, EC3_MATERIAL_CODE.S_460_N_NL
                Return EC3_STEEL_STANDARD.EN_10025_3
            Case EC3_MATERIAL_CODE.S_275_M_ML, EC3_MATERIAL_CODE.S_355_M_ML _
               , EC3_MATERIAL_CODE.S_420_M_ML, EC3_MATERIAL_CODE.S_460_M_ML
                Return EC3_STEEL_STANDARD.EN_10025_4
            Case EC3_MATERIAL_CODE.S_235_W, EC3_MATERIAL_CODE.S_355_W
                Return EC3_STEEL_STANDARD.EN_10025_5
            Case EC3_MATERIAL_CODE.S_460_Q_QL_QL1
                Return EC3_STEEL_STANDARD.EN_10025_6
            Case EC3_MATERIAL_CODE.S_235_H, EC3_MATERIAL_CODE.S_275_H, EC3_MATERIAL_CODE.S_355_H _
                   , EC3_MATERIAL_CODE.S_275_NH_NLH, EC3_MATERIAL_CODE.S_355_NH_NLH _
                   , EC3_MATERIAL_CODE.S_420_NH_NHL, EC3_MATERIAL_CODE.S_460_NH_NLH
                Return EC3_STEEL_STANDARD.EN_10210_1
            Case EC3_MATERIAL_CODE.S_275_MH_MLH, EC3_MATERIAL_CODE.S_355_MH_MLH _
                   , EC3_MATERIAL_CODE.S_420_MH_MLH, EC3_MATERIAL_CODE.S_460_MH_MLH
                Return EC3_STEEL_STANDARD.EN_10219_1
            Case Else : Return EC3_STEEL_STANDARD.USER_STANDARD
        End Select
    End Function
    Public Function SteelStandard_Name(ByVal SteelStandard As EC3_STEEL_STANDARD) As String
        Select Case SteelStandard
            Case EC3_STEEL_STANDARD.EN_10025_2 : Return "EN_10025_2"
            Case EC3_STEEL_STANDARD.EN_10025_3 : Return "EN_10025_3"
            Case EC3_STEEL_STANDARD.EN_10025_4 : Return "EN_10025_4"
            Case EC3_STEEL_STANDARD.EN_10025_5 : Return "EN_10025_5"
            Case EC3_STEEL_STANDARD.EN_10025_6 : Return "EN_10025_6"
            Case EC3_STEEL_STANDARD.EN_10210_1 : Return "EN_10210_1"
            Case EC3_STEEL_STANDARD.EN_10219_1 : Return "EN_10219_1"
            Case EC3_STEEL_STANDARD.USER_STANDARD : Return "USER_STANDARD"
            Case Else : Return "UNKNOWN_STANDARD"
        End Select
    End Function
    ''' <summary>
    ''' Fills the list from index 1, because Nb is incremented before each store, leaving index 0
    ''' untouched. Eight standards are listed, so Lst needs at least nine elements.
    ''' </summary>
    Public Sub SteelStandard_List(ByRef Nb As Short, ByRef Lst() As EC3_STEEL_STANDARD)
        Nb = 0
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10025_2
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10025_3
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10025_4
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10025_5
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10025_6
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10210_1
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.EN_10219_1
        Nb += 1 : Lst(Nb) = EC3_STEEL_STANDARD.USER_STANDARD
    End Sub
    ''' <summary>
    ''' Lists the material codes of a standard, 1-based like SteelStandard_List, with at most seven
    ''' entries (EN_10210_1). A standard not handled here returns Nb = 0.
    ''' </summary>
    Public Sub SteelStandard_ListMaterialCode(ByVal SteelStandard As EC3_STEEL_STANDARD _
                                           , ByRef Nb As Short, ByRef Lst() As EC3_MATERIAL_CODE)
        Nb = 0
        Select Case SteelStandard
            Case EC3_STEEL_STANDARD.EN_10025_2
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_235
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_275
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_450
            Case EC3_STEEL_STANDARD.EN_10025_3
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_275_N_NL
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355_N_NL
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_420_N_NL
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_460_N_NL
            Case EC3_STEEL_STANDARD.EN_10025_4
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_275_M_ML
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355_M_ML
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_420_M_ML
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_460_M_ML
            Case EC3_STEEL_STANDARD.EN_10025_5
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_235_W
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355_W
            Case EC3_STEEL_STANDARD.EN_10025_6
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_460_Q_QL_QL1
            Case EC3_STEEL_STANDARD.EN_10210_1
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_235_H
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_275_H
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355_H
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_275_NH_NLH
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355_NH_NLH
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_420_NH_NHL
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_460_NH_NLH
            Case EC3_STEEL_STANDARD.EN_10219_1
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_275_MH_MLH
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_355_MH_MLH
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_420_MH_MLH
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.S_460_MH_MLH
            Case EC3_STEEL_STANDARD.USER_STANDARD
                Nb += 1 : Lst(Nb) = EC3_MATERIAL_CODE.USER_CODE
        End Select
    End Sub

    Public Function MaterialCode_Name(ByVal MaterialCode As EC3_MATERIAL_CODE) As String
        Select Case MaterialCode
            Case EC3_MATERIAL_CODE.S_235 : Return "S235"
            Case EC3_MATERIAL_CODE.S_275 : Return "S275"
            Case EC3_MATERIAL_CODE.S_355 : Return "S355"
            Case EC3_MATERIAL_CODE.S_450 : Return "S450"
            Case EC3_MATERIAL_CODE.S_275_N_NL : Return "S275_N/NL"
            Case EC3_MATERIAL_CODE.S_355_N_NL : Return "S355_N/NL"
            Case EC3_MATERIAL_CODE.S_420_N_NL : Return "S420_N/NL"
            Case EC3_MATERIAL_CODE.S_460_N_NL : Return "S460_N/NL"
            Case EC3_MATERIAL_CODE.S_275_M_ML : Return "S275_M/ML"
            Case EC3_MATERIAL_CODE.S_355_M_ML : Return "S355_M/ML"
            Case EC3_MATERIAL_CODE.S_420_M_ML : Return "S420_M/ML"
            Case EC3_MATERIAL_CODE.S_460_M_ML : Return "S460_M/ML"
            Case EC3_MATERIAL_CODE.S_235_W : Return "S235_W"
            Case EC3_MATERIAL_CODE.S_355_W : Return "S355_W"
            Case EC3_MATERIAL_CODE.S_460_Q_QL_QL1 : Return "S460_Q/QL/QL1"
            Case EC3_MATERIAL_CODE.S_235_H : Return "S235_H"
            Case EC3_MATERIAL_CODE.S_275_H : Return "S275_H"
            Case EC3_MATERIAL_CODE.S_355_H : Return "S355_H"
            Case EC3_MATERIAL_CODE.S_275_NH_NLH : Return "S275_NH/NLH"
            Case EC3_MATERIAL_CODE.S_355_NH_NLH : Return "S355_NH/NLH"
            Case EC3_MATERIAL_CODE.S_420_NH_NHL : Return "S420_NH/NLH"
            Case EC3_MATERIAL_CODE.S_460_NH_NLH : Return "S460_NH/NLH"
            Case EC3_MATERIAL_CODE.S_275_MH_MLH : Return "S275_MH/MLH"
            Case EC3_MATERIAL_CODE.S_355_MH_MLH : Return "S355_MH/MLH"
            Case EC3_MATERIAL_CODE.S_420_MH_MLH : Return "S420_MH/MLH"
            Case EC3_MATERIAL_CODE.S_460_MH_MLH : Return "S460_MH/MLH"
            Case EC3_MATERIAL_CODE.USER_CODE : Return "USER_CODE"
            Case Else : Return "UNKNOWN_CODE"
        End Select
    End Function
    ''' <summary>
    ''' The engine library is initialised so that DLLPath can locate the DLL file, and it is closed
    ''' again once the path is read.
    ''' </summary>
    Public Function EC3_DLLpath() As String
        InitializeEmptyFTEngineEC3()
        EC3_DLLpath = DLLPath("FTEngineEC3.DLL")
        'close la librairie qui ne sert que ici
        CloseFTEngineEC3()
    End Function
    ''' <summary>
    ''' Builds the steel-code submenu in a fixed order that MnuCalEC3_Refresh depends on: item 0
    ''' France, item 1 a "-" separator, item 2 Eurocode, then one item per annex from index 3, in
    ''' EC3_ListLocalization order. Each annex command is "EC3_NA_" plus its short name.
    ''' </summary>
    Public Sub Ini_MnuCal_CodeSteel()
        Dim i As Short, j As Short, n As Short
        Dim Lst() As EC3_LOCALIZATION

        Dim commande As String
        Dim Caption As String
        i = 0
        Caption = "France (CM66)"
        commande = "STEELCODE_FR"
        Aj_MnuCal_CodeSteel(i, Caption, commande)

        Caption = "-"
        commande = ""
        Aj_MnuCal_CodeSteel(i, Caption, commande)


        'Reference Numerique Europeenne
        ReDim Lst(100)
        EC3_ListLocalization(n, Lst)
        Caption = "Eurocode (EC3)"
        commande = "STEELCODE_EC"
        Aj_MnuCal_CodeSteel(i, Caption, commande)
        For j = 0 To n - 1
            Caption = "Annexe=" & EC3_NA_Name(Lst(j))
            commande = "EC3_NA_" & EC3_NA_ShortName(Lst(j))
            Aj_MnuCal_CodeSteel(i, Caption, commande)
        Next

    End Sub
    ''' <summary>
    ''' Adds one submenu entry at position i and advances i, so consecutive calls append items in
    ''' order.
    ''' </summary>
    Private Sub Aj_MnuCal_CodeSteel(ByRef i As Short, ByRef caption$, Optional ByRef COMMANDE$ = "")
        With MainForm
            'Cree le submenu
            createMenuItems(.mnuCalcul_CodeSteel, i, caption, COMMANDE, 0)
        End With
        i = i + 1
    End Sub
    ''' <summary>
    ''' Sets the checked and enabled state of the submenu item at idxItem. Nothing is changed if the
    ''' cast yields Nothing.
    ''' </summary>
    Private Sub MnuCal_SetProp(ByVal idxItem As Integer, ByVal bChecked As Boolean, Optional ByVal bEnabled As Boolean = True)
        Dim mnu As ToolStripMenuItem
        mnu = CType(MainForm.mnuCalcul_CodeSteel.DropDownItems(idxItem), ToolStripMenuItem)
        If Not IsNothing(mnu) Then
            With mnu
                .Checked = bChecked
                .Enabled = bEnabled
            End With
        End If
    End Sub
    ''' <summary>
    ''' The menu caption shows the steel code's short name, plus the annex short name when the code
    ''' is EC. Items 0 and 2 are checked according to the current steel code. Annex items from index
    ''' 3 on are checked when their Tag equals "EC3_NA_" plus the current annex short name, the same
    ''' form as the commands built in Ini_MnuCal_CodeSteel.
    ''' </summary>
    Public Sub MnuCalEC3_Refresh()
        MainForm.mnuCalcul.Text = "Calcul" & GARBEROSteelCode_ShortName(SteelCode) & IIf(SteelCode = e_GARBEROSteelCode.EC, EC3_NA_ShortName(), "")
        Dim b As Boolean
        ' When rac is "JV", every item is enabled only while sys(20) is 0; in all other cases they
        ' are always enabled.
        If rac = "JV" Then
            b = sys(20) = 0
        Else
            b = True
        End If
        MnuCal_SetProp(0, SteelCode = e_GARBEROSteelCode.FR, b)
        MnuCal_SetProp(2, SteelCode = e_GARBEROSteelCode.EC, b)

        Dim i As Short, tag$
        Dim mnu As ToolStripMenuItem
        tag = "EC3_NA_" & EC3_NA_ShortName(EC3_NA)
        With MainForm.mnuCalcul_CodeSteel.DropDownItems
            For i = 3 To .Count - 1
                mnu = CType(.Item(i), ToolStripMenuItem)
                If Not IsNothing(mnu) Then
                    With mnu
                        .Checked = (.Tag = tag)
                        .Enabled = b
                    End With
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Unlisted curves give an empty string rather than a placeholder.
    ''' </summary>
    Public Function EC3_CurveName(ByVal curve As EC3_BUCKLING_CURVES) As String
        Select Case curve
            Case EC3_BUCKLING_CURVES.CURVE_A0 : Return "a0"
            Case EC3_BUCKLING_CURVES.CURVE_A : Return "a"
            Case EC3_BUCKLING_CURVES.CURVE_B : Return "b"
            Case EC3_BUCKLING_CURVES.CURVE_C : Return "c"
            Case EC3_BUCKLING_CURVES.CURVE_D : Return "d"
            Case Else : Return ""
        End Select
    End Function
    ''' <summary>
    ''' Auto has a fixed label. The other modes take their labels from msgout message numbers, and
    ''' any unlisted value gives "?????".
    ''' </summary>
    Public Function wZgMode(ByVal ZgMode As eZgMode) As String
        Select Case ZgMode
            Case eZgMode.Auto : Return "Auto"
            Case eZgMode.Dessous : Return msgout(-664, "", "", "")
            Case eZgMode.Dessus : Return msgout(-663, "", "", "")
            Case eZgMode.Milieu : Return msgout(-504, "", "", "")
            Case Else : Return "?????"
        End Select
    End Function
    '--------------------------------------------------------
    Public Sub ValPropEC3LTB(ByVal k$, ByVal LTB As sEC3LTB_Flange, ByRef v As Single)
        Select Case k
            Case "C1MODE" : v = LTB.C1mode
            Case "C2MODE" : v = LTB.C2mode
            Case "C3MODE" : v = LTB.C3mode
            Case "C1VAL" : If LTB.C1mode = 1 Then v = LTB.C1val
            Case "C2VAL" : If LTB.C2mode = 1 Then v = LTB.C2val
            Case "C3VAL" : If LTB.C3mode = 1 Then v = LTB.C3val
        End Select
    End Sub
    ''' <summary>
    ''' Item positions carry meaning: 0 is blank, 1 is Auto, and positions 2 to 6 are the standard
    ''' cases whose coefficients C12_StandardValues returns for the same numbers.
    ''' </summary>
    Public Sub ini_cmbALL_C123(ByRef cmb As ComboBox)
        With cmb.Items
            .Clear()
            .Add("")
            .Add("Auto")
            .Add("Poteaux de portique articulés en pied")
            .Add("Poutres simples charges uniformes")
            .Add("Poutres encastrées charges uniformes")
            .Add("Poutres simples 1 charge ponctuelle")
            .Add("Poutres encastrées 1 charge ponctuelle")
        End With
    End Sub
    ''' <summary>
    ''' Gives the C1 and C2 coefficients for standard cases 2 to 6, e.g. case 3 gives c1 1.13 and c2
    ''' 0.45. Any other case number leaves c1 and c2 unchanged.
    ''' </summary>
    Public Sub C12_StandardValues(ByVal nucase As Short, ByRef c1 As Single, ByRef c2 As Single)
        Select Case nucase
            Case 2 : c1 = 1.77 : c2 = 0
            Case 3 : c1 = 1.13 : c2 = 0.45
            Case 4 : c1 = 2.57 : c2 = 1.55
            Case 5 : c1 = 1.35 : c2 = 0.59
            Case 6 : c1 = 1.69 : c2 = 1.5
        End Select
    End Sub
    ''' <summary>
    ''' Article reference for each curve. The favourable and unfavourable options have none and
    ''' return an empty string.
    ''' </summary>
    Public Function LTBCurve_Article(ByVal Curve As EC3_LTB_CURVE) As String
        Select Case Curve
            Case EC3_LTB_CURVE.ec3_defavourable_case : Return ""
            Case EC3_LTB_CURVE.ec3_favourable_case : Return ""
            Case EC3_LTB_CURVE.ec3_general_case : Return "6.3.2.2"
            Case EC3_LTB_CURVE.ec3_rolled_weldfed_profile_case : Return "6.3.2.3"
            Case Else : Return "??????"
        End Select
    End Function
    Public Function LTBCurve_Title(ByVal Curve As EC3_LTB_CURVE) As String
        Select Case Curve
            Case EC3_LTB_CURVE.ec3_defavourable_case : Return ""
            Case EC3_LTB_CURVE.ec3_favourable_case : Return ""
            Case EC3_LTB_CURVE.ec3_general_case : Return "Cas général"
            Case EC3_LTB_CURVE.ec3_rolled_weldfed_profile_case : Return "Sections i"
            Case Else : Return "??????"
        End Select
    End Function
    Public Function LTBCurve_Name(ByVal Curve As EC3_LTB_CURVE) As String
        Select Case Curve
            Case EC3_LTB_CURVE.ec3_defavourable_case : Return "La plus défavorable"
            Case EC3_LTB_CURVE.ec3_favourable_case : Return "La plus favorable"
            Case EC3_LTB_CURVE.ec3_general_case : Return "6.3.2.2 (Cas général)"
            Case EC3_LTB_CURVE.ec3_rolled_weldfed_profile_case : Return "6.3.2.3 (Sections i)"
            Case Else : Return "??????"
        End Select
    End Function
    '---------------------------------------------------------------
    Public Sub SectionClass_iniCMB(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            CMB_AddItemData(cmb, "AUTO", 0)
            For i As EC3_CROSS_SECTION_CLASS = EC3_CROSS_SECTION_CLASS.CLASS_1 To EC3_CROSS_SECTION_CLASS.CLASS_3
                CMB_AddItemData(cmb, CStr(i), CShort(i))
            Next
        End With
    End Sub
    '---------------------------------------------------------------------------------
    '------- LTB - ENREGISTREMENT ET LECTURE DE LA CONFIG DES 6 PANNELS 2X3 EC +AI
    Public Sub EC3LTB_Wcfg(ByVal key$, ByVal ltb As FTEngineEC3eclaration.sEC3LTB_Flange)
        '1- WRITE 
        WCfgStr(Prog, key, ltb.C1mode & " " & ltb.C1val & " " & ltb.C2mode & " " & ltb.C2val _
                           & " " & ltb.C3mode & " " & ltb.C3val, False)
    End Sub
    ''' <summary>
    ''' Reads back the string written by EC3LTB_Wcfg. Fields 1 to 6 follow the same mode/value
    ''' order, with the modes read as bytes and the values as singles.
    ''' </summary>
    Public Sub EC3LTB_GCfg(ByVal key$, ByRef LTB As FTEngineEC3eclaration.sEC3LTB_Flange)
        Dim cfg$ = "", existe As Boolean = False, defaut$ = ""
        DecompCfgStr(key, cfg, existe, defaut)
        With LTB
            .C1mode = CByte(xai(1)) : .C1val = CSng(xad(2))
            .C2mode = CByte(xai(3)) : .C2val = CSng(xad(4))
            .C3mode = CByte(xai(5)) : .C3val = CSng(xad(6))
        End With
    End Sub
    '-------------------------------------------------------------------
    '----- Rolling Type
    Public Sub RollingType_iniCMB(ByRef cmb As ComboBox)
        With cmb
            With .Items
                .Clear()
                .Add(RollingType_to_string(EC3_CROSS_SECTION_ROLLING_TYPE.UNKNOWN))
                .Add(RollingType_to_string(EC3_CROSS_SECTION_ROLLING_TYPE.ROLLED))
                .Add(RollingType_to_string(EC3_CROSS_SECTION_ROLLING_TYPE.HOT_ROLLED))
                .Add(RollingType_to_string(EC3_CROSS_SECTION_ROLLING_TYPE.COLD_ROLLED))
                .Add(RollingType_to_string(EC3_CROSS_SECTION_ROLLING_TYPE.WELDED))
            End With
        End With
    End Sub
    Public Function RollingType_to_string(ByVal Type As EC3_CROSS_SECTION_ROLLING_TYPE) As String
        Select Case Type
            Case EC3_CROSS_SECTION_ROLLING_TYPE.UNKNOWN : Return "AUTO"
            Case EC3_CROSS_SECTION_ROLLING_TYPE.ROLLED : Return "Laminé"
            Case EC3_CROSS_SECTION_ROLLING_TYPE.HOT_ROLLED : Return "fini_chaud"
            Case EC3_CROSS_SECTION_ROLLING_TYPE.COLD_ROLLED : Return "fini_froid"
            Case EC3_CROSS_SECTION_ROLLING_TYPE.WELDED : Return "soudé"
            Case Else : Return "??????"
        End Select
    End Function
    ''' <summary>
    ''' Accepts the English enum names, the French labels (with or without accent for laminé) and
    ''' "PRS", ignoring case. Every label from RollingType_to_string converts back to its own type,
    ''' with "AUTO" and any unmatched text giving UNKNOWN.
    ''' </summary>
    Public Function string_to_RollingType(ByVal Name$) As EC3_CROSS_SECTION_ROLLING_TYPE
        Select Case UCase$(Name)
            Case "ROLLED", "LAMINE", UCase$("laminé") : Return EC3_CROSS_SECTION_ROLLING_TYPE.ROLLED
            Case "HOT_ROLLED", "FINI_CHAUD" : Return EC3_CROSS_SECTION_ROLLING_TYPE.HOT_ROLLED
            Case "COLD_ROLLED", "FINI_FROID" : Return EC3_CROSS_SECTION_ROLLING_TYPE.COLD_ROLLED
            Case "WELDED", "PRS", UCase$("soudé") : Return EC3_CROSS_SECTION_ROLLING_TYPE.WELDED
            Case Else : Return EC3_CROSS_SECTION_ROLLING_TYPE.UNKNOWN
        End Select
    End Function

End Module
