Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports FTEngineEC3eclaration

Partial Module METAL

    Public Enum e_BuckLen_Mode
        KaKb = 0
        n1n2 = 1
    End Enum

    Public Enum e_ModePrixRef
        kg
        m3
        ml
    End Enum

    Public Enum e_PRFftr
        None
        Value
        Plage
    End Enum

    Public Enum t_RèglesCM
        CM66
        add80
        EC3
    End Enum


    ' type section : 0 : donné fixe
    '                1 : fonction des 2 valeurs ci-dessous 

    Public Enum e_SectionType As Short
        IC = 0      'INERTIE CONSTANTE
        IV = 1      'INERTIE VARIABLE
        PS = 2      'POIDS STRUCTURE
        PC = 3      'PRIX COMPLET
    End Enum

    ' Type de formes

    Public Enum e_SectionForm
        Q = 0      'QUELCONQUE
        I  '= 1     'double Té adossés
        H  '= 2
        K  '= 3
        O  '= 4     'TUBE
        R  '= 5     'ROND
        T  '= 6
        L  '= 7
        U  '= 8
        C  '= 9     'COMPOSE
        ' Shapes beyond the letters of the range records (QI.KORTLUC).
        C_renforcé = 10
        L_simple = 11
        Omega = 12
        R_d = 13
        S = 14
        Z_simple = 15
        UT = 16
    End Enum

    ''' <summary>
    ''' These values differ from e_SectionForm for the same letter, so casting one enum to the other
    ''' changes the shape. For example, UFORM.I = 2 is e_SectionForm.H.
    ''' </summary>
    Public Enum UFORM As Short
        ' UFORM est ici en même temps défini comme le nombre de tiges de la forme
        ' ne pas utiliser UFORM.No dans le code
        ' utiliser e_SectionForm.Q
        R = 1
        I = 2
        H = 3
        K = 4
        O = 5
        Q = 6
        T = 7
        L = 8
        U = 9
        C = 10
    End Enum

    ' Famille de formes

    Public Enum e_cmbprf
        ''' <summary>
        ''' In most codes the leading digit(s) match the e_SectionForm value of the added shape: 8
        ''' for U, 6 for T, 7 for L, 3 for K, 5 for R, 4 for O, and 11 for the I/H mixes.
        ''' </summary>
        formII = 101
        form2I_esp = 105
        formud = 801
        formk2u = 802
        form2R = 501
        form2K = 301
        form4L = 701
        formK_4L = 702
        form2LG = 703       ' En gerbe 
        form2LP = 704       ' En portefeuille
        formI_2T_esp = 601

        '------ MPB_Pass_ + nuref  ------
        formIH = 1101      ' MPB_Pass_11iH2 '  profil asymetriques
        formIrenfI = 1102  ' MPB_Pass_12iIr2iI2'
        formI2H = 1103     ' MPB_Pass_13i2iH2'
        formHI = 1104      ' MPB_Pass_14iHiI2'
        formIrenf2I = 1105 ' MPB_Pass_15iIr2iI2'
        formIrenfH = 1106  ' MPB_Pass_16iIr2iH2'
        formIrenf2H = 1107 ' MPB_Pass_17iIr2iHH2'
        formI2rfI = 1108   ' I renforcé par I, côté opposé à formIrenfI
        formI2i_2H = 1109  ' 2 I et 2 H
        '-------------------------------

        '------ U ------------------
        formIu = 8101                '// une seule ouverture prise en compte
        formI2U = 8102               '/// les 2 ouvertures doivent etre ouvertes dans le meme sens
        formI2U_ame = 8103           'IçU 'ouverture ame
        formI2Ud_ame = 8104          'Idçud 'ouverture ame
        formIv1U_ame = 8105          '/// I|U vers le haut 
        formIh1U_ame = 8106          '/// I-U 
        formIv1Ud_ame = 8107         '/// I|Ud vers le haut 
        formIh1Ud_ame = 8108         '/// I-Ud 
        formIUd = 8109               '/// 1 seule ouverture prise en compte
        formI2Ud = 8110              '/// les 2 ouvertures doivent etre ouvertes dans le meme sens


        '------ T ------------------
        formit = 6101
        formIrenfT = 6102            'renforcement de l'ame du T par I
        formI2T = 6103               'I
        formIT90 = 6104              'I contreplaqué (Té perpendiculaire sur l'1er)

        '------ L ------------------
        formI2L = 7101               'I-L    semelle+cornière
        formI4L = 7102               'IçI-L
        formI2L_ame_milieu = 7103    'I-L   sous l'aile
        formI2L_ame_dessus = 7104    'I-L   à cheval
        formI2Li = 7105              'IçL   2 semelles opposées
        formI4Li = 7106              'IçL   4 semelles opposées
        formI2Le = 7107              'I-L   2 semelles opposées
        formI4Le = 7108              'I-L   4 semelles opposées
        formIdebout2Lmêmecoté = 7109
        formIàplat2Lmêmecoté = 7110

        '------ C ------------------
        formIdebout1Kw = 3101
        formI2Kw = 3102
        formI1Kf = 3103
        formI2Kf = 3104
        formIàplat1Kw = 3105

        '------ R ------------------
        formI_1R_plat = 5101
        formI_1R_debout = 5102
        formI_2R_plat = 5103
        formI_2R_debout = 5104
        formI_2R_AileDx = 5105
        formI_4R_AileDx = 5106
        formI_2R_Aile = 5107
        formI_2PlatAile = 5108
        formI_4PlatAile = 5109

        formI_2contrePL = 5110
        formI_1contrePL = 5111
        form2I_esp_2plat = 5112
        form2I_esp_1plat = 5113

        '------ O ------------------
        formI_2O = 4101
        formI_4O = 4102

        '------ cuve 
        formKmax_2L = 7301
        formKmax_4L = 7302
        formKmin_2L = 7303
        formKmin_4L = 7304
        formKmax_1R = 5301
        formKmin_1R = 5302
        formKmax_2R = 5303
        formKmin_2R = 5304
        formKmax_Aile = 5305
        formKmin_Aile = 5306
        form2Kmax_2Rv = 5307 '2K puis 2R verticaux (V inverse)
        form2Kmin_2Rv = 5308 ' V  vertical

        '------ double platine équerre
        formPlat_2L = 7501
        formPlat_4L = 7502

        '------ profil speciaux
        formT_PRS = 5501           ' T vers bas compose le profil K-2L vers le bas ! 
        formI_PRS = 5502           ' I vers bas compose le profil K-2L vers le bas ! 
        formI_R_4Rmax = 5503       '2I puis 4R superieurs 
        formk_2r = 5504            '2k puis 2R superieurs 
        formT_Rmax_2Rmax = 5505    'T vers bas et 2R superieurs plus grand que le T
        formT_Rmax_2Rmin = 5506    'T vers bas et 2R inferieurs
        formT2 = 5507           ' 2T en portefeuille
        formT3 = 5508           ' debout,  allonge    
        '------ Profils speciaux-
        formI_R2O = 4501           'I+2R+O
        formI_R2Kmax = 3501           '   !! non bipende  !!!!    
        formI_R2Kmin = 3502           'I+2R+Kmin
        formI_R_4Kmax = 3503           'I+2R+4Kmax
        formO_O1R = 5401           ' 1 ou 2 R par O 
        formO_O2R = 5402           ' 1 ou 2 R par O 
        formO_O4R = 5404           ' 2 ou 4 R par O 
        formI_O2T = 6401           '2 ou 4 T sur O
        formI_O4T = 6402           '2 ou 4 T sur O
        formO_1U = 8401            '  1 seule ouvertutre
        formO_2U = 8402            '  2 seule ouvertutre
        form2LG_R = 5701           ' 2L en gerbe avec 2 R 
        form2LP_R = 5702           ' 2L en portefeuille avec R  
        form2LG_U1 = 8701           ' 2L en gerbe avec 2 R 
        form2LP_U1 = 8702           ' 2L en portefeuille avec R  
        form2LG_U2 = 8703           ' 2L en gerbe avec 2 R 
        form2LP_U2 = 8704           ' 2L en portefeuille avec R  
        ' The same 2L arrangements turned a half turn (read with rot_sec = 180).
        form2LG_V = 705
        form2LP_V = 706
        form2LG_V1 = 8705
        form2LP_V1 = 8706
        form2LG_V2 = 8707
        form2LP_V2 = 8708
        form2LG_RR = 5703
        form2LP_RR = 5704

        formK_2U_2plat = 5801      'K et 2 U avec platine

        formI_2UD1pl = 5802 ' 2 platines
        formI_2UD2pl = 5803 ' 2 platines  rajouter 1 platine devant

        formI_4UD3pl = 5804 ' 3 platines
        formI_2UD1plV = 5805 ' 3 platines

        formI_6UD4pl = 5806 ' 4 platines

        formUdebout1Kw = 3801
        formUàplat1Kw = 3802

        formI_2L = 7801          ' L sur table
        formUdebout2Lmêmecoté = 7802
        formUàplat2Lmêmecoté = 7803

        formI_2T1pl = 5601   ' avec 1 platine rectangulaire

        '------ names of the upgrade for the arrangements listed by operations (PrfCmb_Op_Lst):
        ' the number after U1to is the code of the arrangement where the enum has one.
        U1to101_U2U1_SYM_DAxeX = 101
        U1to105_U2U1_SYM_GAxeY = 105
        U1to601_601_ = 601
        U1to701_701_ = 701
        U1to702_702_ = 702
        U1to703_1793CD = 703
        U1to704_1793CD = 704
        U1to1102 = 1102
        U1to1105 = 1105
        U1to3103 = 3103
        U1to3104 = 3104
        U1to4101_4101 = 4101
        U1to4102 = 4102
        U1to5110 = 5110
        U1to5111 = 5111
        U1to5112 = 5112
        U1to5113 = 5113
        U1to5502_5502 = 5502
        U1to5507 = 5507
        U1to5508 = 5508
        U1to5601 = 5601
        U1to5802 = 5802
        U1to5803 = 5803
        U1to5804 = 5804
        U1to5805 = 5805
        U1to6401_6401 = 6401
        U1to6402_6402 = 6402
        U1to2U7109 = 7109
        U1to2U7110 = 7110
        U1to7801 = 7801
        U1to2U7802 = 7802
        U1to2U7803 = 7803
        U1to8103_8103 = 8103
        U1to8104_8104 = 8104
        U1to8105 = 8105
        U1to8106 = 8106
        U1to8107_8107 = 8107
        U1to8108 = 8108
        U1to8401 = 8401
        U1to8402 = 8402
        U1to8701_1793DP = 8701
        U1to8702_1793DP = 8702
        U1to8703_1793DP = 8703
        U1to8704_1793DP = 8704
        ' U arrangements with no other name: the _O_ form takes its number, the others distinct
        ' free codes of the same range.
        U1to1789_1789_O_ = 1789
        U1to1789_1789_I_ = 1781
        U1to1791_1791_O_ = 1791
        U1to1791_1791_I_ = 1782
        U1to1792_1792_O_ = 1792
        U1to1792_1792_I_ = 1783
        U1to1796_1793_I_ = 1793
        U1to1796_1796_O_ = 1796
        U1to1796_1797_H_I = 1797
        U1to1796_1798_H_H_O_ = 1784
        U1to1796_1798_H_H_I_ = 1785
        U1to1798_1798_O_ = 1798
        U1to1798_1798_I_ = 1786
        U1to1000S = 1787
    End Enum

    Public Enum e_sec_chem
        I_simple 'un profil en I
        I_1L_supd '1L sup directe
        I_2L_sup 'largeur de chemise fixe et de 

        I_treillis 'largeur de chemise fixe
        I_4L
    End Enum

    ' longueurs de flambement
    Public Enum e_mode_lng_stb
        NO
        VAL
        Lbar
        LGRO
        DPAN
        AUTO
        COEF
        HSJAR
    End Enum

    Public Enum e_typ_elt_connec
        corniere
        Raidisseur
        plat_plié
        platine_about
    End Enum
    Public Enum e_pos_elt_connec
        GAUCHE
        DROITE

        ensemble
    End Enum

    Public Enum e_face_profil
        aile
        ame
    End Enum

    Public Structure tREF
        Dim FicSec As Boolean ' Standard : sections de base,  Plus : sections complémentaires
    End Structure

    'structure tgammP structure commune à Ref et Chem


    Public Sub ChgNuProfil(ByRef nuprf As Short, ByVal sens As Short, Optional ByRef chg As Boolean = False)
        ' renvoie le premier profil de la gamme ou le profil suivant 
        ' nuprof < profil 
        ' sens > gamme suivante
        ' sens < =  0  
        Dim nugam, nuprof, nurefMAX, nurefMin, nusign As Short

        ' Profile numbers pack the range and the index as range * 101 + index, and the sign is
        ' kept apart and put back on every result. For example, nuprf = -510 gives nusign -1,
        ' nugam 5 and nuprof 5. Each range must therefore hold fewer than 101 profiles.
        nusign = CShort(Math.Sign(nuprf))

        nugam = CShort(Math.Abs(nuprf) \ 101)
        nuprof = CShort(Math.Abs(nuprf) Mod 101)

        ' chg is True only when nuprf was changed. A sens other than 0, -1, 1, -999 or 999 leaves
        ' nuprf as it is and chg False.
        chg = False
        ' The upper bound is gam().nref unless stepping forward, and the lower bound is 1 unless
        ' stepping back. Only the direction being used gets the range's own first or last limit.
        nurefMAX = gam(nugam).nref

        If sens > 0 Then nurefMAX = ProRef_nurefLAST(nugam)
        nurefMin = 1
        If sens < 0 Then nurefMin = ProRef_nurefFIRST(nugam)

        Select Case sens
            Case 0
                ' With sens 0 only the sign is flipped and the number is counted as changed, even
                ' when nuprf is 0.
                chg = True
                nuprf = CShort(-nuprf)

            Case -1
                ' cherche le premier profil de la gamme
                Do
                    ' Steps down past profiles that ProRef_Visible rejects. If none is visible
                    ' down to nurefMin, nuprf stays as it was and chg stays False.
                    If nuprof <= nurefMin Then Exit Do Else nuprof = CShort(nuprof - 1)
                    If ProRef_Visible(nugam, nuprof) Then
                        chg = True
                        ' CShort raises OverflowException if nugam * 101 + nuprof goes past 32767.
                        nuprf = CShort(nugam * 101 + nuprof) * nusign
                        Exit Do
                    End If
                Loop

            Case -999
                'Select Top
                If nuprof > nurefMin Then
                    chg = True
                    ' Jumps straight to nurefMin without checking ProRef_Visible, unlike the
                    ' single-step case.
                    nuprof = nurefMin
                    nuprf = CShort(nugam * 101 + nuprof) * nusign
                End If

            Case 1
                'Next profil
                Do
                    ' Steps up to nurefMAX, skipping profiles that are not visible. Reaching the
                    ' end without finding one leaves nuprf unchanged.
                    If nuprof >= nurefMAX Then Exit Do Else nuprof = CShort(nuprof + 1)
                    If ProRef_Visible(nugam, nuprof) Then
                        nuprf = CShort(nugam * 101 + nuprof) * nusign
                        chg = True
                        Exit Do
                    End If
                Loop
            Case 999
                ' Select Last 
                If nuprof < nurefMAX Then
                    ' Jumps straight to nurefMAX with no visibility check.
                    nuprof = nurefMAX
                    nuprf = CShort(nugam * 101 + nuprof) * nusign
                    chg = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' An omitted Mode falls back to the module setting BuckLen_Mode. Any value other than KaKb or
    ''' n1n2 gives "????".
    ''' </summary>
    Public Function BuckLen_Mode_Name(Optional ByVal Mode As e_BuckLen_Mode = XSTDEF) As String
        If Mode = XSTDEF Then Mode = METAL.BuckLen_Mode ' ==> globale de parametrage du module courant
        Select Case Mode
            Case e_BuckLen_Mode.KaKb : Return "KaKb"
            Case e_BuckLen_Mode.n1n2 : Return "n1n2"
            Case Else : Return "????"
        End Select
    End Function

    ''' <summary>
    ''' A parameterless tGAM leaves nuRefMiniOptim, SurName and SurName_Indice as Nothing.
    ''' New(dummy) is what allocates them.
    ''' </summary>
    Public Structure tGAM
        'structure des différentes gammes/profils de metal (ref,chem,alu)
        'chaque gamme peut avoir de 10 à 99 profils (<101)
        'chaque gamme a un nombre de profils supérieur à 10 multiple de 10
        'gammes de section identique et cumululables (coef 1,5 ou 2 par exemple)
        <VBFixedString(6)> Dim nom As String    'nom - 6 caractères
        Dim Deb As Short                        'ordre du premier profil
        Dim nref As Short                       'nombre de références


        Dim typ As e_SectionForm
        Dim epg As Short                        'accroissement minimal d'une section
        '                                           par rapport à la précedente (en 10-4 m2)

        Dim n0 As Byte
        'nombre de gammes de base
        Dim n1 As Byte
        'nombre de gammes de profil> 101

        <VBFixedString(6)> Dim Nom1 As String
        ' équivalence sur 6 caractères
        Dim cumul As Short
        'type d'ajout (100*kreuz+kzanz)
        ' end h = Kreuz  ' nombre de sections
        ' end l = kzanz  ' nombre de tiges

        Dim numat As Byte
        'code material
        Dim col As Integer
        'couleur
        'Stock ---------------------------

        Dim PrixDefaut As Single

        Dim ModePrixRef As e_ModePrixRef
        ''' <summary>
        ''' VBFixedArray(2) means indexes 0 to 2, three elements. The array itself is only created
        ''' by New or setFrom.
        ''' </summary>
        <VBFixedArray(2)> Dim nuRefMiniOptim() As Short
        ' tableau ([1]sans contreventement ; [0] Avec contreventement)

        '== Pour Linked_list =======================================

        Dim FicSec As Boolean
        Dim nugam3D As Short
        Dim PREV_nugam As Byte
        Dim PREV_nuref As Short 'prev
        Dim NEXT_nugam As Byte
        Dim NEXT_nuref As Short 'next

        Dim ProfilMince As Boolean

        ' Pour METAL OBJECT
        Dim SurName As String
        Dim SurName_Indice As String

        ' Pour Crypt
        Dim Encrypted As Boolean 'Flag
        Dim CryptFile_Found As Boolean

        Dim Mask As Boolean 'Flag de masquage saisie utilisateur

        Dim RollingType As EC3_CROSS_SECTION_ROLLING_TYPE 'new FTS.39


        ''' <summary>
        ''' The argument is ignored. It only exists because a structure cannot declare its own
        ''' parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim nuRefMiniOptim(2)
            SurName = ""
            SurName_Indice = ""
        End Sub

        ''' <summary>
        ''' Copies every field one by one. A field added to tGAM must also be added here, or copies
        ''' will silently lose it.
        ''' </summary>
        Public Sub setFrom(ByVal val As tGAM)

            Deb = val.Deb
            nref = val.nref
            typ = val.typ
            epg = val.epg
            n0 = val.n0
            n1 = val.n1
            cumul = val.cumul
            numat = val.numat
            col = val.col
            PrixDefaut = val.PrixDefaut
            ModePrixRef = val.ModePrixRef
            FicSec = val.FicSec
            nugam3D = val.nugam3D
            PREV_nugam = val.PREV_nugam
            PREV_nuref = val.PREV_nuref
            NEXT_nugam = val.NEXT_nugam
            NEXT_nuref = val.NEXT_nuref

            nom = val.nom
            Nom1 = val.Nom1
            ProfilMince = val.ProfilMince
            Encrypted = val.Encrypted
            CryptFile_Found = val.CryptFile_Found
            SurName = val.SurName
            SurName_Indice = val.SurName_Indice
            Mask = val.Mask

            ' A fresh array is allocated so the copy does not share nuRefMiniOptim with val, since
            ' arrays are reference objects. val.nuRefMiniOptim must already be allocated with an
            ' upper bound of at most 2, or the loop throws.
            ReDim nuRefMiniOptim(2)
            Dim i As Short
            For i = 0 To UBound(val.nuRefMiniOptim)
                nuRefMiniOptim(i) = val.nuRefMiniOptim(i)
            Next

            RollingType = val.RollingType
        End Sub
    End Structure


    Public Structure TEnrGamProf

        ''' <summary>
        ''' The widths add up to 129 characters, the same total as TEnrRefProf. VBFixedString only
        ''' fixes the length for FileGet/FilePut, so changing a width changes the fixed-length
        ''' layout read and written.
        ''' </summary>
        <VBFixedString(6)> Dim nom As String
        <VBFixedString(1)> Dim typ As String
        <VBFixedString(1)> Dim n0 As String
        <VBFixedString(1)> Dim n1 As String

        <VBFixedString(6)> Dim Nom1 As String
        <VBFixedString(114)> Dim title As String

        ''' <summary>
        ''' Sets the strings to "" so they are not Nothing before use.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            nom = ""
            typ = ""
            n0 = ""
            n1 = ""
            Nom1 = ""
            title = ""
        End Sub

    End Structure

    Public Structure TEnrRefProf
        ''' <summary>
        ''' The widths total 129 characters: 7+6+9+8+9+8+7+5+5+5+6+6+6+7+7+7+7+7+7.
        ''' </summary>
        <VBFixedString(7)> Dim ref As String
        <VBFixedString(6)> Dim A As String
        <VBFixedString(9)> Dim iy As String
        <VBFixedString(8)> Dim WelYs As String
        <VBFixedString(9)> Dim Iz As String
        <VBFixedString(8)> Dim WelZ As String
        <VBFixedString(7)> Dim It As String
        <VBFixedString(5)> Dim h As String
        <VBFixedString(5)> Dim b As String
        <VBFixedString(5)> Dim tw As String
        <VBFixedString(6)> Dim tf As String
        <VBFixedString(6)> Dim r As String
        <VBFixedString(6)> Dim sp As String
        <VBFixedString(7)> Dim Wply As String
        <VBFixedString(7)> Dim Wplz As String
        <VBFixedString(7)> Dim Avy As String
        <VBFixedString(7)> Dim Avz As String
        <VBFixedString(7)> Dim Wt As String
        <VBFixedString(7)> Dim Iw As String

        Public Sub New(ByVal dummy As Integer)
            ref = ""
            A = ""
            iy = ""
            WelYs = ""
            Iz = ""
            WelZ = ""
            It = ""
            h = ""
            b = ""
            tw = ""
            tf = ""
            r = ""
            sp = ""
            Wply = ""
            Wplz = ""
            Avy = ""
            Avz = ""
            Wt = ""
            Iw = ""
        End Sub

    End Structure

    Public Structure Tprof    'dimensions de section
        Dim typ As e_SectionForm
        Dim h As Single
        Dim tw As Single
        Dim b As Single
        Dim tf As Single
        Dim r As Single
        Dim tf_inf As Single
        Dim b_inf As Single
        Dim indice As String '(pour metal_OBJECT)

        ''' <summary>
        ''' Only indice needs setting, because the Single fields already default to 0 and typ to Q.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            indice = ""
        End Sub

    End Structure

    Public Structure t_section
        Dim nuprf As Short
        Dim car As Tcar
        Dim pro As Tprof 'dim section

        Public Sub New(ByVal dummy As Integer)
            car = New Tcar
            pro = New Tprof(0)
        End Sub

    End Structure

    Public Structure Tbou
        Dim diabou As Short
        Dim DiaTrou As Single
        Dim DiaRond As Single
        Dim EpRond As Single
        Dim DiaCle As Single
        Dim Hcle As Single
        Dim surf As Single
    End Structure

    Public Structure Tcar        'caractéristiques de section
        Dim a As Single ' m²
        Dim iy As Single ' m4
        Dim WelYs As Single ' m3
        Dim WelYi As Single ' m3
        Dim Iz As Single ' m4
        Dim WelZ As Single ' m3
        Dim Avz As Single ' m² Au cisaillement
        Dim Avy As Single ' m²
        Dim sp As Single
        Dim It As Single ' de torsion(mm4)
        Dim Wply As Single ' Pl Plastique
        Dim Wplz As Single
        Dim Wt As Single ' de gauchissement
        Dim Iw As Single ' d'inertie de gauchissement
    End Structure


    Public Enum e_ductilité
        Normal
        Faible
    End Enum

    ''' <summary>
    ''' Each dimension carries its own filter: None, a single value, or a range (Plage) using v1 and
    ''' v2.
    ''' </summary>
    Public Structure t_PRFftr
        Dim ht As t_DIMftr
        Dim hw As t_DIMftr
        Dim tw As t_DIMftr
        Dim tf As t_DIMftr
        Dim b As t_DIMftr
    End Structure

    Public Structure t_DIMftr
        Dim filter As e_PRFftr
        Dim v1 As Single
        Dim v2 As Single
    End Structure

    Public Structure t_PLR
        Dim e As Single
        Dim b As Single
        Dim l As Single
        Dim n As Short
        Dim numat As Short
        Dim nurev As Short
    End Structure

    ' type classe de boulon pour épaisseur
    Public Structure Tclas
        Dim ClasBou As Single
        Dim sig As Single
        Dim fyb As Single
        Dim fub As Single
        Dim ductilité As e_ductilité
    End Structure

    Public Structure t_plaPRS
        'characteristiques non définitives (sous réserves)
        ' pour faciliter le calcul par l'interface
        Dim nom As String
        Dim b As Single 'largeur du profil
        Dim h As Single 'epaisseur
        Dim fy As Single 'limite elastique
        Dim align As CONSTANT.e_alignt_vertical 'alignement
        Dim Y As Single 'Position du bord superieur (par rapport a y=0)
        Dim yCDG As Single 'Position du C.D.G.
        Dim Yinf As Single 'Position du bord inferieur (par rapport a y=0)
        Dim ySUP As Single 'Position du bord supérieur / à l'axe Y
        Dim epsi As Single 'coef Epsilon de renformatage de section
        Dim c As Single 'valeur permettant de définir la classe de la plaque suivant EC3
        Dim ctf As Single 'pour les semelles
        Dim Classe As Short 'classe de la plaque
        Dim b_eff As Single 'largeur effective suivant EC3
        Dim Sx As Single 'moment statique par rapport axe x pour déterminer yCDG
        Dim Iz As Single 'moment d'inertie suivant Z
        Dim iy As Single 'rayon de giration par rapport à Y

    End Structure

    Public Structure t_rail
        Dim nom As String
        Dim diam_galet As Single
        Dim haut_ame As Single
        Dim larg_bou As Single
        Dim larg_util As Single
        Dim sect_diam As Single
        Dim eff_adm As Single
        Dim poids As Single
        Dim ep_ame As Single
        Dim ep_sem As Single
        Dim f2 As Single
        Dim f3 As Single
        Dim larg_sem As Single
        Dim haut_bou As Single
        Dim H2 As Single
        Dim prix As Single
        Dim COULEUR As Integer
    End Structure

    Public Structure t_rev
        Dim nom As String
        Dim Color As Integer
        Dim prix As Single
        Dim ep As Single
        Dim PP As Single
        Dim cfr As Single
        Dim surf As Single
        Dim surfBAR As Single
        Dim surfPAR As Single
    End Structure

    Public Structure t_trusq_L
        Dim dim_aile As Short
        Dim dia_bou As Short
        Dim id_bou As Short
        Dim trsq_mini As Short
        Dim trsq_maxi As Short
    End Structure

End Module
