Option Strict Off
Option Explicit On
Imports METAL
Imports ML_Results_TLB.ML_Results_TLB
Imports XLSAPI10.CSTLB_TypeLibrary
Imports System.Windows.Forms
Imports COMMUN

Module CMN_CM

    Public Const ECWindIso_NameDefaultSyntax As String = "V<DIR>Phi<PHI><EFF>"
    Public ECWindIso_NameSyntax As String

    Public Const PNEFMEMBINF As Short = 6
    Public Const PNEFMONT As Short = 7
    Public Const PNEFDIAG As Short = 8

    'nb de cas par type
    Public Const MAX_PERMCASES As Short = 20
    Public Const MAX_SNOWCASES As Short = 20
    Public Const MAX_WINDCASES As Short = 100
    Public Const MAX_TEMPCASES As Short = 20

    ''' <summary>
    ''' A declared bound n gives indices 0 to n, so each table holds MAX+1 entries.
    ''' </summary>
    Public PermId_2_CaseId(MAX_PERMCASES) As Short
    Public SnowId_2_CaseId(MAX_SNOWCASES) As Short
    ''' <summary>
    ''' Accidental cases share the snow limit of 20.
    ''' </summary>
    Public AcciId_2_CaseId(MAX_SNOWCASES) As Short
    Public WindId_2_CaseId(MAX_WINDCASES) As Short
    Public TempId_2_CaseId(MAX_TEMPCASES) As Short

    '*************************************************************************************
    '   Variables servant aux listings (sur ms-access)
    '*************************************************************************************
    Public Perm_Nb As Short
    Public Perm1_nb As Short
    Public Perm2_nb As Short
    Public Snow_Nb As Short
    Public Acci_Nb As Short
    Public Wind_Nb As Short
    Public Temp_Nb As Short
    '*************************************************************************************
    '   pour les portiques
    '*************************************************************************************
    Public Const NBMAXCASPONT As Short = 30
    Public NuCasPont(NBMAXCASPONT) As Short
    Public NbCasPont As Short
    Public NbCasExpl As Short '(pour ant_d)

    Public NbPosPont(NBMAXCASPONT) As Short
    Public NuPosPont(NBMAXCASPONT) As Short

    '*************************************************************************************
    '   Cas sismiques (inv lineaire/ + a venir la notion multi-modal...)
    '*************************************************************************************
    Public Const NBMAXCASSISMIQ As Short = 3
    Public NbCasSismiq As Short
    Public NuCasSismiq(NBMAXCASSISMIQ) As Short '1..nbminv (ceux a rechanger a la fin)

    Public NeigeCoefExtrem As Single

    '*************************************************************************************
    '   Nombre de cas
    '*************************************************************************************
    Public nbcas As Short

    '*************************************************************************************
    '   Tableau nature des cas (barres+plaques+chargements+vents+etc....)
    '*************************************************************************************
    Public nat(80) As e_CaseType
    '*************************************************************************************
    '   Tableau niveaux des cas
    '*************************************************************************************
    Public wzz(80) As Short
    '*************************************************************************************
    '   vaut LIAuto (local)
    '   i.e (utilise ds quasi tous les ft de CdS)
    '   =1 si auto en sismique =0 sinon
    '*************************************************************************************
    Public LiaAuto As Short
    '*************************************************************************************
    '   Ancien usage local de SelCas (ne sert plus, remplacé par SelCase)
    '*************************************************************************************
    Public SelCas As String
    '*************************************************************************************
    '   variable libright
    '*************************************************************************************
    Public libcod As String
    '*************************************************************************************
    '   variable nucasMODIF
    '*************************************************************************************
    Public nucasMODIF As Short
    '*************************************************************************************
    '   Init
    '*************************************************************************************
    Public Sub Init_Cmn_Cm()
        libcod = Space(20)
        ' LSet pads with spaces or cuts to the 20 characters set by Space(20), so libcod stays 20
        ' characters wide.
        libcod = LSet("QIHKORTLUC", Len(libcod))
        PRFFTR_gcfg() 'init. (ms-access)
    End Sub
    '*************************************************************************************
    '*************************************************************************************
    '   Test nom d'un cas (doivent tjrs etre differents)
    '*************************************************************************************
    Function ertestNomCas(ByRef tmp0 As String, ByRef nucas As Short, Optional ByRef NoAffMsg As Boolean = False) As Boolean
        ' Returns True when the name is rejected and False when it is accepted. After uppercasing,
        ' a name must start with a letter and must differ from every other case name and every
        ' combination name. Case nucas is skipped, so a case can keep its own name. NoAffMsg only
        ' suppresses the message, not the result.
        Dim AutoNumNames As Boolean
        Dim j As Short
        Dim tmp As String
        Dim FirstChar As String

        ' tmp0 is ByRef, so the caller's name loses its spaces even when the test fails.
        tmp0 = Replace(tmp0, " ", "")

        tmp = UCase(tmp0)

        FirstChar = Left(tmp, 1)
        ' An empty name gives an empty FirstChar, which compares below "A", so the name is
        ' rejected here.
        If FirstChar < "A" Or "Z" < FirstChar Then
            If Not NoAffMsg Then affmsg(-77)
            ertestNomCas = True
            Exit Function
        End If

        For j = 1 To nbcas
            If j <> nucas Then
                ' Only the uppercased copy is compared, and the match against ncas(j) is exact.
                If ncas(j) = tmp Then
                    If Not NoAffMsg Then
                        affmsg(-556, tmp, j)
                    End If
                    ertestNomCas = True
                    Exit Function
                End If
            End If
        Next j


        If Not AutoNumNames Then
            For j = 1 To nbcmb
                If tmp = ncmb(j) Then
                    If Not NoAffMsg Then
                        affmsg(-557, tmp, j)
                    End If
                    ertestNomCas = True
                    Exit Function
                End If
            Next j
        End If

    End Function

    '*************************************************************************************
    '*************************************************************************************
    '   nature2name(case_nature) derive du ML_PRF_GC.nat2rdm(lirdm$)
    '*************************************************************************************
    '   Conversions type de cas - nom de cas - type de combi
    '*************************************************************************************
    Public Function nature2name(ByVal CaseType As e_CaseType) As String

        'pb si le type veut etre écrit avec le code original (ex: 19)
        ' dans ML_PRF_GC il m'avait semblé necessaire de ne pas modifier la fonction pour preserver la compatibilité.
        ' ici la gestion phi a souleve ce pb, on casse donc la retro-compatiblite avec l'original.
        ' c'est ici qu'on le gere. 
        If CaseType < LBound(cnat) Or CaseType > UBound(cnat) Then
            ' Out-of-range types return cnat(0) instead of raising an error.
            nature2name = cnat(0)
        Else
            nature2name = cnat(CaseType)
        End If

    End Function
    '*************************************************************************************
    '*************************************************************************************
    '   exple: str2nature(FOND)=e_CaseType.PERM
    '*************************************************************************************
    Public Function str2nature(ByRef s As String) As e_CaseType
        ' This local nat hides the module-level nat array inside this function.
        Dim nat As e_CaseType
        Dim tmp As String

        ' Anything matching neither a cnat entry nor an alias below returns RDM, so "QQ" gives the
        ' same result as an unknown name.
        str2nature = e_CaseType.RDM

        ' Names from cnat win over the aliases below, and the comparison ignores case on both
        ' sides.
        For nat = LBound(cnat) To UBound(cnat)
            If UCase(s) = UCase(cnat(nat)) Then
                str2nature = nat
                Exit Function
            End If
        Next nat


        tmp = UCase(s)

        Select Case tmp

            Case "PS"
                str2nature = e_CaseType.EQ
            Case "QQ"
                str2nature = e_CaseType.RDM
            Case "CP", "G", "PERM", "PERM1"
                str2nature = e_CaseType.PERM
            Case "NN"
                str2nature = e_CaseType.SNOW
            Case "NA"
                str2nature = e_CaseType.NA
            Case "VN"
                str2nature = e_CaseType.WIND
            Case "E2", "EX2"
                str2nature = e_CaseType.EX2
            Case "EX", "EX1", "Q"
                str2nature = e_CaseType.EX1
            Case "PR"
                str2nature = e_CaseType.PR
            Case "ELU"
                str2nature = e_CaseType.ELU
            Case "TMP", "TEMPERATURE", "TEMP"
                str2nature = e_CaseType.TEMP
        End Select

    End Function
    '*************************************************************************************
    '*************************************************************************************
    '   Titres utilises pour les messages
    '*************************************************************************************
    Public Function nature2titre(ByVal nature As e_CaseType) As String
        Dim t As String

        Select Case nature
            Case e_CaseType.EQ
                t = CStr(-583)
            Case e_CaseType.ELU
                t = CStr(-587)
            Case e_CaseType.WIND
                t = CStr(-576)
            Case e_CaseType.RDM
                t = CStr(-585)
            Case e_CaseType.PR
                t = CStr(-581)
            Case e_CaseType.SNOW
                t = CStr(-560)
            Case e_CaseType.EX2, e_CaseType.EX1
                t = "Exploitation"
            Case e_CaseType.PERM
                t = "Charges permanentes"
            Case e_CaseType.NA
                t = CStr(-561)
            Case e_CaseType.TEMP
                t = CStr(-1078)
            Case Else
                t = "inconnu"
        End Select

        ' Both the numeric codes and the literal titles go through MsgNum. An unknown type passes
        ' "inconnu".
        nature2titre = MsgNum(t, False)

    End Function

    '*************************************************************************************
    '   Cas ou on a un et un seul cas sismique
    '*************************************************************************************
    Public Function Exist_CasSismiq() As Boolean
        Dim nucas As Short

        ' Returns True on the first EQ case found among cases 1 to nbcas, whatever their count.
        ' Returns False when nbcas is 0.
        For nucas = 1 To nbcas
            If nat(nucas) = e_CaseType.EQ Then
                Exist_CasSismiq = True
                Exit Function
            End If
        Next nucas

    End Function
    '*************************************************************************************
    '   Cas ou on a un et un seul cas d'exploitation
    '*************************************************************************************
    Public Function Exist_CasExpl() As Boolean
        Dim nucas As Short

        ' PR, EX2 and EX1 all count, and the function returns on the first one found.
        For nucas = 1 To nbcas
            Select Case nat(nucas)
                Case e_CaseType.PR, e_CaseType.EX2, e_CaseType.EX1
                    Exist_CasExpl = True
                    Exit Function
            End Select
        Next nucas

    End Function
    '*************************************************************************************
    Public Function Direction2Name(ByVal Direction As e_Direction, Optional ByVal PositiveSign As Boolean = True) As String
        Dim sName As String
        Dim sSign As Integer

        sName = ""

        ' The magnitude picks the axis and the sign adds the suffix. -2 gives "Y-", and 1 gives
        ' "X+", or "X" when PositiveSign is False. 0 gives "", and a magnitude above 3 gives only
        ' the sign.
        Select Case Math.Abs(Direction)
            Case 0
            Case 1
                sName = "X"
            Case 2
                sName = "Y"
            Case 3
                sName = "Z"
        End Select

        sSign = Math.Sign(Direction)
        If sSign > 0 Then
            If PositiveSign Then sName = sName & "+"
        ElseIf sSign < 0 Then
            sName = sName & "-"
        End If

        Return sName
    End Function

    'adaptation de ce que faisait c_newcha_vx en charge directement par le nom du type de charge
    ' on fait l'hypothese que le nom du chargement contient la direction, ce qui était deja le cas.
    Public Function LoadName2LoadDirection(LoadName As String) As e_Direction

        LoadName2LoadDirection = e_Direction.None

        ' Exact names are tried first, then three-letter prefixes, then names starting with
        ' Wind_NamePrefix. "VXP2" gives +x, "VZM1" gives -z, and a name matching none of them
        ' returns e_Direction.None.
        Select Case LoadName

            'fonction pour avoir vxx
            'entree vgs ou vgd
            'vgs ajoute a sx

            Case "VGS", "VGD", "SX", Wind_NamePrefix & "GS", Wind_NamePrefix & "GD"
                LoadName2LoadDirection = e_Direction.x

            Case "VDS", "VDD", Wind_NamePrefix & "DS", Wind_NamePrefix & "DD"
                LoadName2LoadDirection = -e_Direction.x

                'renomme vy devenue maintenant VP1 
            Case "VP1", "VP1S", "VP1D", "SZ", Wind_NamePrefix & "P1", Wind_NamePrefix & "P1S", Wind_NamePrefix & "P1D"
                LoadName2LoadDirection = e_Direction.z

            Case "VP2", "VP2S", "VP2D", Wind_NamePrefix & "P2", Wind_NamePrefix & "P2S", Wind_NamePrefix & "P2D"
                LoadName2LoadDirection = -e_Direction.z

            Case "SY"
                LoadName2LoadDirection = e_Direction.y

            Case Else
                ' UCase applies only to this prefix check and the ones below. The exact names
                ' above are compared as given.
                Select Case UCase(Left(LoadName, 3))
                    Case "VXP"
                        LoadName2LoadDirection = e_Direction.x

                    Case "VXM"
                        LoadName2LoadDirection = -e_Direction.x

                    Case "VZP"
                        LoadName2LoadDirection = e_Direction.z

                    Case "VZM"
                        LoadName2LoadDirection = -e_Direction.z
                    Case Else
                        Dim t$ = UCase(LoadName)
                        If StrLeft(t$, Wind_NamePrefix & "XP") Then
                            LoadName2LoadDirection = e_Direction.x
                        ElseIf StrLeft(t$, Wind_NamePrefix & "XM") Then
                            LoadName2LoadDirection = -e_Direction.x
                        ElseIf StrLeft(t$, Wind_NamePrefix & "ZP") Then
                            'renomme vy devenue maintenant VP1 
                            LoadName2LoadDirection = e_Direction.z

                        ElseIf StrLeft(t$, Wind_NamePrefix & "ZM") Then
                            'renomme vy devenue maintenant VP1 
                            LoadName2LoadDirection = -e_Direction.z
                        End If
                End Select

        End Select

    End Function

    Public Sub PortalDirection_test()
        ' Only +x and +z are kept. y, None and the negative directions are all reset to x.
        Select Case PortalDirection
            Case e_Direction.x, e_Direction.z
            Case Else
                PortalDirection = e_Direction.x
        End Select
    End Sub

#Region "eta_Coef"

    Public Sub altitude2psi(alt As Single, ByRef psi0 As Single, ByRef psi1 As Single, ByRef psi2 As Single)
        ' Only altitudes strictly above 1000 m take the higher snow factors. Exactly 1000 gets
        ' 0.5, 0.2 and 0.
        If alt > 1000 Then
            psi0 = 0.7
            psi1 = 0.5
            psi2 = 0.2
        Else
            psi0 = 0.5F
            psi1 = 0.2
            psi2 = 0
        End If
    End Sub

    ''' <summary>
    ''' Types with no Case below, such as Autres, leave psi0, psi1 and psi2 as the caller passed
    ''' them, so factors the user entered survive the call.
    ''' </summary>
    Public Sub Qtype2psi(qtype As e_QType, ByRef psi0 As Single, ByRef psi1 As Single, ByRef psi2 As Single)

        '    Pondération des actions variables
        '    Actions Variables                         Coefficient de majoration de la valeur de l'action caractéristique
        '                                                    d'accompagnement : ψ0         fréquent : ψ1        quasi permanent : ψ2
        '    Charges d'exploitation (circulation, rangement...)             
        '                               Catégorie A   (surfaces d'habitation)               0,7                        0,5                          0,3
        '                               Catégorie B (surfaces à usage de bureau)            0,7                        0,5                          0,3
        '                               Catégorie C  (surfaces susceptibles de rassembler du public):      0,7                        0,7                        0,6
        '                               Catégorie D (surfaces commerciales)                           0,7                        0,7                         0,6
        '                               Catégorie E (surfaces destinées au stockage d'objet)                  1,0                        0,9                        0,8
        '                               Catégorie F (surfaces de trafic pour véhicules de différentes            0,7                         0,7                        0,6
        '                               catégories de poids ≤ 30kN; par exemple parcs de stationnement)
        '                               Catégorie G (surfaces de trafic pour véhicules de différentes             0,7                         0,5                    0,3
        '                               catégories de poids ≤ 160kN; par exemple aires de circulation,
        '                               de manœuvre et de parcage)
        '    Charge sur les toits        Catégorie H (toits)                                                                  0                         0                      0
        '    Charges dues au vent                                                                                           0,5                      0,2                      0
        '    Charges dues à la neige sur les bâtiments, pour des lieux situés à moins de 1000 m au dessus du niveau de la mer           0,5               0,2                      0
        '    Charges dues à la neige sur les bâtiments, pour des lieux situés à plus de 1000 m au dessus du niveau de la mer            0,7                 0,5                   0,2

        Select Case qtype

            Case e_QType.Habitations, e_QType.Bureaux
                psi0 = 0.7
                psi1 = 0.5
                psi2 = 0.3

            Case e_QType.Reunion, e_QType.Commerces
                psi0 = 0.7
                psi1 = 0.7
                psi2 = 0.6

            Case e_QType.Stockage
                psi0 = 1
                psi1 = 0.9
                psi2 = 0.8

            Case e_QType.Trafic1
                psi0 = 0.7
                psi1 = 0.7
                psi2 = 0.6
            Case e_QType.Trafic2
                psi0 = 0.7
                psi1 = 0.5
                psi2 = 0.3

            Case e_QType.Toits
                psi0 = 0
                psi1 = 0
                psi2 = 0

            ' Overhead cranes take the same factors as storage: 1, 0.9, 0.8.
            Case e_QType.PontsRoulants
                psi0 = 1
                psi1 = 0.9
                psi2 = 0.8

        End Select

    End Sub

    Public Function Qtype2str(qtype As e_QType) As String

        Qtype2str = ""

        Select Case qtype
            Case e_QType.Habitations
                Qtype2str = "Habitations"

            Case e_QType.Bureaux
                Qtype2str = "Bureaux"

            Case e_QType.Reunion
                Qtype2str = "Réunion"

            Case e_QType.Commerces
                Qtype2str = "Commerces"

            Case e_QType.Stockage
                Qtype2str = "Stockage"

            Case e_QType.Trafic1
                Qtype2str = "Véhicules<30kN"

            Case e_QType.Trafic2
                Qtype2str = "Véhicules>30kN"

            Case e_QType.Toits
                Qtype2str = "Toits"

            Case e_QType.PontsRoulants
                Qtype2str = "PontsRoulants"

            Case e_QType.Autres
                Qtype2str = "Autres"
            Case Else

        End Select
    End Function

    ''' <summary>
    ''' Fills lst from index 0 and returns the count in n. The order is the base types, then Trafic1
    ''' and Trafic2 if Trafics, then Toits and PontsRoulants, then Autres unless NoUserPSI. lst must
    ''' already be large enough, because nothing here resizes it.
    ''' </summary>
    Public Sub Qtype_Get_LstQtype(ByRef n As Short, ByRef lst() As e_QType, Optional NoUserPSI As Boolean = False, Optional Trafics As Boolean = False)
        Dim qtype As e_QType

        n = 0
        ' The range is numeric: it lists every e_QType value from Habitations up to three past
        ' Bureaux, so the entries depend on how the enum is numbered.
        For qtype = e_QType.Habitations To e_QType.Bureaux + 3
            lst(n) = qtype
            n = n + 1
        Next qtype

        If Trafics Then
            lst(n) = e_QType.Trafic1
            n = n + 1
            lst(n) = e_QType.Trafic2
            n = n + 1
        End If

        lst(n) = e_QType.Toits
        n = n + 1
        lst(n) = e_QType.PontsRoulants
        n = n + 1

        If Not NoUserPSI Then
            lst(n) = e_QType.Autres
            n = n + 1
        End If
    End Sub

    Public Sub Qtype_ini_cmb(cmb As ComboBox, Optional NoUserPSI As Boolean = False, Optional Trafics As Boolean = False)
        Dim i As Short
        Dim lstQtype(20) As e_QType
        Dim n As Short
        Dim qt As e_QType
        Dim s As String

        Qtype_Get_LstQtype(n, lstQtype, NoUserPSI, Trafics)

        With cmb
            For i = 0 To n - 1
                qt = lstQtype(i)
                ' The letter comes from the enum's numeric value, not from the list position. A
                ' value of 2 gives "C=" even when the Trafic entries are left out. ItemData keeps
                ' the value so a selection maps back to its e_QType.
                s = Chr(65 + qt) & "=" & Qtype2str(qt)
                CMB_AddItemData(cmb, s, CShort(qt))
            Next i
        End With
    End Sub

#End Region

    '---------------

    ' ancienne numérotation (UTI.DAT)
    ' EQ    90   e_EC8_coefPHI.PEAK
    ' PERM      1    e_EC8_coefPHI.PEAK
    ' PERM       11   PERM 2 (non implanté)
    ' NEIGE     21    e_EC8_coefPHI.PEAK (non implanté)
    ' NA        61    e_EC8_coefPHI.PEAK (non implanté)
    ' VENT  31    e_EC8_coefPHI.PEAK (sauf coté 1 ou 2 à 1 a gerer dans EC8-V de facon specifique (non spécifique du PHI))
    ' EX    41 à 49   e_QType (ex: 41 Habitation, 42 Bureaux, 43 Reunion/Lieu de culte, 44 Commerces, 45 Archives, 46 Circulation/Parking auto<30kN, 47 Parking camion > 30kN (non implanté), ...)
    ' PR    51-59 (non implanté)
    ' Autres  (dernier)   e_EC8_coefPHI.PEAK 
    ' Neige accidentel
    ' Autres  (perso)
    Public Function natUTI2MEL(ByVal natUTI As Short) As e_CaseType

        ' Old codes map as follows: 90 to EQ, 1 to RDM, 11 to PERM, 21 to SNOW, 61 to NA, 31 to
        ' WIND, 41-49 to EX2, 51-59 to PR and 101-200 to EX1. Any other non-negative code, 0
        ' included, gives RDM.
        Select Case natUTI
            Case 90
                natUTI2MEL = e_CaseType.EQ
            Case 1
                natUTI2MEL = e_CaseType.RDM
            Case 11
                natUTI2MEL = e_CaseType.PERM
            Case 21
                natUTI2MEL = e_CaseType.SNOW
            Case 61
                natUTI2MEL = e_CaseType.NA

            Case 31, 41 To 49, 51 To 59, 101 To 200 ' 31, 41...,  101...
                ' 31 is tested first, so it never reaches the EX and PR ranges that share this
                ' Case.
                If natUTI = 31 Then 'vent
                    natUTI2MEL = e_CaseType.WIND
                Else
                    If 41 <= natUTI And natUTI <= 49 Then  ' autres (circulation / stmtionnement / stockage...)
                        natUTI2MEL = e_CaseType.EX2
                    ElseIf 51 <= natUTI And natUTI <= 59 Then
                        natUTI2MEL = e_CaseType.PR
                    Else
                        natUTI2MEL = e_CaseType.EX1
                    End If
                End If


            ' A negative code is returned negated as the case type, so -5 gives type 5.
            Case Is < 0
                'force de precontrainte constante (r b1 ff) (non implanté)
                natUTI2MEL = -natUTI
            Case Else
                natUTI2MEL = e_CaseType.RDM
        End Select

    End Function

    Public Sub cha_raz(nucas As Short)


        ' 0 to 80 matches the bounds of wzz. Numbers outside that range are ignored without a
        ' message.
        If nucas < 0 Or nucas > 80 Then Exit Sub

        wzz(nucas) = 0

        With cha_tab(nucas)
            .EC8_PHImode = e_EC8_coefPHI_mode.auto
            .EC8_coefPHI_fixed = 1

            .Qtype = e_QType.Habitations

            .psi0 = 0
            .psi1 = 0
            .psi2 = 0

            .nucasINI = 0      'pas utilisé

            .phi = 0

            .nucasSIS_inv = 0
            .Color = vbBlack
            .ClimaticCode = e_GARBEROClimaticCode.unknown

            .EC1_NA = e_EC1_NA.FRANCE

            .TempType = e_TempType.Normal

            .PermType = e_PermType.main

        End With
    End Sub

    Public Sub CAS_IndexByNames(ByRef ndx() As Short)
        ' nu has indices 0 to 80, so nbcas must not exceed 80. ndx is filled from index 1 and must
        ' hold at least nbcas+1 entries.
        Dim nu(80) As String, i As Short

        For i = 1 To nbcas
            ' ndx starts as 1 to nbcas and is passed to StrTri2 together with the keys.
            ndx(i) = i
            nu(i) = ncas(i)
        Next i

        StrTri2(nbcas, nu, ndx)

    End Sub

    Public Sub CAS_IndexByTypes(ByRef ndx() As Short)

        Dim L(80) As Short, i As Short

        CaseTypes_Order(L)

        Dim r(80) As String

        For i = 1 To nbcas
            ndx(i) = i
            ' The key is rank, then name, four spaces, then title, so cases sort by type rank
            ' first and by name within a type. For a PERM case named G1 the key starts "12G1". The
            ' ranks set in CaseTypes_Order run 10 to 19 and all have two digits, so string order
            ' matches numeric order. A rank of 100 or more would sort before 11.
            r(i) = L(nat(i)) & ncas(i) & "    " & tcas(i)
        Next i

        StrTri2(nbcas, r, ndx)

    End Sub

    Public Sub CaseTypes_Order(ByRef order() As Short)

        Mat_raz(order, 99)

        ' Ranks start at 10 so every rank set here has two digits. CAS_IndexByTypes builds text
        ' keys from them and relies on that equal width.
        Dim i As Short = 10 'on laisse une marge de 10 types dans la nature pour creer des natures intermediaires
        order(e_CaseType.EQ) = i
        i += 1
        order(e_CaseType.SNOW) = i
        i += 1
        order(e_CaseType.PERM) = i
        i += 1
        order(e_CaseType.NA) = i
        i += 1
        order(e_CaseType.WIND) = i
        i += 1
        order(e_CaseType.TEMP) = i
        i += 1
        order(e_CaseType.EX1) = i
        i += 1
        order(e_CaseType.EX2) = i
        i += 1
        order(e_CaseType.PR) = i
        i += 1
        order(e_CaseType.ELU) = i
    End Sub

End Module
